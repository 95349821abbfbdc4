Public Class frmAddToDo
    ''' <summary>
    ''' Cleared while the category list is rebuilt and set again once binding finishes.
    ''' </summary>
    Dim FullyLoaded As Boolean
    ''' <summary>
    ''' Backing list bound to cboCategory, holding one ListItem per category (ID, Name).
    ''' </summary>
    Dim Cats As New ArrayList
    Dim ClsClip1 As New Clipping
    ''' <summary>
    ''' Cursor position inside the form at mouse press, used by OnMouseMove to drag the form.
    ''' </summary>
    Dim mouse_offset As Point

    ''' <summary>
    ''' Chooses insert versus update in btnAction_Click and the initial category choice in OnLoad.
    ''' </summary>
    Public NewTask As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub tbPri_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPri.Scroll
        lblPri.Text = tbPri.Value
    End Sub

    Private Sub ResetCategories()
        Try
            ' Both the combo items and Cats are cleared so a repeated call does not duplicate
            ' categories.
            FullyLoaded = False
            cboCategory.Items.Clear()
            Cats.Clear()
            ADO.GetDataSet("Select * From Categories Order By Name")
            Do While ADO.GetNextRecord
                Cats.Add(New ListItem(ADO.Field("ID"), ADO.Field("Name")))
            Loop
            ADO.CloseDataSet()
            cboCategory.DataSource = Cats
            ' The members name ListItem properties, so SelectedValue yields the category ID used
            ' in the SQL on save.
            cboCategory.DisplayMember = "GetString"
            cboCategory.ValueMember = "GetID"
            cboCategory.Refresh()
            FullyLoaded = True
        Catch ex As Exception
            ThrowError("Error in: frmAddTodo::ResetCategories" & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Stack Info: " & vbCrLf & ex.StackTrace, False)
            Me.Close()
            Me.Dispose()
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Sound.PlayAudio(Application.StartupPath & "\Click.wav")
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAction.Click
        Sound.PlayAudio(Application.StartupPath & "\Click.wav")
        Try
            ' A whitespace-only title is rejected: the box is emptied and focused and nothing is
            ' written.
            If Trim(txtTitle.Text) = "" Then
                MsgBox("Please enter a 'Title' before saving task")
                txtTitle.Text = ""
                txtTitle.Select()
                Exit Sub
            ElseIf NewTask = False Then
                ' Double quotes are doubled to fit inside the quoted SQL literals, e.g. He said
                ' "hi" becomes He said ""hi"". Priority and category go in as bare numbers, and
                ' the row is chosen by the ID in lblID.
                ADO.ExSQL("Update ToDo Set Title = """ & txtTitle.Text.Replace("""", """""") & """, Description = """ & txtDescription.Text.Replace("""", """""") & """, Priority = " & tbPri.Value & ", Category = " & cboCategory.SelectedValue & ", Link = """ & txtLink.Text.Replace("""", """""") & """" & " Where ID = " & lblID.Text)
                Sound.PlayAudio(sBeep)
                Me.Close()
                Me.Dispose()
            ElseIf NewTask = True Then
                ' A new row always starts with Status 0.
                ADO.ExSQL("INSERT INTO ToDo ([Title], [Description], [Priority], [Category], [Link], [Status]) VALUES (""" & txtTitle.Text.Replace("""", """""") & """, """ & txtDescription.Text.Replace("""", """""") & """, '" & tbPri.Value & "', " & cboCategory.SelectedValue & ", """ & txtLink.Text.Replace("""", """""") & """, 0)")
                Sound.PlayAudio(sBeep)
                ' The main form's to-do view is re-run so the inserted task shows there.
                MainForm.cboToDoView_SelectedIndexChanged(Nothing, Nothing)
                Me.Close()
                Me.Dispose()
            End If
        Catch ex As Exception
            ThrowError("Error in: frmAddToDo::btnAction_Click/" & NewTask & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Stack Info: " & vbCrLf & ex.StackTrace, False)
            Me.Close()
            Me.Dispose()
        End Try
    End Sub

    Private Sub txtTitle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTitle.KeyPress
        ' Enter saves exactly as clicking the action button does.
        If e.keychar = ChrW(Keys.Enter) Then
            btnAction_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub tbPri_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbPri.KeyPress
        If e.keychar = ChrW(Keys.Enter) Then
            btnAction_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub txtTitle_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitle.Enter
        txtTitle.SelectAll()
    End Sub

    Private Sub txtLink_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLink.TextChanged
        ' The tooltip always shows the full link text, even when it is too long for the box.
        TT.SetToolTip(txtLink, txtLink.Text)
    End Sub

    Private Sub txtLink_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLink.KeyPress
        If e.keychar = ChrW(Keys.Enter) Then
            Call btnAction_Click(Nothing, Nothing)
            ' Only this Enter handler marks the key as handled, so the Enter character does not
            ' reach the link box.
            e.Handled = True
        End If
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Try
            ' The window's size, background and region all come from the main form's clip image.
            ClsClip1.ScanBitmap(MainForm.picClip.Image)
            ClsClip1.SetFormScannedBitmapSize(Me)
            Me.BackgroundImage = MainForm.picClip.Image
            ClsClip1.ApplyScannedBitmap(MainForm.picClip.Image)
            ClsClip1.ApplyScannedBitmapRegion(Me.Region)
            ' Categories must be bound before the selection below, which relies on the combo's
            ' items.
            ResetCategories()
            txtTitle.Select()
            If NewTask = True Then
                ' iNewCat is a 1-based position with 0 mapped to the first item, e.g. iNewCat 3
                ' selects index 2.
                If iNewCat = 0 Then
                    iNewCat = 1
                End If
                cboCategory.SelectedIndex = iNewCat - 1
            Else
                ' When editing, the category is matched by ID; a non-numeric lblCat makes CInt
                ' throw and the catch closes the form.
                cboCategory.SelectedValue = CInt(lblCat.Text)
            End If
        Catch ex As Exception
            ThrowError("Error in: frmAddTodo::OnLoad" & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Stack Info: " & vbCrLf & ex.StackTrace, False)
            Me.Close()
            Me.Dispose()
        End Try
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        mouse_offset = New Point(e.X, e.Y)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            ' The form moves by how far the cursor moved since the press, e.g. pressed at (10,5),
            ' now at (30,8), so it shifts by (20,3).
            Me.Location = New Point((Me.Location.X + e.X - mouse_offset.X), (Me.Location.Y + e.Y - mouse_offset.Y))
        End If
    End Sub

    Private Sub btnAction_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAction.MouseUp
        ' Images 0 and 1 are the action button's released and pressed looks.
        btnAction.BackgroundImage = MainForm.images.Images(0)
    End Sub

    Private Sub btnAction_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAction.MouseDown
        btnAction.BackgroundImage = MainForm.images.Images(1)
    End Sub

    Private Sub btnCancel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCancel.MouseUp
        ' Images 2 and 3 are the cancel button's released and pressed looks.
        btnCancel.BackgroundImage = MainForm.images.Images(2)
    End Sub

    Private Sub btnCancel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCancel.MouseDown
        btnCancel.BackgroundImage = MainForm.images.Images(3)
    End Sub

    Private Sub cboCategory_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCategory.KeyPress
        If e.keychar = ChrW(Keys.Enter) Then
            btnAction_Click(Nothing, Nothing)
        End If
    End Sub
End Class
