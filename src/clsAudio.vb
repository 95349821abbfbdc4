' Plays a single sound file through the Windows multimedia command-string interface, always under
' the one alias MedAls, so opening a file first closes every open device. intPlayerStatus tracks a
' small state machine: OpenAudio or PlayAudio set Ready, StartAudio moves Ready or Stopped to
' Playing, and StopAudio or PauseAudio move it out of Playing. The public methods send a command
' only when the tracked state allows it, while the private helpers send the raw command strings.
Imports Microsoft.VisualBasic
Imports System
Imports System.Runtime.InteropServices

Public Class clsAudio

    ' Declarations - Below function needed for Win32 API for managing audio
    <DllImport("winmm.dll", EntryPoint:="mciSendStringA")> _
    Public Shared Function mciSendString(ByVal lpstrCommand As String, ByVal lpstrReturnString As String, _
                    ByVal uReturnLength As Integer, ByVal hwndCallback As IntPtr) As Integer
    End Function


    '<summary>Simple Enum of the player status.</summary>
    Public Enum ePlayerStatus
        ''' <summary>
        ''' The values are distinct powers of two, but intPlayerStatus is only ever assigned one of
        ''' them at a time.
        ''' </summary>
        NoFile = 0
        Ready = 2
        Playing = 4
        Stopped = 8
        Paused = 16
        EndOfFile = 32
    End Enum

    Private strFilePath As String
    Private strAlias As String
    Private intPlayerStatus As Integer

    Public Function OpenAudio(ByVal strFilename As String) As Boolean

        'Close all open files
        Me.CloseAllMedia()

        'Ensure the file exists 
        If Dir$(strFilename) <> "" Then

            'Open and set to Alias MedAls
            mciSendString("Open """ & strFilename & """ Type " & _
               Me.FindFormat(strFilename) & " Alias MedAls", 0, _
               0, 0)

            Me.intPlayerStatus = ePlayerStatus.Ready

        End If

    End Function

    Private Function PlayMedia() As Boolean

        'Play the file in the background
        mciSendString("Play MedAls", 0, _
       0, 0)

    End Function

    Private Function CloseMedia() As Boolean
        mciSendString("Close MedAls", 0, _
       0, 0)

    End Function

    Private Function CloseAllMedia() As Boolean

        mciSendString("Close all", 0, _
       0, 0)

    End Function

    Private Function PauseMedia() As Boolean

        mciSendString("Pause MedAls", 0, _
       0, 0)

    End Function

    Private Function StopMedia() As Boolean

        mciSendString("Stop MedAls", 0, _
       0, 0)

    End Function

    Private Function RewindMedia() As Boolean

        mciSendString("seek MedAls to start", 0, _
       0, 0)

    End Function

    Private Function FindFormat(ByVal r_strFilePath As String) As String

        Dim strExtension As String

        ' This takes the last four characters, so "Song.MP3" gives ".mp3" and then MPEGVideo. A
        ' path shorter than four characters throws, and an unlisted extension returns Nothing,
        ' which leaves the device type empty in the open string.
        strExtension = r_strFilePath.Substring( _
                  r_strFilePath.Length() - 4)

        Select Case strExtension.ToLower()

            Case ".mp3"
                Return "MPEGVideo"
            Case ".wav"
                Return "Waveaudio"
            Case ".cda"
                Return "CDAudio"
            Case ".wma"
                Return "MPEGVideo"
            Case ".mid"
                Return "Sequencer"

        End Select

    End Function

    Public Sub StopAudio()

        If Me.intPlayerStatus = ePlayerStatus.Playing Then

            Me.StopMedia()

            Me.intPlayerStatus = ePlayerStatus.Stopped

        End If

    End Sub

    Public Sub StartAudio()

        ' Paused is not accepted here, so StartAudio does not resume a paused file.
        If Me.intPlayerStatus = ePlayerStatus.Ready Or _
                  Me.intPlayerStatus = ePlayerStatus.Stopped Then

            Me.PlayMedia()

            Me.intPlayerStatus = ePlayerStatus.Playing

        End If

    End Sub

    Public Sub PauseAudio()

        If Me.intPlayerStatus = ePlayerStatus.Playing Then

            Me.PauseMedia()

            Me.intPlayerStatus = ePlayerStatus.Paused

        End If

    End Sub
    Public Sub PlayAudio(ByVal sFileName As String)
        ' Closing happens before the sound option and the file are checked, so any playing file
        ' stops even when sound is off or the file is missing.
        Me.CloseAllMedia()
        If Not Options.Sound Then Exit Sub
        If sFileName Is Nothing OrElse Dir(sFileName) = "" Then Exit Sub

        mciSendString("Open """ & sFileName & """ Type " & _
      Me.FindFormat(sFileName) & " Alias MedAls", 0, _
      0, 0)
        ' Setting Ready directly lets StartAudio play the file just opened, whatever the previous
        ' state was.
        intPlayerStatus = ePlayerStatus.Ready
        StartAudio()
    End Sub
End Class
