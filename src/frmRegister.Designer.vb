Partial Class frmRegister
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRegister))
        Me.Label1 = New System.Windows.Forms.Label
        Me.lnkRegister = New System.Windows.Forms.LinkLabel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lnkPrintForm = New System.Windows.Forms.LinkLabel
        Me.txtPrint = New System.Windows.Forms.TextBox
        Me.btnUnlock = New System.Windows.Forms.Button
        Me.lblAddEdit = New System.Windows.Forms.Label
        Me.btnAction = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 108)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(335, 75)
        Me.Label1.TabIndex = 72
        Me.Label1.Text = "Get rid of registration reminders and enjoy 'Get It Done' to its fullest.  Simply" & _
        " register your copy of 'Get It Done' today!"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lnkRegister
        '
        Me.lnkRegister.BackColor = System.Drawing.Color.White
        Me.lnkRegister.Font = New System.Drawing.Font("Arial", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkRegister.LinkArea = New System.Windows.Forms.LinkArea(0, 100)
        Me.lnkRegister.Location = New System.Drawing.Point(42, 179)
        Me.lnkRegister.Name = "lnkRegister"
        Me.lnkRegister.Size = New System.Drawing.Size(302, 27)
        Me.lnkRegister.TabIndex = 73
        Me.lnkRegister.TabStop = True
        Me.lnkRegister.Text = "Click Here to Register Online."
        Me.lnkRegister.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(48, 254)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 75
        Me.Label3.Text = "Zaltetor Software"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(48, 270)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label4.TabIndex = 76
        Me.Label4.Text = "P.O. Box 1234"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(48, 286)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(152, 16)
        Me.Label5.TabIndex = 77
        Me.Label5.Text = "Anytown, ST  00000"
        '
        'lnkPrintForm
        '
        Me.lnkPrintForm.BackColor = System.Drawing.Color.White
        Me.lnkPrintForm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkPrintForm.LinkArea = New System.Windows.Forms.LinkArea(4, 5)
        Me.lnkPrintForm.Location = New System.Drawing.Point(35, 210)
        Me.lnkPrintForm.Name = "lnkPrintForm"
        Me.lnkPrintForm.Size = New System.Drawing.Size(207, 52)
        Me.lnkPrintForm.TabIndex = 78
        Me.lnkPrintForm.TabStop = True
        Me.lnkPrintForm.Text = "Or, PRINT an order form and send the form along with a Check or Money Order for $1" & _
        "0 to the following address:"
        '
        'txtPrint
        '
        Me.txtPrint.Location = New System.Drawing.Point(16, 16)
        Me.txtPrint.Multiline = True
        Me.txtPrint.Name = "txtPrint"
        Me.txtPrint.Size = New System.Drawing.Size(40, 32)
        Me.txtPrint.TabIndex = 79
        Me.txtPrint.Text = ""
        Me.txtPrint.Visible = False
        '
        'btnUnlock
        '
        Me.btnUnlock.BackColor = System.Drawing.Color.Silver
        Me.btnUnlock.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnUnlock.Enabled = False
        Me.btnUnlock.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnlock.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUnlock.Location = New System.Drawing.Point(169, 339)
        Me.btnUnlock.Name = "btnUnlock"
        Me.btnUnlock.Size = New System.Drawing.Size(180, 25)
        Me.btnUnlock.TabIndex = 1
        Me.btnUnlock.Text = "Click Here After Entering Key"
        '
        'lblAddEdit
        '
        Me.lblAddEdit.BackColor = System.Drawing.Color.White
        Me.lblAddEdit.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Bold)
        Me.lblAddEdit.ForeColor = System.Drawing.Color.Black
        Me.lblAddEdit.Location = New System.Drawing.Point(45, 82)
        Me.lblAddEdit.Name = "lblAddEdit"
        Me.lblAddEdit.Size = New System.Drawing.Size(285, 23)
        Me.lblAddEdit.TabIndex = 81
        Me.lblAddEdit.Text = "Registration"
        Me.lblAddEdit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAction
        '
        Me.btnAction.BackColor = System.Drawing.Color.Black
        Me.btnAction.BackgroundImage = CType(resources.GetObject("btnAction.BackgroundImage"), System.Drawing.Bitmap)
        Me.btnAction.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAction.Location = New System.Drawing.Point(242, 267)
        Me.btnAction.Name = "btnAction"
        Me.btnAction.Size = New System.Drawing.Size(90, 29)
        Me.btnAction.TabIndex = 85
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(36, 344)
        Me.TextBox1.MaxLength = 17
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(126, 20)
        Me.TextBox1.TabIndex = 86
        Me.TextBox1.Text = "XXXXXXX-XXXX-XXXX"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(34, 328)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 13)
        Me.Label2.TabIndex = 87
        Me.Label2.Text = "Enter Registration Key"
        '
        'frmRegister
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(376, 398)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label2, Me.TextBox1, Me.btnAction, Me.lblAddEdit, Me.Label1, Me.txtPrint, Me.Label3, Me.lnkPrintForm, Me.Label5, Me.Label4, Me.lnkRegister, Me.btnUnlock})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmRegister"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Register Get It Done"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblAddEdit As System.Windows.Forms.Label
    Friend WithEvents txtPrint As System.Windows.Forms.TextBox
    Friend WithEvents btnAction As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lnkRegister As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkPrintForm As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btnUnlock As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
