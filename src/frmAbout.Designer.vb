<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents lnkMail As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblRegistered As System.Windows.Forms.Label
    Friend WithEvents lblRegTo As System.Windows.Forms.Label
    Friend WithEvents lblRegNum As System.Windows.Forms.Label
    Friend WithEvents picRegister As System.Windows.Forms.Button
    Friend WithEvents lnkCopyright As System.Windows.Forms.LinkLabel
    Friend WithEvents btnAction As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAbout))
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblRegistered = New System.Windows.Forms.Label
        Me.lblRegTo = New System.Windows.Forms.Label
        Me.lblRegNum = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lnkMail = New System.Windows.Forms.LinkLabel
        Me.lnkCopyright = New System.Windows.Forms.LinkLabel
        Me.btnAction = New System.Windows.Forms.Button
        Me.picRegister = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Arial", 35.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(66, 141)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(274, 55)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Get It Done"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(263, 193)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Version 2.1"
        '
        'lblRegistered
        '
        Me.lblRegistered.BackColor = System.Drawing.Color.Red
        Me.lblRegistered.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblRegistered.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegistered.Location = New System.Drawing.Point(30, 80)
        Me.lblRegistered.Name = "lblRegistered"
        Me.lblRegistered.Size = New System.Drawing.Size(320, 24)
        Me.lblRegistered.TabIndex = 5
        Me.lblRegistered.Text = "This Product Is Not Registered"
        Me.lblRegistered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRegTo
        '
        Me.lblRegTo.BackColor = System.Drawing.Color.White
        Me.lblRegTo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegTo.Location = New System.Drawing.Point(73, 80)
        Me.lblRegTo.Name = "lblRegTo"
        Me.lblRegTo.Size = New System.Drawing.Size(216, 16)
        Me.lblRegTo.TabIndex = 64
        Me.lblRegTo.Text = "Registered To:"
        Me.lblRegTo.Visible = False
        '
        'lblRegNum
        '
        Me.lblRegNum.BackColor = System.Drawing.Color.White
        Me.lblRegNum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegNum.Location = New System.Drawing.Point(40, 96)
        Me.lblRegNum.Name = "lblRegNum"
        Me.lblRegNum.Size = New System.Drawing.Size(248, 16)
        Me.lblRegNum.TabIndex = 76
        Me.lblRegNum.Text = "Registration Number:"
        Me.lblRegNum.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(42, 239)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(305, 24)
        Me.Label4.TabIndex = 78
        Me.Label4.Text = "Your most indispensible tool for tracking what you need to accomplish, both at ho" & _
        "me and the office."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(40, 151)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(27, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 79
        Me.PictureBox1.TabStop = False
        '
        'lnkMail
        '
        Me.lnkMail.BackColor = System.Drawing.Color.White
        Me.lnkMail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkMail.LinkArea = New System.Windows.Forms.LinkArea(53, 100)
        Me.lnkMail.Location = New System.Drawing.Point(4, 335)
        Me.lnkMail.Name = "lnkMail"
        Me.lnkMail.Size = New System.Drawing.Size(238, 30)
        Me.lnkMail.TabIndex = 80
        Me.lnkMail.TabStop = True
        Me.lnkMail.Text = "Please send  questions, comments  and suggestions to support@vendor.example"
        Me.lnkMail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkCopyright
        '
        Me.lnkCopyright.AutoSize = True
        Me.lnkCopyright.BackColor = System.Drawing.Color.White
        Me.lnkCopyright.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkCopyright.LinkArea = New System.Windows.Forms.LinkArea(0, 14)
        Me.lnkCopyright.Location = New System.Drawing.Point(88, 270)
        Me.lnkCopyright.Name = "lnkCopyright"
        Me.lnkCopyright.Size = New System.Drawing.Size(214, 16)
        Me.lnkCopyright.TabIndex = 82
        Me.lnkCopyright.TabStop = True
        Me.lnkCopyright.Text = "Copyright 2003 Zaltetor Software"
        '
        'btnAction
        '
        Me.btnAction.BackColor = System.Drawing.Color.Black
        Me.btnAction.BackgroundImage = CType(resources.GetObject("btnAction.BackgroundImage"), System.Drawing.Image)
        Me.btnAction.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAction.Location = New System.Drawing.Point(251, 337)
        Me.btnAction.Name = "btnAction"
        Me.btnAction.Size = New System.Drawing.Size(90, 29)
        Me.btnAction.TabIndex = 0
        '
        'picRegister
        '
        Me.picRegister.BackColor = System.Drawing.Color.Black
        Me.picRegister.BackgroundImage = CType(resources.GetObject("picRegister.BackgroundImage"), System.Drawing.Image)
        Me.picRegister.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picRegister.Location = New System.Drawing.Point(251, 305)
        Me.picRegister.Name = "picRegister"
        Me.picRegister.Size = New System.Drawing.Size(90, 29)
        Me.picRegister.TabIndex = 85
        Me.picRegister.Visible = False
        '
        'frmAbout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(376, 398)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.picRegister, Me.btnAction, Me.lnkCopyright, Me.lnkMail, Me.PictureBox1, Me.Label4, Me.lblRegNum, Me.lblRegTo, Me.lblRegistered, Me.Label3, Me.Label2})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About Get It Done"
        Me.ResumeLayout(False)

    End Sub

End Class
