Imports System.Globalization

Namespace Global.FENTEDOR.Colors

    Public NotInheritable Class ColorHelper

        ''' <summary>"#RGB", "#RRGGBB" or "#AARRGGBB" (the # may be left out) as a colour.</summary>
        Public Shared Function HEXtoColor(hex As String) As Color
            Dim h As String = hex.Trim().TrimStart("#"c)
            If h.Length = 3 Then h = String.Concat(h.Select(Function(c) c & c))
            If h.Length = 6 Then h = "FF" & h
            Return Color.FromArgb(Integer.Parse(h, NumberStyles.HexNumber))
        End Function

        ''' <summary>"#RRGGBB", or "#AARRGGBB" when the colour is not opaque.</summary>
        Public Shared Function ColorToHEX(color As Color) As String
            If color.A = 255 Then Return String.Format("#{0:X2}{1:X2}{2:X2}", color.R, color.G, color.B)
            Return String.Format("#{0:X2}{1:X2}{2:X2}{3:X2}", color.A, color.R, color.G, color.B)
        End Function

    End Class

End Namespace
