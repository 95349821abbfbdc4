<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNag
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lnkRegister As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkRegisterNow As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblBenefits As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblReg As System.Windows.Forms.Label
    Friend WithEvents tmrReg As System.Windows.Forms.Timer
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmNag))
        Me.lnkRegister = New System.Windows.Forms.LinkLabel
        Me.lblBenefits = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lnkRegisterNow = New System.Windows.Forms.LinkLabel
        Me.lblReg = New System.Windows.Forms.Label
        Me.tmrReg = New System.Windows.Forms.Timer(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lnkRegister
        '
        Me.lnkRegister.BackColor = System.Drawing.Color.White
        Me.lnkRegister.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkRegister.LinkArea = New System.Windows.Forms.LinkArea(200, 200)
        Me.lnkRegister.Location = New System.Drawing.Point(36, 112)
        Me.lnkRegister.Name = "lnkRegister"
        Me.lnkRegister.Size = New System.Drawing.Size(301, 80)
        Me.lnkRegister.TabIndex = 79
        Me.lnkRegister.Text = "We hope that you found this software to be useful.  If you continue to use this p" & _
            "roduct, we ask that you please register it."
        Me.lnkRegister.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBenefits
        '
        Me.lblBenefits.BackColor = System.Drawing.Color.White
        Me.lblBenefits.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblBenefits.Location = New System.Drawing.Point(35, 196)
        Me.lblBenefits.Name = "lblBenefits"
        Me.lblBenefits.Size = New System.Drawing.Size(290, 17)
        Me.lblBenefits.TabIndex = 80
        Me.lblBenefits.Text = "Benefits of registering Get It Done:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(44, 219)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(280, 17)
        Me.Label2.TabIndex = 82
        Me.Label2.Text = "- This annoying screen won't pop up anymore"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(44, 242)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(268, 16)
        Me.Label3.TabIndex = 83
        Me.Label3.Text = "- All registration reminders will be eliminated"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(44, 264)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(285, 16)
        Me.Label4.TabIndex = 84
        Me.Label4.Text = "- You may create an unlimited number of tasks"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(44, 286)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(293, 13)
        Me.Label5.TabIndex = 85
        Me.Label5.Text = "- Receive free updates of this product for 1 year"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(44, 308)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(280, 13)
        Me.Label6.TabIndex = 86
        '
        'lnkRegisterNow
        '
        Me.lnkRegisterNow.BackColor = System.Drawing.Color.White
        Me.lnkRegisterNow.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkRegisterNow.Location = New System.Drawing.Point(42, 344)
        Me.lnkRegisterNow.Name = "lnkRegisterNow"
        Me.lnkRegisterNow.Size = New System.Drawing.Size(184, 17)
        Me.lnkRegisterNow.TabIndex = 87
        Me.lnkRegisterNow.TabStop = True
        Me.lnkRegisterNow.Text = "Click Here to Register Now!"
        '
        'lblReg
        '
        Me.lblReg.BackColor = System.Drawing.Color.Black
        Me.lblReg.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReg.ForeColor = System.Drawing.Color.White
        Me.lblReg.Location = New System.Drawing.Point(338, 120)
        Me.lblReg.Name = "lblReg"
        Me.lblReg.Size = New System.Drawing.Size(10, 248)
        Me.lblReg.TabIndex = 88
        Me.lblReg.Text = "REGISTER TODAY"
        Me.lblReg.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tmrReg
        '
        Me.tmrReg.Enabled = True
        Me.tmrReg.Interval = 150
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(38, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(305, 23)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = "Thank you for using Get It Done!"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Black
        Me.btnClose.BackgroundImage = CType(resources.GetObject("btnClose.BackgroundImage"), System.Drawing.Image)
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.btnClose.Location = New System.Drawing.Point(233, 336)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 29)
        Me.btnClose.TabIndex = 91
        '
        'frmNag
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(377, 400)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose, Me.Label1, Me.lblReg, Me.lnkRegisterNow, Me.Label6, Me.Label5, Me.Label4, Me.Label3, Me.Label2, Me.lblBenefits, Me.lnkRegister})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmNag"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Get It Done"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
