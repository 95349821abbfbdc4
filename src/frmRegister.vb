Option Explicit On

Imports Get_It_Done.modMain
Imports System.Drawing.Printing

''' <summary>
''' Borderless registration dialog. It checks a typed key and stores the registration, prints a
''' mail-in form across as many pages as it needs, and can be dragged by its body.
''' </summary>
Public Class frmRegister

    Public Sub New()
        MyBase.New()

        InitializeComponent()


    End Sub

    Dim ClsClip1 As New Clipping
    ''' <summary>
    ''' WithEvents is what allows pdoc_PrintPage to use Handles pdoc.PrintPage; the same instance is
    ''' given to the print dialog, so its printer choice applies to the pages drawn.
    ''' </summary>
    Private WithEvents pdoc As New Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Cursor position inside the form at mouse-down; OnMouseMove measures drag movement against
    ''' it.
    ''' </summary>
    Dim mouse_offset As Point

#Region " KeyPress Handler "
    Private Sub frmRegister_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter and Escape both close the form through the Close button handler, which ignores its
        ' sender and event arguments, so passing Nothing is harmless.
        If e.KeyChar = Chr(Keys.Enter) Or e.KeyChar = Chr(Keys.Escape) Then btnAction_Click(Nothing, Nothing)
    End Sub
