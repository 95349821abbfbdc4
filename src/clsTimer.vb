Imports System.Threading

Public Class clsTimer

    ' Declarations - Below function needed for Win32 timing API
    Private Declare Function timeGetTime Lib "winmm.dll" () As Integer

    ''' <summary>
    ''' Both values are in milliseconds.
    ''' </summary>
    Protected i_ApiTimer As Integer = 0
    Protected i_StartTime As Integer = 0

    Public ReadOnly Property TimeCount() As Integer
        Get
            Return i_ApiTimer
        End Get
    End Property

    Public Sub StartTime()
        '  Capture API start time
        i_StartTime = timeGetTime()
    End Sub

    Public Sub StopTime()
        '  Calculate and set API elapsed time 
        i_ApiTimer = timeGetTime() - i_StartTime
    End Sub

    Public Sub ResetTimer()
        '  Reset the API timer
        i_ApiTimer = 0
    End Sub

End Class
