Public Class Picbox1
    Inherits PictureBox

    Sub New()
        ' Paints only in WM_PAINT into an offscreen buffer, reducing flicker.
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
    End Sub
End Class
