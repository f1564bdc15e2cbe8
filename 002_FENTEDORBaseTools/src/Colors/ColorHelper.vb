Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace Global.FENTEDOR.Colors

    Public NotInheritable Class ColorHelper

        ''' <summary>"#RGB", "#RRGGBB" or "#AARRGGBB" (the # may be left out) as a colour; also the other
        ''' colour forms an SVG holds: "rgb(r, g, b)", "rgba(r, g, b, a)" and names ("red"; "" is Color.Empty).</summary>
        Public Shared Function HEXtoColor(hex As String) As Color
            Dim h As String = hex.Trim().TrimStart("#"c)
            Dim rgb = Regex.Match(h, "^rgba?\(([^)]*)\)$", RegexOptions.IgnoreCase)
            If rgb.Success Then
                Dim v = rgb.Groups(1).Value.Split(","c).Select(Function(x) x.Trim()).ToArray()
                Dim channel = Function(x As String) CInt(Math.Min(255, If(x.EndsWith("%"), Double.Parse(x.TrimEnd("%"c), CultureInfo.InvariantCulture) * 2.55, Double.Parse(x, CultureInfo.InvariantCulture))))
                Return Color.FromArgb(If(v.Length > 3, CInt(Double.Parse(v(3), CultureInfo.InvariantCulture) * 255), 255), channel(v(0)), channel(v(1)), channel(v(2)))
            End If
            If h = "" OrElse Not h.All(AddressOf Uri.IsHexDigit) Then Return ColorTranslator.FromHtml(hex.Trim())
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
