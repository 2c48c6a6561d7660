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
    ''' Copies what is on screen through the window DC, so non-client parts such as borders are
    ''' included and covered areas are not the control's own pixels. The caller disposes the bitmap.
    ''' </summary>
    Public Shared Function CreateBitmap(ByVal Control As System.Windows.Forms.Control) As Bitmap
        Dim Bmp As Bitmap
        Dim Gfx As System.Drawing.Graphics
        Dim DC As IntPtr
        Dim wDC As Integer
        Dim hWnd As Integer

        hWnd = Control.Handle.ToInt32()
        Bmp = New Bitmap(Control.Width, Control.Height)
        Gfx = System.Drawing.Graphics.FromImage(Bmp)
        wDC = Win32.GetWindowDC(hWnd)

        ' The Graphics is locked while its HDC is held, so ReleaseHdc must come before the bitmap
        ' is used.
        DC = Gfx.GetHdc()
        Win32.BitBlt(DC.ToInt32(), 0, 0, _
           Control.Width, Control.Height, wDC, 0, 0, _
           Win32.SRCCOPY)
        Gfx.ReleaseHdc(DC)
        Win32.ReleaseDC(hWnd, wDC)

        Return Bmp
    End Function
End Class
