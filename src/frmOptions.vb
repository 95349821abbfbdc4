Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cats backs lstCategory with one ListItem per Categories row, while Cats2 backs cboCategory
    ''' with the same rows behind a leading "* View All *" entry whose ID is -1; ResetCategories
    ''' rebuilds both together.
    ''' </summary>
    Private Cats As New ArrayList
    ''' <summary>
    ''' Set True while the form fills its own controls, so that the cboCategory and cboHide
    ''' SelectedIndexChanged handlers return early instead of writing the programmatic selection
    ''' back to Options and the database.
    ''' </summary>
    Private Loading As Boolean
    Private Cats2 As New ArrayList
    ''' <summary>
    ''' OnLoad uses clsClip1 to fit the form's size and Region to the bitmap in MainForm.picClip.
    ''' </summary>
    Dim clsClip1 As New Clipping

#Region " Windows Generated Code "

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Rebuilds both category lists from the Categories table, sorted by Name, and rebinds them.
    ''' The lists are unbound before Items.Clear because WinForms does not allow editing Items while
    ''' DataSource is set, and rebinding is what makes the controls show the refilled ArrayLists.
    ''' </summary>
    Public Sub ResetCategories()
        Try
            ' Clearing and rebinding raise SelectedIndexChanged on cboCategory, so without this
            ' flag each reload would write a transient CategoryID.
            Loading = True
            lstCategory.SelectedIndex = -1
            cboCategory.SelectedIndex = -1
            lstCategory.BeginUpdate()
            cboCategory.BeginUpdate()
            Cats.Clear()
            Cats2.Clear()
            lstCategory.DataSource = Nothing
            cboCategory.DataSource = Nothing
            lstCategory.Items.Clear()
            cboCategory.Items.Clear()
            ADO.GetDataSet("Select * From Categories Order By Name")
            ' Added before the loop so it stays first in the combo; -1 is also the value
            ' btnDelete_Click stores when the default category is deleted.
            Cats2.Add(New ListItem(-1, "* View All *"))
            While ADO.GetNextRecord
                Cats.Add(New ListItem(CInt(ADO.Field("ID")), CStr(ADO.Field("Name"))))
                Cats2.Add(New ListItem(CInt(ADO.Field("ID")), CStr(ADO.Field("Name"))))
            End While
            ADO.CloseDataSet()
            ' Binding reads each item's text and value from the ListItem members named here, so
            ' SelectedValue is the category ID used by the edit, delete and default-category code.
            lstCategory.DisplayMember = "GetString"
            lstCategory.ValueMember = "GetID"
            lstCategory.DataSource = Cats
            cboCategory.DisplayMember = "GetString"
            cboCategory.ValueMember = "GetID"
            cboCategory.DataSource = Cats2
            lstCategory.EndUpdate()
            cboCategory.EndUpdate()
            ' Restores the saved default category after the rebuild while Loading is still True,
            ' so this selection is not written back.
            cboCategory.SelectedValue = Options.Category
            Loading = False
        Catch ex As System.Exception
            ' Any failure while reloading is reported through ThrowError, and then the form closes
            ' and is disposed.
            Call ThrowError("Error in: frmOptions::ResteCategories" & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Stack Info: " & vbCrLf & ex.StackTrace, False)
            Me.Close()
            Me.Dispose()
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Shapes the form from the shared bitmap, then loads categories and the saved options into the
    ''' controls with Loading set, so that the guarded handlers do not write the values straight
    ''' back.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Loading = True

        clsClip1.ScanBitmap(CType(MainForm.picClip.Image, Bitmap))
        clsClip1.SetFormScannedBitmapSize(Me)
        Me.BackgroundImage = MainForm.picClip.Image
        clsClip1.ApplyScannedBitmap(MainForm.picClip.Image)
        clsClip1.ApplyScannedBitmapRegion(Me.Region)

        ResetCategories()
        'Set the tooltips
        SetToolTips()
        chkSound.Checked = Options.Sound

        ' The stored ShowInTask codes map to combo positions out of order, as 1→0, 3→1 and 2→2,
        ' and cboHide_SelectedIndexChanged reverses this. For example, a stored 3 selects index 1.
        ' Any other value leaves cboHide unselected.
        Select Case Options.ShowInTask
            Case 1
                cboHide.SelectedIndex = 0
            Case 3
                cboHide.SelectedIndex = 1
            Case 2
                cboHide.SelectedIndex = 2
        End Select

        ' The cboStartUp handler has no Loading check, so when this assignment changes the index
        ' it runs that handler, which re-applies the registry call and rewrites StartUp.
        cboStartUp.SelectedIndex = Options.StartUp

        Loading = False

    End Sub

    Private Sub chkSound_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSound.CheckedChanged
        Options.Sound = chkSound.Checked
        ' In VB, CInt(True) is -1, so Math.Abs stores 1 for checked and 0 for unchecked.
        ADO.ExSQL("Update Options Set Sound = " & Math.Abs(CInt(chkSound.Checked)))
    End Sub

    Private Sub SetToolTips()
        ttip.SetToolTip(chkSound, "Enable Sound Effects")
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Call Sound.PlayAudio(Application.StartupPath & "\Click.wav")
        Dim sName As String
        ' InputBox returns an empty string when cancelled as well as when left blank, and the next
        ' line treats both as "do nothing".
        sName = InputBox("Enter Name For New Category", "New Category")
        If sName = "" Then Exit Sub
        ' Names are cut to their first 59 characters.
        If Len(sName) > 59 Then sName = sName.Substring(0, 59)
        ' The name goes inside a double-quoted SQL literal with each embedded quote doubled. For
        ' example, a"b is sent as "a""b".
        ADO.ExSQL("Insert Into Categories ([Name]) VALUES (" & Chr(34) & sName.Replace(Chr(34), Chr(34) & Chr(34)) & Chr(34) & ")")
        Call Sound.PlayAudio(sBeep)
        ResetCategories()

    End Sub

    ''' <summary>
    ''' Also reached from the form's KeyPress handler on Enter or Escape, which passes Nothing for
    ''' both arguments.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Call Sound.PlayAudio(Application.StartupPath & "\Click.wav")
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub btnOK_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnOK.MouseUp
        ' The OK, Add, Edit and Delete buttons each swap between a pair of MainForm.images entries
        ' on MouseDown and MouseUp: 1/0, 19/18, 21/20 and 23/22.
        Me.btnOK.BackgroundImage = MainForm.images.Images(0)
    End Sub

    Private Sub btnOK_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnOK.MouseDown
        Me.btnOK.BackgroundImage = MainForm.images.Images(1)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Call Sound.PlayAudio(Application.StartupPath & "\Click.wav")

        ' SelectedValue is the category's ID from the bound ListItem, so a selection is required
        ' before it can be used in the Where clause.
        If lstCategory.SelectedIndex = -1 Then
            MsgBox("You must select a category to rename")
            Exit Sub
        End If

        Dim sName As String
        sName = InputBox("Enter a New Name For Category '" & lstCategory.GetItemText(lstCategory.SelectedItem) & "'", "Rename Category")
        If sName = "" Then Exit Sub
        If Len(sName) > 59 Then sName = sName.Substring(0, 59)
        ADO.ExSQL("Update Categories Set [Name] = " & Chr(34) & sName.Replace(Chr(34), Chr(34) & Chr(34)) & Chr(34) & " Where ID = " & CStr(lstCategory.SelectedValue))
        Call Sound.PlayAudio(sBeep)
        ResetCategories()

    End Sub
    ''' <summary>
    ''' Holds the cursor position inside the form at the last MouseDown. OnMouseMove moves the form
    ''' by the cursor's drift from that point: pressed at (10,5), a move event at (15,8) shifts the
    ''' form by (5,3).
    ''' </summary>
    Private mouse_offset As Point
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        'allows you to move the form by clicking on it.
        mouse_offset = New Point(e.X, e.Y)
    End Sub
    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        'allows you to move the form by dragging
        If e.Button = MouseButtons.Left Then
            Me.Location = New Point(Me.Location.X + e.X - mouse_offset.X, Me.Location.Y + e.Y - mouse_offset.Y)
        End If
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Call Sound.PlayAudio(Application.StartupPath & "\Click.wav")

        If lstCategory.SelectedIndex = -1 Then
            MsgBox("You must select a category to delete.")
            Exit Sub
        End If
        ' Refuses to delete the last remaining category.
        If lstCategory.Items.Count = 1 Then
            MsgBox("You may not delete all categories. You must keep at least one.")
            Exit Sub
        End If

        Try

            Dim I As Integer = 0
            ADO.GetDataSet("Select ID From ToDo Where Category = " & CStr(lstCategory.SelectedValue))
            While ADO.GetNextRecord Or I <> 0
                Try
                    I = 1
                    Exit While
                Catch ex As Exception
                    I = -1
                End Try
            End While
            ADO.CloseDataSet()
            If I = 1 Then
                ' A category still in use is not deleted here. Instead, frmTransfer is shown
                ' modally with the category ID in lblNotID, and the lists are reloaded afterwards.
                Dim frm As New frmTransfer
                frm.lblNotID.Text = CStr(lstCategory.SelectedValue)
                frm.ShowDialog()
            Else
                If MsgBox("Are you sure you want to delete category: " & lstCategory.GetItemText(lstCategory.SelectedItem), MsgBoxStyle.YesNo, "Confirm Delete") = MsgBoxResult.No Then Exit Sub
                ADO.ExSQL("Delete From ToDo Where Category = " & CStr(lstCategory.SelectedValue))
                ADO.ExSQL("Delete From Categories Where ID = " & CStr(lstCategory.SelectedValue))
                If Options.Category = CInt(lstCategory.SelectedValue) Then
                    ADO.ExSQL("Update Options Set CategoryID = -1")
                    Options.Category = -1
                End If
                Call Sound.PlayAudio(sDelete)
            End If

            ResetCategories()
        Catch ex As System.Exception
            Call ThrowError("Error in: frmOptions::Delete" & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Stack Info: " & vbCrLf & ex.StackTrace, False)
            Me.Close()
            Me.Dispose()
        End Try

    End Sub
    Private Sub cboCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategory.SelectedIndexChanged
        If Loading = True Then Exit Sub
        ' Choosing "* View All *" saves -1 as the default category.
        Options.Category = CInt(cboCategory.SelectedValue)
        ADO.ExSQL("Update Options Set CategoryID = " & CStr(Options.Category))
    End Sub
    Private Sub cboHide_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboHide.SelectedIndexChanged
        If Loading = True Then Exit Sub
        ' Positions map back to the stored codes as 0→1, 1→3 and 2→2. ChangeIcon gets False only
        ' for position 1.
        Select Case cboHide.SelectedIndex
            Case 0
                Options.ShowInTask = 1
                MainForm.ChangeIcon(True)
            Case 1
                MainForm.ChangeIcon(False)
                Options.ShowInTask = 3
            Case 2
                MainForm.ChangeIcon(True)
                Options.ShowInTask = 2
        End Select
        ADO.ExSQL("Update Options Set ShowInTask = " & CStr(Options.ShowInTask))
    End Sub
    Private Sub frmOptions_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Or e.KeyChar = ChrW(Keys.Escape) Then btnOK_Click(Nothing, Nothing)
    End Sub

    Private Sub btnAdd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAdd.MouseUp
        Me.btnAdd.BackgroundImage = MainForm.images.Images(18)
    End Sub

    Private Sub btnAdd_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAdd.MouseDown
        Me.btnAdd.BackgroundImage = MainForm.images.Images(19)
    End Sub

    Private Sub btnEdit_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnEdit.MouseUp
        Me.btnEdit.BackgroundImage = MainForm.images.Images(20)
    End Sub

    Private Sub btnEdit_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnEdit.MouseDown
        Me.btnEdit.BackgroundImage = MainForm.images.Images(21)
    End Sub

    Private Sub btnDelete_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDelete.MouseUp
        Me.btnDelete.BackgroundImage = MainForm.images.Images(22)
    End Sub

    Private Sub btnDelete_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDelete.MouseDown
        Me.btnDelete.BackgroundImage = MainForm.images.Images(23)
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter here runs the same add-category prompt as clicking btnAdd.
            btnAdd_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cboStartUp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStartUp.SelectedIndexChanged
        ' Position 0 removes the startup registration, and positions 1 and 2 register with the
        ' argument " 1" or " 2". The position itself is what gets stored in StartUp.
        Options.StartUp = cboStartUp.SelectedIndex
        Select Case cboStartUp.SelectedIndex
            Case 0
                clsRegistry.StartUp(False, "")
            Case 1
                clsRegistry.StartUp(True, " 1")
            Case 2
                clsRegistry.StartUp(True, " 2")
        End Select
        ADO.ExSQL("Update Options Set StartUp = " & Options.StartUp)
    End Sub
End Class
