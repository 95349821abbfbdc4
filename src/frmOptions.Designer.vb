Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOptions))
        Me.tabOptions = New System.Windows.Forms.TabControl
        Me.tpGeneral = New System.Windows.Forms.TabPage
        Me.tpAbout = New System.Windows.Forms.TabPage
        Me.tpCategory = New System.Windows.Forms.TabPage
        Me.cboUsers = New System.Windows.Forms.ComboBox
        Me.btnAlarm = New System.Windows.Forms.Button
        Me.txtAlarm = New System.Windows.Forms.TextBox
        Me.chkSaveSize = New System.Windows.Forms.CheckBox
        Me.chkHover = New System.Windows.Forms.CheckBox
        Me.lblActiveUser = New System.Windows.Forms.Label
        Me.lblAuto = New System.Windows.Forms.Label
        Me.lblBlock = New System.Windows.Forms.Label
        Me.openWav = New System.Windows.Forms.OpenFileDialog
        Me.ttip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lstCategory = New System.Windows.Forms.ListBox
        Me.cboCategory = New System.Windows.Forms.ComboBox
        Me.lblCatLoad = New System.Windows.Forms.Label
        Me.chkSound = New System.Windows.Forms.CheckBox
        Me.lblAddEdit = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboHide = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.cboStartUp = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tabOptions.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabOptions
        '
        Me.tabOptions.Controls.AddRange(New System.Windows.Forms.Control() {Me.tpGeneral, Me.tpAbout, Me.tpCategory})
        Me.tabOptions.Location = New System.Drawing.Point(9, 40)
        Me.tabOptions.Name = "tabOptions"
        Me.tabOptions.SelectedIndex = 0
        Me.tabOptions.Size = New System.Drawing.Size(348, 187)
        Me.tabOptions.TabIndex = 0
        '
        'tpGeneral
        '
        Me.tpGeneral.BackColor = System.Drawing.Color.LightBlue
        Me.tpGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tpGeneral.Name = "tpGeneral"
        Me.tpGeneral.Size = New System.Drawing.Size(340, 161)
        Me.tpGeneral.TabIndex = 0
        Me.tpGeneral.Text = "General"
        '
        'tpAbout
        '
        Me.tpAbout.Location = New System.Drawing.Point(4, 22)
        Me.tpAbout.Name = "tpAbout"
        Me.tpAbout.Size = New System.Drawing.Size(340, 161)
        Me.tpAbout.TabIndex = 4
        Me.tpAbout.Text = "About"
        '
        'tpCategory
        '
        Me.tpCategory.BackColor = System.Drawing.Color.LightBlue
        Me.tpCategory.Location = New System.Drawing.Point(4, 22)
        Me.tpCategory.Name = "tpCategory"
        Me.tpCategory.Size = New System.Drawing.Size(340, 161)
        Me.tpCategory.TabIndex = 3
        Me.tpCategory.Text = "Categories"
        '
        'cboUsers
        '
        Me.cboUsers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUsers.Location = New System.Drawing.Point(130, 10)
        Me.cboUsers.Name = "cboUsers"
        Me.cboUsers.Size = New System.Drawing.Size(139, 21)
        Me.cboUsers.TabIndex = 11
        '
        'btnAlarm
        '
        Me.btnAlarm.BackColor = System.Drawing.Color.LightGray
        Me.btnAlarm.Location = New System.Drawing.Point(276, 70)
        Me.btnAlarm.Name = "btnAlarm"
        Me.btnAlarm.Size = New System.Drawing.Size(52, 23)
        Me.btnAlarm.TabIndex = 9
        Me.btnAlarm.Text = "Select"
        '
        'txtAlarm
        '
        Me.txtAlarm.Location = New System.Drawing.Point(130, 72)
        Me.txtAlarm.Name = "txtAlarm"
        Me.txtAlarm.Size = New System.Drawing.Size(139, 20)
        Me.txtAlarm.TabIndex = 7
        Me.txtAlarm.Text = ""
        '
        'chkSaveSize
        '
        Me.chkSaveSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSaveSize.Location = New System.Drawing.Point(150, 106)
        Me.chkSaveSize.Name = "chkSaveSize"
        Me.chkSaveSize.Size = New System.Drawing.Size(184, 16)
        Me.chkSaveSize.TabIndex = 6
        Me.chkSaveSize.Text = "Save Size && Location On Exit"
        '
        'chkHover
        '
        Me.chkHover.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHover.Location = New System.Drawing.Point(150, 132)
        Me.chkHover.Name = "chkHover"
        Me.chkHover.Size = New System.Drawing.Size(123, 16)
        Me.chkHover.TabIndex = 2
        Me.chkHover.Text = "Hover Select Items In list"
        '
        'lblActiveUser
        '
        Me.lblActiveUser.AutoSize = True
        Me.lblActiveUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActiveUser.Location = New System.Drawing.Point(49, 16)
        Me.lblActiveUser.Name = "lblActiveUser"
        Me.lblActiveUser.Size = New System.Drawing.Size(75, 13)
        Me.lblActiveUser.TabIndex = 10
        Me.lblActiveUser.Text = "Current User:"
        '
        'lblAuto
        '
        Me.lblAuto.AutoSize = True
        Me.lblAuto.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuto.Location = New System.Drawing.Point(14, 241)
        Me.lblAuto.Name = "lblAuto"
        Me.lblAuto.Size = New System.Drawing.Size(202, 13)
        Me.lblAuto.TabIndex = 2
        Me.lblAuto.Text = "*Changes Take Effect Automatically*"
        '
        'lblBlock
        '
        Me.lblBlock.Location = New System.Drawing.Point(165, 39)
        Me.lblBlock.Name = "lblBlock"
        Me.lblBlock.Size = New System.Drawing.Size(200, 20)
        Me.lblBlock.TabIndex = 6
        '
        'ttip
        '
        Me.ttip.AutoPopDelay = 100
        Me.ttip.InitialDelay = 0
        Me.ttip.ReshowDelay = 100
        Me.ttip.ShowAlways = True
        '
        'lstCategory
        '
        Me.lstCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCategory.Location = New System.Drawing.Point(12, 20)
        Me.lstCategory.Name = "lstCategory"
        Me.lstCategory.Size = New System.Drawing.Size(156, 95)
        Me.lstCategory.TabIndex = 0
        '
        'cboCategory
        '
        Me.cboCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCategory.Location = New System.Drawing.Point(172, 110)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(177, 21)
        Me.cboCategory.TabIndex = 0
        '
        'lblCatLoad
        '
        Me.lblCatLoad.AutoSize = True
        Me.lblCatLoad.BackColor = System.Drawing.Color.White
        Me.lblCatLoad.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCatLoad.Location = New System.Drawing.Point(58, 112)
        Me.lblCatLoad.Name = "lblCatLoad"
        Me.lblCatLoad.Size = New System.Drawing.Size(116, 14)
        Me.lblCatLoad.TabIndex = 83
        Me.lblCatLoad.Text = "Category On Load:"
        '
        'chkSound
        '
        Me.chkSound.BackColor = System.Drawing.Color.White
        Me.chkSound.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSound.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSound.Location = New System.Drawing.Point(170, 186)
        Me.chkSound.Name = "chkSound"
        Me.chkSound.Size = New System.Drawing.Size(16, 16)
        Me.chkSound.TabIndex = 3
        '
        'lblAddEdit
        '
        Me.lblAddEdit.BackColor = System.Drawing.Color.White
        Me.lblAddEdit.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Bold)
        Me.lblAddEdit.ForeColor = System.Drawing.Color.Black
        Me.lblAddEdit.Location = New System.Drawing.Point(45, 78)
        Me.lblAddEdit.Name = "lblAddEdit"
        Me.lblAddEdit.Size = New System.Drawing.Size(285, 23)
        Me.lblAddEdit.TabIndex = 88
        Me.lblAddEdit.Text = "Options"
        Me.lblAddEdit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnDelete, Me.btnEdit, Me.btnAdd, Me.lstCategory})
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(57, 206)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(282, 126)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Categories"
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Black
        Me.btnDelete.BackgroundImage = CType(resources.GetObject("btnDelete.BackgroundImage"), System.Drawing.Image)
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelete.Location = New System.Drawing.Point(176, 84)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(90, 29)
        Me.btnDelete.TabIndex = 6
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.Black
        Me.btnEdit.BackgroundImage = CType(resources.GetObject("btnEdit.BackgroundImage"), System.Drawing.Image)
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEdit.Location = New System.Drawing.Point(176, 53)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(90, 29)
        Me.btnEdit.TabIndex = 5
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.Black
        Me.btnAdd.BackgroundImage = CType(resources.GetObject("btnAdd.BackgroundImage"), System.Drawing.Image)
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdd.Location = New System.Drawing.Point(176, 22)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(90, 29)
        Me.btnAdd.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(82, 163)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 14)
        Me.Label1.TabIndex = 93
        Me.Label1.Text = "Hide Behavior:"
        '
        'cboHide
        '
        Me.cboHide.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHide.Items.AddRange(New Object() {"System Tray Only", "Task Bar Only", "System Tray & Task bar"})
        Me.cboHide.Location = New System.Drawing.Point(172, 160)
        Me.cboHide.Name = "cboHide"
        Me.cboHide.Size = New System.Drawing.Size(177, 21)
        Me.cboHide.TabIndex = 2
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.Black
        Me.btnOK.BackgroundImage = CType(resources.GetObject("btnOK.BackgroundImage"), System.Drawing.Image)
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.Location = New System.Drawing.Point(152, 340)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 29)
        Me.btnOK.TabIndex = 7
        '
        'cboStartUp
        '
        Me.cboStartUp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStartUp.Items.AddRange(New Object() {"Do Not Launch Get It Done", "Launch Get It Done", "Launch, Hide in System Tray"})
        Me.cboStartUp.Location = New System.Drawing.Point(172, 135)
        Me.cboStartUp.Name = "cboStartUp"
        Me.cboStartUp.Size = New System.Drawing.Size(177, 21)
        Me.cboStartUp.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(34, 138)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(138, 14)
        Me.Label2.TabIndex = 95
        Me.Label2.Text = "When Windows Starts:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(54, 186)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(121, 14)
        Me.Label4.TabIndex = 97
        Me.Label4.Text = "Play Sound Effects:"
        '
        'frmOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(376, 398)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkSound, Me.Label4, Me.cboHide, Me.cboCategory, Me.cboStartUp, Me.Label2, Me.btnOK, Me.Label1, Me.lblCatLoad, Me.GroupBox1, Me.lblAddEdit})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.tabOptions.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboStartUp As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents cboHide As System.Windows.Forms.ComboBox
    Friend WithEvents lblCatLoad As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkSound As System.Windows.Forms.CheckBox
    Friend WithEvents lstCategory As System.Windows.Forms.ListBox
    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents tpAbout As System.Windows.Forms.TabPage
    Friend WithEvents ttip As System.Windows.Forms.ToolTip
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents openWav As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblActiveUser As System.Windows.Forms.Label
    Friend WithEvents cboUsers As System.Windows.Forms.ComboBox
    Friend WithEvents txtAlarm As System.Windows.Forms.TextBox
    Friend WithEvents btnAlarm As System.Windows.Forms.Button
    Friend WithEvents chkSaveSize As System.Windows.Forms.CheckBox
    Friend WithEvents lblBlock As System.Windows.Forms.Label
    Friend WithEvents tpGeneral As System.Windows.Forms.TabPage
    Friend WithEvents tabOptions As System.Windows.Forms.TabControl
    Friend WithEvents chkHover As System.Windows.Forms.CheckBox
    Friend WithEvents lblAuto As System.Windows.Forms.Label
    Friend WithEvents tpCategory As System.Windows.Forms.TabPage
    Friend WithEvents lblAddEdit As System.Windows.Forms.Label

End Class
