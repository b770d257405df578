' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.Support (the VB6 compatibility library,
' which can't be had here): only the functions the program calls, as small pure functions.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support

        Private _dpiX As Single = 0
        Private _dpiY As Single = 0

        ' The screen's resolution in dots per inch; 96 when it can't be read.
        Private Sub ReadDpi()
            If _dpiX > 0 Then Exit Sub
            Try
                Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                    _dpiX = g.DpiX
                    _dpiY = g.DpiY
                End Using
            Catch
            End Try
            If _dpiX <= 0 Then _dpiX = 96
            If _dpiY <= 0 Then _dpiY = 96
        End Sub

        ' A twip is 1/1440 inch: 15 twips a pixel at 96 DPI.
        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            ReadDpi()
            Return X * _dpiX / 1440.0
        End Function

        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            ReadDpi()
            Return Y * _dpiY / 1440.0
        End Function

        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            ReadDpi()
            Return X * 1440.0 / _dpiX
        End Function

        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            ReadDpi()
            Return Y * 1440.0 / _dpiY
        End Function

        ' VB6 list "arrays": the text of the item at Index.
        Public Function GetItemString(ByVal LB As ListBox, ByVal Index As Integer) As String
            Return LB.GetItemText(LB.Items(Index))
        End Function

        Public Function GetItemString(ByVal CB As ComboBox, ByVal Index As Integer) As String
            Return CB.GetItemText(CB.Items(Index))
        End Function

        Public Sub SetItemString(ByVal LB As ListBox, ByVal Index As Integer, ByVal Item As String)
            LB.Items(Index) = Item
        End Sub

        Public Function FontChangeName(ByVal CurrFont As Font, ByVal Name As String) As Font
            Return New Font(Name, CurrFont.SizeInPoints, CurrFont.Style, GraphicsUnit.Point)
        End Function

        Public Function FontChangeSize(ByVal CurrFont As Font, ByVal Size As Single) As Font
            Return New Font(CurrFont.FontFamily, Size, CurrFont.Style, GraphicsUnit.Point)
        End Function

        Public Function FontChangeBold(ByVal CurrFont As Font, ByVal Bold As Boolean) As Font
            Return ChangeStyle(CurrFont, FontStyle.Bold, Bold)
        End Function

        Public Function FontChangeItalic(ByVal CurrFont As Font, ByVal Italic As Boolean) As Font
            Return ChangeStyle(CurrFont, FontStyle.Italic, Italic)
        End Function

        Public Function FontChangeStrikeout(ByVal CurrFont As Font, ByVal Strikeout As Boolean) As Font
            Return ChangeStyle(CurrFont, FontStyle.Strikeout, Strikeout)
        End Function

        Public Function FontChangeUnderline(ByVal CurrFont As Font, ByVal Underline As Boolean) As Font
            Return ChangeStyle(CurrFont, FontStyle.Underline, Underline)
        End Function

        Private Function ChangeStyle(ByVal f As Font, ByVal s As FontStyle, ByVal onOff As Boolean) As Font
            Dim style As FontStyle = If(onOff, f.Style Or s, f.Style And Not s)
            If style = f.Style Then Return f
            Return New Font(f, style)
        End Function

        ' VB6's Format: hands on to the runtime's Strings.Format.
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            ' The library's Format also takes first-day-of-week and first-week-of-year arguments;
            ' this stub has only Expression and Style, so callers cannot pass those.
            Return Strings.Format(Expression, Style)
        End Function

    End Module

End Namespace
