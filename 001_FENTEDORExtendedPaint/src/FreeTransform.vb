''' <summary>
''' Warps a picture onto any four corners (a perspective transform). Set Bitmap and FourCorners
''' (top-left, top-right, bottom-right, bottom-left, in the target's coordinates), then read
''' Bitmap: it returns the warped picture, sized to the box around the corners, whose top-left is
''' the smallest X and Y of the corners.
''' </summary>
Public Class FreeTransform
    Private _source As Bitmap
    Private _corners As PointF() = Nothing
    Private _result As Bitmap

    Public Property Bitmap As Image
        Get
            If _result Is Nothing AndAlso _source IsNot Nothing Then _result = Warp()
            Return _result
        End Get
        Set(value As Image)
            _source = If(value Is Nothing, Nothing, New Bitmap(value))
            _result = Nothing
        End Set
    End Property

    Public Property FourCorners As PointF()
        Get
            Return _corners
        End Get
        Set(value As PointF())
            _corners = value
            _result = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Each target pixel is mapped back into the source through the inverse of the projective map
    ''' from the unit square to the four corners, and takes the nearest source pixel.
    ''' </summary>
    Private Function Warp() As Bitmap
        If _corners Is Nothing OrElse _corners.Length < 4 Then Return CType(_source.Clone, Bitmap)
        Dim p = _corners
        Dim minX As Single = Math.Min(Math.Min(p(0).X, p(1).X), Math.Min(p(2).X, p(3).X))
        Dim minY As Single = Math.Min(Math.Min(p(0).Y, p(1).Y), Math.Min(p(2).Y, p(3).Y))
        Dim maxX As Single = Math.Max(Math.Max(p(0).X, p(1).X), Math.Max(p(2).X, p(3).X))
        Dim maxY As Single = Math.Max(Math.Max(p(0).Y, p(1).Y), Math.Max(p(2).Y, p(3).Y))
        Dim w As Integer = Math.Max(1, CInt(Math.Ceiling(maxX - minX)))
        Dim h As Integer = Math.Max(1, CInt(Math.Ceiling(maxY - minY)))

        ' Square-to-quad map: x = (a u + b v + c) / (g u + h v + 1), y likewise with d, e, f.
        Dim dx1 As Double = p(1).X - p(2).X, dx2 As Double = p(3).X - p(2).X, dx3 As Double = p(0).X - p(1).X + p(2).X - p(3).X
        Dim dy1 As Double = p(1).Y - p(2).Y, dy2 As Double = p(3).Y - p(2).Y, dy3 As Double = p(0).Y - p(1).Y + p(2).Y - p(3).Y
        Dim g As Double = 0, hh As Double = 0
        Dim den As Double = dx1 * dy2 - dx2 * dy1
        If (dx3 <> 0 OrElse dy3 <> 0) AndAlso den <> 0 Then
            g = (dx3 * dy2 - dx2 * dy3) / den
            hh = (dx1 * dy3 - dx3 * dy1) / den
        End If
        Dim a As Double = p(1).X - p(0).X + g * p(1).X, b As Double = p(3).X - p(0).X + hh * p(3).X, c As Double = p(0).X
        Dim d As Double = p(1).Y - p(0).Y + g * p(1).Y, e As Double = p(3).Y - p(0).Y + hh * p(3).Y, f As Double = p(0).Y
        ' Inverse through the adjugate of [[a b c][d e f][g h 1]].
        Dim A11 As Double = e - f * hh, A12 As Double = c * hh - b, A13 As Double = b * f - c * e
        Dim A21 As Double = f * g - d, A22 As Double = a - c * g, A23 As Double = c * d - a * f
        Dim A31 As Double = d * hh - e * g, A32 As Double = b * g - a * hh, A33 As Double = a * e - b * d

        Dim result As New Bitmap(w, h)
        Dim sw As Integer = _source.Width, sh As Integer = _source.Height
        Using src As New FastPix(_source, True), dst As New FastPix(result, False)
            Dim sp = src.PixelArray, dp = dst.PixelArray
            For y As Integer = 0 To h - 1
                For x As Integer = 0 To w - 1
                    Dim tx As Double = x + minX + 0.5, ty As Double = y + minY + 0.5
                    Dim z As Double = A31 * tx + A32 * ty + A33
                    If z = 0 Then Continue For
                    Dim u As Double = (A11 * tx + A12 * ty + A13) / z
                    Dim v As Double = (A21 * tx + A22 * ty + A23) / z
                    If u >= 0 AndAlso u < 1 AndAlso v >= 0 AndAlso v < 1 Then
                        dp(y * w + x) = sp(CInt(Math.Floor(v * sh)) * sw + CInt(Math.Floor(u * sw)))
                    End If
                Next
            Next
        End Using
        Return result
    End Function
End Class
