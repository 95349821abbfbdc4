Public Class frmMain

    ''' <summary>
    ''' Screen position saved before the window is minimized or moved off-screen; ShowToDoList and
    ''' NewTaskFromTray move the window back there.
    ''' </summary>
    Private curSpot As Point
    ''' <summary>
    ''' Rebuilt by ResetToDoList so that element i describes row i of lstToDo. Handlers index it
    ''' with a row's Index, so it must be rebuilt whenever the list rows are.
    ''' </summary>
    Public Tasks() As aTask
    ''' <summary>
    ''' One task row. Status is True for a completed task (database text '1'). Category holds the
    ''' category ID and CategoryName the name from the joined Categories table. Priority 11 marks
    ''' the registration row that ResetToDoList inserts for unregistered copies, and handlers test
    ''' it to refuse checks, edits and deletes.
    ''' </summary>
    Public Structure aTask
        Public ID As Integer
        Public Title As String
        Public Description As String
        Public Link As String
        Public Status As Boolean
        Public Priority As Integer
        Public Category As Integer
        Public CategoryName As String
    End Structure

    Private WithEvents Form1 As System.Windows.Forms.Form
    ''' <summary>
    ''' Tray icon created in Initializenotifyicon; declared WithEvents so that notifyicon_Click
    ''' receives its mouse clicks.
    ''' </summary>
    Private WithEvents notifyicon As System.Windows.Forms.NotifyIcon

    ''' <summary>
    ''' Builds the designer controls first and then the tray icon, which copies the form's Icon and
    ''' reads Options.ShowInTask.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Call Initializenotifyicon()
        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' ORDER BY text for the task query, such as "Priority Desc". OnLoad sets it, and
    ''' lstToDo_ColumnClick toggles it.
    ''' </summary>
    Public ToDoSort As String
    Private ReminderSort As String
    Private CompleteSort As String
    ''' <summary>
    ''' WHERE text for the status filter, placed directly into the task query. A single space means
    ''' no status filter; the category query then has to start its own WHERE.
    ''' </summary>
    Private ToDoStatus As String = " Where Status = '0' "
    Private RemStatus As String = " Where Status = '0' "
    ''' <summary>
    ''' True while the task list or the category combo is being rebuilt. lstToDo_ItemCheck and
    ''' cboToDoCategory_SelectedIndexChanged return early while it is set, so events raised by the
    ''' rebuild are not treated as user actions.
    ''' </summary>
    Private Refreshing As Boolean
    ''' <summary>
    ''' Backing list for cboToDoCategory. Index 0 is the "View All" entry with ID -1, so the combo
    ''' indices and the Cats indices match.
    ''' </summary>
    Private Cats As New ArrayList
    ''' <summary>
    ''' Point inside the form where the mouse button went down. It is recorded in frmMain_MouseDown
    ''' and used by OnMouseMove to drag the window.
    ''' </summary>
    Private mouse_offset As Point
    ''' <summary>
    ''' Runs theSQL and rebuilds Tasks and lstToDo from it in the same order, so list row i maps to
    ''' Tasks(i). The query must return the columns read below, including Name from the Categories
    ''' join. The array is kept one slot ahead of the data while filling, and the spare slot is
    ''' trimmed before the list is built.
    ''' </summary>
    Private Sub ResetToDoList(ByVal theSQL As String)
        Dim lit As ListViewItem
        Try
            Refreshing = True
            'Queries to populate the list on the form
            ReDim Tasks(0)
            ADO.GetDataSet(theSQL)
            ' For unregistered copies the first slot becomes the registration row, so it is always
            ' row 0 of the list. Priority 11 is the marker that other handlers test.
            If Options.Registered = False Then
                Tasks(UBound(Tasks)).ID = 99999
                Tasks(UBound(Tasks)).Priority = 11
                Tasks(UBound(Tasks)).Title = "Register Get It Done"
                Tasks(UBound(Tasks)).Description = "Help support Zaltetor Software by registering your copy of Get It Done today!"
                Tasks(UBound(Tasks)).Link = "http://www.zaltetor.com/products/getItDone/register.aspx"
                Tasks(UBound(Tasks)).Status = False
                Tasks(UBound(Tasks)).Category = 0
                Tasks(UBound(Tasks)).CategoryName = "Today"
                ReDim Preserve Tasks(UBound(Tasks) + 1)
            End If
            ' Each pass fills the current last slot and then adds an empty one. After the loop the
            ' array therefore holds one unused slot past the data.
            Do While ADO.GetNextRecord
                Tasks(UBound(Tasks)).ID = ADO.Field("ID")
                Tasks(UBound(Tasks)).Priority = ADO.Field("Priority")
                Tasks(UBound(Tasks)).Title = ADO.Field("Title")
                Tasks(UBound(Tasks)).Description = ADO.Field("Description")
                Tasks(UBound(Tasks)).Link = ADO.Field("Link")
                ' The Status column is stored as text: '1' for complete, anything else for
                ' incomplete.
                Tasks(UBound(Tasks)).Status = (ADO.Field("Status") = "1")
                Tasks(UBound(Tasks)).Category = ADO.Field("Category")
                Tasks(UBound(Tasks)).CategoryName = ADO.Field("Name")
                ReDim Preserve Tasks(UBound(Tasks) + 1)
            Loop
            ' Drops the trailing empty slot. Example: two records and no registration row grow the
            ' array to three slots (0..2), and this leaves 0..1. With no rows at all the upper
            ' bound becomes -1, which gives an empty array, and the list loop below runs zero
            ' times.
            ReDim Preserve Tasks(UBound(Tasks) - 1)
            ADO.CloseDataSet()
            lstToDo.Items.Clear()
            For iLoop = 0 To UBound(Tasks)
                lit = New ListViewItem
                ' The item's own text stays empty, so column 0 shows only the check box. The
                ' sub-items fill the Priority, Title and Category columns in that order, matching
                ' the column numbers used in lstToDo_ColumnClick.
                lstToDo.Items.Add(lit)
                lit.SubItems.Add(Tasks(iLoop).Priority)
                lit.SubItems.Add(Tasks(iLoop).Title)
                lit.SubItems.Add(Tasks(iLoop).CategoryName)
                ' Setting Checked can raise ItemCheck. Refreshing is True here, so
                ' lstToDo_ItemCheck returns before writing anything to the database.
                lit.Checked = Tasks(iLoop).Status
            Next
            lstToDo.Update()
            lstToDo.Refresh()
            Refreshing = False
        Catch ex As Exception
            ThrowError("Error in frmMain::ResetToDoList" & _
                vbNewLine & ex.Message & _
                vbNewLine & _
                vbNewLine & "Stack Info: " & vbNewLine & ex.StackTrace, True)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the details panel for the first selected row, or covers it with picCover when nothing
    ''' is selected. Other methods also call it directly with Nothing arguments after a reload to
    ''' bring the panel back in step.
    ''' </summary>
    Private Sub lstToDo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstToDo.SelectedIndexChanged
        Try
            If lstToDo.SelectedItems.Count = 0 Then
                picCover.BringToFront()
                lnkRegister.Visible = Not Options.Registered
                btnEdit.Visible = False
            Else
                btnEdit.Visible = True
                picCover.SendToBack()
                ' The row's Index addresses Tasks directly. This relies on ResetToDoList having
                ' filled both from the same query.
                lblItem.Text = Tasks(lstToDo.SelectedItems(0).Index).Title
                txtDescription.Text = Tasks(lstToDo.SelectedItems(0).Index).Description
                txtLink.Text = Tasks(lstToDo.SelectedItems(0).Index).Link
                lnkRegister.Visible = False
                ' Puts the edit button level with the selected row. The row's Bounds are relative
                ' to the list, so adding lstToDo.Top gives the row's top in the list's parent
                ' coordinates.
                btnEdit.Top = lstToDo.SelectedItems(0).Bounds.Top + lstToDo.Top
            End If
            ' picCover may just have been brought to the front over the link, so the link is
            ' raised again whenever it is shown.
            If Me.lnkRegister.Visible = True Then Me.lnkRegister.BringToFront()
        Catch ex As Exception
            ThrowError("Error in frmMain::lstToDo_SelectedIndexChanged" & _
                vbNewLine & ex.Message & _
                vbNewLine & _
                vbNewLine & "Stack Info: " & vbNewLine & ex.StackTrace, True)
        End Try
    End Sub

    ''' <summary>
    ''' Saves a check-box change as the task's Status and plays a sound. Unless the view shows both
    ''' complete and incomplete tasks, it then removes the row after a short pause and selects a
    ''' neighbouring row. It ends by reloading through the view handler.
    ''' </summary>
    Private Sub lstToDo_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lstToDo.ItemCheck
        Try
            ' The list still handles the click after this event, so the handler runs again once it
            ' is done, with sender Nothing, and only that call changes the list.
            If sender IsNot Nothing And Refreshing = False Then
                lstToDo.BeginInvoke(New ItemCheckEventHandler(AddressOf lstToDo_ItemCheck), Nothing, e)
                Exit Sub
            End If
            ' This test comes before the Refreshing guard, so the register row is forced back to
            ' unchecked in every state. Setting e.NewValue cancels the check inside the event; on the
            ' later call the register dialog's reload has already rebuilt the row unchecked.
            If Tasks(e.Index).Priority = 11 Then
                lnkRegister_LinkClicked(Nothing, Nothing)
                lstToDo.Items(e.Index).Checked = False
                e.NewValue = CheckState.Unchecked
                lstToDo.Items(e.Index).Checked = False
                Exit Sub
            End If
            ' Nested ItemCheck events raised by the Checked assignments below arrive while
            ' Refreshing is True and return at this test. Only the deferred call for the user's
            ' click goes past it.
            If Refreshing = True Then Exit Sub
            Refreshing = True
            Sound.PlayAudio(sBeep)
            If e.NewValue = CheckState.Checked Then
                lstToDo.Items(e.Index).Checked = True
                ADO.ExSQL("Update ToDo Set Status = '1' Where ID = " & Tasks(e.Index).ID)
            Else
                lstToDo.Items(e.Index).Checked = False
                ADO.ExSQL("Update ToDo Set Status = '0' Where ID = " & Tasks(e.Index).ID)
            End If
            lstToDo.Refresh()
            ' The list is redrawn and the drawing handed to the screen first, so the new check mark
            ' stays on screen for half a second before the row is removed.
            Application.DoEvents()
            Sleep(500)
            ' View index 2 shows both complete and incomplete tasks, so the row stays. In the
            ' other views a changed task no longer matches the filter, so it is taken out at once.
            If cboToDoView.SelectedIndex <> 2 Then
                ' The selection then moves to the row that slid into e.Index, or else to the one
                ' before it. Example: removing index 2 of 3 rows leaves 2 rows, so the first test
                ' fails and index 1 is selected; removing the only row selects nothing. Until the
                ' reload below, Tasks still holds the removed task, so rows after e.Index are out
                ' of step with it.
                lstToDo.Items.Remove(lstToDo.Items(e.Index))
                'select next item
                If e.Index < lstToDo.Items.Count Then
                    lstToDo.Items(e.Index).Selected = True
                ElseIf e.Index <> 0 Then
                    lstToDo.Items(e.Index - 1).Selected = True
                ElseIf lstToDo.Items.Count > 0 Then
                    lstToDo.Items(0).Selected = True
                End If
            End If
            lstToDo.Refresh()
            Refreshing = False
            ' Reloads through the view handler, which rebuilds Tasks and lstToDo from the current
            ' filter, category and sort.
            Me.cboToDoView_SelectedIndexChanged(Nothing, Nothing)
        Catch ex As Exception
            ThrowError("Error in frmMain::lstToDo_Itemcheck" & _
                vbNewLine & ex.Message & _
                vbNewLine & _
                vbNewLine & "Stack Info: " & vbNewLine & ex.StackTrace, True)
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the tray icon. OnLoad calls it to show the icon when the window starts
    ''' hidden.
    ''' </summary>
    Public Sub ChangeIcon(ByVal showIt As Boolean)
        notifyicon.Visible = showIt
    End Sub


    ''' <summary>
    ''' Creates the tray icon and its right-click menu. The icon is visible at start only when
    ''' Options.ShowInTask is below 3. The menu entries lead to ShowToDoList, NewTaskFromTray and
    ''' ExitSelect, and the "-" entry is drawn as a separator.
    ''' </summary>
    Private Sub Initializenotifyicon()
        Try
            ' NotifyIcon for routing information
            notifyicon = New NotifyIcon
            ' Set the Icon, Text, and initial Visibility
            ' for the NotifyIcon
            notifyicon.Icon = Icon
            notifyicon.Text = "Right Click for the menu"

            If Options.ShowInTask < 3 Then
                notifyicon.Visible = True
            Else
                notifyicon.Visible = False
            End If
            ' Create a ContextMenu
            ' Create a MenuItems
            Dim masmenu(3) As System.Windows.Forms.MenuItem
            masmenu(0) = New MenuItem("Show To Do List...", New System.EventHandler(AddressOf ShowToDoList))
            ' A DefaultItem entry is drawn in bold as the default choice.
            masmenu(0).DefaultItem = True
            masmenu(1) = New MenuItem("Add New Task", New System.EventHandler(AddressOf NewTaskFromTray))
            masmenu(2) = New MenuItem("-")
            masmenu(3) = New MenuItem("Exit", New System.EventHandler(AddressOf ExitSelect))
            'set masmenu as the ContextMenu for the Icon
            Dim rootmenu As New ContextMenu(masmenu)
            'Now add the ContextMenu to the NotifyIcon
            notifyicon.ContextMenu = rootmenu
        Catch ex As Exception
            ThrowError("Error in frmMain::InitializeNotifyIcon" & _
                vbNewLine & ex.Message & _
                vbNewLine & _
                vbNewLine & "Stack Info: " & vbNewLine & ex.StackTrace, True)
        End Try
    End Sub

    ''' <summary>
    ''' The tray Exit entry is ignored while the window is not Visible. Otherwise it takes the same
    ''' path as the exit button.
    ''' </summary>
    Private Sub ExitSelect(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.Visible = False Then Exit Sub
        picExit_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Brings the window back from both hidden states: a normal minimize, and the off-screen place
    ''' set by picMinimize_Click or OnLoad, which is undone by restoring curSpot.
    ''' </summary>
    Private Sub ShowToDoList(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Location = curSpot
        Me.WindowState = FormWindowState.Normal
        Me.ShowInTaskbar = True
    End Sub

    ''' <summary>
    ''' Unlike ShowToDoList, this sets Visible and leaves WindowState unchanged before it opens the
    ''' new-task flow.
    ''' </summary>
    Private Sub NewTaskFromTray(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Visible = True
        Me.Location = curSpot
        Me.ShowInTaskbar = True

        AddNewTask()
    End Sub


    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AddNewTask()
    End Sub

    Private Sub lstToDo_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstToDo.ColumnClick
        Select Case e.Column
            Case 0 'status
                If ToDoSort = "Status" Then
                    ToDoSort = "Status Desc"
                Else
                    ToDoSort = "Status"
                End If
            Case 1 'priority
                If ToDoSort = "Priority" Then
                    ToDoSort = "Priority Desc"
                Else
                    ToDoSort = "Priority"
                End If
            Case 2 'title
                If ToDoSort = "Title" Then
                    ToDoSort = "Title Desc"
                Else
                    ToDoSort = "Title"
                End If
            Case 3
                If ToDoSort = "Categories.Name" Then
                    ToDoSort = "Categories.Name Desc"
                Else
                    ToDoSort = "Categories.Name"
                End If
        End Select
        Me.cboToDoCategory_SelectedIndexChanged(Nothing, Nothing)

    End Sub


    ''' <summary>
    ''' Selects the row under the pointer before any menu opens, so a right click acts on that row.
    ''' Menus open 10 pixels below the click point. With no row under the pointer the selection is
    ''' left alone, so cmToDo still opens if a row was already selected.
    ''' </summary>
    Private Sub lstToDo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstToDo.MouseDown
        Dim ptmpPoint As New Point
        ptmpPoint.X = e.X
        ptmpPoint.Y = e.Y + 10
        If lstToDo.GetItemAt(e.X, e.Y) IsNot Nothing Then
            lstToDo.Refresh()
            lstToDo.GetItemAt(e.X, e.Y).Selected = True
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If lstToDo.SelectedItems.Count > 0 Then
                cmToDo.Show(lstToDo, ptmpPoint)
            Else
                mnuAddNoSelected.Show(lstToDo, ptmpPoint)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens frmAddToDo in edit mode, filled from the selected task, and reloads the list after the
    ''' dialog closes. The registration row (priority 11) cannot be edited and opens the register
    ''' dialog instead.
    ''' </summary>
    Private Sub mnuEditToDo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditToDo.Click
        Try
            If lstToDo.SelectedItems.Count = 0 Then
                MsgBox("You Must First Select A Task To Edit")
            Else
                If Tasks(lstToDo.SelectedItems(0).Index).Priority = 11 Then
                    MsgBox("You cannot edit this task. Once you register your copy of Get It Done, it will be automatically deleted")
                    lnkRegister_LinkClicked(Nothing, Nothing)
                Else
                    Me.Cursor = Cursors.WaitCursor

                    Dim infoForm As New frmAddToDo
                    infoForm.NewTask = False
                    infoForm.txtTitle.Text = Tasks(lstToDo.SelectedItems(0).Index).Title
                    infoForm.txtDescription.Text = Tasks(lstToDo.SelectedItems(0).Index).Description
                    ' The priority sets both the slider value and its label. The ID and the
                    ' category travel to the edit form as label text.
                    infoForm.tbPri.Value = Tasks(lstToDo.SelectedItems(0).Index).Priority
                    infoForm.lblPri.Text = Tasks(lstToDo.SelectedItems(0).Index).Priority
                    infoForm.txtLink.Text = Tasks(lstToDo.SelectedItems(0).Index).Link
                    infoForm.lblID.Text = Tasks(lstToDo.SelectedItems(0).Index).ID
                    infoForm.lblCat.Text = Tasks(lstToDo.SelectedItems(0).Index).Category
                    infoForm.chkComplete.Checked = lstToDo.SelectedItems(0).Checked
                    infoForm.ShowDialog()
                    ' Reloads after the dialog closes because the task may have changed in the
                    ' database, and Tasks must match the rows again.
                    Me.cboToDoCategory_SelectedIndexChanged(Nothing, Nothing)

                    Me.Cursor = Cursors.Default
                End If
            End If
        Catch ex As Exception
            ThrowError("Error in frmMain::mnuEditTo_Doclick" & _
                vbNewLine & ex.Message & _
                vbNewLine & _
                vbNewLine & "Stack Info: " & vbNewLine & ex.StackTrace, True)
        End Try
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mnuEditToDo_Click(Nothing, Nothing)
    End Sub

    Private Sub mnuAddToDo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddToDo.Click
        AddNewTask()
    End Sub


    ''' <summary>
    ''' Deletes the selected task by ID after confirmation and then reloads. The registration row
    ''' cannot be deleted and opens the register dialog instead.
    ''' </summary>
    Private Sub mnuDeleteToDo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteToDo.Click
        Try
            If lstToDo.SelectedItems.Count = 0 Then
                MsgBox("You Must First Select A Task To Delete")
            Else
                If Tasks(lstToDo.SelectedItems(0).Index).Priority = 11 Then
                    MsgBox("You cannot delete this item. Once you register your copy of Get It Done, it will be automatically deleted")
                    lnkRegister_LinkClicked(Nothing, Nothing)
                Else
                    ' Any answer other than No deletes.
                    If Not MsgBox("Are you sure you want to delete: " & Tasks(lstToDo.SelectedItems(0).Index).Title & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Confirm Delete") = MsgBoxResult.No Then
                        ADO.ExSQL("Delete From ToDo Where ID = " & Tasks(lstToDo.SelectedItems(0).Index).ID)
                        Sound.PlayAudio(sDelete)
                        ' Reloads so that Tasks and the list drop the deleted row together.
                        Me.cboToDoCategory_SelectedIndexChanged(Nothing, Nothing)
                    End If
                End If
            End If
        Catch ex As Exception
            ThrowError("Error in frmMain::mnuDeleteToDo" & _
                vbNewLine & ex.Message & _
                vbNewLine & _
                vbNewLine & "Stack Info: " & vbNewLine & ex.StackTrace, True)
        End Try
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mnuDeleteToDo_Click(Nothing, Nothing)
    End Sub

    Private Sub mnuPrintToDo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim PrintFrm As New frmPrint
        PrintFrm.lblCat.Text = Me.cboToDoCategory.SelectedIndex
        PrintFrm.cboShow.SelectedIndex = Me.cboToDoView.SelectedIndex
        PrintFrm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rebuilds the category combo from the Categories table, sorted by name, behind a "View All"
    ''' entry with ID -1 at index 0. Refreshing is set during the rebuild so the
    ''' SelectedIndexChanged events raised by rebinding do not reload the tasks.
    ''' </summary>
    Private Sub ResetCategories()
        Try
            Refreshing = True

            Cats = New ArrayList
            ' Clearing DataSource first detaches the old list, so the new ArrayList is bound
            ' fresh.
            cboToDoCategory.DataSource = Nothing

            cboToDoCategory.BeginUpdate()

            Cats.Add(New ListItem(-1, "* View All *"))

            'Queries to populate the list
            ADO.GetDataSet("SELECT * FROM Categories ORDER BY Name")

            Do While ADO.GetNextRecord
                Cats.Add(New ListItem(ADO.Field("ID"), ADO.Field("Name")))
            Loop

            ADO.CloseDataSet()
            cboToDoCategory.DataSource = Cats
            ' DisplayMember and ValueMember name ListItem properties, so the combo shows GetString
            ' and SelectedValue returns GetID.
            cboToDoCategory.DisplayMember = "GetString"
            cboToDoCategory.ValueMember = "GetID"
            cboToDoCategory.DataSource = Cats
            cboToDoCategory.EndUpdate()
            Refreshing = False
        Catch ex As Exception
            ThrowError("Error in frmMain::ResetCategories" & _
                vbNewLine & ex.Message & _
                vbNewLine & _
                vbNewLine & "Stack Info: " & vbNewLine & ex.StackTrace, True)
        End Try

    End Sub

    Private Sub cboToDoCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboToDoCategory.SelectedIndexChanged
        Try

            ' Skipped while lists are being rebuilt or when no category is selected, for example
            ' after OnLoad sets SelectedIndex to -1.
            If Refreshing = True Or cboToDoCategory.SelectedIndex = -1 Then Exit Sub

            If cboToDoCategory.SelectedIndex = 0 Then
                ResetToDoList("SELECT [Categories].[Name], [ToDo].* " & _
                                "FROM ToDO Left Join Categories ON [Categories].[ID] =[ToDo].[Category] " & _
                                ToDoStatus & _
                                " Order By " & ToDoSort)
            Else
                If Me.ToDoStatus <> " " Then
                    ResetToDoList("SELECT [Categories].[Name], [ToDo].* " & _
                                  "FROM ToDo Left JOIN Categories ON [Categories].[ID] =[ToDo].[Category] " & _
                                  ToDoStatus & " and Category = " & Me.cboToDoCategory.SelectedValue & _
                                  " Order By " & ToDoSort)
                Else
                    ResetToDoList("SELECT [Categories].[Name], [ToDo].* " & _
                                  "FROM ToDo Left JOIN Categories ON [Categories].[ID] =[ToDo].[Category] " & _
                                  "Where Category = " & Me.cboToDoCategory.SelectedValue & _
                                  " Order By " & ToDoSort)
                End If
            End If
            ' Called with Nothing so the panel matches the cleared selection before row 0 is
            ' selected.
            lstToDo_SelectedIndexChanged(Nothing, Nothing)
            If lstToDo.Items.Count > 0 Then
                lstToDo.Items(0).Selected = True
                ' Gives the list keyboard focus, so the Delete key handled in lstToDo_KeyDown acts
                ' on the selected row.
                lstToDo.Select()
            End If
        Catch ex As Exception
            ThrowError("Error in frmMain::cboToDoCategory" & _
                vbNewLine & ex.Message & _
                vbNewLine & _
                vbNewLine & "Stack Info: " & vbNewLine & ex.StackTrace, True)
        End Try
    End Sub


    ''' <summary>
    ''' Set by cboToDoView_SelectedIndexChanged to skip its reload for one pass.
    ''' </summary>
    Private bStatusUnchanged As Boolean
    Sub cboToDoView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboToDoView.SelectedIndexChanged
        Me.bStatusUnchanged = False
        Select Case cboToDoView.SelectedIndex
            Case 0 'incomplete
                If Me.ToDoStatus = " Where Status = '0' " Then Me.bStatusUnchanged = True
                Me.ToDoStatus = " Where Status = '0'"
            Case 1 ' complete
                Me.ToDoStatus = " Where Status = '1'"
            Case 2 ' both
                Me.ToDoStatus = " "
        End Select
        If Not Me.bStatusUnchanged Then Me.cboToDoCategory_SelectedIndexChanged(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Drags the borderless window with the left button, moving the form so the pointer stays at
    ''' mouse_offset inside it. Example: with offset (20,5), the form at (100,100) and the pointer
    ''' at (25,8) in form coordinates, the form moves to (105,103).
    ''' </summary>
    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' You have to offset the mouse position relative to where you clicked
            Me.Location = New Point((Me.Location.X + e.X) - mouse_offset.X, _
                                    (Me.Location.Y + e.Y) - mouse_offset.Y)
        End If
    End Sub

    ''' <summary>
    ''' Hands txtLink's text to the shell, which opens a web address in the default browser. A
    ''' failure shows a message instead of passing the exception on.
    ''' </summary>
    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        Try
            Process.Start(txtLink.Text)
        Catch ex As Exception
            MsgBox("Error launching browser. Make sure " & Me.txtLink.Text & " is not a valid Link!" & vbNewLine & vbNewLine & _
                "Make sure it is in the format: " & Chr(34) & "http://www.zaltetor.com" & Chr(34))
        End Try
    End Sub

    Private Sub picNewTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picNewTask.Click
        Sound.PlayAudio(Application.StartupPath & "\Click.wav")
        AddNewTask()
    End Sub

    ''' <summary>
    ''' Options may change the categories, so the combo is rebuilt and the previous category ID is
    ''' selected again, with View All as the fallback. The view handler then reloads the tasks.
    ''' </summary>
    Private Sub picOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picOptions.Click
        Try
            Sound.PlayAudio(Application.StartupPath & "\Click.wav")
            Me.Cursor = Cursors.WaitCursor
            Dim frm As New frmOptions
            ' Saved as the category ID rather than the index, because the rebuilt list may order
            ' its entries differently.
            Dim i As Integer = CType(Me.cboToDoCategory.SelectedValue, Integer)
            frm.ShowDialog()
            ResetCategories()
            Me.cboToDoCategory.SelectedValue = i
            ' Falls back to View All when no entry with readable text is selected for the saved
            ' ID.
            If Me.cboToDoCategory.SelectedItem Is Nothing OrElse Me.cboToDoCategory.GetItemText(Me.cboToDoCategory.SelectedItem) = "" Then
                Me.cboToDoCategory.SelectedItem = Me.cboToDoCategory.Items(0)
            End If
            cboToDoView_SelectedIndexChanged(Nothing, Nothing)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' Errors whose message starts with "Index was out of range" are dropped silently. Any
            ' other error is reported with the combo's item count added to the title text.
            If Not ex.Message.StartsWith("Index was out of range") Then ThrowError("Error in frmMain::picOptions_Click" & Me.cboToDoCategory.Items.Count & _
                vbNewLine & ex.Message & _
                vbNewLine & _
                vbNewLine & "Stack Info: " & vbNewLine & ex.StackTrace, True)
        End Try
    End Sub

    ''' <summary>
    ''' Opens frmPrint modally, with the wait cursor shown until it closes.
    ''' </summary>
    Private Sub picPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPrint.Click
        Sound.PlayAudio(Application.StartupPath & "\Click.wav")
        Me.Cursor = Cursors.WaitCursor
        Dim frm As New frmPrint
        frm.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Enter in the link box opens the link. Marking it Handled stops the text box from processing
    ''' the key further.
    ''' </summary>
    Private Sub txtLink_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLink.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            btnGo_Click(Nothing, Nothing)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The tooltip shows the full link, which may be wider than the box.
    ''' </summary>
    Private Sub txtLink_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLink.TextChanged
        ttLstToDo.SetToolTip(txtLink, txtLink.Text)
    End Sub

    Private Sub mnuAddTask2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddTask2.Click
        AddNewTask()
    End Sub

    Private Sub mnuPrint2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint2.Click
        picPrint_Click(Nothing, Nothing)
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged

    End Sub

    ''' <summary>
    ''' Marking every key press handled keeps typed characters out of the description box, so it
    ''' only displays the selected task's text.
    ''' </summary>
    Private Sub txtDescription_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescription.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Shapes the form from picClipMain's image during OnLoad.
    ''' </summary>
    Dim ClsClip1 As New Get_It_Done.Clipping
    Dim Loaded As Boolean
    ''' <summary>
    ''' Startup. It shows a splash with the registration details hidden, reads the startup argument
    ''' and calls Initialize, then fills in the splash. Next it shapes the borderless window from a
    ''' bitmap, sets the default sorts and loads categories and tasks for Options.Category. Finally
    ''' it either shows the window normally or, for argument "2", moves it off-screen with the tray
    ''' icon shown.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ' Loads once, as on .NET: Mono calls OnLoad again each time the window is made anew for a
        ' ShowInTaskbar change, and that would hide a window started hidden again.
        If Loaded Then Exit Sub
        Loaded = True
        Try
            ' The window stays hidden while it loads and is made visible only at the end.
            Me.Visible = False
            Me.Cursor = Cursors.WaitCursor
            Dim infoForm As New frmAbout
            infoForm.btnAction.Visible = False
            infoForm.lnkCopyright.Top = infoForm.lnkCopyright.Top + 30
            infoForm.lnkMail.Visible = False
            infoForm.lblRegistered.Visible = False
            infoForm.lblRegTo.Visible = False
            infoForm.lblRegNum.Visible = False
            infoForm.Visible = True
            infoForm.StartPosition = FormStartPosition.CenterScreen
            infoForm.Show()
            infoForm.Refresh()

            'Don't break anything. this can be the only comand line arugment passed, no 2
            Dim strArgs() As String
            strArgs = System.Environment.GetCommandLineArgs
            ' Only the first argument is checked. The value "2" sets IsStartUp, which makes the
            ' window start off-screen.
            If strArgs.Length > 1 Then
                If strArgs(1) = "2" Then
                    IsStartUp = True
                End If
            End If

            ' The splash's registration labels are filled only after Initialize returns.
            Initialize()

            infoForm.Visible = True
            infoForm.lblRegistered.Visible = Not Options.Registered
            infoForm.lblRegTo.Visible = Options.Registered
            infoForm.lblRegNum.Visible = Options.Registered
            infoForm.lblRegTo.Text = "Registered To: " & Options.RegName
            infoForm.lblRegNum.Text = "Registration Number: " & Options.RegNum
            infoForm.Refresh()

            picCover.BringToFront()

            ' The border is removed before shaping. The clipping calls run in order: the image is
            ' scanned first, and the later calls size the form and apply a shape from that scan.
            ' The same image becomes the background so the drawn picture matches the shape.
            Me.FormBorderStyle = FormBorderStyle.None
            ClsClip1.ScanBitmap(picClipMain.Image)
            ClsClip1.SetFormScannedBitmapSize(Me)
            Me.BackgroundImage = picClipMain.Image
            ClsClip1.ApplyScannedBitmap(picClipMain.Image)
            ClsClip1.ApplyScannedBitmapRegion(Me.Region)
            Me.Text = "Get It Done "
            Me.cboToDoView.SelectedIndex = 0

            ' The default sort shows the highest priority first.
            ToDoSort = "Priority Desc"
            ReminderSort = "theDate, theTime"
            CompleteSort = "CompleteTime"

            ' Loading the categories may select an entry. SelectedIndex is cleared first so that
            ' the SelectedValue assignment that follows changes the index and triggers the task
            ' load.
            ResetCategories()
            cboToDoCategory.SelectedIndex = -1
            cboToDoCategory.SelectedValue = Options.Category
            If Options.Registered Then Me.lnkRegister.Visible = False Else Me.lnkRegister.BringToFront()


            ' Clears the row selected by the task load, so the details panel starts covered.
            If lstToDo.SelectedItems.Count > 0 Then lstToDo.SelectedItems(0).Selected = False
            infoForm.Close()
            infoForm.Dispose()

            If Not Options.Registered Then
                Me.lnkRegister.Visible = True
                Me.lnkRegister.BringToFront()
            End If

            ttLstToDo.SetToolTip(picMinimize, "Hide Get It Done in the System Tray which is usually located in the bottom right hand corner of the screen.")
            ttLstToDo.SetToolTip(picEXIT, "Exit Get It Done")
            ttLstToDo.SetToolTip(picNewTask, "Create a new To-Do Task")
            ttLstToDo.SetToolTip(picAbout, "About Zaltetor Software")
            ttLstToDo.SetToolTip(btnGo, "Launches web browser and goes to link specified in box to the left")
            ttLstToDo.SetToolTip(picOptions, "Set Get It Done Options as well as Manage Categories")
            ttLstToDo.SetToolTip(picPrint, "Set printing options and print list")
            ttLstToDo.SetToolTip(cboToDoCategory, "Select a category of tasks to view")
            ttLstToDo.SetToolTip(cboToDoView, "View complete/incomplete tasks or both!")
            Me.Cursor = Cursors.Default
            If IsStartUp Then
                ' Keeps the place set below rather than centring the window once it has loaded. The
                ' place it comes back to is the centre, where a normal start puts it.
                Me.StartPosition = FormStartPosition.Manual
                Me.CenterToScreen()
                Me.curSpot = Me.Location
                ' Moves the window left by its own width plus 10 pixels so that no part of it
                ' shows. notifyicon_Click treats a Left below -30 as this hidden state.
                Me.Left = -Me.Width - 10
                Me.ShowInTaskbar = False
                Me.ChangeIcon(True)
            End If
            Me.Visible = True
        Catch ex As Exception
            ThrowError("Error in frmMain::Load" & _
                vbNewLine & ex.Message & _
                vbNewLine & _
                vbNewLine & "Stack Info: " & vbNewLine & ex.StackTrace, True)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the about dialog with registration details. If the copy is registered when the dialog
    ''' returns, the register link is hidden and the list is reloaded so the registration row
    ''' disappears.
    ''' </summary>
    Private Sub picAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAbout.Click
        Sound.PlayAudio(Application.StartupPath & "\Click.wav")
        Me.Cursor = Cursors.WaitCursor
        Dim infoForm As New frmAbout
        infoForm.lblRegistered.Visible = Not Options.Registered
        infoForm.picRegister.Visible = Not Options.Registered
        infoForm.lblRegTo.Visible = Options.Registered
        infoForm.lblRegNum.Visible = Options.Registered
        infoForm.lblRegTo.Text = "Registered To: " & Options.RegName
        infoForm.lblRegNum.Text = "Registration Number: " & Options.RegNum
        infoForm.ShowDialog()
        If Options.Registered Then
            Me.lnkRegister.Visible = False
            cboToDoCategory_SelectedIndexChanged(Nothing, Nothing)
            cboToDoView_SelectedIndexChanged(Nothing, Nothing)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The tray icon is hidden and disposed before Quit runs.
    ''' </summary>
    Private Sub picExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEXIT.Click
        Sound.PlayAudio(Application.StartupPath & "\Click.wav")
        Me.Cursor = Cursors.WaitCursor
        notifyicon.Visible = False
        notifyicon.Dispose()
        Quit()
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Saves the current place in curSpot, then hides according to Options.ShowInTask. The value 1
    ''' moves the window off-screen and removes its taskbar button, leaving the tray icon as the way
    ''' back. Any other value minimizes to the taskbar.
    ''' </summary>
    Private Sub picMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMinimize.Click
        Sound.PlayAudio(Application.StartupPath & "\Click.wav")
        Me.curSpot = Me.Location
        If Options.ShowInTask = 1 Then
            ' Keeps this place when the window is made again for the taskbar change.
            Me.StartPosition = FormStartPosition.Manual
            Me.Left = -Me.Width - 10
            Me.ShowInTaskbar = False
        Else
            Me.WindowState = FormWindowState.Minimized
            Me.ShowInTaskbar = True
        End If
    End Sub


    ''' <summary>
    ''' Shows the register dialog modally. If the copy is registered when it returns, the link is
    ''' hidden and the list is reloaded so the priority-11 row, added only for unregistered copies,
    ''' is gone. The view handler runs in either case.
    ''' </summary>
    Private Sub lnkRegister_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRegister.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Dim frm As New frmRegister
        frm.ShowDialog()
        If Options.Registered Then
            lnkRegister.Visible = False
            cboToDoCategory_SelectedIndexChanged(Nothing, Nothing)
        End If
        cboToDoView_SelectedIndexChanged(Nothing, Nothing)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        mnuEditToDo_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The body is empty, so the base class never runs and the form's KeyPress event is not raised.
    ''' </summary>
    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub

    ''' <summary>
    ''' Ctrl+N opens the new-task flow. No other key does anything here, and the base class is not
    ''' called.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.Control = True And e.KeyCode = Keys.N Then
            AddNewTask()
        End If
    End Sub


    ''' <summary>
    ''' Unregistered copies are limited to 10 real tasks; rows with priority 11 or more are not
    ''' counted. At the limit the register dialog opens instead of the add form. Otherwise
    ''' frmAddToDo opens in new mode with the default category, and the list is reloaded afterwards.
    ''' </summary>
    Private Sub AddNewTask()
        Try
            Me.Cursor = Cursors.WaitCursor
            If Options.Registered = False Then
                ' The rows are counted by reading each one through, with iLoop as the counter.
                ADO.GetDataSet("SELECT * from ToDo Where Priority < 11")
                iLoop = 0
                Do While ADO.GetNextRecord
                    iLoop += 1
                Loop
                ADO.CloseDataSet()
                ' Example: with 10 counted tasks the limit message is shown; with 9 the add form
                ' opens and allows the tenth.
                If iLoop >= 10 Then
                    MsgBox("You have reached your limit of Tasks (10) in the unregistered version of Get It Done Li. To get an UNLIMITED number of tasks, regsiter today!")
                    Dim frm As New frmRegister
                    frm.ShowDialog()
                    If Options.Registered Then
                        lnkRegister.Visible = False
                        cboToDoCategory_SelectedIndexChanged(Nothing, Nothing)
                    End If
                    cboToDoView_SelectedIndexChanged(Nothing, Nothing)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If
            Dim infoForm As New frmAddToDo
            If Options.Registered Then infoForm.txtLink.Text = "http://"
            infoForm.lblCat.Text = Options.Category
            infoForm.NewTask = True
            ' iNewCat receives the current combo index before the dialog opens.
            iNewCat = Me.cboToDoCategory.SelectedIndex
            infoForm.ShowDialog()
            Me.cboToDoCategory_SelectedIndexChanged(Nothing, Nothing)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ThrowError("Error in frmMain::AddnewTask" & _
                vbNewLine & ex.Message & _
                vbNewLine & _
                vbNewLine & "Stack Info: " & vbNewLine & ex.StackTrace, True)
        End Try
    End Sub


    ''' <summary>
    ''' Press and release swap the button image between two image list entries, which gives a
    ''' pressed look.
    ''' </summary>
    Private Sub btnGo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnGo.MouseUp
        btnGo.Image = MainForm.ImageList1.Images(0)
    End Sub

    Private Sub btnGo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnGo.MouseDown
        btnGo.Image = MainForm.ImageList1.Images(1)
    End Sub

    ''' <summary>
    ''' Each picture button uses a pair of adjacent entries in MainForm.images: the odd index while
    ''' pressed and the even index once released.
    ''' </summary>
    Private Sub picNewtask_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picNewTask.MouseUp
        picNewTask.BackgroundImage = MainForm.images.Images(8)
    End Sub

    Private Sub picNewtask_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picNewTask.MouseDown
        picNewTask.BackgroundImage = MainForm.images.Images(9)
    End Sub

    Private Sub picOptions_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOptions.MouseUp
        picOptions.BackgroundImage = MainForm.images.Images(10)
    End Sub

    Private Sub picOptions_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOptions.MouseDown
        picOptions.BackgroundImage = MainForm.images.Images(11)
    End Sub

    Private Sub picAbout_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picAbout.MouseUp

        picAbout.BackgroundImage = MainForm.images.Images(12)
    End Sub

    Private Sub picAbout_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picAbout.MouseDown
        picAbout.BackgroundImage = MainForm.images.Images(13)
    End Sub

    Private Sub picMinimize_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMinimize.MouseUp
        picMinimize.BackgroundImage = MainForm.images.Images(14)
    End Sub

    Private Sub picMinimize_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMinimize.MouseDown
        picMinimize.BackgroundImage = MainForm.images.Images(15)
    End Sub

    Private Sub picExit_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picEXIT.MouseUp
        picEXIT.BackgroundImage = MainForm.images.Images(16)
    End Sub

    Private Sub picExit_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picEXIT.MouseDown
        picEXIT.BackgroundImage = MainForm.images.Images(17)
    End Sub

    Private Sub picPrint_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPrint.MouseUp
        picPrint.BackgroundImage = MainForm.images.Images(6)
    End Sub

    Private Sub picPrint_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPrint.MouseDown
        picPrint.BackgroundImage = MainForm.images.Images(7)
    End Sub

    ''' <summary>
    ''' The Delete key asks to delete the selected task, using the same path as the menu.
    ''' </summary>
    Private Sub lstToDo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstToDo.KeyDown
        If e.KeyCode = Keys.Delete Then mnuDeleteToDo_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Records where the press landed inside the form. OnMouseMove keeps this point under the
    ''' pointer while dragging.
    ''' </summary>
    Private Sub frmMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        mouse_offset = New Point(e.X, e.Y)

    End Sub
    ''' <summary>
    ''' Entry bound to cboToDoCategory. The read-only properties are needed because DisplayMember
    ''' and ValueMember bind to properties, not to public fields.
    ''' </summary>
    Public Class ListItem
        Public ID As Integer
        Public Text As String
        Public Sub New(ByVal iID As Integer, ByVal sText As String)
            ID = iID : Text = sText
        End Sub
        Public ReadOnly Property GetID() As Integer
            Get
                Return ID
            End Get
        End Property
        Public ReadOnly Property GetString() As String
            Get
                Return Text
            End Get
        End Property
    End Class


    ''' <summary>
    ''' A left click toggles the window. It shows the window when it is minimized or moved
    ''' off-screen (Left below -30) and otherwise hides it through picMinimize_Click. Nothing
    ''' happens while the form is not Visible.
    ''' </summary>
    Private Sub notifyicon_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles notifyicon.MouseClick
        ' A right click opens the tray menu, and its click ends after the menu's choice is done.
        If e.Button = MouseButtons.Right Then Exit Sub
        If Me.Visible Then
            If Me.WindowState = FormWindowState.Minimized Or Me.Left < -30 Then
                ShowToDoList(Nothing, Nothing)
            Else
                picMinimize_Click(Nothing, Nothing)
            End If
        End If
    End Sub


End Class
