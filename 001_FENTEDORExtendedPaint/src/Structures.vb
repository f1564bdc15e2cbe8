' Keeps System.Drawing colors and fonts as plain public fields in two value types and rebuilds the
' drawing objects from them. SerialColor stores a color's name and ARGB channels and prefers the
' name when rebuilding. SerialFont stores the family name, size and four style flags, lets callers
' change each one, and rebuilds a Font, dropping the style if the family rejects it.
Option Strict On

<Serializable> Public Module Structures

    Public Structure SerialColor

#Region " Methods "
        Sub New(ByVal color As Color)

            Name = color.Name
            A = color.A
            R = color.R
            G = color.G
            B = color.B

        End Sub

        Public Sub SetColor(ByVal color As Color)

            Name = color.Name
            A = color.A
            R = color.R
            G = color.G
            B = color.B

        End Sub

        ''' <summary>
        ''' A known name such as Red or a system color name wins and the stored channels are
        ''' ignored, so a system color takes its current value. Any other name falls through to
        ''' FromArgb, which throws if a channel lies outside 0 to 255.
        ''' </summary>
        Public Function ToColor() As Color

            If Color.FromName(Name).IsKnownColor Then Return Color.FromName(Name)
            Return Color.FromArgb(A, R, G, B)

        End Function

#End Region

#Region " Properties "

        Public Name As String
        Public A As Integer
        Public R As Integer
        Public G As Integer
        Public B As Integer

#End Region

    End Structure

    Public Structure SerialFont

#Region " Methods "

        Sub New(ByVal font As Font)

            fSize = font.Size
            fName = font.Name
            fStyle = font.Style
            fBold = font.Bold
            fItalic = font.Italic
            fStrike = font.Strikeout
            fUnderline = font.Underline

        End Sub

        ''' <summary>
        ''' If the family does not support the style, the first constructor throws and a
        ''' regular-style font is built instead. A size of zero or less fails in both constructors.
        ''' </summary>
        Public Function ToFont() As Font

            Try

                Return New Font(fName, fSize, GetStyle())

            Catch ex As Exception

                Return New Font(fName, fSize)

            End Try

        End Function

        ''' <summary>
        ''' Starts from Regular (0) and adds only the four flags. fStyle is not read here.
        ''' </summary>
        Private Function GetStyle() As FontStyle

            Dim combo As FontStyle

            If fBold Then combo = FontStyle.Bold
            If fItalic Then combo = combo Or FontStyle.Italic
            If fStrike Then combo = combo Or FontStyle.Strikeout
            If fUnderline Then combo = combo Or FontStyle.Underline

            Return combo

        End Function

        Public Sub SetName(ByVal _n As String)
            fName = _n
        End Sub

        Public Sub SetSize(ByVal _s As Single)
            fSize = _s
        End Sub

        Public Sub SetBold(ByVal _b As Boolean)
            fBold = _b
        End Sub

        Public Sub SetItalic(ByVal _i As Boolean)
            fItalic = _i
        End Sub

        Public Sub SetStrike(ByVal _s As Boolean)
            fStrike = _s
        End Sub

        Public Sub SetUnderline(ByVal _u As Boolean)
            fUnderline = _u
        End Sub

        Public Sub SetStyle(ByVal _s As FontStyle)
            fBold = _s.HasFlag(FontStyle.Bold)
            fItalic = _s.HasFlag(FontStyle.Italic)
            fUnderline = _s.HasFlag(FontStyle.Underline)
            fStrike = _s.HasFlag(FontStyle.Strikeout)
        End Sub

        ''' <summary>
        ''' Joins the fields without separators, so Arial at size 12 in bold gives
        ''' Arial12TrueFalseFalseFalse. Because it is Overloads and not Overrides, a call made
        ''' through Object still uses the default ToString.
        ''' </summary>
        Public Overloads Function ToString() As String

            Return fName & fSize & fBold & fItalic & fUnderline & fStrike

        End Function

#End Region

#Region " Properties "

        Public fSize As Single
        Public fName As String
        Public fBold As Boolean
        Public fItalic As Boolean
        Public fStrike As Boolean
        Public fUnderline As Boolean
        Public fStyle As FontStyle

#End Region

    End Structure

End Module
