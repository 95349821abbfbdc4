''' <summary>
''' Adds or removes the per-user Windows Run entry that launches the application at sign-in, and
''' keeps a GID flag under a machine-wide Get It Done key. CheckAppPrev creates that key when it is
''' missing, so it must run before SetAppPrev, which opens the key without creating it.
''' </summary>
Module clsRegistry
    Public Sub StartUp(ByVal Yes As Boolean, ByVal Arg As String)
        Try
            Dim rootKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser
            Dim subKey As Microsoft.Win32.RegistryKey = rootKey.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            If Yes Then
                ' Arg is appended right after the closing quote, so it needs its own leading space
                ' to form a separate argument.
                subKey.SetValue("GetItDone", """" + Application.ExecutablePath + """" + Arg)
            ElseIf subKey.GetValue("GetItDone") <> "" Then
                subKey.DeleteValue("GetItDone")
            End If
        Catch ex As System.Exception
            ThrowError("Error in: StartUp" & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Stack Info: " & vbCrLf & ex.StackTrace, False)
        End Try
    End Sub
    Public Function CheckAppPrev() As Boolean
        Dim rootKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine
        Dim subKey As Microsoft.Win32.RegistryKey = rootKey.OpenSubKey("Software\Get It Done", True)
        If subKey Is Nothing Then
            subKey = rootKey.CreateSubKey("Software\Get It Done")
        End If
        ' A missing value returns Nothing, which VB compares as unequal to "1", giving False.
        Return subKey.GetValue("GID") = "1"
    End Function
    Public Sub SetAppPrev(ByVal SetIt As Boolean)
        Dim rootKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine
        Dim subKey As Microsoft.Win32.RegistryKey = rootKey.OpenSubKey("Software\Get It Done", True)
        If SetIt Then
            subKey.SetValue("GID", "1")
        Else
            subKey.SetValue("GID", "0")
        End If
    End Sub
End Module
