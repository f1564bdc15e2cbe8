Namespace Global.FENTEDOR.ColorPicker

    ''' <summary>A colour as hue, saturation and lightness, each 0..1 (hue as a fraction of the circle).
    ''' L is the brightness of the colour: (0, 1, 1) is pure red, as the ColorBox designer pairs them.</summary>
    Public Class HSL
        Public Property H As Double
        Public Property S As Double
        Public Property L As Double

        Friend Function Copy() As HSL
            Return New HSL With {.H = H, .S = S, .L = L}
        End Function
    End Class

    Public NotInheritable Class Utilities

        Public Shared Function RGB_to_HSL(c As Color) As HSL
            Dim r As Double = c.R / 255, g As Double = c.G / 255, b As Double = c.B / 255
            Dim max As Double = Math.Max(r, Math.Max(g, b)), min As Double = Math.Min(r, Math.Min(g, b))
            Dim d As Double = max - min
            Dim h As Double = 0
            If d > 0 Then
                If max = r Then
                    h = ((g - b) / d + 6) Mod 6
                ElseIf max = g Then
                    h = (b - r) / d + 2
                Else
                    h = (r - g) / d + 4
                End If
            End If
            Return New HSL With {.H = h / 6, .S = If(max = 0, 0, d / max), .L = max}
        End Function

        Friend Shared Function HSL_to_RGB(hsl As HSL) As Color
            Dim h As Double = (hsl.H - Math.Floor(hsl.H)) * 6, s As Double = hsl.S, v As Double = hsl.L
            Dim i As Integer = CInt(Math.Floor(h)) Mod 6
            Dim f As Double = h - Math.Floor(h)
            Dim p As Double = v * (1 - s), q As Double = v * (1 - s * f), t As Double = v * (1 - s * (1 - f))
            Dim rgb As Double() = {v, q, p, p, t, v, t, v, v, q, p, p, p, p, t, v, v, q}
            ' columns per sector i: r = rgb(i), g = rgb(6 + i), b = rgb(12 + i)
            Return Color.FromArgb(CInt(rgb(i) * 255), CInt(rgb(6 + i) * 255), CInt(rgb(12 + i) * 255))
        End Function
    End Class

End Namespace