#End Region


    Private Sub btnUnlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnlock.Click
        Try
            Dim strKey As String
            Dim tempDate As DateTime
            Dim name As String

            strKey = TextBox1.Text

            ' The key must be exactly 17 characters and have fixed characters at indexes 0, 3 and
            ' 4. Each GoTo jumps to the Invalid label, skipping the Try's remaining steps and its
            ' Exit Sub.
            If strKey.Length <> Len("XXXXXXX-XXXX-XXXX") Then GoTo Invalid
            If Not (strKey.StartsWith("0")) Then GoTo Invalid
            If strKey.Substring(3, 1) <> "0" Then GoTo Invalid
            If strKey.Substring(4, 1) <> "7" Then GoTo Invalid

            ' Builds a date string from characters 13-14, 1-2 and 5-6, parsed by CDate under the
            ' current culture. Text that is not a date throws, which lands in Catch rather than at
            ' the Invalid message.
            tempDate = CDate(strKey.Substring(13, 2) & "\" & strKey.Substring(1, 2) & "\" & strKey.Substring(5, 2))
            ' A key is accepted only while its date plus seven days is not earlier than now.
            If tempDate.AddDays(7) < Now Then GoTo Invalid

            name = InputBox("Thank You For Completing The Registration! Please enter your name below", "Registration Confirmed!")
            ' InputBox returns an empty string on Cancel as well, so cancelling still completes
            ' registration with the default name.
            If name = "" Then name = "Valued Customer"
            If name.Length > 48 Then name = name.Substring(0, 48)

            ' Characters 15 and 16 become VersionBig and VersionSmall through Val, so a non-digit
            ' there stores 0.
            ADO.ExSQL("Update Options Set Registered = 1, " & _
                                          "RegNum = '" & strKey.Replace("'", "''") & "', " & _
                                          "RegName = " & Chr(34) & name.Replace(Chr(34), "''") & Chr(34) & ", " & _
                                          "VersionBig = " & Val(strKey.Substring(15, 1)) & ", " & _
                                          "VersionSmall = " & Val(strKey.Substring(16, 1)))

            ' Mirrors the saved values into the shared Options object and sets the shared flag, so
            ' the rest of the program sees the registration without re-reading the database.
            Options.Registered = True
            Options.RegName = name
            Options.RegNum = strKey
            bJustRegistered = True

            btnAction_Click(Nothing, Nothing)
        Catch ex As Exception
            ThrowError("Error in: frmRegister::Unlock" & vbNewLine & ex.Message & vbNewLine & vbNewLine & "Stack Info: " & vbNewLine & ex.StackTrace, False)
            Me.Close()
            Me.Dispose()
        End Try
        ' Keeps the success path, and the Catch path that already closed the form, from falling
        ' through to the Invalid message.
        Exit Sub
Invalid:
        MsgBox("Your registration code is either invalid or expired. Please contact Zaltetor Software: 'support@zaltetor.example'")

    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Records where in the form the press happened, in client coordinates.
        mouse_offset = New Point(e.X, e.Y)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            ' Shifts the form by the cursor's movement since the press. For example, pressing at
            ' (10,10) and moving to (15,12) moves the form 5 right and 2 down, keeping the grab
            ' point under the cursor.
            Me.Location = New Point(Me.Location.X + e.X - mouse_offset.X, Me.Location.Y + e.Y - mouse_offset.Y)
        End If
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ' Uses the shared picture on the main form in this order: scan it, size the form from it,
        ' set it as the background, then apply it and its region to this form's Region.
        ClsClip1.ScanBitmap(CType(MainForm.picClip.Image, Bitmap))
        ClsClip1.SetFormScannedBitmapSize(Me)
        Me.BackgroundImage = MainForm.picClip.Image
        ClsClip1.ApplyScannedBitmap(MainForm.picClip.Image)
        ClsClip1.ApplyScannedBitmapRegion(Me.Region)
    End Sub

    Private Sub btnAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAction.Click
        Sound.PlayAudio(Application.StartupPath & "\Click.wav")
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnAction_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAction.MouseUp
        ' Images(0) is the released look and Images(1), set on mouse-down, the pressed look.
        btnAction.BackgroundImage = MainForm.images.Images(0)
    End Sub

    Private Sub btnAction_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAction.MouseDown
        btnAction.BackgroundImage = MainForm.images.Images(1)
    End Sub

    Private Sub lnkRegister_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRegister.LinkClicked
        Try
            Process.Start("http://www.zaltetor.example/products/getItDone/register.aspx")
        Catch ex As Exception
            ThrowError("Error in: frmRegister::lnkRegister" & vbNewLine & ex.Message & vbNewLine & vbNewLine & "Stack Info: " & vbNewLine & ex.StackTrace, False)
        End Try
    End Sub

    Private Sub lnkPrintForm_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPrintForm.LinkClicked
        Try
            ' Writes the form text into txtPrint, which pdoc_PrintPage reads back. The text must
            ' be complete before Print is called.
            txtPrint.Text = vbNewLine
            txtPrint.Text &= "---------------------------------------------------" & vbNewLine
            txtPrint.Text &= "           GET IT DONE REGISTRATION FORM" & vbNewLine
            txtPrint.Text &= "---------------------------------------------------" & vbNewLine
            txtPrint.Text &= vbNewLine & vbNewLine
            txtPrint.Text &= "  Thank you for registering!" & vbNewLine
            txtPrint.Text &= "  Please fill out the following form, " & vbNewLine
            txtPrint.Text &= "  and mail it with $10 Check or Money Order to:" & vbNewLine
            txtPrint.Text &= vbNewLine
            txtPrint.Text &= "  Zaltetor Software" & vbNewLine
            txtPrint.Text &= "  P.O. Box 1234" & vbNewLine
            txtPrint.Text &= "  Anytown, ST  00000" & vbNewLine
            txtPrint.Text &= vbNewLine
            txtPrint.Text &= "* Orders of 5 or more are $8/copy *" & vbNewLine
            txtPrint.Text &= "---------------------------------------------------" & vbNewLine
            txtPrint.Text &= vbNewLine
            txtPrint.Text &= "Name:" & vbNewLine
            txtPrint.Text &= vbNewLine
            txtPrint.Text &= "Address:" & vbNewLine
            txtPrint.Text &= vbNewLine
            txtPrint.Text &= vbNewLine
            txtPrint.Text &= vbNewLine
            txtPrint.Text &= vbNewLine
            txtPrint.Text &= vbNewLine
            txtPrint.Text &= "Email Address:" & vbNewLine
            txtPrint.Text &= vbNewLine
            txtPrint.Text &= "Would you like to hear about future" & vbNewLine
            txtPrint.Text &= "Zaltetor Software product updates?   Yes / No" & vbNewLine
            txtPrint.Text &= vbNewLine
            txtPrint.Text &= "Where did you download 'Get It Done'?" & vbNewLine
            txtPrint.Text &= vbNewLine
            txtPrint.Text &= "Questions/Comments/Suggestions:" & vbNewLine
            txtPrint.Text &= vbNewLine
            txtPrint.Text &= vbNewLine
            txtPrint.Text &= vbNewLine
            txtPrint.Text &= vbNewLine
            txtPrint.Text &= "---------------------------------------------------" & vbNewLine
            txtPrint.Text &= "Thank You For Registering!  " & Now & vbNewLine & vbNewLine
            txtPrint.Text &= "Remember, you may also register online." & vbNewLine
            txtPrint.Text &= "http://www.zaltetor.example"

            Dim dlg As New PrintDialog()
            dlg.Document = pdoc
            ' Print raises PrintPage once per page until a handler sets HasMorePages to False;
            ' cancelling the dialog prints nothing.
            If dlg.ShowDialog = DialogResult.OK Then pdoc.Print()

        Catch ex As Exception
            ThrowError("Error in: frmRegister::Unlock" & vbNewLine & ex.Message & vbNewLine & vbNewLine & "Stack Info: " & vbNewLine & ex.StackTrace, False)
        End Try
    End Sub

    Private Sub pdoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdoc.PrintPage
        ' Static, so it survives between PrintPage calls and holds the index where the next page's
        ' text starts.
        Static intCurrentChar As Integer
        Dim strFormat As StringFormat
        'Sized in world units, which are points once the page unit is set below:
        Dim font As New Font("Courier New", 12, FontStyle.Regular, GraphicsUnit.World)
        Dim intPrintAreaHeight, intPrintAreaWidth, printAreaLeft, printAreaTop As Integer
        Dim intLineCount, intCharsFitted As Integer
        Dim rectPrintingArea As RectangleF
        With pdoc.DefaultPageSettings
            'Calculate the printing area, which is the page size, less the margins:
            intPrintAreaHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom
            intPrintAreaWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
            'The x,y coordinates of the printing area within the margins:
            printAreaLeft = .Margins.Left
            printAreaTop = .Margins.Top
        End With
        ' In landscape the usable height and width swap.
        If pdoc.DefaultPageSettings.Landscape Then
            Dim intTemp As Integer
            intTemp = intPrintAreaHeight
            intPrintAreaHeight = intPrintAreaWidth
            intPrintAreaWidth = intTemp
        End If
        'Calculate how many lines fit in the printing area:
        intLineCount = CInt(intPrintAreaHeight / font.Height)
        'Create a RectangleF structure for the printing area, in points (1/72 inch; the page
        'settings are in hundredths of an inch):
        e.Graphics.PageUnit = GraphicsUnit.Point
        ' Page settings are in hundredths of an inch, and 0.72 turns them into points. For
        ' example, a 100 margin gives 72 points, and 850x1100 paper with 100 margins gives a
        ' 468x648 point area.
        rectPrintingArea = New RectangleF(printAreaLeft * 0.72F, printAreaTop * 0.72F, _
            intPrintAreaWidth * 0.72F, intPrintAreaHeight * 0.72F)
        'Create a StringFormat object and specify MeasureTrailingSpaces:
        strFormat = New StringFormat( _
            StringFormatFlags.MeasureTrailingSpaces)
        'We want to know how many characters fit into the printing area:
        e.Graphics.MeasureString( _
            Mid(txtPrint.Text, intCurrentChar + 1), _
            font, rectPrintingArea.Size, _
            strFormat, intCharsFitted, intLineCount)
        ' Draws from the same start index that was just measured, so the text drawn matches the
        ' count of characters fitted.
        e.Graphics.DrawString( _
            Mid(txtPrint.Text, intCurrentChar + 1), font, Brushes.Black, _
            rectPrintingArea, strFormat)
        font.Dispose()
        strFormat.Dispose()
        'Keep track of how many characters were fitted:
        intCurrentChar += intCharsFitted
        ' When text remains, another page is requested and starts at intCurrentChar. Otherwise the
        ' index is reset to 0 so the next print job starts from the top.
        If intCurrentChar < txtPrint.Text.Length Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            intCurrentChar = 0
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Unlock is enabled only for 17-character text that is not the placeholder mask, compared
        ' ignoring case; the length test already rules out empty text.
        If TextBox1.Text.ToUpper = "XXXXXXX-XXXX-XXXX" Or TextBox1.Text = "" Or TextBox1.Text.Length <> "XXXXXXX-XXXX-XXXX".Length Then
            btnUnlock.Enabled = False
        Else
            btnUnlock.Enabled = True
        End If
    End Sub
End Class
