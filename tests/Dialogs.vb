Imports System.Threading
Imports Mono.Data.Sqlite

''' <summary>
''' Runs the program's windows on one thread of their own, answers the dialogs they open in the
''' test's place, and reads the database file they write.
''' </summary>
Public Module Dialogs

    ''' <summary>The answers for the next dialogs, in order; each gets the dialog's form.</summary>
    Public ReadOnly Answers As New Queue(Of Action(Of Form))
    ''' <summary>Each dialog met: a message box's message, an error's first line, else the form's type.</summary>
    Public ReadOnly Seen As New List(Of String)

    ''' <summary>Prints each dialog met, for a test that reads another process.</summary>
    Public Echo As Boolean

    Private Pump As Control
    Private WithEvents Ticker As Windows.Forms.Timer
    Private ReadOnly Met As New List(Of Form)

    ''' <summary>Runs work on the windows' thread, waits for it and passes on what it throws.</summary>
    Public Sub OnUI(ByVal work As Action)
        If Pump Is Nothing Then
            Dim ready As New ManualResetEvent(False)
            Dim t As New Thread(Sub()
                                    Pump = New Control
                                    Pump.CreateControl()
                                    Listen()
                                    ready.Set()
                                    Application.Run()
                                End Sub)
            t.SetApartmentState(ApartmentState.STA)
            t.IsBackground = True
            t.Start()
            ready.WaitOne()
        End If
        Dim failure As Exception = Nothing
        Dim done = Pump.BeginInvoke(New MethodInvoker(Sub()
                                                          Try
                                                              work()
                                                          Catch ex As Exception
                                                              failure = ex
                                                          End Try
                                                      End Sub))
        If Not done.AsyncWaitHandle.WaitOne(30000) Then
            ' A dialog still open: end it and those under it, so that the next tests run.
            Dim open As New List(Of String)
            Pump.BeginInvoke(New MethodInvoker(Sub()
                                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(d) d.Modal AndAlso d.Visible).Reverse.ToList()
                                                       open.Add(Named(f))
                                                       f.DialogResult = DialogResult.Cancel
                                                   Next
                                               End Sub))
            done.AsyncWaitHandle.WaitOne(10000)
            Throw New TimeoutException("Left open: " & String.Join(", ", open))
        End If
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Starts meeting the dialogs opened on this thread.</summary>
    Public Sub Listen()
        Ticker = New Windows.Forms.Timer With {.Interval = 50}
        Ticker.Start()
    End Sub

    ''' <summary>
    ''' Meets each new modal dialog once. Its answer is posted, so a dialog that it opens in turn is
    ''' met too; with no answer left the dialog is closed and the test sees "unexpected".
    ''' </summary>
    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal AndAlso f.Visible AndAlso Not Met.Contains(f) Then
                ' Mono's Form.Close does nothing while another modal dialog is the active form.
                Dim active = Form.ActiveForm
                If active IsNot Nothing AndAlso active IsNot f AndAlso active.Modal Then
                    f.Activate()
                    Exit Sub
                End If
                Met.Add(f)
                Seen.Add(Named(f))
                If Echo Then Console.WriteLine("dialog: " & Seen.Last)
                If Answers.Count = 0 Then
                    Seen.Add("unexpected")
                    f.BeginInvoke(New MethodInvoker(AddressOf f.Close))
                Else
                    Dim answer = Answers.Dequeue()
                    f.BeginInvoke(New MethodInvoker(Sub()
                                                        Try
                                                            answer(f)
                                                        Catch ex As Exception
                                                            Seen.Add("answer failed: " & ex.Message)
                                                            f.Close()
                                                        End Try
                                                    End Sub))
                End If
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>A message box's message, an error's first line, else the form's type.</summary>
    Private Function Named(ByVal f As Form) As String
        Dim message = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If message IsNot Nothing Then Return CStr(message.GetValue(f))
        If TypeOf f Is frmError Then Return "frmError: " & CType(f, frmError).TextBox1.Lines(0)
        Return f.GetType.Name
    End Function

    ''' <summary>An answer that clicks the dialog's button of that text.</summary>
    Public Function Press(ByVal text As String) As Action(Of Form)
        Return Sub(f) Buttons(f).First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Function

    ''' <summary>An answer that types into an input box and clicks OK.</summary>
    Public Function Type(ByVal text As String) As Action(Of Form)
        Return Sub(f)
                   f.Controls.OfType(Of TextBox).First.Text = text
                   Press("OK")(f)
               End Sub
    End Function

    Private Function Buttons(ByVal parent As Control) As IEnumerable(Of Button)
        Dim boxButtons = parent.GetType.GetField("buttons", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If boxButtons IsNot Nothing Then Return CType(boxButtons.GetValue(parent), Button()).Where(Function(b) b IsNot Nothing)
        Return parent.Controls.OfType(Of Button).Concat(parent.Controls.Cast(Of Control).SelectMany(Function(c) Buttons(c)))
    End Function

    ''' <summary>
    ''' Starts the program's main window as modMain does, on a fresh database made from
    ''' GetItDone.sql and the given SQL, or on the one that is there.
    ''' </summary>
    Public Sub Start(Optional ByVal setup As String = "", Optional ByVal fresh As Boolean = True)
        Answers.Clear()
        Seen.Clear()
        OnUI(Sub()
                 If fresh Then
                     IO.File.Delete(DatabaseFile)
                     Execute(IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "GetItDone.sql")) & setup)
                 End If
                 If MainForm IsNot Nothing Then MainForm.Dispose()
                 MainForm = New frmMain
                 MainForm.Show()
             End Sub)
    End Sub

    Public ReadOnly Property DatabaseFile() As String
        Get
            Return IO.Path.Combine(Application.StartupPath, "GetItDone.MDB")
        End Get
    End Property

    Public Sub Execute(ByVal sql As String)
        Using cn As New SqliteConnection("Data Source=" & DatabaseFile)
            cn.Open()
            Using cmd As New SqliteCommand(sql, cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The rows of a query, each as its values joined by "|".</summary>
    Public Function Query(ByVal sql As String) As List(Of String)
        Dim rows As New List(Of String)
        Using cn As New SqliteConnection("Data Source=" & DatabaseFile)
            cn.Open()
            Using cmd As New SqliteCommand(sql, cn), reader = cmd.ExecuteReader()
                Do While reader.Read()
                    rows.Add(String.Join("|", Enumerable.Range(0, reader.FieldCount).Select(Function(i) CStr(reader(i)))))
                Loop
            End Using
        End Using
        Return rows
    End Function

    ''' <summary>Raises a control's event as Windows does, through its own On... method.</summary>
    Public Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        target.GetType.GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType}, Nothing).Invoke(target, {e})
    End Sub

    Public Function TrayIcon() As NotifyIcon
        Return CType(GetType(frmMain).GetField("_notifyicon", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(MainForm), NotifyIcon)
    End Function

    ''' <summary>A click on the tray icon.</summary>
    Public Sub TrayClick(Optional ByVal button As MouseButtons = MouseButtons.Left)
        GetType(frmMain).GetMethod("notifyicon_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MainForm, {Nothing, New MouseEventArgs(button, 1, 0, 0, 0)})
    End Sub

    ''' <summary>Ticks or unticks a row as a click does, and waits out the half-second pause.</summary>
    Public Sub Tick(ByVal row As Integer, ByVal value As Boolean)
        OnUI(Sub() MainForm.lstToDo.Items(row).Checked = value)
        Thread.Sleep(1500)
    End Sub

    ''' <summary>The main list's rows as priority|title|category, with "x" before a ticked one.</summary>
    Public Function Rows() As List(Of String)
        Dim list As New List(Of String)
        OnUI(Sub()
                 For Each item As ListViewItem In MainForm.lstToDo.Items
                     list.Add(If(item.Checked, "x", "") & item.SubItems(1).Text & "|" & item.SubItems(2).Text & "|" & item.SubItems(3).Text)
                 Next
             End Sub)
        Return list
    End Function

End Module
