''' <summary>
''' Shapes a borderless window from a bitmap: every pixel that is not of the key colour belongs to
''' the window's region. Magenta is the key, so blank art keeps the whole rectangle.
''' </summary>
Public Class Clipping

    Private KeyColor As Color = Color.Magenta
    Private ScannedSize As Size
    Private ScannedRegion As Region

    ''' <summary>
    ''' Reads the shape row by row, one rectangle for each run of pixels that are not the key.
    ''' </summary>
    Public Sub ScanBitmap(ByVal bmp As Bitmap)
        Dim x, y, iStart As Integer
        Dim iKey As Integer = KeyColor.ToArgb
        ScannedSize = bmp.Size
        ScannedRegion = New Region
        ScannedRegion.MakeEmpty()
        For y = 0 To bmp.Height - 1
            x = 0
            Do While x < bmp.Width
                If bmp.GetPixel(x, y).ToArgb = iKey Then
                    x += 1
                Else
                    iStart = x
                    Do While x < bmp.Width AndAlso bmp.GetPixel(x, y).ToArgb <> iKey
                        x += 1
                    Loop
                    ScannedRegion.Union(New Rectangle(iStart, y, x - iStart, 1))
                End If
            Loop
        Next
    End Sub

    Public Sub SetFormScannedBitmapSize(ByVal frm As Form)
        frm.Size = ScannedSize
    End Sub

    ''' <summary>
    ''' Makes the key colour transparent in the bitmap that the caller shows.
    ''' </summary>
    Public Sub ApplyScannedBitmap(ByVal bmp As Bitmap)
        bmp.MakeTransparent(KeyColor)
    End Sub

    Public Sub ApplyScannedBitmapRegion(ByRef rgn As Region)
        rgn = ScannedRegion
    End Sub

End Class
