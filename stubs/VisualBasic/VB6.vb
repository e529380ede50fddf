' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility), which can't be
' had here: the four members frmMain calls, from the screen's real DPI at 1440 twips an inch.
Namespace Microsoft.VisualBasic.Compatibility
    Public Module VB6
        Private Function Dpi() As System.Drawing.SizeF
            Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromHwnd(IntPtr.Zero)
                Return New System.Drawing.SizeF(g.DpiX, g.DpiY)
            End Using
        End Function

        Public Function TwipsPerPixelX() As Single
            Return 1440 / Dpi().Width
        End Function

        Public Function TwipsPerPixelY() As Single
            Return 1440 / Dpi().Height
        End Function

        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            Return X * TwipsPerPixelX()
        End Function

        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            Return Y * TwipsPerPixelY()
        End Function
    End Module
End Namespace
