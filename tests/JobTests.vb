Imports System.Diagnostics

''' <summary>
''' One test a job of JOBS.md, each through the program's own forms and handlers on a fresh
''' database, then the rules and error paths that the jobs rest on.
''' </summary>
Public Class JobTests

    ''' <summary>
    ''' Four tasks over the base category (ID 1) and the 'Work' category added here (ID 2). They
    ''' take IDs 1 to 4 in this order, which Job06 and Job07 rely on. The first two are incomplete
    ''' (Status '0') and the last two are done ('1'), so each view and category filter in the jobs
    ''' below gets a known mix.
    ''' </summary>
    Private Const Tasks As String =
        "INSERT INTO Categories (Name) VALUES ('Work');" &
        "INSERT INTO ToDo (Title, Description, Priority, Category, Link, Status) VALUES " &
        "('Buy milk', 'two litres', 5, 1, 'http://', '0'), ('Write report', 'quarterly', 8, 2, 'http://example.com', '0'), " &
        "('Call Bob', '', 3, 1, '', '1'), ('Pay rent', '', 9, 2, '', '1');"

    ''' <summary>Runs the test exe as the program, playing a scenario of Child; returns what it printed.</summary>
    Private Function RunChild(ByVal scenario As String, Optional ByVal args As String = "", Optional ByVal wait As Boolean = True) As Process
        ' Starts the GetItDone.Tests file in the startup folder with the quoted path of the test
        ' exe ahead of args. Child.Main then runs the program in that process, and args reaches it
        ' as its command line, as with the "2" that Job02 passes to start hidden.
        Dim info As New ProcessStartInfo(IO.Path.Combine(Application.StartupPath, "GetItDone.Tests"), """" & IO.Path.Combine(Application.StartupPath, "GetItDone.Tests.exe") & """ " & args)
        info.UseShellExecute = False
        ' Both streams are redirected. Said and the sound jobs read standard output after the
        ' child ends, and Job23 checks standard error for an unhandled exception.
        info.RedirectStandardOutput = True
        info.RedirectStandardError = True
        ' Child.Play picks its steps by this value. An empty scenario, as in Job03, matches no
        ' case, so the child only runs the program.
        info.EnvironmentVariables("SCENARIO") = scenario
        Dim p As Process = Process.Start(info)
        ' With wait off, the process is returned while it still runs, which Job03 needs for its
        ' first copy. A child still running after a minute is killed, and the test fails with
        ' whatever it printed so far.
        If wait AndAlso Not p.WaitForExit(60000) Then
            p.Kill()
            Assert.True(False, scenario & " did not end: " & p.StandardOutput.ReadToEnd)
        End If
        Return p
    End Function

    ''' <summary>What a child printed, less the sound commands (see the sound jobs).</summary>
    Private Function Said(ByVal p As Process) As String()
        ' Splits on LF alone and drops empty lines. Lines starting with "Open ", "Play " or "Close
        ' " are also dropped, so the jobs compare only dialog echoes and their scenario's own
        ' lines, such as "dialog: frmError: Test failure".
        Return p.StandardOutput.ReadToEnd.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(l) Not l.StartsWith("Open ") AndAlso Not l.StartsWith("Play ") AndAlso Not l.StartsWith("Close ")).ToArray
    End Function

    ''' <summary>
    ''' Category -1 shows every category, and the Incomplete view keeps only Status '0'. The rows
    ''' are therefore the register row, then 'Write report' (8) and 'Buy milk' (5), highest priority
    ''' first. The window is 426 by 580, and its shaped region still covers the bottom-right pixel
    ''' (425, 579).
    ''' </summary>
    <Fact> Public Sub Job01_StartListsDefaultCategoryByPriorityWithRegisterRowFirst()
        Start(Tasks)
        Assert.Equal({"11|Register Get It Done|Today", "8|Write report|Work", "5|Buy milk|Today"}, Rows())
        OnUI(Sub()
                 Assert.Equal("Incomplete", MainForm.cboToDoView.Text)
                 Assert.Equal(-1, MainForm.cboToDoCategory.SelectedValue)
                 Assert.True(MainForm.lnkRegister.Visible)
                 Assert.Equal(New Size(426, 580), MainForm.Size)
                 Assert.True(MainForm.Region.IsVisible(425, 579))
             End Sub)
    End Sub

    ''' <summary>
    ''' Records where a normal start places the window, then starts a child with argument 2. That
    ''' copy starts off screen at -(426) - 10 = -436, with no taskbar button and with the tray icon
    ''' shown. A tray click brings it back to the recorded place with a taskbar button.
    ''' </summary>
    <Fact> Public Sub Job02_StartHiddenWithArgument2()
        Start()
        Dim place As Point
        OnUI(Sub() place = MainForm.Location)
        Dim p = RunChild("hidden", "2")
        Assert.Equal({"left -436 width 426 taskbar False tray True", "shown at " & place.ToString & " taskbar True"}, Said(p))
    End Sub

    ''' <summary>
    ''' The first copy prints "ready" once its main window shows and then keeps running. The second
    ''' copy, with no scenario, must open the refusal message; it has no answers queued, so the
    ''' dialog meeter closes it and that copy ends. The first is killed in any case, so it never
    ''' outlives the test.
    ''' </summary>
    <Fact> Public Sub Job03_SecondCopyIsRefusedAndFirstRuns()
        Start()
        Dim first = RunChild("stay", wait:=False)
        Try
            Assert.Equal("ready", first.StandardOutput.ReadLine)
            ' Mono writes its registry, with the flag the first copy set, three seconds after a change.
            Threading.Thread.Sleep(4000)
            Dim second = RunChild("")
            Assert.StartsWith("dialog: Get It Done is already running!", Said(second)(0))
            Assert.False(first.HasExited)
        Finally
            first.Kill()
        End Try
    End Sub

    ''' <summary>
    ''' Raises the list's own OnColumnClick, so the handler that sorts runs as it would for a click
    ''' on that header.
    ''' </summary>
    Private Sub ColumnClick(ByVal column As Integer)
        OnUI(Sub() Raise(MainForm.lstToDo, "OnColumnClick", New ColumnClickEventArgs(column)))
    End Sub

    ''' <summary>
    ''' In the category combo, index 2 gives Work and index 0 every category. In the view combo,
    ''' index 2 gives all tasks and index 1 done tasks. Columns 1 and 2 are priority and title, as
    ''' Rows shows them. The first title click sorts the done tasks by title ascending, the second
    ''' reverses that, and a priority click gives 3 before 9. The register row stays first in every
    ''' order.
    ''' </summary>
    <Fact> Public Sub Job04_BrowseByCategoryViewAndColumn()
        Start(Tasks)
        OnUI(Sub() MainForm.cboToDoCategory.SelectedIndex = 2)
        Assert.Equal({"11|Register Get It Done|Today", "8|Write report|Work"}, Rows())
        OnUI(Sub() MainForm.cboToDoView.SelectedIndex = 2)
        Assert.Equal({"11|Register Get It Done|Today", "x9|Pay rent|Work", "8|Write report|Work"}, Rows())
        OnUI(Sub() MainForm.cboToDoView.SelectedIndex = 1)
        Assert.Equal({"11|Register Get It Done|Today", "x9|Pay rent|Work"}, Rows())
        OnUI(Sub() MainForm.cboToDoCategory.SelectedIndex = 0)
        ColumnClick(2)
        Assert.Equal({"11|Register Get It Done|Today", "x3|Call Bob|Today", "x9|Pay rent|Work"}, Rows())
        ColumnClick(2)
        Assert.Equal({"11|Register Get It Done|Today", "x9|Pay rent|Work", "x3|Call Bob|Today"}, Rows())
        ColumnClick(1)
        Assert.Equal({"11|Register Get It Done|Today", "x3|Call Bob|Today", "x9|Pay rent|Work"}, Rows())
    End Sub

    ''' <summary>
    ''' All steps run in one OnUI call, so each selection change fires its handlers on the window
    ''' thread before the next assert. Selecting the second row fills the detail fields and swaps
    ''' the register link for the Edit button, and clearing the selection swaps them back.
    ''' </summary>
    <Fact> Public Sub Job05_SelectedRowShowsItsDetails()
        Start(Tasks)
        OnUI(Sub()
                 MainForm.lstToDo.Items(1).Selected = True
                 Assert.Equal({"Write report", "quarterly", "http://example.com"}, {MainForm.lblItem.Text, MainForm.txtDescription.Text, MainForm.txtLink.Text})
                 Assert.True(MainForm.btnEdit.Visible)
                 Assert.False(MainForm.lnkRegister.Visible)
                 MainForm.lstToDo.Items(1).Selected = False
                 Assert.False(MainForm.btnEdit.Visible)
                 Assert.True(MainForm.lnkRegister.Visible)
             End Sub)
    End Sub

    ''' <summary>
    ''' An answer for the add/edit form that sets every field but the category, then saves. The
    ''' category therefore keeps whatever the form preset, which Job06 and Job07 check. Priority
    ''' defaults to 7.
    ''' </summary>
    Private Function Fill(ByVal title As String, Optional ByVal priority As Integer = 7) As Action(Of Form)
        Return Sub(f)
                   With CType(f, frmAddToDo)
                       .txtTitle.Text = title
                       .txtDescription.Text = "two litres"
                       .txtLink.Text = "http://shop.example"
                       .tbPri.Value = priority
                       .btnAction.PerformClick()
                   End With
               End Sub
    End Function

    ''' <summary>
    ''' An answer that closes the add/edit form without saving.
    ''' </summary>
    Private ReadOnly Cancel As Action(Of Form) = Sub(f) CType(f, frmAddToDo).btnCancel.PerformClick()

    ''' <summary>
    ''' With Work shown in the main list, the new task is stored with Category 2 and gets ID 5, the
    ''' first after the four seeded rows. Its priority of 7 puts it below 'Write report'. The four
    ''' other entries (Ctrl+N, both menu items and the tray menu's second item) each open the same
    ''' form and are cancelled, so Seen holds five frmAddToDo in all.
    ''' </summary>
    <Fact> Public Sub Job06_AddTaskFromEachEntry()
        Start(Tasks)
        OnUI(Sub() MainForm.cboToDoCategory.SelectedIndex = 2)
        Answers.Enqueue(Fill("Buy bread"))
        OnUI(Sub() MainForm.picNewTask.PerformClick())
        Assert.Equal({"Buy bread|two litres|7|2|http://shop.example|0"}, Query("SELECT Title, Description, Priority, Category, Link, Status FROM ToDo WHERE ID > 4"))
        Assert.Equal({"11|Register Get It Done|Today", "8|Write report|Work", "7|Buy bread|Work"}, Rows())
        Answers.Enqueue(Cancel) : Answers.Enqueue(Cancel) : Answers.Enqueue(Cancel) : Answers.Enqueue(Cancel)
        OnUI(Sub()
                 Raise(MainForm, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.N))
                 MainForm.mnuAddToDo.PerformClick()
                 MainForm.mnuAddTask2.PerformClick()
                 TrayIcon.ContextMenu.MenuItems(1).PerformClick()
             End Sub)
        Assert.Equal(Enumerable.Repeat("frmAddToDo", 5), Seen)
    End Sub

    ''' <summary>
    ''' The save click opens a message box from inside this answer. The dialog meeter answers that
    ''' box with the queued OK, and only then does the answer go on to cancel the form. A title of
    ''' only spaces is refused this way, and no row is stored.
    ''' </summary>
    <Fact> Public Sub AddTask_EmptyTitleIsRefused()
        Start()
        Answers.Enqueue(Sub(f)
                            CType(f, frmAddToDo).txtTitle.Text = "  "
                            CType(f, frmAddToDo).btnAction.PerformClick()
                            Cancel(f)
                        End Sub)
        Answers.Enqueue(Press("OK"))
        OnUI(Sub() MainForm.picNewTask.PerformClick())
        Assert.Equal({"frmAddToDo", "Please enter a 'Title' before saving task"}, Seen)
        Assert.Empty(Query("SELECT * FROM ToDo"))
    End Sub

    ''' <summary>
    ''' Nine stored tasks plus 'Tenth' make ten. The next add shows the limit message and then
    ''' frmRegister, without opening the add form again, so exactly ten rows remain. The register
    ''' row is not among them.
    ''' </summary>
    <Fact> Public Sub AddTask_UnregisteredLimitIsTenStoredTasks()
        Start(String.Concat(Enumerable.Range(1, 9).Select(Function(i) "INSERT INTO ToDo (Title, Description, Priority, Category, Link, Status) VALUES ('T" & i & "', '', 5, 1, '', '1');")))
        Answers.Enqueue(Fill("Tenth"))
        OnUI(Sub() MainForm.picNewTask.PerformClick())
        Answers.Enqueue(Press("OK"))
        Answers.Enqueue(Sub(f) CType(f, frmRegister).btnAction.PerformClick())
        OnUI(Sub() MainForm.picNewTask.PerformClick())
        Assert.Equal({"frmAddToDo", "You have reached your limit of Tasks (10) in the unregistered version of Get It Done Li. To get an UNLIMITED number of tasks, regsiter today!", "frmRegister"}, Seen)
        Assert.Equal({"10"}, Query("SELECT COUNT(*) FROM ToDo"))
    End Sub

    ''' <summary>
    ''' The first answer records what the form shows before Fill overwrites it. The save must update
    ''' row ID 2 in place, with the new title and priority 4, and keep category 2, since Fill leaves
    ''' the category alone. The second pass opens the same form through the menu and is only
    ''' cancelled.
    ''' </summary>
    <Fact> Public Sub Job07_EditFillsTheFormAndUpdatesTheSameRow()
        Start(Tasks)
        Dim shown As String() = Nothing
        Answers.Enqueue(Sub(f)
                            With CType(f, frmAddToDo)
                                shown = {.txtTitle.Text, .txtDescription.Text, .txtLink.Text, CStr(.tbPri.Value), CStr(.cboCategory.SelectedValue)}
                            End With
                            Fill("Write summary", 4)(f)
                        End Sub)
        OnUI(Sub()
                 MainForm.lstToDo.Items(1).Selected = True
                 MainForm.btnEdit.PerformClick()
             End Sub)
        Assert.Equal({"Write report", "quarterly", "http://example.com", "8", "2"}, shown)
        Assert.Equal({"2|Write summary|4|2"}, Query("SELECT ID, Title, Priority, Category FROM ToDo WHERE Title LIKE 'Write%'"))
        Answers.Enqueue(Cancel)
        OnUI(Sub()
                 MainForm.lstToDo.Items(1).Selected = True
                 MainForm.mnuEditToDo.PerformClick()
             End Sub)
        Assert.Equal({"frmAddToDo", "frmAddToDo"}, Seen)
    End Sub

    ''' <summary>
    ''' The list is the register row, then 'Write report', then 'Buy milk', so row 2 is 'Buy milk'.
    ''' Answering No keeps all three rows. Yes, reached through the Delete key, removes the row from
    ''' both the table and the list. With no row selected, the menu shows the must-select message
    ''' instead.
    ''' </summary>
    <Fact> Public Sub Job08_DeleteAsksFirst()
        Start(Tasks)
        Answers.Enqueue(Press("No"))
        OnUI(Sub()
                 MainForm.lstToDo.Items(2).Selected = True
                 MainForm.mnuDeleteToDo.PerformClick()
             End Sub)
        Assert.Equal({"Are you sure you want to delete: Buy milk?"}, Seen)
        Assert.Equal(3, Rows.Count)
        Answers.Enqueue(Press("Yes"))
        OnUI(Sub()
                 MainForm.lstToDo.Items(2).Selected = True
                 Raise(MainForm.lstToDo, "OnKeyDown", New KeyEventArgs(Keys.Delete))
             End Sub)
        Assert.Empty(Query("SELECT * FROM ToDo WHERE Title = 'Buy milk'"))
        Assert.Equal({"11|Register Get It Done|Today", "8|Write report|Work"}, Rows())
        Answers.Enqueue(Press("OK"))
        OnUI(Sub()
                 MainForm.lstToDo.SelectedItems(0).Selected = False
                 MainForm.mnuDeleteToDo.PerformClick()
             End Sub)
        Assert.Equal("You Must First Select A Task To Delete", Seen.Last)
    End Sub

    ''' <summary>
    ''' Ticking the register row opens frmRegister instead, and the row stays unticked. Tick then
    ''' waits 1.5 seconds for the delayed handling. Edit and Delete on that row each show their
    ''' refusal and then frmRegister, four answers in that order, and the copy stays unregistered.
    ''' </summary>
    <Fact> Public Sub Job10_RegisterRowCannotBeTickedEditedOrDeleted()
        Start()
        Dim closeRegister As Action(Of Form) = Sub(f) CType(f, frmRegister).btnAction.PerformClick()
        Answers.Enqueue(closeRegister)
        Tick(0, True)
        Assert.Equal({"11|Register Get It Done|Today"}, Rows())
        Answers.Enqueue(Press("OK")) : Answers.Enqueue(closeRegister)
        Answers.Enqueue(Press("OK")) : Answers.Enqueue(closeRegister)
        OnUI(Sub()
                 MainForm.lstToDo.Items(0).Selected = True
                 MainForm.mnuEditToDo.PerformClick()
                 MainForm.lstToDo.Items(0).Selected = True
                 MainForm.mnuDeleteToDo.PerformClick()
             End Sub)
        Assert.Equal({"frmRegister",
                      "You cannot edit this task. Once you register your copy of Get It Done, it will be automatically deleted", "frmRegister",
                      "You cannot delete this item. Once you register your copy of Get It Done, it will be automatically deleted", "frmRegister"}, Seen)
        Assert.False(Options.Registered)
    End Sub

    ''' <summary>
    ''' Both the Go button and Enter in the link box try to open the second row's link. Each shows
    ''' the same launch message, which this environment is expected to reach. The About mail link
    ''' and the register form's link then give a mail message and a non-fatal frmError, six dialogs
    ''' in the order asserted.
    ''' </summary>
    <Fact> Public Sub Job11_LinksThatCannotLaunchSayTheirOwnMessage()
        Start(Tasks)
        Answers.Enqueue(Press("OK")) : Answers.Enqueue(Press("OK"))
        OnUI(Sub()
                 MainForm.lstToDo.Items(1).Selected = True
                 Raise(MainForm.btnGo, "OnClick", EventArgs.Empty)
                 Raise(MainForm.txtLink, "OnKeyPress", New KeyPressEventArgs(Chr(13)))
             End Sub)
        Answers.Enqueue(Sub(f)
                            Raise(CType(f, frmAbout).lnkMail, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
                            CType(f, frmAbout).btnAction.PerformClick()
                        End Sub)
        Answers.Enqueue(Press("OK"))
        OnUI(Sub() MainForm.picAbout.PerformClick())
        Answers.Enqueue(Sub(f)
                            Raise(CType(f, frmRegister).lnkRegister, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
                            CType(f, frmRegister).btnAction.PerformClick()
                        End Sub)
        Answers.Enqueue(Press("OK"))
        OnUI(Sub() Raise(MainForm.lnkRegister, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing)))
        Dim failed = "Error launching browser. Make sure http://example.com is not a valid Link!" & vbNewLine & vbNewLine & "Make sure it is in the format: ""http://www.zaltetor.com"""
        Assert.Equal({failed, failed, "frmAbout", "Unable to load default mail client", "frmRegister", "frmError: Error in: frmRegister::lnkRegister"}, Seen)
    End Sub

    ''' <summary>Opens Options, lets work act on it, then presses its OK button.</summary>
    Private Sub InOptions(ByVal work As Action(Of frmOptions), ByVal ParamArray inner As Action(Of Form)())
        ' The Options answer is queued before the inner answers. Dialogs that work opens while
        ' Options is still up are met in turn and take the inner answers in the order given, and
        ' only then is OK pressed.
        Answers.Enqueue(Sub(f)
                            work(CType(f, frmOptions))
                            CType(f, frmOptions).btnOK.PerformClick()
                        End Sub)
        For Each answer In inner
            Answers.Enqueue(answer)
        Next
        OnUI(Sub() MainForm.picOptions.PerformClick())
    End Sub

    ''' <summary>
    ''' Turns sound off and checks it is stored as 0. It then runs the sound scenario in a child on
    ''' the same database file, reading the raw output because Said would drop the lines being
    ''' checked. The child still writes "Close all", but no Open or Play command.
    ''' </summary>
    <Fact> Public Sub Job12_SoundOffIsStoredAndSendsNoSound()
        Start()
        InOptions(Sub(f) f.chkSound.Checked = False)
        Assert.False(Options.Sound)
        Assert.Equal({"0"}, Query("SELECT Sound FROM Options"))
        Dim sounds = RunChild("sound").StandardOutput.ReadToEnd
        Assert.Contains("dialog: Are you sure you want to delete: Sound check?", sounds)
        Assert.Contains("Close all", sounds)
        Assert.DoesNotContain("Open", sounds)
        Assert.DoesNotContain("Play", sounds)
    End Sub

    ''' <summary>
    ''' Option index 2 stores CategoryID 2. A restart without a fresh database must start the main
    ''' list on that category, showing only the incomplete Work task below the register row.
    ''' </summary>
    <Fact> Public Sub Job13_DefaultCategoryIsStoredAndUsedAtNextStart()
        Start(Tasks)
        InOptions(Sub(f) f.cboCategory.SelectedIndex = 2)
        Assert.Equal({"2"}, Query("SELECT CategoryID FROM Options"))
        Start(fresh:=False)
        OnUI(Sub() Assert.Equal(2, MainForm.cboToDoCategory.SelectedValue))
        Assert.Equal({"11|Register Get It Done|Today", "8|Write report|Work"}, Rows())
    End Sub

    ''' <summary>
    ''' Hide index 1 is stored as 3 and index 0 as 1. Mode 3 hides the tray icon, and the minimize
    ''' button then minimizes the window; that state is read after half a second. Back in mode 1,
    ''' the tray icon shows again.
    ''' </summary>
    <Fact> Public Sub Job14_HideModeDecidesTrayIconAndHideButton()
        Start()
        InOptions(Sub(f) f.cboHide.SelectedIndex = 1)
        Assert.Equal({"3"}, Query("SELECT ShowInTask FROM Options"))
        OnUI(Sub()
                 Assert.False(TrayIcon.Visible)
                 MainForm.picMinimize.PerformClick()
             End Sub)
        Threading.Thread.Sleep(500)
        OnUI(Sub() Assert.Equal(FormWindowState.Minimized, MainForm.WindowState))
        InOptions(Sub(f) f.cboHide.SelectedIndex = 0)
        Assert.Equal({"1"}, Query("SELECT ShowInTask FROM Options"))
        OnUI(Sub() Assert.True(TrayIcon.Visible))
    End Sub

    ''' <summary>
    ''' In the default mode, minimize moves the window to -Width - 10 and drops its taskbar button.
    ''' A left tray click, or the tray menu's first item, restores the recorded place, and a right
    ''' click afterwards leaves it there. Hide index 2 minimizes instead, and a tray click restores
    ''' the Normal state. Each state change is read after a pause.
    ''' </summary>
    <Fact> Public Sub Job22_HideToTrayOrTaskbarAndShowAgain()
        Start()
        Dim place As Point
        OnUI(Sub()
                 place = MainForm.Location
                 MainForm.picMinimize.PerformClick()
                 Assert.Equal(-MainForm.Width - 10, MainForm.Left)
                 Assert.False(MainForm.ShowInTaskbar)
                 TrayClick()
                 Assert.Equal(place, MainForm.Location)
                 Assert.True(MainForm.ShowInTaskbar)
                 MainForm.picMinimize.PerformClick()
                 TrayIcon.ContextMenu.MenuItems(0).PerformClick()
                 TrayClick(MouseButtons.Right)
                 Assert.Equal(place, MainForm.Location)
             End Sub)
        InOptions(Sub(f) f.cboHide.SelectedIndex = 2)
        OnUI(Sub() MainForm.picMinimize.PerformClick())
        Threading.Thread.Sleep(500)
        OnUI(Sub()
                 Assert.Equal(FormWindowState.Minimized, MainForm.WindowState)
                 TrayClick()
             End Sub)
        Threading.Thread.Sleep(500)
        OnUI(Sub() Assert.Equal(FormWindowState.Normal, MainForm.WindowState))
    End Sub

    ''' <summary>
    ''' The program's value under the current user's Run key, or Nothing when it is absent.
    ''' </summary>
    Private Function RunValue() As Object
        Return Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run").GetValue("GetItDone")
    End Function

    ''' <summary>
    ''' Start-up index 2 writes the quoted exe path with argument 2, the same argument Job02 uses to
    ''' start hidden. Index 1 writes argument 1. Index 0 removes the value and stores 0.
    ''' </summary>
    <Fact> Public Sub Job15_StartWithSystemWritesAndRemovesRunValue()
        Start()
        InOptions(Sub(f) f.cboStartUp.SelectedIndex = 2)
        Assert.Equal("""" & Application.ExecutablePath & """ 2", RunValue)
        Assert.Equal({"2"}, Query("SELECT StartUp FROM Options"))
        InOptions(Sub(f) f.cboStartUp.SelectedIndex = 1)
        Assert.Equal("""" & Application.ExecutablePath & """ 1", RunValue)
        InOptions(Sub(f) f.cboStartUp.SelectedIndex = 0)
        Assert.Null(RunValue)
        Assert.Equal({"0"}, Query("SELECT StartUp FROM Options"))
    End Sub

    ''' <summary>
    ''' The three adds are answered "Home", a 70-character name and an empty one. Only the first two
    ''' are stored, and the long name is cut to 59 characters. Index 0 then renames Home to House,
    ''' and a rename with nothing selected shows the must-select message. The main category combo
    ''' ends with four entries, three categories plus one more.
    ''' </summary>
    <Fact> Public Sub Job16_CategoriesAddAndRename()
        Start()
        InOptions(Sub(f)
                      f.btnAdd.PerformClick()
                      f.btnAdd.PerformClick()
                      f.btnAdd.PerformClick()
                      f.lstCategory.SelectedIndex = 0
                      f.btnEdit.PerformClick()
                      f.lstCategory.SelectedIndex = -1
                      f.btnEdit.PerformClick()
                  End Sub, Type("Home"), Type(New String("x"c, 70)), Type(""), Type("House"), Press("OK"))
        Assert.Equal({"Today", "House", New String("x"c, 59)}, Query("SELECT Name FROM Categories ORDER BY ID"))
        Assert.Equal("You must select a category to rename", Seen.Last)
        OnUI(Sub() Assert.Equal(4, MainForm.cboToDoCategory.Items.Count))
    End Sub

    ''' <summary>
    ''' Seeds a third category, 'Empty', and makes it the default. The list order leaves Empty at
    ''' index 0 and then Work at index 1 once Empty is gone. Empty is deleted after a Yes. Work goes
    ''' through frmTransfer, which moves its tasks to Today. The last remaining category is refused.
    ''' Every task ends in category 1, and the default falls back to -1 both in memory and in the
    ''' table.
    ''' </summary>
    <Fact> Public Sub Job17_CategoriesDeleteEmptyMovedAndLast()
        Start(Tasks & "INSERT INTO Categories (Name) VALUES ('Empty'); UPDATE Options SET CategoryID = 3;")
        InOptions(Sub(f)
                      f.lstCategory.SelectedIndex = 0
                      f.btnDelete.PerformClick()
                      f.lstCategory.SelectedIndex = 1
                      f.btnDelete.PerformClick()
                      f.lstCategory.SelectedIndex = 0
                      f.btnDelete.PerformClick()
                  End Sub, Press("Yes"), Sub(f)
                                             CType(f, frmTransfer).cboCategory.SelectedIndex = 0
                                             CType(f, frmTransfer).btnAction.PerformClick()
                                         End Sub, Press("OK"))
        Assert.Equal({"frmOptions", "Are you sure you want to delete category: Empty", "frmTransfer", "You may not delete all categories. You must keep at least one."}, Seen)
        Assert.Equal({"1|Today"}, Query("SELECT ID, Name FROM Categories"))
        Assert.Equal({"1|4"}, Query("SELECT DISTINCT Category, COUNT(*) FROM ToDo"))
        Assert.Equal(-1, Options.Category)
        Assert.Equal({"-1"}, Query("SELECT CategoryID FROM Options"))
    End Sub

    ''' <summary>
    ''' frmTransfer offers the other category and a delete-all entry. Choosing the delete-all entry
    ''' removes Work's two tasks with the category, and the default that pointed at Work becomes -1.
    ''' </summary>
    <Fact> Public Sub DeleteCategory_DeleteAllItemsRemovesItsTasks()
        Start(Tasks & "UPDATE Options SET CategoryID = 2;")
        Dim targets As String() = Nothing
        InOptions(Sub(f)
                      f.lstCategory.SelectedIndex = 1
                      f.btnDelete.PerformClick()
                  End Sub, Sub(f)
                               With CType(f, frmTransfer)
                                   targets = .cboCategory.Items.Cast(Of ListItem).Select(Function(i) i.Text).ToArray
                                   .cboCategory.SelectedIndex = 1
                                   .btnAction.PerformClick()
                               End With
                           End Sub)
        Assert.Equal({"Today", "* Delete All Items *"}, targets)
        Assert.Equal({"Buy milk", "Call Bob"}, Query("SELECT Title FROM ToDo ORDER BY ID"))
        Assert.Equal({"Today"}, Query("SELECT Name FROM Categories"))
        Assert.Equal({"-1"}, Query("SELECT CategoryID FROM Options"))
    End Sub

    ''' <summary>The PDF files that the PDF printer has written so far.</summary>
    Private Function Printed() As IO.FileInfo()
        ' The PDFs under $HOME/PDF, or none when the folder does not exist yet.
        Dim folder As New IO.DirectoryInfo(IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF"))
        Return If(folder.Exists, folder.GetFiles("*.pdf"), {})
    End Function

    ''' <summary>
    ''' Waits until the printer has written one more PDF than before, and returns its text, each
    ''' page ended by a form feed.
    ''' </summary>
    Private Function PrintedText(ByVal before As Integer) As String
        ' Polls every half second, for up to a minute, for the count of PDFs to rise. It then
        ' reads the newest file by write time and retries pdftotext until it exits 0, since the
        ' file may still be being written. After the deadline it returns whatever text it got.
        Dim until = Now.AddSeconds(60)
        Do While Printed.Length = before AndAlso Now < until
            Threading.Thread.Sleep(500)
        Loop
        Assert.Equal(before + 1, Printed.Length)
        Dim pdf = Printed.OrderBy(Function(f) f.LastWriteTime).Last
        Do
            Dim info As New ProcessStartInfo("pdftotext", "-layout """ & pdf.FullName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
            Dim reader = Process.Start(info)
            Dim text = reader.StandardOutput.ReadToEnd
            reader.WaitForExit()
            If reader.ExitCode = 0 OrElse Now > until Then Return text
            Threading.Thread.Sleep(500)
        Loop
    End Function

    ''' <summary>Asserts that each line of the text stands whole on a printed line.</summary>
    Private Sub AssertWhole(ByVal text As String, ByVal printed As String)
        ' Spacing is collapsed so that column padding and form feeds do not matter. For example, "
        ' [X]    3  Today" and its printed form both become "[X] 3 Today". Each non-empty expected
        ' line must then equal a whole printed line.
        Dim spaced As Func(Of String, String) = Function(line) String.Join(" ", line.Split({" "c, vbFormFeed(0)}, StringSplitOptions.RemoveEmptyEntries))
        Dim lines = printed.Split({vbLf}, StringSplitOptions.None).Select(spaced).ToList
        For Each line In text.Split({vbNewLine}, StringSplitOptions.RemoveEmptyEntries)
            Assert.Contains(spaced(line), lines)
        Next
    End Sub

    ''' <summary>
    ''' The main view is set to all tasks sorted by title, so the print dialog should open with the
    ''' same choices, 0, 2 and 4. The 31-character category is cut to 22 characters plus "..." to
    ''' fill its 25-character column. The 50-line description forces more than one page, which shows
    ''' as more than one form feed. The comparison stops after "Printed: ", since what follows it is
    ''' not fixed.
    ''' </summary>
    <Fact> Public Sub Job18_PrintListStartsOnMainViewAndPrintsAlignedLines()
        Dim stops = String.Join(vbNewLine, Enumerable.Range(1, 50).Select(Function(i) "stop " & i))
        Start(Tasks & "INSERT INTO Categories (Name) VALUES ('Long category name for printing');" &
              "INSERT INTO ToDo (Title, Description, Priority, Category, Link, Status) VALUES ('Plan trip', 'by train" & vbNewLine & stops & "', 10, 3, 'http://rail.example', '0');")
        OnUI(Sub() MainForm.cboToDoView.SelectedIndex = 2)
        ColumnClick(2)
        Dim opened As Integer() = Nothing
        Dim form As frmPrint = Nothing
        Dim text As String = Nothing
        Answers.Enqueue(Sub(f)
                            form = CType(f, frmPrint)
                            opened = {form.cboCategory.SelectedIndex, form.cboShow.SelectedIndex, form.cboSort.SelectedIndex}
                            form.chkLink.Checked = True
                            form.chkDescriptions.Checked = True
                            form.btnOK.PerformClick()
                        End Sub)
        Answers.Enqueue(Sub(f)
                            text = form.txtPrint.Text
                            Press("OK")(f)
                        End Sub)
        Dim before = Printed.Length
        OnUI(Sub() MainForm.mnuPrint2.PerformClick())
        Assert.Equal({0, 2, 4}, opened)
        Assert.Equal(String.Join(vbNewLine, {
            "THIS COPY OF GET IT DONE IS NOT REGISTERED!", "PLEASE REGISTER TODAY!", "",
            "Get It Done v2.1", "", "  To-Do List", "",
            "Status Pri Category                  Task",
            "------ --- ------------------------- ------------------------------", "",
            " [ ]    5  Today                     Buy milk", "Description: two litres", "",
            " [X]    3  Today                     Call Bob", "",
            " [X]    9  Work                      Pay rent", "",
            " [ ]   10  Long category name for... Plan trip", "Link: http://rail.example", "Description: by train" & vbNewLine & stops, "",
            " [ ]    8  Work                      Write report", "Link: http://example.com", "Description: quarterly", "",
            "------ --- ------------------------- ------------------------------", "", "", "", "Printed: "}), text.Substring(0, text.IndexOf("Printed: ") + 9))
        Dim pages = PrintedText(before)
        AssertWhole(text, pages)
        Assert.True(pages.Count(Function(c) c = vbFormFeed(0)) > 1)
    End Sub

    <Fact> Public Sub Job19_AboutShowsRegistrationState()
        Start()
        Dim state As Boolean() = Nothing
        Answers.Enqueue(Sub(f)
                            With CType(f, frmAbout)
                                state = {.lblRegistered.Visible, .picRegister.Visible, .lblRegTo.Visible, .lblRegNum.Visible, .lnkMail.Visible}
                                Raise(.lnkCopyright, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
                                .picRegister.PerformClick()
                                .btnAction.PerformClick()
                            End With
                        End Sub)
        Answers.Enqueue(Press("OK"))
        Answers.Enqueue(Sub(f) CType(f, frmRegister).btnAction.PerformClick())
        OnUI(Sub() MainForm.picAbout.PerformClick())
        Assert.Equal({True, True, False, False, True}, state)
        Assert.Equal({"frmAbout", "Warning: This computer program is protected by copyright law and international treaties. Unauthorized reproduction or distribution of this program, or any portion of it, may result in civil and criminal penalties.", "frmRegister"}, Seen)
    End Sub

    ''' <summary>
    ''' Unlock is enabled only for the last of the four codes typed, the one of 7, 4 and 4 digits
    ''' joined by dashes. The three clicked codes are each refused with the invalid message. The
    ''' fourth raises a non-fatal frmError, whose button reads OK, which takes the fourth queued
    ''' press. Nothing about registration is stored.
    ''' </summary>
    <Fact> Public Sub Job20_RegisterRefusesCodesOfWrongFormOrPastDate()
        Start()
        Dim enabled As New List(Of Boolean)
        Answers.Enqueue(Sub(f)
                            With CType(f, frmRegister)
                                For Each code In {"", "0120701", "XXXXXXX-XXXX-XXXX", "0120701-1234-1234"}
                                    .TextBox1.Text = code
                                    enabled.Add(.btnUnlock.Enabled)
                                Next
                                For Each code In {"1120701-0000-0311", "0121701-0000-0311", "0120601-0000-0311"}
                                    .TextBox1.Text = code
                                    .btnUnlock.PerformClick()
                                Next
                                .TextBox1.Text = "0120701-0000-0311"
                                .btnUnlock.PerformClick()
                            End With
                        End Sub)
        Dim invalid = "Your registration code is either invalid or expired. Please contact Zaltetor Software: 'support@zaltetor.example'"
        Answers.Enqueue(Press("OK")) : Answers.Enqueue(Press("OK")) : Answers.Enqueue(Press("OK")) : Answers.Enqueue(Press("OK"))
        OnUI(Sub() Raise(MainForm.lnkRegister, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing)))
        Assert.Equal({False, False, False, True}, enabled)
        Assert.Equal({"frmRegister", invalid, invalid, invalid}, Seen.Take(4))
        Assert.StartsWith("frmError: Error in: frmRegister::Unlock", Seen(4))
        Assert.False(Options.Registered)
        Assert.Equal({"0||"}, Query("SELECT Registered, RegNum, RegName FROM Options"))
    End Sub

    ''' <summary>
    ''' The print link fills the register form's print text and prints it while a message box is up.
    ''' The second answer reads that text before pressing OK, and every line of it must appear whole
    ''' in the new PDF.
    ''' </summary>
    <Fact> Public Sub Job21_RegistrationFormPrints()
        Start()
        Dim form As frmRegister = Nothing
        Dim text As String = Nothing
        Answers.Enqueue(Sub(f)
                            form = CType(f, frmRegister)
                            Raise(form.lnkPrintForm, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
                            form.btnAction.PerformClick()
                        End Sub)
        Answers.Enqueue(Sub(f)
                            text = form.txtPrint.Text
                            Press("OK")(f)
                        End Sub)
        Dim before = Printed.Length
        OnUI(Sub() Raise(MainForm.lnkRegister, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing)))
        Assert.Contains("           GET IT DONE REGISTRATION FORM" & vbNewLine, text)
        Assert.EndsWith("Remember, you may also register online." & vbNewLine & "http://www.zaltetor.example", text)
        AssertWhole(text, PrintedText(before))
    End Sub

    ''' <summary>
    ''' A non-fatal error shows the message, a blank line and the version, hides Label2 and labels
    ''' its button OK. Pressing the button leaves the main window up. In a child, the fatal case's
    ''' Exit ends the process, so the echoed dialog is all that it prints.
    ''' </summary>
    <Fact> Public Sub Job24_ErrorNotFatalOnlyClosesTheDialog()
        Start()
        Dim shown As Object() = Nothing
        Answers.Enqueue(Sub(f)
                            With CType(f, frmError)
                                shown = {.TextBox1.Text, .Label2.Visible, .btnExit.Text}
                                .btnExit.PerformClick()
                            End With
                        End Sub)
        OnUI(Sub() ThrowError("Test failure", False))
        Assert.Equal({"Test failure" & vbCrLf & vbCrLf & "Version: 2.1", False, "OK"}, shown)
        OnUI(Sub() Assert.True(MainForm.Visible))
        Dim p = RunChild("fatal")
        Assert.Equal({"dialog: frmError: Test failure"}, Said(p))
    End Sub

    ''' <summary>
    ''' On a fresh database sound is on, so the sound scenario's add, click and delete must open
    ''' each of the three wave files by full path under one alias and play it.
    ''' </summary>
    <Fact> Public Sub Job25_SoundsReachTheSoundStandIn()
        Start()
        Dim sounds = RunChild("sound").StandardOutput.ReadToEnd
        Assert.Contains("dialog: Are you sure you want to delete: Sound check?", sounds)
        For Each file In {"Click.wav", "beep.wav", "delete.wav"}
            Assert.Contains("Open """ & Application.StartupPath & "\" & file & """ Type Waveaudio Alias MedAls", sounds)
        Next
        Assert.Contains("Play MedAls", sounds)
    End Sub

    ''' <summary>
    ''' A left-button press at (50, 20) followed by a move to (60, 25) moves the main window by the
    ''' same (10, 5). The About dialog, pressed at (10, 10) and moved to (15, 12), moves by (5, 2).
    ''' Both are raised through the forms' own mouse handlers.
    ''' </summary>
    <Fact> Public Sub Job26_DraggingMovesTheWindows()
        Start()
        Dim moved As Point
        Answers.Enqueue(Sub(f)
                            Dim place = f.Location
                            Raise(f, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                            Raise(f, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 15, 12, 0))
                            moved = New Point(f.Left - place.X, f.Top - place.Y)
                            CType(f, frmAbout).btnAction.PerformClick()
                        End Sub)
        OnUI(Sub()
                 Dim place = MainForm.Location
                 Raise(MainForm, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 50, 20, 0))
                 Raise(MainForm, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 60, 25, 0))
                 Assert.Equal(New Point(place.X + 10, place.Y + 5), MainForm.Location)
                 MainForm.picAbout.PerformClick()
             End Sub)
        Assert.Equal(New Point(5, 2), moved)
    End Sub

    ''' <summary>
    ''' A 4 by 2 white bitmap with one magenta pixel at (1, 0). Row 0 gives the runs x 0 to 1 and x
    ''' 2 to 4, and row 1 gives the single run x 0 to 4. Only (1, 0) is therefore left out of the
    ''' region, and MakeTransparent sets that pixel's alpha to 0. The region comes back through the
    ''' ByRef argument.
    ''' </summary>
    <Fact> Public Sub Clipping_ShapeLeavesOutOnlyTheKeyColour()
        Dim art As New Bitmap(4, 2)
        Using g = Graphics.FromImage(art)
            g.Clear(Color.White)
        End Using
        art.SetPixel(1, 0, Color.Magenta)
        Dim clip As New Clipping
        Dim shape As Region = Nothing
        Dim form As New Form With {.FormBorderStyle = FormBorderStyle.None}
        clip.ScanBitmap(art)
        clip.SetFormScannedBitmapSize(form)
        clip.ApplyScannedBitmap(art)
        clip.ApplyScannedBitmapRegion(shape)
        Assert.Equal(New Size(4, 2), form.Size)
        Assert.Equal({True, False, True, True, True}, {shape.IsVisible(0, 0), shape.IsVisible(1, 0), shape.IsVisible(2, 0), shape.IsVisible(3, 0), shape.IsVisible(1, 1)})
        Assert.Equal(0, art.GetPixel(1, 0).A)
    End Sub

    ''' <summary>
    ''' Ticking 'Write report' stores Status 1 and drops it from the Incomplete view. In the done
    ''' view, row 1 is 'Pay rent', the highest done priority after the register row, and unticking
    ''' it stores 0.
    ''' </summary>
    <Fact> Public Sub Job09_TickStoresStatusAndRowLeavesIncompleteView()
        Start(Tasks)
        Tick(1, True)
        Assert.Equal({"11|Register Get It Done|Today", "5|Buy milk|Today"}, Rows())
        Assert.Equal({"1"}, Query("SELECT Status FROM ToDo WHERE Title = 'Write report'"))
        OnUI(Sub() MainForm.cboToDoView.SelectedIndex = 1)
        Tick(1, False)
        Assert.Equal({"0"}, Query("SELECT Status FROM ToDo WHERE Title = 'Pay rent'"))
    End Sub

    ''' <summary>
    ''' The exit child echoes the message box for Delete with nothing selected. On exit, it hides
    ''' the tray icon and opens the nag with its close blocked while tmrReg runs. Once the timer
    ''' stops, the nag closes and the process ends on its own, with no unhandled exception and with
    ''' the GID flag reset to "0". A second child opens frmRegister from the nag's register link.
    ''' </summary>
    <Fact> Public Sub Job23_ExitShowsNagThenEndsWithFlagCleared()
        Start()
        Dim p = RunChild("exit")
        Assert.Equal({"dialog: You Must First Select A Task To Delete", "tray False nag closable False", "strip gone"}, Said(p))
        Assert.DoesNotContain("Unhandled Exception", p.StandardError.ReadToEnd)
        Assert.Equal("0", Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Get It Done").GetValue("GID"))
        Assert.Equal({"dialog: frmRegister"}, Said(RunChild("nag register")))
    End Sub

End Class
