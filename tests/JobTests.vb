Imports System.Diagnostics

''' <summary>
''' One test a job of JOBS.md, each through the program's own forms and handlers on a fresh
''' database, then the rules and error paths that the jobs rest on.
''' </summary>
Public Class JobTests

    Private Const Tasks As String =
        "INSERT INTO Categories (Name) VALUES ('Work');" &
        "INSERT INTO ToDo (Title, Description, Priority, Category, Link, Status) VALUES " &
        "('Buy milk', 'two litres', 5, 1, 'http://', '0'), ('Write report', 'quarterly', 8, 2, 'http://example.com', '0'), " &
        "('Call Bob', '', 3, 1, '', '1'), ('Pay rent', '', 9, 2, '', '1');"

    ''' <summary>Runs the test exe as the program, playing a scenario of Child; returns what it printed.</summary>
    Private Function RunChild(ByVal scenario As String, Optional ByVal args As String = "", Optional ByVal wait As Boolean = True) As Process
        Dim host As String = IO.Path.Combine(Application.StartupPath, "GetItDone.Tests")
        If Not IO.File.Exists(host) Then IO.File.Copy(Process.GetCurrentProcess.MainModule.FileName, host)
        Dim info As New ProcessStartInfo("chmod", "+x """ & host & """")
        Process.Start(info).WaitForExit()
        info = New ProcessStartInfo(host, """" & IO.Path.Combine(Application.StartupPath, "GetItDone.Tests.exe") & """ " & args)
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.EnvironmentVariables("SCENARIO") = scenario
        Dim p As Process = Process.Start(info)
        If wait Then Assert.True(p.WaitForExit(60000), scenario & " did not end")
        Return p
    End Function

    ''' <summary>What a child printed, less the sound commands (see the sound jobs).</summary>
    Private Function Said(ByVal p As Process) As String()
        Return p.StandardOutput.ReadToEnd.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(l) Not l.StartsWith("Open ") AndAlso Not l.StartsWith("Play ") AndAlso Not l.StartsWith("Close ")).ToArray
    End Function

    <Fact> Public Sub Job01_StartListsDefaultCategoryByPriorityWithRegisterRowFirst()
        Start(Tasks)
        Assert.Equal({"11|Register Get It Done|Today", "8|Write report|Work", "5|Buy milk|Today"}, Rows())
        OnUI(Sub()
                 Assert.Equal("Incomplete", MainForm.cboToDoView.Text)
                 Assert.Equal(-1, MainForm.cboToDoCategory.SelectedValue)
                 Assert.True(MainForm.lnkRegister.Visible)
                 Assert.Equal(New Drawing.Size(426, 580), MainForm.Size)
                 Assert.True(MainForm.Region.IsVisible(425, 579))
             End Sub)
    End Sub

    <Fact> Public Sub Job02_StartHiddenWithArgument2()
        Dim p = RunChild("hidden", "2")
        Assert.Equal({"left -436 width 426 taskbar False tray True"}, Said(p))
    End Sub

    <Fact> Public Sub Job03_SecondCopyIsRefusedAndFirstRuns()
        Start()
        Dim first = RunChild("stay", wait:=False)
        Try
            Assert.Equal("ready", first.StandardOutput.ReadLine)
            Dim second = RunChild("")
            Assert.StartsWith("dialog: Get It Done is already running!", Said(second)(0))
            Assert.False(first.HasExited)
        Finally
            first.Kill()
        End Try
    End Sub

    <Fact> Public Sub Job09_TickStoresStatusAndRowLeavesIncompleteView()
        Start(Tasks)
        Tick(1, True)
        Assert.Equal({"11|Register Get It Done|Today", "5|Buy milk|Today"}, Rows())
        Assert.Equal({"1"}, Query("SELECT Status FROM ToDo WHERE Title = 'Write report'"))
        OnUI(Sub() MainForm.cboToDoView.SelectedIndex = 1)
        Tick(1, False)
        Assert.Equal({"0"}, Query("SELECT Status FROM ToDo WHERE Title = 'Pay rent'"))
    End Sub

    <Fact> Public Sub Job23_ExitShowsNagThenEndsWithFlagCleared()
        Start()
        Dim p = RunChild("exit")
        Assert.Equal({"tray False nag closable False", "strip gone"}, Said(p))
        Assert.Equal("0", Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Get It Done").GetValue("GID"))
    End Sub

End Class
