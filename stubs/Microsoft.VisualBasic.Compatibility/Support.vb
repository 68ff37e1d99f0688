' Stand-in for the VB6 compatibility library's Support module: twips/pixels conversion, VB6-style
' Format, list item text, and font copies with one property changed.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support

        ' 1440 twips to the inch; at 96 dpi that is 15 twips to a pixel.
        Private Const TwipsPerPixel As Double = 15

        Public Function PixelsToTwipsX(ByVal x As Double) As Double
            Return x * TwipsPerPixel
        End Function

        Public Function PixelsToTwipsY(ByVal y As Double) As Double
            Return y * TwipsPerPixel
        End Function

        Public Function TwipsToPixelsX(ByVal x As Double) As Double
            Return x / TwipsPerPixel
        End Function

        Public Function TwipsToPixelsY(ByVal y As Double) As Double
            Return y / TwipsPerPixel
        End Function

        ' VB6 Format: named date formats, and for dates the VB6 "m" (month) codes.
        Public Function Format(ByVal expression As Object, Optional ByVal style As String = "") As String
            If TypeOf expression Is Date Then
                Select Case LCase(style)
                    Case "medium date" : style = "dd-MMM-yy"
                    Case "long date" : style = "D"
                    Case "short date" : style = "d"
                    Case Else : style = style.Replace("m", "M")
                End Select
                Return CDate(expression).ToString(style, Globalization.CultureInfo.CurrentCulture)
            End If
            Return Strings.Format(expression, style)
        End Function

        Public Function GetItemString(ByVal list As Object, ByVal index As Integer) As String
            Return CStr(list.Items(index))
        End Function

        ' The index just past the last item adds one: arrangecols fills emptied lists this way.
        Public Sub SetItemString(ByVal list As Object, ByVal index As Integer, ByVal text As String)
            If index = list.Items.Count Then
                list.Items.Add(text)
            Else
                list.Items(index) = text
            End If
        End Sub

        Public Function FontChangeName(ByVal font As Font, ByVal name As String) As Font
            Return New Font(name, font.Size, font.Style, font.Unit)
        End Function

        Public Function FontChangeSize(ByVal font As Font, ByVal size As Single) As Font
            Return New Font(font.FontFamily, size, font.Style, font.Unit)
        End Function

        Public Function FontChangeBold(ByVal font As Font, ByVal bold As Boolean) As Font
            Return New Font(font, If(bold, font.Style Or FontStyle.Bold, font.Style And Not FontStyle.Bold))
        End Function

        Public Function FontChangeItalic(ByVal font As Font, ByVal italic As Boolean) As Font
            Return New Font(font, If(italic, font.Style Or FontStyle.Italic, font.Style And Not FontStyle.Italic))
        End Function

    End Module

    Public Enum MouseButtonConstants
        LeftButton = 1
        RightButton = 2
        MiddleButton = 4
    End Enum

    ' A string that always holds exactly its length: longer values are cut, shorter ones padded.
    Public Class FixedLengthString
        Private ReadOnly length As Integer
        Private text As String

        Public Sub New(ByVal length As Integer)
            Me.length = length
            Value = ""
        End Sub

        Public Property Value() As String
            Get
                Return text
            End Get
            Set(ByVal v As String)
                text = Strings.Left(If(v, "") & Space(length), length)
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return text
        End Function
    End Class

End Namespace
