' Stand-in for the VB6 compatibility library, which is not to be had here. It holds only the
' members that frmMain calls: Format hands on to Microsoft.VisualBasic's Format, and the twips
' conversions use the screen's resolution at 1440 twips an inch.
Namespace VB6

    Public Module Support

        Private Const TwipsPerInch As Double = 1440

        Public Function Format(ByVal expression As Object, Optional ByVal style As String = "") As String
            Return Strings.Format(expression, style)
        End Function

        Public Function TwipsToPixelsX(ByVal x As Double) As Double
            Return x * ScreenDpi(True) / TwipsPerInch
        End Function

        Public Function TwipsToPixelsY(ByVal y As Double) As Double
            Return y * ScreenDpi(False) / TwipsPerInch
        End Function

        Public Function PixelsToTwipsX(ByVal x As Double) As Double
            Return x * TwipsPerInch / ScreenDpi(True)
        End Function

        Public Function PixelsToTwipsY(ByVal y As Double) As Double
            Return y * TwipsPerInch / ScreenDpi(False)
        End Function

        Private Function ScreenDpi(ByVal horizontal As Boolean) As Single
            Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                If horizontal Then Return g.DpiX Else Return g.DpiY
            End Using
        End Function

    End Module

End Namespace
