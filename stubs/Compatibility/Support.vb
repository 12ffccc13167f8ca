' Stand-in for the VB6 compatibility library, which is not to be had here: only the four
' twips and pixels conversions that modGlobal.CenterForm calls. A twip is 1/1440 inch, and
' the conversions use the screen's real resolution.
Namespace VB6

    Public Module Support

        Private Const TWIPS_PER_INCH As Double = 1440

        Private Function ScreenDpi(ByVal bVertical As Boolean) As Double
            Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromHwnd(System.IntPtr.Zero)
                If bVertical Then Return g.DpiY
                Return g.DpiX
            End Using
        End Function

        Public Function TwipsToPixelsX(ByVal dTwips As Double) As Double
            Return dTwips * ScreenDpi(False) / TWIPS_PER_INCH
        End Function

        Public Function TwipsToPixelsY(ByVal dTwips As Double) As Double
            Return dTwips * ScreenDpi(True) / TWIPS_PER_INCH
        End Function

        Public Function PixelsToTwipsX(ByVal dPixels As Double) As Double
            Return dPixels * TWIPS_PER_INCH / ScreenDpi(False)
        End Function

        Public Function PixelsToTwipsY(ByVal dPixels As Double) As Double
            Return dPixels * TWIPS_PER_INCH / ScreenDpi(True)
        End Function

    End Module

End Namespace
