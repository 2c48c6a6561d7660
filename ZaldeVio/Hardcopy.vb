Public Class Win32
    Public Const SRCCOPY As Integer = &HCC0020
    Public Declare Function BitBlt Lib "gdi32" ( _
       ByVal hDestDC As Integer, _
       ByVal x As Integer, _
       ByVal y As Integer, _
       ByVal nWidth As Integer, _
       ByVal nHeight As Integer, _
       ByVal hSrcDC As Integer, _
       ByVal xSrc As Integer, _
       ByVal ySrc As Integer, _
       ByVal dwRop As Integer) As Integer

    Public Declare Function GetWindowDC Lib "user32" ( _
       ByVal hwnd As Integer) As Integer

    Public Declare Function ReleaseDC Lib "user32" ( _
       ByVal hwnd As Integer, _
       ByVal hdc As Integer) As Integer

End Class

Public Class Hardcopy

    ''' <summary>
    ''' Copies what is on screen from the control's outer corner, so non-client parts such as borders are
    ''' included and covered areas are not the control's own pixels. The caller disposes the bitmap.
    ''' </summary>
    Public Shared Function CreateBitmap(ByVal Control As System.Windows.Forms.Control) As Bitmap
        Dim Bmp As Bitmap
        Dim Gfx As System.Drawing.Graphics

        Bmp = New Bitmap(Control.Width, Control.Height)
        Gfx = System.Drawing.Graphics.FromImage(Bmp)

        ' The screen copy (not DrawToBitmap, which leaves out child controls under Mono) starts at
        ' the control's outer corner, so borders are included as before.
        Gfx.CopyFromScreen(Control.Parent.PointToScreen(Control.Location), Point.Empty, Control.Size)
        Gfx.Dispose()

        Return Bmp
    End Function
End Class
