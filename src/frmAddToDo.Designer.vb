Partial Class frmAddToDo
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblPriority As System.Windows.Forms.Label
    Friend WithEvents lblTitleToDo As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblLink As System.Windows.Forms.Label
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents tbPri As System.Windows.Forms.TrackBar
    Friend WithEvents txtLink As System.Windows.Forms.TextBox
    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents chkComplete As System.Windows.Forms.CheckBox
    Friend WithEvents lblHttp As System.Windows.Forms.Label
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnAction As System.Windows.Forms.Button
    Friend WithEvents TT As System.Windows.Forms.ToolTip
    Friend WithEvents lblPri As System.Windows.Forms.Label
    Friend WithEvents lblAddEdit As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblCat As System.Windows.Forms.Label

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAddToDo))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
        Me.lblHttp = New System.Windows.Forms.Label
        Me.lblLink = New System.Windows.Forms.Label
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblCategory = New System.Windows.Forms.Label
        Me.lblPri = New System.Windows.Forms.Label
        Me.lblPriority = New System.Windows.Forms.Label
        Me.lblTitleToDo = New System.Windows.Forms.Label
        Me.txtLink = New System.Windows.Forms.TextBox
        Me.cboCategory = New System.Windows.Forms.ComboBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.tbPri = New System.Windows.Forms.TrackBar
        Me.chkComplete = New System.Windows.Forms.CheckBox
        Me.lblAddEdit = New System.Windows.Forms.Label
        Me.lblID = New System.Windows.Forms.Label
        Me.lblCat = New System.Windows.Forms.Label
        Me.btnAction = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        CType(Me.tbPri, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblHttp
        '
        Me.lblHttp.Location = New System.Drawing.Point(88, 152)
        Me.lblHttp.Name = "lblHttp"
        Me.lblHttp.Size = New System.Drawing.Size(33, 20)
        Me.lblHttp.TabIndex = 42
        Me.lblHttp.Text = "http://"
        Me.lblHttp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLink
        '
        Me.lblLink.AutoSize = True
        Me.lblLink.BackColor = System.Drawing.Color.White
        Me.lblLink.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLink.Location = New System.Drawing.Point(57, 224)
        Me.lblLink.Name = "lblLink"
        Me.lblLink.Size = New System.Drawing.Size(59, 14)
        Me.lblLink.TabIndex = 59
        Me.lblLink.Text = "Web link:"
        Me.lblLink.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.BackColor = System.Drawing.Color.White
        Me.lblDescription.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.ForeColor = System.Drawing.Color.Black
        Me.lblDescription.Location = New System.Drawing.Point(43, 168)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(77, 14)
        Me.lblDescription.TabIndex = 45
        Me.lblDescription.Text = "Description:"
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.BackColor = System.Drawing.Color.White
        Me.lblCategory.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCategory.ForeColor = System.Drawing.Color.Black
        Me.lblCategory.Location = New System.Drawing.Point(55, 140)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(62, 14)
        Me.lblCategory.TabIndex = 54
        Me.lblCategory.Text = "Category:"
        '
        'lblPri
        '
        Me.lblPri.AutoSize = True
        Me.lblPri.BackColor = System.Drawing.Color.White
        Me.lblPri.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPri.ForeColor = System.Drawing.Color.Black
        Me.lblPri.Location = New System.Drawing.Point(80, 264)
        Me.lblPri.Name = "lblPri"
        Me.lblPri.Size = New System.Drawing.Size(11, 14)
        Me.lblPri.TabIndex = 52
        Me.lblPri.Text = "5"
        '
        'lblPriority
        '
        Me.lblPriority.AutoSize = True
        Me.lblPriority.BackColor = System.Drawing.Color.White
        Me.lblPriority.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPriority.ForeColor = System.Drawing.Color.Black
        Me.lblPriority.Location = New System.Drawing.Point(65, 247)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(52, 14)
        Me.lblPriority.TabIndex = 51
        Me.lblPriority.Text = "Priority:"
        '
        'lblTitleToDo
        '
        Me.lblTitleToDo.AutoSize = True
        Me.lblTitleToDo.BackColor = System.Drawing.Color.White
        Me.lblTitleToDo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitleToDo.ForeColor = System.Drawing.Color.Black
        Me.lblTitleToDo.Location = New System.Drawing.Point(80, 114)
        Me.lblTitleToDo.Name = "lblTitleToDo"
        Me.lblTitleToDo.Size = New System.Drawing.Size(34, 14)
        Me.lblTitleToDo.TabIndex = 44
        Me.lblTitleToDo.Text = "Title:"
        '
        'txtLink
        '
        Me.txtLink.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLink.Location = New System.Drawing.Point(128, 221)
        Me.txtLink.MaxLength = 254
        Me.txtLink.Name = "txtLink"
        Me.txtLink.Size = New System.Drawing.Size(199, 20)
        Me.txtLink.TabIndex = 3
        Me.txtLink.Text = "http://www.sample.example"
        '
        'cboCategory
        '
        Me.cboCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCategory.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCategory.Location = New System.Drawing.Point(128, 136)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(200, 22)
        Me.cboCategory.TabIndex = 1
        '
        'txtDescription
        '
        Me.txtDescription.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.Location = New System.Drawing.Point(128, 165)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(200, 46)
        Me.txtDescription.TabIndex = 2
        Me.txtDescription.Text = ""
        '
        'txtTitle
        '
        Me.txtTitle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle.Location = New System.Drawing.Point(128, 110)
        Me.txtTitle.MaxLength = 149
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(200, 20)
        Me.txtTitle.TabIndex = 0
        Me.txtTitle.Text = ""
        '
        'tbPri
        '
        Me.tbPri.BackColor = System.Drawing.Color.White
        Me.tbPri.LargeChange = 1
        Me.tbPri.Location = New System.Drawing.Point(120, 248)
        Me.tbPri.Minimum = 1
        Me.tbPri.Name = "tbPri"
        Me.tbPri.Size = New System.Drawing.Size(216, 45)
        Me.tbPri.TabIndex = 4
        Me.tbPri.Value = 5
        '
        'chkComplete
        '
        Me.chkComplete.BackColor = System.Drawing.Color.White
        Me.chkComplete.CheckAlign = System.Drawing.ContentAlignment.BottomRight
        Me.chkComplete.Enabled = False
        Me.chkComplete.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkComplete.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chkComplete.Location = New System.Drawing.Point(56, 295)
        Me.chkComplete.Name = "chkComplete"
        Me.chkComplete.Size = New System.Drawing.Size(88, 19)
        Me.chkComplete.TabIndex = 5
        Me.chkComplete.Text = "Complete:    "
        Me.chkComplete.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblAddEdit
        '
        Me.lblAddEdit.BackColor = System.Drawing.Color.White
        Me.lblAddEdit.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Bold)
        Me.lblAddEdit.ForeColor = System.Drawing.Color.Black
        Me.lblAddEdit.Location = New System.Drawing.Point(53, 77)
        Me.lblAddEdit.Name = "lblAddEdit"
        Me.lblAddEdit.Size = New System.Drawing.Size(285, 23)
        Me.lblAddEdit.TabIndex = 63
        Me.lblAddEdit.Text = "Add/Edit Task"
        Me.lblAddEdit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblID
        '
        Me.lblID.Location = New System.Drawing.Point(16, 72)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(16, 16)
        Me.lblID.TabIndex = 65
        Me.lblID.Visible = False
        '
        'lblCat
        '
        Me.lblCat.AutoSize = True
        Me.lblCat.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat.Location = New System.Drawing.Point(11, 11)
        Me.lblCat.Name = "lblCat"
        Me.lblCat.Size = New System.Drawing.Size(10, 13)
        Me.lblCat.TabIndex = 29
        Me.lblCat.Text = "0"
        Me.lblCat.Visible = False
        '
        'btnAction
        '
        Me.btnAction.BackColor = System.Drawing.Color.Black
        Me.btnAction.BackgroundImage = CType(resources.GetObject("btnAction.BackgroundImage"), System.Drawing.Image)
        Me.btnAction.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAction.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAction.Location = New System.Drawing.Point(146, 335)
        Me.btnAction.Name = "btnAction"
        Me.btnAction.Size = New System.Drawing.Size(90, 29)
        Me.btnAction.TabIndex = 6
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Black
        Me.btnCancel.BackgroundImage = CType(resources.GetObject("btnCancel.BackgroundImage"), System.Drawing.Image)
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(239, 335)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 29)
        Me.btnCancel.TabIndex = 7
        '
        'frmAddToDo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Gray
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(378, 400)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnCancel, Me.btnAction, Me.lblID, Me.lblAddEdit, Me.chkComplete, Me.lblLink, Me.lblDescription, Me.lblCategory, Me.lblPri, Me.lblPriority, Me.lblTitleToDo, Me.tbPri, Me.txtLink, Me.cboCategory, Me.txtDescription, Me.txtTitle})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmAddToDo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add/Edit Task"
        CType(Me.tbPri, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
