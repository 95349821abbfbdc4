Imports System.Drawing.Printing

Public Class frmPrint

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private WithEvents pdoc As New PrintDocument
    Dim Cats As New ArrayList     ' ArrayList used to store categories
    Private ClsClip1 As Clipping = New Clipping
    Private mouse_offset As Point

    ' Handles Enter button
    Private Sub frmPrint_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyPreview is on, so Enter reaches the form even when a combo box or check box has
        ' focus, and acts like OK.
        If e.KeyChar = ChrW(Keys.Enter) Then btnOK_Click(Nothing, Nothing)
    End Sub

    ' Resets categories in combo box
    Private Sub ResetCategories()
        Try
            Cats.Clear()

            ' Get current categories
            ADO.GetDataSet("Select * From Categories Order By Name")

            ' Have to add default category item so we can view all categories
            Cats.Add(New ListItem(0, "* All Categories *"))

            ' Create array list of categories to be used for data binding
            While ADO.GetNextRecord
                ' Each ListItem holds the category ID and name. Index 0 always stays the "All"
                ' item with ID 0.
                Cats.Add(New ListItem(CType(ADO.Field("ID"), Integer), CType(ADO.Field("Name"), String)))
            End While

            ' Close connection to data
            ADO.CloseDataSet()

            ' Set up properties for data binding for combobox
            cboCategory.DataSource = Cats
            ' These strings must match ListItem property names, or binding fails.
            cboCategory.DisplayMember = "GetString"
            cboCategory.ValueMember = "GetID"

        Catch ex As Exception
            ThrowError("Error in: frmPrint::ResetCategories" & vbNewLine & ex.Message & vbNewLine & vbNewLine & "Stack Info: " & vbNewLine & ex.StackTrace, False)
            Close()
            Dispose()
        End Try
    End Sub

    ' Print list
    Private Sub PrintToDo()
        Try
            Dim strOrderBy As String
            Dim strWhere As String

            ' Assigns rather than appends, so the notice always starts the buffer. The hidden
            ' txtPrint holds the whole text that PrintPage later splits into pages.
            If Not Options.Registered Then txtPrint.Text = "THIS COPY OF GET IT DONE IS NOT REGISTERED!" & vbNewLine & "PLEASE REGISTER TODAY!" & vbNewLine & vbNewLine

            ' Print out list header
            txtPrint.Text = txtPrint.Text + "Get It Done v2.1" + vbNewLine + vbNewLine + "  To-Do List" + vbNewLine + vbNewLine
            txtPrint.Text = txtPrint.Text + "Status Pri Category                  Task" + vbNewLine
            txtPrint.Text = txtPrint.Text + "------ --- ------------------------- ------------------------------" + vbNewLine + vbNewLine

            ' Setup all the print filters and criteria
            Select Case cboSort.SelectedIndex
                Case 0 : strOrderBy = "Status"
                Case 1 : strOrderBy = "Status Desc"
                Case 2 : strOrderBy = "Priority"
                Case 3 : strOrderBy = "Priority Desc"
                Case 4 : strOrderBy = "Title"
                Case 5 : strOrderBy = "Title Desc"
                Case 6 : strOrderBy = "Name"
                Case 7 : strOrderBy = "Name Desc"
            End Select
            ' Status is compared as the text '0' or '1'. "All" uses an always-true WHERE so
            ' the category filter below can still append AND.
            If cboShow.SelectedIndex = 0 Then strWhere = " WHERE Status = '0' "
            If cboShow.SelectedIndex = 1 Then strWhere = " WHERE Status = '1' "
            If cboShow.SelectedIndex = 2 Then strWhere = " WHERE 1 = 1 "

            ' Get data to be printed
            If cboCategory.SelectedIndex = 0 Then
                ADO.GetDataSet("SELECT [Categories].[Name], [ToDo].* FROM ToDO Left Join Categories ON [Categories].[ID] =[ToDo].[Category] " & strWhere & " Order By " & strOrderBy)
            Else
                ADO.GetDataSet("SELECT [Categories].[Name], [ToDo].* FROM ToDO Left Join Categories ON [Categories].[ID] =[ToDo].[Category] " & strWhere & " AND [ToDo].[Category] = " & CInt(cboCategory.SelectedValue) & " Order By " & strOrderBy)
            End If

            ' Load data into it
            While ADO.GetNextRecord
                Dim strName As String
                ' Longer names are cut to 22 chars plus "..." to fill exactly 25, e.g. a
                ' 30-char name becomes 25 chars, keeping the Category column aligned with its
                ' 25-dash header.
                If CType(ADO.Field("Name"), String).Length > 25 Then
                    strName = CType(ADO.Field("Name"), String).Substring(0, 22) & "..."
                Else
                    strName = CType(ADO.Field("Name"), String)
                    strName = strName.PadRight(25)
                End If
                ' Priorities below 10 get a leading space so 5 prints as " 5" and lines up
                ' under two-digit values like 12.
                txtPrint.Text = txtPrint.Text & " [" & IIf(ADO.Field("Status") = 1, "X", " ") & "]   " & IIf(ADO.Field("Priority") < 10, " " & ADO.Field("Priority"), ADO.Field("Priority")) & "  " & strName & " " & ADO.Field("Title") & vbNewLine
                If chkLink.Checked AndAlso (ADO.Field("Link") <> "http://" And ADO.Field("Link") <> "") Then txtPrint.Text = txtPrint.Text & "Link: " & ADO.Field("Link") & vbNewLine
                If chkDescriptions.Checked AndAlso ADO.Field("Description") <> "" Then txtPrint.Text = txtPrint.Text & "Description: " & ADO.Field("Description") & vbNewLine
                txtPrint.Text = txtPrint.Text & vbNewLine
            End While
            ADO.CloseDataSet()

            ' Print line
            txtPrint.Text = txtPrint.Text + "------ --- ------------------------- ------------------------------" + vbNewLine & vbNewLine
            txtPrint.Text = txtPrint.Text + vbNewLine + vbNewLine

            ' Add time stamp
            If chkTimeStamp.Checked Then
                txtPrint.Text = txtPrint.Text + "Printed: " & Now()
            End If

            ' Print dialog so they can choose printer info
            Dim dlgPrint As New PrintDialog()

            dlgPrint.Document = pdoc
            dlgPrint.Document.DefaultPageSettings.Landscape = True      ' By Default Set Landscape

            ' Chuck it
            If dlgPrint.ShowDialog() = DialogResult.OK Then
                ' StandardPrintController prints without the default "printing page" status
                ' dialog.
                pdoc.PrintController = New StandardPrintController
                pdoc.Print()
            End If

        Catch ex As Exception
            ThrowError("Error in: frmPrint::PrintToDo" & vbNewLine & ex.Message & vbNewLine & vbNewLine & "Stack Info: " & vbNewLine & ex.StackTrace, False)
            Close()
            Dispose()
        End Try

    End Sub


    ' Form load event
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ClsClip1.ScanBitmap(CType(MainForm.picClip.Image, Bitmap))
        ClsClip1.SetFormScannedBitmapSize(Me)
        Me.BackgroundImage = MainForm.picClip.Image
        ClsClip1.ApplyScannedBitmap(MainForm.picClip.Image)
        ClsClip1.ApplyScannedBitmapRegion(Me.Region)

        ' Setup category combobox
        ResetCategories()
        ' Categories must be bound first. This relies on the main form's list having the same
        ' order, with "All" at index 0.
        cboCategory.SelectedIndex = MainForm.cboToDoCategory.SelectedIndex

        ' Set the show flag
        cboShow.SelectedIndex = MainForm.cboToDoView.SelectedIndex

        ' This sets sort order so that it matches that of the datagrid
        If MainForm.ToDoSort = "Status" Then cboSort.SelectedIndex = 0
        If MainForm.ToDoSort = "Status Desc" Then cboSort.SelectedIndex = 1
        If MainForm.ToDoSort = "Priority" Then cboSort.SelectedIndex = 2
        If MainForm.ToDoSort = "Priority Desc" Then cboSort.SelectedIndex = 3
        If MainForm.ToDoSort = "Title" Then cboSort.SelectedIndex = 4
        If MainForm.ToDoSort = "Title Desc" Then cboSort.SelectedIndex = 5
        ' The main form sorts by "Categories.Name"; here it maps to index 6, which orders by
        ' "Name".
        If MainForm.ToDoSort = "Categories.Name" Then cboSort.SelectedIndex = 6
        If MainForm.ToDoSort = "Categories.Name Desc" Then cboSort.SelectedIndex = 7

    End Sub

    ' Handles event to print with system events
    Private Sub pdoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
    Handles pdoc.PrintPage

        ' Declaration section
        Static charsPrinted As Integer
        ' Sized in world units, which are points once the page unit is set below.
        Dim font As Font = New Font("Courier New", 10, FontStyle.Regular, GraphicsUnit.World)
        Dim linesPerPage As Integer
        Dim leftMargin, topMargin, maxWidth, maxHeight As Integer
        Dim charsFilled, linesFilledPerPage As Integer
        Dim drawRectF As RectangleF
        Dim drawFormat As StringFormat

        ' Begin page settings
        With pdoc.DefaultPageSettings

            ' Calculate page size and margins
            maxHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom
            maxWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
            leftMargin = .Margins.Left
            topMargin = .Margins.Top

        End With

        ' Set portrait or landscape
        pdoc.DefaultPageSettings.Landscape = True

        ' Swap width and height
        If pdoc.DefaultPageSettings.Landscape = True Then
            Dim holdWidth As Integer
            holdWidth = maxHeight
            maxHeight = maxWidth
            maxWidth = holdWidth
        End If

        ' Calculate number of lines that fit on a page
        linesPerPage = CType(maxHeight / font.Height, Integer)

        ' Setup print rectangle and format, in points: the page settings are in hundredths of an
        ' inch, and a point is 1/72 inch.
        e.Graphics.PageUnit = GraphicsUnit.Point
        drawRectF = New RectangleF(leftMargin * 0.72F, topMargin * 0.72F, maxWidth * 0.72F, maxHeight * 0.72F)
        ' LineLimit keeps only whole lines, so the count from MeasureString matches what
        ' DrawString actually draws.
        drawFormat = New StringFormat(StringFormatFlags.LineLimit)

        ' Print and find number of lines filled
        e.Graphics.MeasureString(Mid(txtPrint.Text, charsPrinted + 1), font, drawRectF.Size, drawFormat, charsFilled, linesFilledPerPage)
        e.Graphics.DrawString(Mid(txtPrint.Text, charsPrinted + 1), font, Brushes.Black, drawRectF, drawFormat)
        font.Dispose()
        drawFormat.Dispose()

        ' Advancing by the measured count makes the next page start exactly where this one
        ' stopped.
        charsPrinted = charsPrinted + charsFilled

        ' Are there more pages
        If charsPrinted < txtPrint.Text.Length Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            charsPrinted = 0
        End If

    End Sub

#Region " Button Handlers"
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Sound.PlayAudio(Application.StartupPath & "\Click.wav")
        PrintToDo()
        ' The dialog closes after OK whether or not the print dialog was confirmed.
        btnCancel_Click(Nothing, Nothing)
    End Sub

    Private Sub btnOK_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnOK.MouseUp
        btnOK.BackgroundImage = MainForm.images.Images(6)
    End Sub

    Private Sub btnOK_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnOK.MouseDown
        btnOK.BackgroundImage = MainForm.images.Images(7)
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' The grab point is kept in client coordinates so moving the mouse drags the
        ' borderless form by that same point.
        mouse_offset = New System.Drawing.Point(e.X, e.Y)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            Me.Location = New Point(Me.Location.X + e.X - mouse_offset.X, Me.Location.Y + e.Y - mouse_offset.Y)
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Sound.PlayAudio(Application.StartupPath & "\Click.wav")
        Close()
        Dispose()
    End Sub

    Private Sub btnCancel_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCancel.MouseUp
        btnCancel.BackgroundImage = MainForm.images.Images(2)
    End Sub

    Private Sub btnCancel_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCancel.MouseDown
        btnCancel.BackgroundImage = MainForm.images.Images(3)
    End Sub
#End Region

End Class
