Option Explicit On 

Public Class frmTransfer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Holds ListItem objects bound to cboCategory; the binding shows GetString and returns GetID
    ''' as SelectedValue.
    ''' </summary>
    Private Cats As New ArrayList
    Private ClsClip1 As New Clipping

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Try

            'Clip region
            ClsClip1.ScanBitmap(CType(MainForm.picClip.Image, System.Drawing.Bitmap))
            With ClsClip1
                .SetFormScannedBitmapSize(Me)
                Me.BackgroundImage = MainForm.picClip.Image
                .ApplyScannedBitmap(MainForm.picClip.Image)
                .ApplyScannedBitmapRegion(Me.Region)
            End With

            'Load Categories
            Cats.Clear()
            ' The category being removed is left out, so its items can't be moved onto itself; a
            ' non-numeric lblNotID makes CInt throw into the Catch, which closes the form.
            ADO.GetDataSet("Select * From Categories Where ID <> " & CInt(lblNotID.Text) & " Order By Name")
            Do While ADO.GetNextRecord()
                Cats.Add(New ListItem(CInt(ADO.Field("ID")), CStr(ADO.Field("Name"))))
            Loop
            ' The -2 entry is added after the sorted rows, so it is always last; when no other
            ' category exists it is the only entry.
            Cats.Add(New ListItem(-2, "* Delete All Items *"))
            ADO.CloseDataSet()

            cboCategory.DataSource = Cats
            cboCategory.DisplayMember = "GetString"
            cboCategory.ValueMember = "GetID"

            ' Index 0 is the first other category by name, or the delete-all entry when that is
            ' the only one.
            cboCategory.SelectedIndex = 0

        Catch ex As Exception
            ' Errors are reported as non-fatal and the dialog is torn down without touching the
            ' database further.
            ThrowError("Error in: frmTransfer::load" & vbCrLf & ex.Message & vbCrLf & vbCrLf & _
                       "Stack Info: " & vbCrLf & ex.StackTrace, False)
            Me.Close()
            Me.Dispose()
        End Try
    End Sub

#Region " Move Window "

    Private mouse_offset As System.Drawing.Point

    ''' <summary>
    ''' Stores where the form was grabbed in client coordinates; OnMouseMove shifts the form by how
    ''' far the pointer moved from that spot. For example, grabbing at (10,5) and dragging to (14,5)
    ''' moves the form 4 pixels right.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        mouse_offset = New System.Drawing.Point(e.X, e.Y)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            Me.Location = New System.Drawing.Point(Me.Location.X + e.X - mouse_offset.X, Me.Location.Y + e.Y - mouse_offset.Y)
        End If
    End Sub

#End Region

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnCancel.Click
        Sound.PlayAudio(Application.StartupPath & "\Click.wav")
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAction.Click
        Try
            Sound.PlayAudio(Application.StartupPath & "\Click.wav")

            ' SelectedValue is the GetID of the chosen ListItem, so -2 can only come from the
            ' delete-all entry.
            If cboCategory.SelectedValue = -2 Then 'Special entry to delete all rec
                ADO.ExSQL("Delete From ToDo Where Category = " & CInt(lblNotID.Text))
                Sound.PlayAudio(sDelete)
                ' Both branches clear the default category in the Options table and in the
                ' in-memory Options, keeping the two in step.
                ADO.ExSQL("Update Options Set CategoryID = -1 Where CategoryID = " & _
                          CInt(lblNotID.Text))
                If Options.Category = CDbl(lblNotID.Text) Then
                    Options.Category = -1
                End If
            Else
                ADO.ExSQL("Update ToDo Set Category = " & CInt(cboCategory.SelectedValue) & _
                          " Where Category = " & CInt(lblNotID.Text))
                ADO.ExSQL("Update Options Set CategoryID = -1 Where CategoryID = " & _
                          CInt(lblNotID.Text))
                If Options.Category = CDbl(lblNotID.Text) Then
                    Options.Category = -1
                End If
                Sound.PlayAudio(sBeep)
            End If

            ADO.ExSQL("Delete From Categories Where ID = " & CInt(lblNotID.Text))

            Me.Close()
            Me.Dispose()
        Catch ex As Exception
            ThrowError("Error in: frmTransfer::btnAction" & vbCrLf & ex.Message & vbCrLf & vbCrLf & _
                       "Stack Info: " & vbCrLf & ex.StackTrace, False)
            Me.Close()
            Me.Dispose()
        End Try
    End Sub

#Region " Button Mouse Downs and Ups "

    ''' <summary>
    ''' Images 0 and 1 are the action button's up and down looks; images 2 and 3 are the cancel
    ''' button's.
    ''' </summary>
    Private Sub btnAction_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAction.MouseUp
        btnAction.BackgroundImage = MainForm.images.Images(0)
    End Sub

    Private Sub btnAction_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAction.MouseDown
        btnAction.BackgroundImage = MainForm.images.Images(1)
    End Sub

    Private Sub btnCancel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCancel.MouseUp
        btnCancel.BackgroundImage = MainForm.images.Images(2)
    End Sub

    Private Sub btnCancel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCancel.MouseDown
        btnCancel.BackgroundImage = MainForm.images.Images(3)
    End Sub

#End Region

    Private Sub frmTransfer_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragEnter

    End Sub

    Private Sub frmTransfer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter and Escape both cancel, so the keyboard never triggers the delete or move.
        If e.KeyChar = ChrW(Keys.Return) Or e.KeyChar = ChrW(Keys.Escape) Then
            Me.btnCancel_Click(Nothing, Nothing)
        End If
    End Sub


End Class
