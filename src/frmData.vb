''' <summary>
''' Shown by clsADO.SetupDatabase when the data access components are missing. Downloaded is set
''' only when the user reports the download finished; SetupDatabase then tries the open again.
''' </summary>
Public Class frmData

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        Downloaded = True
        Me.Close()
    End Sub

End Class
