Imports System.Runtime.CompilerServices

''' <summary>
''' bmp.Filters (or ext_ImageFilters.Filters(bmp)) gives the filters below; each changes the bitmap
''' in place.
''' </summary>
Public Module ext_ImageFilters
    <Extension>
    Public Function Filters(ByVal bmp As Bitmap) As BitmapFilters
        Return New BitmapFilters(bmp)
    End Function
End Module

Public Class BitmapFilters
    Private ReadOnly _bmp As Bitmap

    Public Sub New(ByVal bmp As Bitmap)
        _bmp = bmp
    End Sub

    ''' <summary>
    ''' Turns the picture into a two-colour mask: fully transparent pixels become transparentColor,
    ''' every other pixel becomes solidColor.
    ''' </summary>
    Public Sub AlphaMask(ByVal transparentColor As Color, ByVal solidColor As Color)
        Dim tc As Integer = transparentColor.ToArgb, sc As Integer = solidColor.ToArgb
        Using fp As New FastPix(_bmp, False)
            Dim px = fp.PixelArray
            For i As Integer = 0 To px.Length - 1
                px(i) = If((px(i) >> 24 And &HFF) = 0, tc, sc)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Puts a shadow of the picture's own shape under it: the shape in shadowColor (its alpha
    ''' scales the shadow), moved by offset and softened by blur pixels. The size stays the same.
    ''' </summary>
    Public Sub DropShadow(ByVal shadowColor As Color, ByVal offset As Point, ByVal blur As Integer)
        Dim w As Integer = _bmp.Width, h As Integer = _bmp.Height
        Using original As New Bitmap(_bmp), shadow As New Bitmap(w, h)
            Using src As New FastPix(original, True), dst As New FastPix(shadow, False)
                Dim sp = src.PixelArray, dp = dst.PixelArray
                Dim rgb As Integer = shadowColor.ToArgb And &HFFFFFF
                For i As Integer = 0 To sp.Length - 1
                    Dim a As Integer = ((sp(i) >> 24) And &HFF) * shadowColor.A \ 255
                    dp(i) = (a << 24) Or rgb
                Next
            End Using
            shadow.Filters.GausianBlur(blur)
            Using g As Graphics = Graphics.FromImage(_bmp)
                g.Clear(Color.Transparent)
                g.DrawImage(shadow, New Rectangle(offset.X, offset.Y, w, h))
                g.DrawImage(original, New Rectangle(0, 0, w, h))
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Gaussian blur of the given radius in pixels (0 or less leaves the picture as it is).
    ''' Colours are weighted by their alpha, so transparent pixels do not darken the edges.
    ''' </summary>
    Public Sub GausianBlur(ByVal radius As Integer)
        If radius < 1 Then Exit Sub
        Dim sigma As Double = Math.Max(radius / 2.0, 0.5)
        Dim k(2 * radius) As Double
        Dim sum As Double = 0
        For i As Integer = -radius To radius
            k(i + radius) = Math.Exp(-(i * i) / (2 * sigma * sigma))
            sum += k(i + radius)
        Next
        For i As Integer = 0 To k.Length - 1
            k(i) /= sum
        Next
        Dim w As Integer = _bmp.Width, h As Integer = _bmp.Height
        Using fp As New FastPix(_bmp, False)
            Dim px = fp.PixelArray
            Dim tmp(px.Length - 1) As Integer
            BlurPass(px, tmp, w, h, k, radius, True)
            BlurPass(tmp, px, w, h, k, radius, False)
        End Using
    End Sub

    Private Shared Sub BlurPass(src As Integer(), dst As Integer(), w As Integer, h As Integer, k As Double(), r As Integer, horizontal As Boolean)
        For y As Integer = 0 To h - 1
            For x As Integer = 0 To w - 1
                Dim sa, sr, sg, sb As Double
                sa = 0 : sr = 0 : sg = 0 : sb = 0
                For i As Integer = -r To r
                    Dim xx As Integer = x, yy As Integer = y
                    If horizontal Then xx = Math.Min(w - 1, Math.Max(0, x + i)) Else yy = Math.Min(h - 1, Math.Max(0, y + i))
                    Dim c As Integer = src(yy * w + xx)
                    Dim a As Double = ((c >> 24) And &HFF) * k(i + r)
                    sa += a
                    sr += ((c >> 16) And &HFF) * a
                    sg += ((c >> 8) And &HFF) * a
                    sb += (c And &HFF) * a
                Next
                If sa <= 0.001 Then
                    dst(y * w + x) = 0
                Else
                    dst(y * w + x) = Argb(sa, sr / sa, sg / sa, sb / sa)
                End If
            Next
        Next
    End Sub

    Private Shared Function Argb(a As Double, r As Double, g As Double, b As Double) As Integer
        Return (Clamp(a) << 24) Or (Clamp(r) << 16) Or (Clamp(g) << 8) Or Clamp(b)
    End Function

    Private Shared Function Clamp(v As Double) As Integer
        Return CInt(Math.Max(0, Math.Min(255, Math.Round(v))))
    End Function

    ''' <summary>
    ''' Shades of grey from the luminance of each pixel; alpha is kept.
    ''' </summary>
    Public Sub GrayScale()
        Using fp As New FastPix(_bmp, False)
            Dim px = fp.PixelArray
            For i As Integer = 0 To px.Length - 1
                Dim c As Integer = px(i)
                Dim l As Integer = Clamp(0.299 * ((c >> 16) And &HFF) + 0.587 * ((c >> 8) And &HFF) + 0.114 * (c And &HFF))
                px(i) = (c And &HFF000000) Or (l << 16) Or (l << 8) Or l
            Next
        End Using
    End Sub

    ''' <summary>
    ''' brightness (-100..100) adds to every channel; hue turns the colour wheel by that many
    ''' degrees; saturation and luminance (-100..100) scale towards grey/black (negative) or
    ''' towards full colour/white (positive).
    ''' </summary>
    Public Sub AdjustColors(ByVal brightness As Integer, ByVal hue As Integer, ByVal saturation As Integer, ByVal luminance As Integer)
        Using fp As New FastPix(_bmp, False)
            Dim px = fp.PixelArray
            For i As Integer = 0 To px.Length - 1
                Dim c As Integer = px(i)
                If ((c >> 24) And &HFF) = 0 Then Continue For
                Dim r As Double = ((c >> 16) And &HFF) / 255.0, g As Double = ((c >> 8) And &HFF) / 255.0, b As Double = (c And &HFF) / 255.0
                If hue <> 0 OrElse saturation <> 0 OrElse luminance <> 0 Then
                    Dim mx As Double = Math.Max(r, Math.Max(g, b)), mn As Double = Math.Min(r, Math.Min(g, b))
                    Dim hh As Double = 0, s As Double = 0, l As Double = (mx + mn) / 2
                    If mx <> mn Then
                        Dim dd As Double = mx - mn
                        s = If(l > 0.5, dd / (2 - mx - mn), dd / (mx + mn))
                        If mx = r Then
                            hh = (g - b) / dd + If(g < b, 6, 0)
                        ElseIf mx = g Then
                            hh = (b - r) / dd + 2
                        Else
                            hh = (r - g) / dd + 4
                        End If
                        hh /= 6
                    End If
                    hh = ((hh + hue / 360.0) Mod 1 + 1) Mod 1
                    s = If(saturation < 0, s * (1 + saturation / 100.0), s + (1 - s) * saturation / 100.0)
                    l = If(luminance < 0, l * (1 + luminance / 100.0), l + (1 - l) * luminance / 100.0)
                    If s = 0 Then
                        r = l : g = l : b = l
                    Else
                        Dim q As Double = If(l < 0.5, l * (1 + s), l + s - l * s)
                        Dim p As Double = 2 * l - q
                        r = HueToRgb(p, q, hh + 1 / 3.0)
                        g = HueToRgb(p, q, hh)
                        b = HueToRgb(p, q, hh - 1 / 3.0)
                    End If
                End If
                Dim add As Double = brightness * 2.55
                px(i) = (c And &HFF000000) Or (Clamp(r * 255 + add) << 16) Or (Clamp(g * 255 + add) << 8) Or Clamp(b * 255 + add)
            Next
        End Using
    End Sub

    Private Shared Function HueToRgb(p As Double, q As Double, t As Double) As Double
        If t < 0 Then t += 1
        If t > 1 Then t -= 1
        If t < 1 / 6.0 Then Return p + (q - p) * 6 * t
        If t < 0.5 Then Return q
        If t < 2 / 3.0 Then Return p + (q - p) * (2 / 3.0 - t) * 6
        Return p
    End Function

    ''' <summary>
    ''' Oil-paint look: each pixel takes the mean colour of the most common brightness level
    ''' (of 20) among its neighbours within radius.
    ''' </summary>
    Public Sub OilPaint(ByVal radius As Integer)
        If radius < 1 Then Exit Sub
        Const levels As Integer = 20
        Dim w As Integer = _bmp.Width, h As Integer = _bmp.Height
        Using fp As New FastPix(_bmp, False)
            Dim px = fp.PixelArray
            Dim src = CType(px.Clone, Integer())
            Dim lvl(src.Length - 1) As Integer
            For i As Integer = 0 To src.Length - 1
                Dim c As Integer = src(i)
                lvl(i) = ((((c >> 16) And &HFF) + ((c >> 8) And &HFF) + (c And &HFF)) \ 3) * (levels - 1) \ 255
            Next
            Dim cnt(levels - 1) As Integer, sr(levels - 1) As Integer, sg(levels - 1) As Integer, sb(levels - 1) As Integer
            For y As Integer = 0 To h - 1
                For x As Integer = 0 To w - 1
                    If ((src(y * w + x) >> 24) And &HFF) = 0 Then Continue For
                    Array.Clear(cnt, 0, levels) : Array.Clear(sr, 0, levels) : Array.Clear(sg, 0, levels) : Array.Clear(sb, 0, levels)
                    For yy As Integer = Math.Max(0, y - radius) To Math.Min(h - 1, y + radius)
                        For xx As Integer = Math.Max(0, x - radius) To Math.Min(w - 1, x + radius)
                            Dim j As Integer = yy * w + xx
                            Dim c As Integer = src(j)
                            If ((c >> 24) And &HFF) = 0 Then Continue For
                            Dim l As Integer = lvl(j)
                            cnt(l) += 1 : sr(l) += (c >> 16) And &HFF : sg(l) += (c >> 8) And &HFF : sb(l) += c And &HFF
                        Next
                    Next
                    Dim best As Integer = 0
                    For l As Integer = 1 To levels - 1
                        If cnt(l) > cnt(best) Then best = l
                    Next
                    If cnt(best) > 0 Then
                        px(y * w + x) = (src(y * w + x) And &HFF000000) Or ((sr(best) \ cnt(best)) << 16) Or ((sg(best) \ cnt(best)) << 8) Or (sb(best) \ cnt(best))
                    End If
                Next
            Next
        End Using
    End Sub

    ''' <summary>
    ''' TV-static noise: every visible pixel gets a random grey offset of up to amount * 12.75
    ''' (amount 10 gives up to about half the range). The noise is the same on every rebuild.
    ''' </summary>
    Public Sub StaticNoise(ByVal amount As Integer)
        If amount < 1 Then Exit Sub
        Dim rnd As New Random(amount)
        Dim spread As Integer = CInt(amount * 12.75)
        Using fp As New FastPix(_bmp, False)
            Dim px = fp.PixelArray
            For i As Integer = 0 To px.Length - 1
                Dim c As Integer = px(i)
                If ((c >> 24) And &HFF) = 0 Then Continue For
                Dim n As Integer = rnd.Next(-spread, spread + 1)
                px(i) = (c And &HFF000000) Or (Clamp(((c >> 16) And &HFF) + n) << 16) Or (Clamp(((c >> 8) And &HFF) + n) << 8) Or Clamp((c And &HFF) + n)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Scatters the picture: each pixel takes the colour of a random pixel up to amount pixels
    ''' away. The pattern is the same on every rebuild.
    ''' </summary>
    Public Sub Jitter(ByVal amount As Integer)
        If amount < 1 Then Exit Sub
        Dim rnd As New Random(amount)
        Dim w As Integer = _bmp.Width, h As Integer = _bmp.Height
        Using fp As New FastPix(_bmp, False)
            Dim px = fp.PixelArray
            Dim src = CType(px.Clone, Integer())
            For y As Integer = 0 To h - 1
                For x As Integer = 0 To w - 1
                    Dim xx As Integer = Math.Min(w - 1, Math.Max(0, x + rnd.Next(-amount, amount + 1)))
                    Dim yy As Integer = Math.Min(h - 1, Math.Max(0, y + rnd.Next(-amount, amount + 1)))
                    px(y * w + x) = src(yy * w + xx)
                Next
            Next
        End Using
    End Sub
End Class
