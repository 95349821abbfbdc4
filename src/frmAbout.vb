Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Form Variables "

    Private ClsClip1 As New Clipping
    ''' <summary>
    ''' Pointer position within the form at the last mouse press; OnMouseMove uses it to keep the
    ''' same point under the cursor while dragging.
    ''' </summary>
    Private mouse_offset As Point

#End Region

    Private Sub frmAbout_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' KeyPreview is on, so Enter and Escape reach the form before any control and both
        ' close the window. Nothing is passed as sender and e, so btnAction_Click must not
        ' read them.
        If e.KeyChar = ChrW(Keys.Enter) Or e.KeyChar = ChrW(Keys.Escape) Then btnAction_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Close is followed by Dispose, so this instance cannot be shown again. Keyboard and
    ''' registration paths call this with Nothing arguments.
    ''' </summary>
    Private Sub btnAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAction.Click
        Sound.PlayAudio(Application.StartupPath & "\Click.wav")
        Close()
        Dispose()
    End Sub

    Private Sub btnAction_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAction.MouseUp
        ' Release restores image 0; MouseDown shows image 1 as the pressed look.
        btnAction.BackgroundImage = MainForm.images.Images(0)
    End Sub

    Private Sub btnAction_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAction.MouseDown
        btnAction.BackgroundImage = MainForm.images.Images(1)
    End Sub

    ''' <summary>
    ''' ScanBitmap runs first on the same image that later becomes the background, and the remaining
    ''' Clipping calls follow it in this order.
    ''' </summary>
    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'initialize the clipping class
        ClsClip1.ScanBitmap(MainForm.picClip.Image)

        'set the size for the main window
        ClsClip1.SetFormScannedBitmapSize(Me)

        'set the background image
        Me.BackgroundImage = MainForm.picClip.Image

        'clip and set the picture boxes
        ClsClip1.ApplyScannedBitmap(MainForm.picClip.Image)

        'clip the background
        ClsClip1.ApplyScannedBitmapRegion(Me.Region)
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        mouse_offset = New Point(e.X, e.Y)
    End Sub

    ''' <summary>
    ''' e.X and e.Y are relative to the form, so the shift is pointer position minus press offset.
    ''' Example: pressed at (10,5), pointer now at (15,8), so the form moves by (5,3) and the
    ''' pointer returns to offset (10,5).
    ''' </summary>
    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Location = New Point( _
              Location.X + e.X - mouse_offset.X, _
              Location.Y + e.Y - mouse_offset.Y)
        End If
    End Sub

    ''' <summary>
    ''' After the modal dialog closes, the labels switch from the unregistered notice to the
    ''' registered name and number only if registration succeeded.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim RegForm As New frmRegister
        RegForm.ShowDialog()
        If Options.Registered Then
            lblRegistered.Visible = Not Options.Registered
            lblRegTo.Visible = Options.Registered
            lblRegTo.Text = "Registered To: " & Options.RegName
            lblRegNum.Text = "Registration Number: " & Options.RegNum
            lblRegNum.Visible = True
        End If
    End Sub

    Private Sub lnkMail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMail.LinkClicked
        Try
            ' A mailto target opens the system's default mail handler; any failure to start it
            ' shows a message instead of throwing.
            System.Diagnostics.Process.Start("mailto:support@vendor.example")
        Catch ex As Exception
            MsgBox("Unable to load default mail client")
        End Try
    End Sub

    Private Sub lnkCopyright_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCopyright.LinkClicked
        MsgBox("Warning: This computer program is protected by copyright law and international treaties. Unauthorized reproduction or distribution of this program, or any portion of it, may result in civil and criminal penalties.", MsgBoxStyle.Exclamation, "Copyright 2003 Zaltetor Software")
    End Sub

    Private Sub picRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRegister.Click
        Try
            Sound.PlayAudio(Application.StartupPath & "\Click.wav")
            Cursor = Cursors.WaitCursor
            Dim RegForm As New frmRegister
            RegForm.ShowDialog()
            ' Successful registration closes the about window through the same path as the close
            ' button.
            If Options.Registered Then btnAction_Click(Nothing, Nothing)
            Cursor = Cursors.Default
        Catch ex As Exception
            ' Errors are passed to ThrowError with the method name, message and stack trace.
            ThrowError("Error in: picRegister_Click" & vbNewLine & ex.Message & vbNewLine & vbNewLine & "Stack Info: " & vbNewLine & ex.StackTrace, False)
        End Try
    End Sub

    Private Sub picRegister_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRegister.MouseUp
        ' Images 24 and 25 are this picture's released and pressed looks.
        picRegister.BackgroundImage = MainForm.images.Images(24)
    End Sub

    Private Sub picRegister_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRegister.MouseDown
        picRegister.BackgroundImage = MainForm.images.Images(25)

    End Sub
End Class
