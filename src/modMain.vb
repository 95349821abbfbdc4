' Holds the program-wide shared state (database helpers, sound player, options, the main form) and
' the startup, quit and error-reporting routines. main blocks a second copy using a registry flag
' plus a process count, then runs MainForm. Initialize must run before ADO, ADO2 or Options are
' used, because it prepares both connections and loads the Options row.
Option Strict On
Option Explicit On 

Imports System.Runtime.InteropServices
Imports Microsoft.Win32

Module modMain

    Public IsStartUp As Boolean
    Public Downloaded As Boolean

    Public Declare Function PlaySound Lib "winmm.dll" Alias "PlaySoundA" (ByVal lpszName As String, ByVal hModule As IntPtr, ByVal dwFlags As Integer) As Integer
    Public Declare Sub Sleep Lib "kernel32" Alias "Sleep" (ByVal milliseconds As Integer)

    Public Sound As New clsAudio
    Public ADO As New clsADO
    ''' <summary>
    ''' A second connection lets one dataset be read while ADO is still stepping through another.
    ''' </summary>
    Public ADO2 As New clsADO 'For when you want two connections open at once

    Public COLOR_FORM_BACKCOLOR As Color = Color.LightBlue
    Public COLOR_BUTTON_BACKCOLOR As Color = Color.LightGray
    Public COLOR_BUTTON_FORECOLOR As Color = Color.Black

    Public Options As New SetOfOptions
    Public MainForm As New frmMain
    Public bJustRegistered As Boolean

    Public iLoop As Integer
    Public sBeep As String
    Public sDelete As String

    Public Enum sqlAction
        aSelect = 1
        aAddNew = 2
        aUpdate = 3
        aDelete = 4
    End Enum

    ''' <summary>
    ''' GetID and GetString exist so data binding can name them as ValueMember and DisplayMember.
    ''' </summary>
    Public Class ListItem

        Public ID As Integer
        Public Text As String

        Public Sub New(ByVal iID As Integer, ByVal sText As String)
            ID = iID
            Text = sText
        End Sub

        Public ReadOnly Property GetID() As Integer
            Get
                GetID = ID
            End Get
        End Property

        Public ReadOnly Property GetString() As String
            Get
                GetString = Text
            End Get
        End Property

    End Class

    Public Class SetOfOptions

        ''' <summary>
        ''' The transfer dialog sets this to -1 when its category is removed.
        ''' </summary>
        Public Category As Integer
        Public Sound As Boolean
        Public Registered As Boolean
        Public RegName As String
        Public RegNum As String
        Public ShowInTask As Integer
        Public StartUp As Integer '0 = none, 1 = launch, 2 = launch hidden in the tray

    End Class

    Public iNewCat As Integer

    <STAThread()> Public Sub main()
        Try

            ' UBound above 0 means at least two processes share this name, the current one
            ' included. If the flag is set but only this process is running, startup goes on and
            ' the flag is left as it is.
            If clsRegistry.CheckAppPrev = True Then 'Previous Instance
                If UBound(Diagnostics.Process.GetProcessesByName(Diagnostics.Process.GetCurrentProcess.ProcessName)) > 0 Then
                    MsgBox("Get It Done is already running!" & vbCrLf & "You may only run one copy at a time")
                    End
                End If
            Else 'No previous instance, start one
                clsRegistry.SetAppPrev(True)
            End If

            ' Blocks until MainForm closes.
            Application.Run(MainForm)

        Catch ex As Exception
            ThrowError("MAIN: " & ex.Message & vbCrLf & vbCrLf & _
                       "Stack Info: " & vbCrLf & ex.StackTrace, True)
        End Try
    End Sub

    Public Sub Initialize()

        sBeep = Application.StartupPath & "\beep.wav"
        sDelete = Application.StartupPath & "\delete.wav"

        ADO.SetupDatabase()
        ADO2.SetupDatabase()

        LoadOptions()

    End Sub

    Private Sub LoadOptions()
        Try
            ADO.GetDataSet("Select * From Options")
            ' Only the first Options row is read; any failure here is reported as fatal.
            ADO.GetNextRecord()

            Options.Category = CInt(ADO.Field("CategoryID"))
            Options.Sound = CBool(ADO.Field("Sound"))
            Options.Registered = CBool(ADO.Field("Registered"))
            Options.RegNum = CStr(ADO.Field("RegNum"))
            Options.RegName = CStr(ADO.Field("RegName"))
            Options.ShowInTask = CInt(ADO.Field("ShowInTask"))
            Options.StartUp = CInt(ADO.Field("StartUp"))

            ADO.CloseDataSet()

        Catch ex As Exception
            ThrowError("Fatal Error in: LoadOptions" & vbCrLf & ex.Message & vbCrLf & vbCrLf & _
                       "Stack Info: " & vbCrLf & ex.StackTrace, True)

        End Try

    End Sub

    Public Sub Quit()

        ' Unregistered copies show the nag form and return, leaving the flag set. Registered
        ' copies clear the flag, and End then stops the process at once.
        If Options.Registered = False Then
            Dim frm1 As New frmNag
            frm1.Show()
        Else
            clsRegistry.SetAppPrev(False)
            End
        End If

    End Sub

    Public Sub ThrowError(ByVal message As String, ByVal fatal As Boolean)
        Dim frm1 As New frmError

        frm1.TextBox1.Text = message + vbCrLf + vbCrLf + "Version: 2.1"

        ' The fatal flag only changes how the dialog looks; ShowDialog blocks until the user
        ' closes it.
        If fatal = False Then 'Not a fatal error, remove exit button, add OK button.
            frm1.Label2.Visible = False
            frm1.btnExit.Text = "OK"
        End If

        frm1.ShowDialog()

    End Sub

End Module
