Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblItem As System.Windows.Forms.Label
    Friend WithEvents images As System.Windows.Forms.ImageList
    Public WithEvents picClip As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtLink As System.Windows.Forms.TextBox
    Friend WithEvents picClipMain As System.Windows.Forms.PictureBox
    Friend WithEvents lblLink As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents picEXIT As System.Windows.Forms.Button
    Friend WithEvents picMinimize As System.Windows.Forms.Button
    Friend WithEvents cmToDo As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuEditToDo As System.Windows.Forms.MenuItem
    Friend WithEvents picAbout As System.Windows.Forms.Button
    Friend WithEvents mnuDeleteToDo As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAddToDo As System.Windows.Forms.MenuItem
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents picPrint As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents picOptions As System.Windows.Forms.Button
    Friend WithEvents ttLstToDo As System.Windows.Forms.ToolTip
    Friend WithEvents lblToDoCategory As System.Windows.Forms.Label
    Friend WithEvents lstToDo As System.Windows.Forms.ListView
    Friend WithEvents picNewTask As System.Windows.Forms.Button
    Friend WithEvents colStatus As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPriority As System.Windows.Forms.ColumnHeader
    Friend WithEvents cboToDoCategory As System.Windows.Forms.ComboBox
    Friend WithEvents cboToDoView As System.Windows.Forms.ComboBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblSelected As System.Windows.Forms.Label
    Friend WithEvents picCover As System.Windows.Forms.PictureBox
    Friend WithEvents btnGo As System.Windows.Forms.PictureBox
    Friend WithEvents mnuAddNoSelected As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuAddTask2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrint2 As System.Windows.Forms.MenuItem
    Friend WithEvents colCategory As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents colTitle As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents lnkRegister As System.Windows.Forms.LinkLabel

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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.cmToDo = New System.Windows.Forms.ContextMenu
        Me.mnuAddToDo = New System.Windows.Forms.MenuItem
        Me.mnuEditToDo = New System.Windows.Forms.MenuItem
        Me.mnuDeleteToDo = New System.Windows.Forms.MenuItem
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ttLstToDo = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblToDoCategory = New System.Windows.Forms.Label
        Me.lstToDo = New System.Windows.Forms.ListView
        Me.colStatus = New System.Windows.Forms.ColumnHeader
        Me.colPriority = New System.Windows.Forms.ColumnHeader
        Me.colTitle = New System.Windows.Forms.ColumnHeader
        Me.colCategory = New System.Windows.Forms.ColumnHeader
        Me.cboToDoCategory = New System.Windows.Forms.ComboBox
        Me.cboToDoView = New System.Windows.Forms.ComboBox
        Me.lblSelected = New System.Windows.Forms.Label
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblLink = New System.Windows.Forms.Label
        Me.txtLink = New System.Windows.Forms.TextBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblItem = New System.Windows.Forms.Label
        Me.picCover = New System.Windows.Forms.PictureBox
        Me.mnuAddNoSelected = New System.Windows.Forms.ContextMenu
        Me.mnuAddTask2 = New System.Windows.Forms.MenuItem
        Me.mnuPrint2 = New System.Windows.Forms.MenuItem
        Me.picClipMain = New System.Windows.Forms.PictureBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lnkRegister = New System.Windows.Forms.LinkLabel
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnEdit = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.images = New System.Windows.Forms.ImageList(Me.components)
        Me.btnGo = New System.Windows.Forms.PictureBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.picNewTask = New System.Windows.Forms.Button
        Me.picOptions = New System.Windows.Forms.Button
        Me.picPrint = New System.Windows.Forms.Button
        Me.picAbout = New System.Windows.Forms.Button
        Me.picMinimize = New System.Windows.Forms.Button
        Me.picEXIT = New System.Windows.Forms.Button
        Me.picClip = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'cmToDo
        '
        Me.cmToDo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAddToDo, Me.mnuEditToDo, Me.mnuDeleteToDo})
        '
        'mnuAddToDo
        '
        Me.mnuAddToDo.Index = 0
        Me.mnuAddToDo.Text = "Add New Task"
        '
        'mnuEditToDo
        '
        Me.mnuEditToDo.Index = 1
        Me.mnuEditToDo.Text = "Edit Task"
        '
        'mnuDeleteToDo
        '
        Me.mnuDeleteToDo.Index = 2
        Me.mnuDeleteToDo.Text = "Delete Task"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "?"
        Me.ColumnHeader1.Width = 20
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 0
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "!"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 25
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "To Do"
        Me.ColumnHeader4.Width = 150
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Width = 0
        '
        'ttLstToDo
        '
        Me.ttLstToDo.ShowAlways = True
        '
        'lblToDoCategory
        '
        Me.lblToDoCategory.AutoSize = True
        Me.lblToDoCategory.BackColor = System.Drawing.Color.White
        Me.lblToDoCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToDoCategory.ForeColor = System.Drawing.Color.Black
        Me.lblToDoCategory.Location = New System.Drawing.Point(74, 165)
        Me.lblToDoCategory.Name = "lblToDoCategory"
        Me.lblToDoCategory.Size = New System.Drawing.Size(55, 13)
        Me.lblToDoCategory.TabIndex = 20
        Me.lblToDoCategory.Text = "Category:"
        '
        'lstToDo
        '
        Me.lstToDo.AutoArrange = False
        Me.lstToDo.BackColor = System.Drawing.Color.White
        Me.lstToDo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstToDo.CheckBoxes = True
        Me.lstToDo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colStatus, Me.colPriority, Me.colTitle, Me.colCategory})
        Me.lstToDo.FullRowSelect = True
        Me.lstToDo.GridLines = True
        Me.lstToDo.HideSelection = False
        Me.lstToDo.Location = New System.Drawing.Point(72, 184)
        Me.lstToDo.MultiSelect = False
        Me.lstToDo.Name = "lstToDo"
        Me.lstToDo.Size = New System.Drawing.Size(320, 224)
        Me.lstToDo.TabIndex = 0
        Me.lstToDo.View = System.Windows.Forms.View.Details
        '
        'colStatus
        '
        Me.colStatus.Text = "?"
        Me.colStatus.Width = 20
        '
        'colPriority
        '
        Me.colPriority.Text = "!"
        Me.colPriority.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colPriority.Width = 25
        '
        'colTitle
        '
        Me.colTitle.Text = "To Do"
        Me.colTitle.Width = 169
        '
        'colCategory
        '
        Me.colCategory.Text = "Category"
        Me.colCategory.Width = 85
        '
        'cboToDoCategory
        '
        Me.cboToDoCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboToDoCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboToDoCategory.Location = New System.Drawing.Point(135, 161)
        Me.cboToDoCategory.Name = "cboToDoCategory"
        Me.cboToDoCategory.Size = New System.Drawing.Size(160, 21)
        Me.cboToDoCategory.TabIndex = 2
        '
        'cboToDoView
        '
        Me.cboToDoView.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboToDoView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboToDoView.Items.AddRange(New Object() {"Incomplete", "Completed", "All"})
        Me.cboToDoView.Location = New System.Drawing.Point(297, 161)
        Me.cboToDoView.Name = "cboToDoView"
        Me.cboToDoView.Size = New System.Drawing.Size(86, 21)
        Me.cboToDoView.TabIndex = 3
        '
        'lblSelected
        '
        Me.lblSelected.AutoSize = True
        Me.lblSelected.BackColor = System.Drawing.Color.Transparent
        Me.lblSelected.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelected.Location = New System.Drawing.Point(72, 408)
        Me.lblSelected.Name = "lblSelected"
        Me.lblSelected.Size = New System.Drawing.Size(87, 13)
        Me.lblSelected.TabIndex = 27
        Me.lblSelected.Text = "Selected Task: "
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.Location = New System.Drawing.Point(86, 426)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(70, 13)
        Me.lblDescription.TabIndex = 28
        Me.lblDescription.Text = "Description:"
        '
        'lblLink
        '
        Me.lblLink.AutoSize = True
        Me.lblLink.BackColor = System.Drawing.Color.Transparent
        Me.lblLink.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLink.Location = New System.Drawing.Point(125, 488)
        Me.lblLink.Name = "lblLink"
        Me.lblLink.Size = New System.Drawing.Size(31, 13)
        Me.lblLink.TabIndex = 29
        Me.lblLink.Text = "Link:"
        '
        'txtLink
        '
        Me.txtLink.Location = New System.Drawing.Point(160, 484)
        Me.txtLink.Name = "txtLink"
        Me.txtLink.Size = New System.Drawing.Size(176, 20)
        Me.txtLink.TabIndex = 31
        Me.txtLink.Text = "http://www.zaltetor.com"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(160, 424)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(232, 58)
        Me.txtDescription.TabIndex = 32
        Me.txtDescription.Text = ""
        '
        'lblItem
        '
        Me.lblItem.AutoSize = True
        Me.lblItem.BackColor = System.Drawing.Color.Transparent
        Me.lblItem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem.Location = New System.Drawing.Point(160, 408)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(0, 13)
        Me.lblItem.TabIndex = 33
        '
        'picCover
        '
        Me.picCover.BackColor = System.Drawing.Color.White
        Me.picCover.Location = New System.Drawing.Point(71, 409)
        Me.picCover.Name = "picCover"
        Me.picCover.Size = New System.Drawing.Size(320, 96)
        Me.picCover.TabIndex = 34
        Me.picCover.TabStop = False
        '
        'mnuAddNoSelected
        '
        Me.mnuAddNoSelected.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAddTask2, Me.mnuPrint2})
        '
        'mnuAddTask2
        '
        Me.mnuAddTask2.Index = 0
        Me.mnuAddTask2.Text = "Add New Task"
        '
        'mnuPrint2
        '
        Me.mnuPrint2.Index = 1
        Me.mnuPrint2.Text = "Print List"
        '
        'picClipMain
        '
        Me.picClipMain.Image = CType(resources.GetObject("picClipMain.Image"), System.Drawing.Bitmap)
        Me.picClipMain.Location = New System.Drawing.Point(9, 10)
        Me.picClipMain.Name = "picClipMain"
        Me.picClipMain.Size = New System.Drawing.Size(88, 112)
        Me.picClipMain.TabIndex = 46
        Me.picClipMain.TabStop = False
        Me.picClipMain.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.Items.AddRange(New Object() {"Password", "Export to SCV, Excel, XML", "Reminder, Alarm, Deadline", "Multiple Files/Links", "Print Preview/Crystal?", "Edit Categories on Drop Down?", "Import data on upgrades", "Add Help Section", "Inherit ClibBoard", "Resize Form?", "put in StartUp? on start if items "})
        Me.ListBox1.Location = New System.Drawing.Point(36, 30)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(132, 95)
        Me.ListBox1.TabIndex = 47
        Me.ListBox1.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(31, 551)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(177, 13)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "Copyright 2003 Zaltetor Software"
        '
        'lnkRegister
        '
        Me.lnkRegister.BackColor = System.Drawing.Color.Transparent
        Me.lnkRegister.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkRegister.ForeColor = System.Drawing.Color.White
        Me.lnkRegister.LinkColor = System.Drawing.Color.Blue
        Me.lnkRegister.Location = New System.Drawing.Point(104, 424)
        Me.lnkRegister.Name = "lnkRegister"
        Me.lnkRegister.Size = New System.Drawing.Size(264, 64)
        Me.lnkRegister.TabIndex = 54
        Me.lnkRegister.TabStop = True
        Me.lnkRegister.Text = "This Product Is Not Registered. Click Here To Register!"
        Me.lnkRegister.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(118, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(193, 34)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "Get It Done"
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(32, 202)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(33, 18)
        Me.btnEdit.TabIndex = 1
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(305, 127)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 16)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Version 2.1"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Bitmap)
        Me.PictureBox1.Location = New System.Drawing.Point(84, 111)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(29, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 58
        Me.PictureBox1.TabStop = False
        '
        'images
        '
        Me.images.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.images.ImageSize = New System.Drawing.Size(90, 29)
        Me.images.ImageStream = CType(resources.GetObject("images.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.images.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnGo
        '
        Me.btnGo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGo.Image = CType(resources.GetObject("btnGo.Image"), System.Drawing.Bitmap)
        Me.btnGo.Location = New System.Drawing.Point(340, 484)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(49, 18)
        Me.btnGo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnGo.TabIndex = 59
        Me.btnGo.TabStop = False
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(49, 18)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'picNewTask
        '
        Me.picNewTask.BackColor = System.Drawing.Color.Black
        Me.picNewTask.BackgroundImage = CType(resources.GetObject("picNewTask.BackgroundImage"), System.Drawing.Bitmap)
        Me.picNewTask.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picNewTask.Location = New System.Drawing.Point(28, 512)
        Me.picNewTask.Name = "picNewTask"
        Me.picNewTask.Size = New System.Drawing.Size(90, 29)
        Me.picNewTask.TabIndex = 4
        '
        'picOptions
        '
        Me.picOptions.BackColor = System.Drawing.Color.Black
        Me.picOptions.BackgroundImage = CType(resources.GetObject("picOptions.BackgroundImage"), System.Drawing.Bitmap)
        Me.picOptions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picOptions.Location = New System.Drawing.Point(120, 512)
        Me.picOptions.Name = "picOptions"
        Me.picOptions.Size = New System.Drawing.Size(90, 29)
        Me.picOptions.TabIndex = 5
        '
        'picPrint
        '
        Me.picPrint.BackColor = System.Drawing.Color.Black
        Me.picPrint.BackgroundImage = CType(resources.GetObject("picPrint.BackgroundImage"), System.Drawing.Bitmap)
        Me.picPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPrint.Location = New System.Drawing.Point(212, 512)
        Me.picPrint.Name = "picPrint"
        Me.picPrint.Size = New System.Drawing.Size(90, 29)
        Me.picPrint.TabIndex = 6
        '
        'picAbout
        '
        Me.picAbout.BackColor = System.Drawing.Color.Black
        Me.picAbout.BackgroundImage = CType(resources.GetObject("picAbout.BackgroundImage"), System.Drawing.Bitmap)
        Me.picAbout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picAbout.Location = New System.Drawing.Point(304, 512)
        Me.picAbout.Name = "picAbout"
        Me.picAbout.Size = New System.Drawing.Size(90, 29)
        Me.picAbout.TabIndex = 7
        '
        'picMinimize
        '
        Me.picMinimize.BackColor = System.Drawing.Color.Black
        Me.picMinimize.BackgroundImage = CType(resources.GetObject("picMinimize.BackgroundImage"), System.Drawing.Bitmap)
        Me.picMinimize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMinimize.Location = New System.Drawing.Point(212, 542)
        Me.picMinimize.Name = "picMinimize"
        Me.picMinimize.Size = New System.Drawing.Size(90, 29)
        Me.picMinimize.TabIndex = 8
        '
        'picEXIT
        '
        Me.picEXIT.BackColor = System.Drawing.Color.Black
        Me.picEXIT.BackgroundImage = CType(resources.GetObject("picEXIT.BackgroundImage"), System.Drawing.Bitmap)
        Me.picEXIT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picEXIT.Location = New System.Drawing.Point(304, 542)
        Me.picEXIT.Name = "picEXIT"
        Me.picEXIT.Size = New System.Drawing.Size(90, 29)
        Me.picEXIT.TabIndex = 9
        '
        'picClip
        '
        Me.picClip.BackColor = System.Drawing.Color.Black
        Me.picClip.Image = CType(resources.GetObject("picClip.Image"), System.Drawing.Bitmap)
        Me.picClip.Location = New System.Drawing.Point(282, 11)
        Me.picClip.Name = "picClip"
        Me.picClip.Size = New System.Drawing.Size(133, 70)
        Me.picClip.TabIndex = 79
        Me.picClip.TabStop = False
        Me.picClip.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Bitmap)
        Me.ClientSize = New System.Drawing.Size(426, 580)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.picClip, Me.picEXIT, Me.picMinimize, Me.picAbout, Me.picPrint, Me.picOptions, Me.picNewTask, Me.lnkRegister, Me.picCover, Me.btnGo, Me.PictureBox1, Me.Label3, Me.Label1, Me.lblLink, Me.lblDescription, Me.lblSelected, Me.lblToDoCategory, Me.btnEdit, Me.Label2, Me.ListBox1, Me.picClipMain, Me.lblItem, Me.txtDescription, Me.txtLink, Me.lstToDo, Me.cboToDoCategory, Me.cboToDoView})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Get It Done v2.1"
        Me.ResumeLayout(False)

    End Sub

End Class
