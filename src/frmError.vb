''' <summary>
''' Shown by ThrowError. A fatal error keeps the Exit button, which ends the program; otherwise
''' ThrowError turns it into OK, which only closes the dialog.
''' </summary>
Public Class frmError

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If btnExit.Text = "OK" Then
            Me.Close()
        Else
            End
        End If
    End Sub

End Class
