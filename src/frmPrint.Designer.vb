Partial Class frmPrint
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrint))
        Me.chkTimeStamp = New System.Windows.Forms.CheckBox()
        Me.lblSort = New System.Windows.Forms.Label()
        Me.lblShow = New System.Windows.Forms.Label()
        Me.lblCategory = New System.Windows.Forms.Label()
        Me.cboSort = New System.Windows.Forms.ComboBox()
        Me.lblCat = New System.Windows.Forms.Label()
        Me.cboShow = New System.Windows.Forms.ComboBox()
        Me.txtPrint = New System.Windows.Forms.TextBox()
        Me.chkDescriptions = New System.Windows.Forms.CheckBox()
        Me.cboCategory = New System.Windows.Forms.ComboBox()
        Me.lblAddEdit = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.chkLink = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'chkTimeStamp
        '
        Me.chkTimeStamp.BackColor = System.Drawing.Color.White
        Me.chkTimeStamp.Checked = True
        Me.chkTimeStamp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTimeStamp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTimeStamp.Location = New System.Drawing.Point(128, 281)
        Me.chkTimeStamp.Name = "chkTimeStamp"
        Me.chkTimeStamp.Size = New System.Drawing.Size(147, 15)
        Me.chkTimeStamp.TabIndex = 5
        Me.chkTimeStamp.Text = "Include Time Stamp"
        '
        'lblSort
        '
        Me.lblSort.AutoSize = True
        Me.lblSort.BackColor = System.Drawing.Color.White
        Me.lblSort.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSort.Location = New System.Drawing.Point(72, 200)
        Me.lblSort.Name = "lblSort"
        Me.lblSort.Size = New System.Drawing.Size(53, 14)
        Me.lblSort.TabIndex = 78
        Me.lblSort.Text = "Sort By:"
        Me.lblSort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblShow
        '
        Me.lblShow.AutoSize = True
        Me.lblShow.BackColor = System.Drawing.Color.White
        Me.lblShow.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShow.Location = New System.Drawing.Point(80, 160)
        Me.lblShow.Name = "lblShow"
        Me.lblShow.Size = New System.Drawing.Size(42, 14)
        Me.lblShow.TabIndex = 75
        Me.lblShow.Text = "Show:"
        Me.lblShow.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.BackColor = System.Drawing.Color.White
        Me.lblCategory.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCategory.Location = New System.Drawing.Point(64, 124)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(62, 14)
        Me.lblCategory.TabIndex = 71
        Me.lblCategory.Text = "Category:"
        '
        'cboSort
        '
        Me.cboSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSort.Items.AddRange(New Object() {"Status", "Status (Descending)", "Priority", "Priority (Descending)", "Title", "Title (Descending)", "Category", "Category (Descending)"})
        Me.cboSort.Location = New System.Drawing.Point(128, 200)
        Me.cboSort.Name = "cboSort"
        Me.cboSort.Size = New System.Drawing.Size(178, 21)
        Me.cboSort.TabIndex = 2
        '
        'lblCat
        '
        Me.lblCat.BackColor = System.Drawing.Color.White
        Me.lblCat.Location = New System.Drawing.Point(80, 248)
        Me.lblCat.Name = "lblCat"
        Me.lblCat.Size = New System.Drawing.Size(12, 16)
        Me.lblCat.TabIndex = 77
        Me.lblCat.Text = "0"
        Me.lblCat.Visible = False
        '
        'cboShow
        '
        Me.cboShow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShow.Items.AddRange(New Object() {"Incomplete", "Complete", "All"})
        Me.cboShow.Location = New System.Drawing.Point(128, 160)
        Me.cboShow.Name = "cboShow"
        Me.cboShow.Size = New System.Drawing.Size(178, 21)
        Me.cboShow.TabIndex = 1
        '
        'txtPrint
        '
        Me.txtPrint.Location = New System.Drawing.Point(72, 272)
        Me.txtPrint.Multiline = True
        Me.txtPrint.Name = "txtPrint"
        Me.txtPrint.Size = New System.Drawing.Size(36, 25)
        Me.txtPrint.TabIndex = 74
        Me.txtPrint.Text = ""
        Me.txtPrint.Visible = False
        '
        'chkDescriptions
        '
        Me.chkDescriptions.BackColor = System.Drawing.Color.White
        Me.chkDescriptions.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDescriptions.Location = New System.Drawing.Point(128, 240)
        Me.chkDescriptions.Name = "chkDescriptions"
        Me.chkDescriptions.Size = New System.Drawing.Size(147, 15)
        Me.chkDescriptions.TabIndex = 3
        Me.chkDescriptions.Text = "Include Descriptions"
        '
        'cboCategory
        '
        Me.cboCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCategory.Location = New System.Drawing.Point(128, 121)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(178, 21)
        Me.cboCategory.TabIndex = 0
        '
        'lblAddEdit
        '
        Me.lblAddEdit.BackColor = System.Drawing.Color.White
        Me.lblAddEdit.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Bold)
        Me.lblAddEdit.ForeColor = System.Drawing.Color.Black
        Me.lblAddEdit.Location = New System.Drawing.Point(51, 82)
        Me.lblAddEdit.Name = "lblAddEdit"
        Me.lblAddEdit.Size = New System.Drawing.Size(285, 23)
        Me.lblAddEdit.TabIndex = 81
        Me.lblAddEdit.Text = "Print List"
        Me.lblAddEdit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Black
        Me.btnCancel.BackgroundImage = CType(resources.GetObject("btnCancel.BackgroundImage"), System.Drawing.Bitmap)
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(238, 333)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 29)
        Me.btnCancel.TabIndex = 7
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.Black
        Me.btnOK.BackgroundImage = CType(resources.GetObject("btnOK.BackgroundImage"), System.Drawing.Bitmap)
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.Location = New System.Drawing.Point(142, 334)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 29)
        Me.btnOK.TabIndex = 6
        '
        'chkLink
        '
        Me.chkLink.BackColor = System.Drawing.Color.White
        Me.chkLink.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLink.Location = New System.Drawing.Point(128, 260)
        Me.chkLink.Name = "chkLink"
        Me.chkLink.Size = New System.Drawing.Size(147, 15)
        Me.chkLink.TabIndex = 4
        Me.chkLink.Text = "Include Links"
        '
        'frmPrint
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(378, 398)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkLink, Me.btnOK, Me.btnCancel, Me.lblAddEdit, Me.chkTimeStamp, Me.lblSort, Me.lblShow, Me.lblCategory, Me.cboSort, Me.lblCat, Me.cboShow, Me.txtPrint, Me.chkDescriptions, Me.cboCategory})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmPrint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cboSort As System.Windows.Forms.ComboBox
    Friend WithEvents cboShow As System.Windows.Forms.ComboBox
    Friend WithEvents lblShow As System.Windows.Forms.Label
    Friend WithEvents lblSort As System.Windows.Forms.Label
    Friend WithEvents chkTimeStamp As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents lblAddEdit As System.Windows.Forms.Label
    Friend WithEvents chkDescriptions As System.Windows.Forms.CheckBox
    Friend WithEvents lblCat As System.Windows.Forms.Label
    Friend WithEvents txtPrint As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkLink As System.Windows.Forms.CheckBox
    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox

End Class
