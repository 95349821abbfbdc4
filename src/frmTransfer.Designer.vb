Partial Class frmTransfer
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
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
    Friend WithEvents btnAction As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblAddEdit As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblNotID As System.Windows.Forms.Label
    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTransfer))
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblNotID = New System.Windows.Forms.Label
        Me.lblCategory = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboCategory = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblAddEdit = New System.Windows.Forms.Label
        Me.btnAction = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(248, 69)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "The category that you have chosen to delete has To-Do List and/or Reminders associ" & _
        "ated with it. Please select a category to move these items to or select 'Delete A" & _
        "ll Items' in the list to delete the items in this category"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNotID
        '
        Me.lblNotID.Location = New System.Drawing.Point(58, 145)
        Me.lblNotID.Name = "lblNotID"
        Me.lblNotID.Size = New System.Drawing.Size(18, 16)
        Me.lblNotID.TabIndex = 5
        Me.lblNotID.Text = "ID"
        Me.lblNotID.Visible = False
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.BackColor = System.Drawing.Color.White
        Me.lblCategory.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblCategory.Location = New System.Drawing.Point(52, 267)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(102, 14)
        Me.lblCategory.TabIndex = 68
        Me.lblCategory.Text = "Select Category:"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(184, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 16)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = "ID"
        Me.Label3.Visible = False
        '
        'cboCategory
        '
        Me.cboCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCategory.Location = New System.Drawing.Point(164, 264)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(172, 21)
        Me.cboCategory.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(48, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(288, 139)
        Me.Label4.TabIndex = 67
        Me.Label4.Text = "The category that you have chosen to delete has To-Do List tasks associated with " & _
        "it. Please select a category to move these items to or select 'Delete All Items' " & _
        "in the list to delete the items in this category"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAddEdit
        '
        Me.lblAddEdit.BackColor = System.Drawing.Color.White
        Me.lblAddEdit.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Bold)
        Me.lblAddEdit.ForeColor = System.Drawing.Color.Black
        Me.lblAddEdit.Location = New System.Drawing.Point(45, 86)
        Me.lblAddEdit.Name = "lblAddEdit"
        Me.lblAddEdit.Size = New System.Drawing.Size(285, 23)
        Me.lblAddEdit.TabIndex = 84
        Me.lblAddEdit.Text = "Transfer Tasks"
        Me.lblAddEdit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAction
        '
        Me.btnAction.BackColor = System.Drawing.Color.Black
        Me.btnAction.BackgroundImage = CType(resources.GetObject("btnAction.BackgroundImage"), System.Drawing.Bitmap)
        Me.btnAction.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAction.Location = New System.Drawing.Point(146, 333)
        Me.btnAction.Name = "btnAction"
        Me.btnAction.Size = New System.Drawing.Size(90, 29)
        Me.btnAction.TabIndex = 85
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Black
        Me.btnCancel.BackgroundImage = CType(resources.GetObject("btnCancel.BackgroundImage"), System.Drawing.Bitmap)
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(245, 333)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 29)
        Me.btnCancel.TabIndex = 86
        '
        'frmTransfer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(376, 398)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnCancel, Me.btnAction, Me.lblAddEdit, Me.lblCategory, Me.Label3, Me.cboCategory, Me.Label4})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmTransfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TransferTasks"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
