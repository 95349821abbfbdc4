''' <summary>
''' The test exe's own start, for the jobs that end the program: it runs the program through
''' modMain.main in this process and, once the main window is up, plays the scenario that the
''' SCENARIO variable names. The tests read what it prints.
''' </summary>
Public Module Child

    <STAThread()> Public Sub Main()
        Console.Out.Flush()
        Echo = True
        Listen()
        Dim scenario As String = Environment.GetEnvironmentVariable("SCENARIO")
        Dim wait As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler wait.Tick, Sub()
                                  If MainForm Is Nothing OrElse Not MainForm.Visible Then Exit Sub
                                  wait.Stop()
                                  Play(scenario)
                              End Sub
        wait.Start()
        modMain.main()
    End Sub

    Private Sub Play(ByVal scenario As String)
        Select Case scenario
            Case "hidden"
                Console.WriteLine("left {0} width {1} taskbar {2} tray {3}", MainForm.Left, MainForm.Width, MainForm.ShowInTaskbar, TrayIcon.Visible)
                TrayClick()
                Console.WriteLine("shown at {0} taskbar {1}", MainForm.Location, MainForm.ShowInTaskbar)
                EndSoon()
            Case "stay"
                Console.WriteLine("ready")
            Case "exit"
                ' A message box first, as Delete with nothing selected shows: Mono leaves it owned by
                ' the main window, and its finalizer must not stop the end before GID is cleared.
                Answers.Enqueue(Press("OK"))
                MainForm.mnuDeleteToDo.PerformClick()
                MainForm.picEXIT.PerformClick()
                Dim nag As frmNag = Application.OpenForms.OfType(Of frmNag).First
                Console.WriteLine("tray {0} nag closable {1}", TrayIcon.Visible, Not nag.tmrReg.Enabled)
                nag.btnClose.PerformClick()
                Dim poll As New Windows.Forms.Timer With {.Interval = 100}
                AddHandler poll.Tick, Sub()
                                          If nag.tmrReg.Enabled Then Exit Sub
                                          poll.Stop()
                                          Console.WriteLine("strip gone")
                                          nag.btnClose.PerformClick()
                                      End Sub
                poll.Start()
            Case "nag register"
                Answers.Enqueue(Sub(f) CType(f, frmRegister).btnAction.PerformClick())
                MainForm.picEXIT.PerformClick()
                Raise(Application.OpenForms.OfType(Of frmNag).First.lnkRegisterNow, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
            Case "fatal"
                Answers.Enqueue(Press("Exit"))
                ThrowError("Test failure", True)
            Case "sound"
                Answers.Enqueue(Sub(f)
                                    CType(f, frmAddToDo).txtTitle.Text = "Sound check"
                                    CType(f, frmAddToDo).btnAction.PerformClick()
                                End Sub)
                MainForm.picNewTask.PerformClick()
                MainForm.lstToDo.Items(1).Selected = True
                Answers.Enqueue(Press("Yes"))
                MainForm.mnuDeleteToDo.PerformClick()
                EndSoon()
        End Select
    End Sub

    Private Declare Function fflush Lib "libc.so.6" (ByVal stream As IntPtr) As Integer

    ''' <summary>
    ''' Ends the process once the dialogs answered have closed, with the sound commands written out
    ''' and without the finalizers that Mono's shutdown trips over.
    ''' </summary>
    Private Sub EndSoon()
        Dim later As New Windows.Forms.Timer With {.Interval = 500}
        AddHandler later.Tick, Sub()
                                   fflush(IntPtr.Zero)
                                   Diagnostics.Process.GetCurrentProcess.Kill()
                               End Sub
        later.Start()
    End Sub

End Module
