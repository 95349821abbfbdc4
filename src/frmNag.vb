''' <summary>
''' A nag window that takes its shape and background from MainForm.picClip's image and can be
''' dragged with the left mouse button. A timer slides lblReg down and shrinks it, and btnClose
''' stays locked until the label is gone. Both register links and the close button call
''' clsRegistry.SetAppPrev(False) and then end the whole application.
''' </summary>
Public Class frmNag
    Inherits System.Windows.Forms.Form

    Dim ClsClip1 As New Clipping

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' The scan runs first because the later ClsClip1 calls follow it. MyBase.OnLoad is not called,
    ''' so no Load event is raised.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Me.ClsClip1.ScanBitmap(CType(MainForm.picClip.Image, System.Drawing.Bitmap))
        Me.ClsClip1.SetFormScannedBitmapSize(Me)
        Me.BackgroundImage = MainForm.picClip.Image
        Me.ClsClip1.ApplyScannedBitmap(MainForm.picClip.Image)
        Me.ClsClip1.ApplyScannedBitmapRegion(Me.Region)

    End Sub

    ''' <summary>
    ''' Press point relative to the form, recorded in OnMouseDown and used as the drag anchor.
    ''' </summary>
    Private mouse_offset As Point

    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        mouse_offset = New Point(e.X, e.Y)
    End Sub

    ''' <summary>
    ''' Keeps the grabbed point under the cursor: with the form at (100,100), a press at (10,10) and
    ''' a move to (15,12), the form goes to (105,102).
    ''' </summary>
    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            Location = New Point(Me.Location.X + e.X - mouse_offset.X, _
            Me.Location.Y + e.Y - mouse_offset.Y)
        End If
    End Sub

    ''' <summary>
    ''' The application ends after the registration dialog closes, whatever the dialog returns.
    ''' </summary>
    Private Sub lnkRegister_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRegister.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Dim Frmregister As New frmRegister
        Frmregister.TopMost = True
        Me.Visible = False
        Frmregister.ShowDialog()
        clsRegistry.SetAppPrev(False)
        End

    End Sub

    Private Sub lnkRegisterNow_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRegisterNow.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Dim Frmregister As New frmRegister
        Frmregister.TopMost = True
        Me.Visible = False
        Frmregister.ShowDialog()
        clsRegistry.SetAppPrev(False)
        End

    End Sub

    ''' <summary>
    ''' Each tick speeds up while the interval is at least 4, for example 10, 7, 4, then 1 where it
    ''' stays. Below 4 pixels of height the label hides and the close button unlocks.
    ''' </summary>
    Private Sub tmrReg_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrReg.Tick
        lblReg.Top = lblReg.Top + 4
        lblReg.Height = lblReg.Height - 4
        If tmrReg.Interval >= 4 Then tmrReg.Interval = tmrReg.Interval - 3
        btnClose.Cursor = Cursors.No
        If lblReg.Height < 4 Then
            lblReg.Visible = False
            btnClose.Enabled = True
            btnClose.Cursor = Cursors.Hand
            tmrReg.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Clicks are ignored while the slide-out is still running.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If tmrReg.Enabled Then Exit Sub
        Sound.PlayAudio(Application.StartupPath & "\Click.wav")
        clsRegistry.SetAppPrev(False)
        End

    End Sub

    Private Sub btnClose_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnClose.MouseUp
        btnClose.BackgroundImage = MainForm.images.Images(4)
    End Sub

    ''' <summary>
    ''' Index 5 is the pressed image. MouseUp still restores index 4 while the timer runs.
    ''' </summary>
    Private Sub btnClose_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnClose.MouseDown
        If tmrReg.Enabled Then Exit Sub
        btnClose.BackgroundImage = MainForm.images.Images(5)
    End Sub

End Class
