' Draws filled and outlined polygon shapes (trapezoids, stars, an arrow, a pentagon) into a new
' transparent bitmap sized ObjectWidth by ObjectHeight. The result is kept in _builtImage, which
' each call replaces. Every method follows the same steps: build a pen from the border fields, set
' up a high-quality Graphics on the bitmap, compute the vertices in bitmap pixel coordinates, fill
' the shape, stroke its outline, and then clone the bitmap before the Using blocks dispose it. All
' methods read the same shared fields: the object size, the border color, width, opacity and dash
' style, ShapeFillColor and BackOpacity. Because the fill is painted before the border, the
' outline always lies on top of the fill.
Imports System.IO, System.Drawing.Imaging, System.Globalization
Imports System.Drawing.Text, System.Text.RegularExpressions
Imports System.Math

Partial Public Class Annotater
#Region "Draw Trapezius"
    ''' <summary>
    ''' Renders a trapezoid whose slanted side or sides are set in from the corners by Distance
    ''' percent of the width. _mode picks which top corners are set in: 1 sets in both, 2 sets in
    ''' only the right one, 3 sets in only the left one. For any other _mode no vertices are added.
    ''' </summary>
    Public Sub DrawTrapezius(_mode As Integer)
        Using _BorderPen As New Pen(_BorderColor)
            With _BorderPen
                ' Opacity is a percentage turned into an alpha byte, e.g. 50 gives 127.5, which
                ' CInt rounds to 128. Values outside 0 to 100 give an alpha outside 0 to 255,
                ' which Color.FromArgb rejects with an ArgumentException. The border alpha is
                ' always recomputed, so any alpha already in _BorderColor is replaced.
                .Color = Color.FromArgb(CInt(_BorderOpacity / 100 * 255), _BorderColor)
                .Width = _BorderWidth
                .DashStyle = BorderLine
                ' Inset keeps the stroke inside the closed path, so edges that lie on the bitmap
                ' border are not cut in half by clipping.
                .Alignment = Drawing2D.PenAlignment.Inset
            End With
            ' The bitmap is exactly the object's size, and shape coordinates are in this bitmap's
            ' pixel space with the origin at the top-left corner. Its pixels start transparent, so
            ' whatever is not painted stays see-through in _builtImage.
            Using _bitmap As New Bitmap(CInt(ObjectWidth), CInt(ObjectHeight))
                Dim c As Single = ObjectHeight / 2
                Dim _listOfPoints As New List(Of PointF)
                Using _gfx = Graphics.FromImage(_bitmap)
                    ' SourceOver blends the semi-transparent fill and border onto the transparent
                    ' bitmap instead of overwriting alpha. HighQuality smoothing anti-aliases the
                    ' slanted edges.
                    _gfx.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                    _gfx.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    _gfx.CompositingMode = Drawing2D.CompositingMode.SourceOver
                    _gfx.PixelOffsetMode = Drawing2D.PixelOffsetMode.Default
                    _gfx.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    ' Distance is a percentage of the width, converted to whole pixels on
                    ' assignment. For example, Distance 25 with width 200 gives 50, so in mode 1
                    ' the top edge runs from x=50 to x=150. At 50 percent in mode 1 the two top
                    ' vertices meet and the shape becomes a triangle.
                    Dim _dist As Integer = (Distance / 100) * ObjectWidth
                    Dim _side As Integer = 1
                    Select Case _mode
                        ' Symmetric case: the vertices run bottom-left, top-left set in, top-right
                        ' set in, bottom-right, so both sides slant inward by _dist.
                        Case 1
                            _listOfPoints.Add(New PointF(0, ObjectHeight))
                            _listOfPoints.Add(New PointF(_dist, 0.0F))
                            _listOfPoints.Add(New PointF(ObjectWidth - _dist, 0.0F))
                            _listOfPoints.Add(New PointF(ObjectWidth, ObjectHeight))
                        ' The left side stays vertical from (0,H) to (0,0), and only the right
                        ' side slants, meeting the top at W - _dist.
                        Case 2
                            _listOfPoints.Add(New PointF(0, ObjectHeight))
                            _listOfPoints.Add(New PointF(0, 0.0F))
                            _listOfPoints.Add(New PointF(ObjectWidth - _dist, 0.0F))
                            _listOfPoints.Add(New PointF(ObjectWidth, ObjectHeight))
                        ' Mirror of mode 2: the left side slants from (0,H) to (_dist,0), and the
                        ' right side is vertical along x = W.
                        Case 3
                            _listOfPoints.Add(New PointF(0, ObjectHeight))
                            _listOfPoints.Add(New PointF(_dist, 0.0F))
                            _listOfPoints.Add(New PointF(ObjectWidth, 0.0F))
                            _listOfPoints.Add(New PointF(ObjectWidth, ObjectHeight))
                    End Select
                    ' AddLines joins the vertices in list order, and CloseFigure adds the final
                    ' edge from the last vertex back to the first, so the fill and the stroke both
                    ' see one closed outline.
                    Using _path As New Drawing2D.GraphicsPath
                        _path.AddLines(_listOfPoints.ToArray)
                        _path.CloseFigure()
                        ' Only the named Transparent color skips the fill. Any other color is
                        ' painted even when its alpha would make it invisible.
                        If ShapeFillColor <> Color.Transparent Then
                            Dim _fillColor As Color
                            ' At exactly 100 the fill color is used as is, keeping whatever alpha
                            ' it already carries. Any other value replaces that alpha, e.g. 40
                            ' gives 102.
                            If BackOpacity <> 100 Then
                                _fillColor = Color.FromArgb(CInt(BackOpacity / 100 * 255), ShapeFillColor)
                            Else
                                _fillColor = ShapeFillColor
                            End If
                            Using _fillBrush As New SolidBrush(_fillColor)
                                _gfx.FillPath(_fillBrush, _path)
                            End Using
                        End If
                        ' The border is drawn after the fill so the outline sits on top of it. The
                        ' same Transparent check skips the stroke entirely.
                        If _BorderColor <> Color.Transparent Then _gfx.DrawPath(_BorderPen, _path)
                    End Using
                    ' The clone is taken while the bitmap is still alive. The outer Using disposes
                    ' _bitmap immediately after, and the clone is what survives in _builtImage.
                    _builtImage = _bitmap.Clone()
                End Using
            End Using
        End Using
    End Sub
#End Region
#Region "Draw Star"
    ''' <summary>
    ''' Renders a five-pointed star centred in the bitmap from ten vertices on two circles. Outer
    ''' tips lie on half the smaller side and inner notches on a quarter of it. Because both radii
    ''' come from the smaller side, the star stays regular and is not stretched when the width and
    ''' height differ.
    ''' </summary>
    Private Sub DrawStar()
        Using _BorderPen As New Pen(_BorderColor)
            With _BorderPen
                .Color = Color.FromArgb(CInt(_BorderOpacity / 100 * 255), _BorderColor)
                .Width = _BorderWidth
                .DashStyle = BorderLine
                ' Unlike the other shapes, the pen uses Outset alignment, so the stroke lies
                ' outside the polygon. Outer tips already touch the bitmap edge, so any part of
                ' the stroke that falls past the edge is not drawn.
                .Alignment = Drawing2D.PenAlignment.Outset
            End With
            Using _bitmap As New Bitmap(CInt(ObjectWidth), CInt(ObjectHeight))
                Dim c As Single = ObjectHeight / 2
                Using _gfx = Graphics.FromImage(_bitmap)
                    _gfx.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                    _gfx.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    _gfx.CompositingMode = Drawing2D.CompositingMode.SourceOver
                    _gfx.PixelOffsetMode = Drawing2D.PixelOffsetMode.Default
                    _gfx.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    Dim _cx As Integer = CInt(ObjectWidth / 2)
                    Dim _cy As Integer = CInt(ObjectHeight / 2)
                    ' Example: a 100 by 60 object gives a centre of (50,30), an outer radius of 30
                    ' and an inner radius of 15.
                    Dim _outerRadius As Integer = CInt(System.Math.Min(ObjectWidth, ObjectHeight) / 2)
                    Dim _innerRadius As Integer = CInt(System.Math.Min(ObjectWidth, ObjectHeight) / 4)
                    Dim _listOfPoints As New List(Of PointF)
                    ' Angles step by 36 degrees (PI/5), and y grows downward, so increasing angles
                    ' go clockwise on screen starting at 3 o'clock. Even i yields the outer tip at
                    ' i*36 and the notch at (i+1)*36. Odd i yields the notch at i*36 and the tip
                    ' at (i+1)*36, which repeats the previous pair. After de-duplication the list
                    ' alternates tip at 0, notch at 36, tip at 72, and so on. Angles past 360 map
                    ' back onto earlier vertices.
                    For i As Integer = 0 To 10
                        If i Mod 2 = 1 Then
                            ' Ceiling snaps each coordinate to a whole pixel. For a 100 by 100
                            ' object the first notch is (50 + Ceiling(20.22), 50 + Ceiling(14.69))
                            ' = (71,65). Snapping also makes repeated angles produce exactly equal
                            ' PointF values for the Contains checks.
                            Dim _p1 As New PointF(CSng(_cx + System.Math.Ceiling(_outerRadius * System.Math.Cos((i + 1) * PI / 5))), CSng(_cy + System.Math.Ceiling(_outerRadius * System.Math.Sin((i + 1) * PI / 5))))
                            Dim _p2 = New PointF(CSng(_cx + System.Math.Ceiling(_innerRadius * System.Math.Cos(i * PI / 5))), CSng(_cy + System.Math.Ceiling(_innerRadius * System.Math.Sin(i * PI / 5))))
                            ' PointF equality is exact, so these checks drop the vertices the loop
                            ' generates twice. Without them the polygon would contain zero-length
                            ' edges and would retrace the first tips after the full turn.
                            If Not _listOfPoints.Contains(_p1) Then _listOfPoints.Add(_p1)
                            If Not _listOfPoints.Contains(_p2) Then _listOfPoints.Add(_p2)
                        Else
                            Dim _p1 As New PointF(CSng(_cx + System.Math.Ceiling(_outerRadius * System.Math.Cos(i * PI / 5))), CSng(_cy + System.Math.Ceiling(_outerRadius * System.Math.Sin(i * PI / 5))))
                            Dim _p2 = New PointF(CSng(_cx + System.Math.Ceiling(_innerRadius * System.Math.Cos((i + 1) * PI / 5))), CSng(_cy + System.Math.Ceiling(_innerRadius * System.Math.Sin((i + 1) * PI / 5))))
                            If Not _listOfPoints.Contains(_p1) Then _listOfPoints.Add(_p1)
                            If Not _listOfPoints.Contains(_p2) Then _listOfPoints.Add(_p2)
                        End If
                    Next
                    ' The same fill rule as the trapezoid applies, but the vertex list is passed
                    ' straight to FillPolygon instead of going through a GraphicsPath.
                    If ShapeFillColor <> Color.Transparent Then
                        Dim _fillColor As Color
                        If BackOpacity <> 100 Then
                            _fillColor = Color.FromArgb(CInt(BackOpacity / 100 * 255), ShapeFillColor)
                        Else
                            _fillColor = ShapeFillColor
                        End If
                        Using _fillBrush As New SolidBrush(_fillColor)
                            _gfx.FillPolygon(_fillBrush, _listOfPoints.ToArray)
                        End Using
                    End If
                    ' DrawPolygon closes the outline from the last vertex back to the first on its
                    ' own, so no explicit closing vertex is needed.
                    If _BorderColor <> Color.Transparent Then _gfx.DrawPolygon(_BorderPen, _listOfPoints.ToArray)
                    ' The bitmap is cloned before disposal, as in the other shapes.
                    _builtImage = _bitmap.Clone()
                End Using
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Same construction as DrawStar, but with 45-degree steps (PI/4) and an Inset pen. Tips fall
    ''' at 0, 90, 180 and 270 degrees and notches at the odd multiples of 45, which gives a
    ''' four-pointed star of eight vertices. The later loop passes run past a full turn and yield
    ''' only repeats, which the Contains checks discard.
    ''' </summary>
    Private Sub DrawStar_1()
        Using _BorderPen As New Pen(_BorderColor)
            With _BorderPen
                .Color = Color.FromArgb(CInt(_BorderOpacity / 100 * 255), _BorderColor)
                .Width = _BorderWidth
                .DashStyle = BorderLine
                .Alignment = Drawing2D.PenAlignment.Inset
            End With
            Using _bitmap As New Bitmap(CInt(ObjectWidth), CInt(ObjectHeight))
                Dim c As Single = ObjectHeight / 2
                Using _gfx = Graphics.FromImage(_bitmap)
                    _gfx.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                    _gfx.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    _gfx.CompositingMode = Drawing2D.CompositingMode.SourceOver
                    _gfx.PixelOffsetMode = Drawing2D.PixelOffsetMode.Default
                    _gfx.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    Dim _cx As Integer = CInt(ObjectWidth / 2)
                    Dim _cy As Integer = CInt(ObjectHeight / 2)
                    Dim _outerRadius As Integer = CInt(System.Math.Min(ObjectWidth, ObjectHeight) / 2)
                    Dim _innerRadius As Integer = CInt(System.Math.Min(ObjectWidth, ObjectHeight) / 4)
                    Dim _listOfPoints As New List(Of PointF)
                    ' Example for a 100 by 100 object: the first pass adds the tip (100,50) and
                    ' the notch at 45 degrees, (68,68). The second pass adds the tip at 90
                    ' degrees, at the bottom centre, because y grows downward.
                    For i As Integer = 0 To 10
                        If i Mod 2 = 1 Then
                            Dim _p1 As New PointF(CSng(_cx + System.Math.Ceiling(_outerRadius * System.Math.Cos((i + 1) * PI / 4))), CSng(_cy + System.Math.Ceiling(_outerRadius * System.Math.Sin((i + 1) * PI / 4))))
                            Dim _p2 = New PointF(CSng(_cx + System.Math.Ceiling(_innerRadius * System.Math.Cos(i * PI / 4))), CSng(_cy + System.Math.Ceiling(_innerRadius * System.Math.Sin(i * PI / 4))))
                            If Not _listOfPoints.Contains(_p1) Then _listOfPoints.Add(_p1)
                            If Not _listOfPoints.Contains(_p2) Then _listOfPoints.Add(_p2)
                        Else
                            Dim _p1 As New PointF(CSng(_cx + System.Math.Ceiling(_outerRadius * System.Math.Cos(i * PI / 4))), CSng(_cy + System.Math.Ceiling(_outerRadius * System.Math.Sin(i * PI / 4))))
                            Dim _p2 = New PointF(CSng(_cx + System.Math.Ceiling(_innerRadius * System.Math.Cos((i + 1) * PI / 4))), CSng(_cy + System.Math.Ceiling(_innerRadius * System.Math.Sin((i + 1) * PI / 4))))
                            If Not _listOfPoints.Contains(_p1) Then _listOfPoints.Add(_p1)
                            If Not _listOfPoints.Contains(_p2) Then _listOfPoints.Add(_p2)
                        End If
                    Next
                    If ShapeFillColor <> Color.Transparent Then
                        Dim _fillColor As Color
                        If BackOpacity <> 100 Then
                            _fillColor = Color.FromArgb(CInt(BackOpacity / 100 * 255), ShapeFillColor)
                        Else
                            _fillColor = ShapeFillColor
                        End If
                        Using _fillBrush As New SolidBrush(_fillColor)
                            _gfx.FillPolygon(_fillBrush, _listOfPoints.ToArray)
                        End Using
                    End If
                    If _BorderColor <> Color.Transparent Then _gfx.DrawPolygon(_BorderPen, _listOfPoints.ToArray)
                    _builtImage = _bitmap.Clone()
                End Using
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Same construction with 30-degree steps (PI/6). The eleven passes end exactly at the notch at
    ''' 330 degrees, so the list holds six tips and six notches without wrapping, and the result is
    ''' a six-pointed star.
    ''' </summary>
    Private Sub DrawStar_2()
        Using _BorderPen As New Pen(_BorderColor)
            With _BorderPen
                .Color = Color.FromArgb(CInt(_BorderOpacity / 100 * 255), _BorderColor)
                .Width = _BorderWidth
                .DashStyle = BorderLine
                .Alignment = Drawing2D.PenAlignment.Inset
            End With
            Using _bitmap As New Bitmap(CInt(ObjectWidth), CInt(ObjectHeight))
                Dim c As Single = ObjectHeight / 2
                Using _gfx = Graphics.FromImage(_bitmap)
                    _gfx.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                    _gfx.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    _gfx.CompositingMode = Drawing2D.CompositingMode.SourceOver
                    _gfx.PixelOffsetMode = Drawing2D.PixelOffsetMode.Default
                    _gfx.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    Dim _cx As Integer = CInt(ObjectWidth / 2)
                    Dim _cy As Integer = CInt(ObjectHeight / 2)
                    Dim _outerRadius As Integer = CInt(System.Math.Min(ObjectWidth, ObjectHeight) / 2)
                    Dim _innerRadius As Integer = CInt(System.Math.Min(ObjectWidth, ObjectHeight) / 4)
                    Dim _listOfPoints As New List(Of PointF)
                    ' Trace: i=9 adds the tip at 300 and the notch at 270 (already present), and
                    ' i=10 adds the tip at 300 again (skipped) and the notch at 330, which is the
                    ' last vertex before the outline closes back to the tip at 0.
                    For i As Integer = 0 To 10
                        If i Mod 2 = 1 Then
                            Dim _p1 As New PointF(CSng(_cx + System.Math.Ceiling(_outerRadius * System.Math.Cos((i + 1) * PI / 6))), CSng(_cy + System.Math.Ceiling(_outerRadius * System.Math.Sin((i + 1) * PI / 6))))
                            Dim _p2 = New PointF(CSng(_cx + System.Math.Ceiling(_innerRadius * System.Math.Cos(i * PI / 6))), CSng(_cy + System.Math.Ceiling(_innerRadius * System.Math.Sin(i * PI / 6))))
                            If Not _listOfPoints.Contains(_p1) Then _listOfPoints.Add(_p1)
                            If Not _listOfPoints.Contains(_p2) Then _listOfPoints.Add(_p2)
                        Else
                            Dim _p1 As New PointF(CSng(_cx + System.Math.Ceiling(_outerRadius * System.Math.Cos(i * PI / 6))), CSng(_cy + System.Math.Ceiling(_outerRadius * System.Math.Sin(i * PI / 6))))
                            Dim _p2 = New PointF(CSng(_cx + System.Math.Ceiling(_innerRadius * System.Math.Cos((i + 1) * PI / 6))), CSng(_cy + System.Math.Ceiling(_innerRadius * System.Math.Sin((i + 1) * PI / 6))))
                            If Not _listOfPoints.Contains(_p1) Then _listOfPoints.Add(_p1)
                            If Not _listOfPoints.Contains(_p2) Then _listOfPoints.Add(_p2)
                        End If
                    Next
                    If ShapeFillColor <> Color.Transparent Then
                        Dim _fillColor As Color
                        If BackOpacity <> 100 Then
                            _fillColor = Color.FromArgb(CInt(BackOpacity / 100 * 255), ShapeFillColor)
                        Else
                            _fillColor = ShapeFillColor
                        End If
                        Using _fillBrush As New SolidBrush(_fillColor)
                            _gfx.FillPolygon(_fillBrush, _listOfPoints.ToArray)
                        End Using
                    End If
                    If _BorderColor <> Color.Transparent Then _gfx.DrawPolygon(_BorderPen, _listOfPoints.ToArray)
                    _builtImage = _bitmap.Clone()
                End Using
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Uses the 36-degree steps of DrawStar, but on odd passes the tip and the notch share one
    ''' angle. Each notch is therefore followed by a radial edge straight out to the tip at that
    ''' angle. The outline becomes five saw-tooth blades: a slanted edge in, a radial edge out, then
    ''' an outer chord to the next tip.
    ''' </summary>
    Private Sub DrawStar_3()
        Using _BorderPen As New Pen(_BorderColor)
            With _BorderPen
                .Color = Color.FromArgb(CInt(_BorderOpacity / 100 * 255), _BorderColor)
                .Width = _BorderWidth
                .DashStyle = BorderLine
                .Alignment = Drawing2D.PenAlignment.Inset
            End With
            Using _bitmap As New Bitmap(CInt(ObjectWidth), CInt(ObjectHeight))
                Dim c As Single = ObjectHeight / 2
                Using _gfx = Graphics.FromImage(_bitmap)
                    _gfx.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                    _gfx.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    _gfx.CompositingMode = Drawing2D.CompositingMode.SourceOver
                    _gfx.PixelOffsetMode = Drawing2D.PixelOffsetMode.Default
                    _gfx.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    Dim _cx As Integer = CInt(ObjectWidth / 2)
                    Dim _cy As Integer = CInt(ObjectHeight / 2)
                    Dim _outerRadius As Integer = CInt(System.Math.Min(ObjectWidth, ObjectHeight) / 2)
                    Dim _innerRadius As Integer = CInt(System.Math.Min(ObjectWidth, ObjectHeight) / 4)
                    Dim _listOfPoints As New List(Of PointF)
                    For i As Integer = 0 To 10
                        If i Mod 2 = 1 Then
                            ' Tip and notch use the same angle i*36 here, and the notch was
                            ' already added by the previous even pass. So only the tip is new, and
                            ' it lands directly outward from that notch.
                            Dim _p1 As New PointF(CSng(_cx + Ceiling(_outerRadius * Cos(i * PI / 5))), CSng(_cy + Ceiling(_outerRadius * Sin(i * PI / 5))))
                            Dim _p2 = New PointF(CSng(_cx + Ceiling(_innerRadius * Cos(i * PI / 5))), CSng(_cy + Ceiling(_innerRadius * Sin(i * PI / 5))))
                            If Not _listOfPoints.Contains(_p1) Then _listOfPoints.Add(_p1)
                            If Not _listOfPoints.Contains(_p2) Then _listOfPoints.Add(_p2)
                        Else
                            ' Even passes add the tip at i*36 and the notch one step later. The
                            ' resulting order is tip 0, notch 36, tip 36, tip 72, notch 108, tip
                            ' 108, and so on, for fifteen vertices.
                            Dim _p1 As New PointF(CSng(_cx + Ceiling(_outerRadius * Cos(i * PI / 5))), CSng(_cy + Ceiling(_outerRadius * Sin(i * PI / 5))))
                            Dim _p2 = New PointF(CSng(_cx + Ceiling(_innerRadius * Cos((i + 1) * PI / 5))), CSng(_cy + Ceiling(_innerRadius * Sin((i + 1) * PI / 5))))
                            If Not _listOfPoints.Contains(_p1) Then _listOfPoints.Add(_p1)
                            If Not _listOfPoints.Contains(_p2) Then _listOfPoints.Add(_p2)
                        End If
                    Next
                    If ShapeFillColor <> Color.Transparent Then
                        Dim _fillColor As Color
                        If BackOpacity <> 100 Then
                            _fillColor = Color.FromArgb(CInt(BackOpacity / 100 * 255), ShapeFillColor)
                        Else
                            _fillColor = ShapeFillColor
                        End If
                        Using _fillBrush As New SolidBrush(_fillColor)
                            _gfx.FillPolygon(_fillBrush, _listOfPoints.ToArray)
                        End Using
                    End If
                    If _BorderColor <> Color.Transparent Then _gfx.DrawPolygon(_BorderPen, _listOfPoints.ToArray)
                    _builtImage = _bitmap.Clone()
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Draws a five-pointed star from fixed fractions of the width and height instead of from
    ''' radii. The star therefore fills the whole bitmap and stretches with the object's
    ''' proportions. Its top tip is at the top centre, and the two lower tips touch the bottom edge.
    ''' </summary>
    Private Sub DrawStar_4()
        Using _BorderPen As New Pen(_BorderColor)
            With _BorderPen
                .Color = Color.FromArgb(CInt(_BorderOpacity / 100 * 255), _BorderColor)
                .Width = _BorderWidth
                .DashStyle = BorderLine
                .Alignment = Drawing2D.PenAlignment.Inset
            End With
            Using _bitmap As New Bitmap(CInt(ObjectWidth), CInt(ObjectHeight))
                Dim c As Single = ObjectHeight / 2
                Using _gfx = Graphics.FromImage(_bitmap)
                    _gfx.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                    _gfx.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    _gfx.CompositingMode = Drawing2D.CompositingMode.SourceOver
                    _gfx.PixelOffsetMode = Drawing2D.PixelOffsetMode.Default
                    _gfx.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    Dim _cx As Integer = CInt(ObjectWidth / 2)
                    Dim _cy As Integer = CInt(ObjectHeight / 2)
                    Dim _outerRadius As Integer = CInt(System.Math.Min(ObjectWidth, ObjectHeight) / 2)
                    Dim _innerRadius As Integer = CInt(System.Math.Min(ObjectWidth, ObjectHeight) / 4)
                    Dim xpoint As New List(Of PointF)
                    ' Vertices alternate between tip and notch, going clockwise from the left tip.
                    ' For example, a 200 by 200 object gives the left tip (0,76), the top tip
                    ' (100,0), the right tip (200,76), and the lower tips (158,200) and (42,200).
                    Dim x1 As Single = 0 * ObjectWidth
                    Dim y1 As Single = 0.38 * ObjectHeight
                    Dim x2 As Single = 0.38 * ObjectWidth
                    Dim y2 As Single = 0.38 * ObjectHeight
                    Dim x3 As Single = 0.5 * ObjectWidth
                    Dim y3 As Single = 0 * ObjectHeight
                    Dim x4 As Single = 0.62 * ObjectWidth
                    Dim y4 As Single = 0.38 * ObjectHeight
                    Dim x5 As Single = 1 * ObjectWidth
                    Dim y5 As Single = 0.38 * ObjectHeight
                    Dim x6 As Single = 0.68 * ObjectWidth
                    Dim y6 As Single = 0.61 * ObjectHeight
                    Dim x7 As Single = 0.79 * ObjectWidth
                    Dim y7 As Single = 1 * ObjectHeight
                    Dim x8 As Single = 0.5 * ObjectWidth
                    Dim y8 As Single = 0.76 * ObjectHeight
                    Dim x9 As Single = 0.21 * ObjectWidth
                    Dim y9 As Single = 1 * ObjectHeight
                    Dim x10 As Single = 0.32 * ObjectWidth
                    Dim y10 As Single = 0.61 * ObjectHeight

                    ' The insertion order is the outline order. Reordering these additions would
                    ' make the edges cross instead of tracing the star.
                    xpoint.Add(New PointF(x1, y1))
                    xpoint.Add(New PointF(x2, y2))
                    xpoint.Add(New PointF(x3, y3))
                    xpoint.Add(New PointF(x4, y4))
                    xpoint.Add(New PointF(x5, y5))
                    xpoint.Add(New PointF(x6, y6))
                    xpoint.Add(New PointF(x7, y7))
                    xpoint.Add(New PointF(x8, y8))
                    xpoint.Add(New PointF(x9, y9))
                    xpoint.Add(New PointF(x10, y10))
                    ' Closing the figure draws the last edge from the left-lower notch (x10,y10)
                    ' back to the left tip (x1,y1).
                    Using _path As New Drawing2D.GraphicsPath
                        _path.AddLines(xpoint.ToArray)
                        _path.CloseFigure()
                        If ShapeFillColor <> Color.Transparent Then
                            Dim _fillColor As Color
                            If BackOpacity <> 100 Then
                                _fillColor = Color.FromArgb(CInt(BackOpacity / 100 * 255), ShapeFillColor)
                            Else
                                _fillColor = ShapeFillColor
                            End If
                            Using _fillBrush As New SolidBrush(_fillColor)
                                _gfx.FillPath(_fillBrush, _path)
                            End Using
                        End If
                        If _BorderColor <> Color.Transparent Then _gfx.DrawPath(_BorderPen, _path)
                    End Using
                    _builtImage = _bitmap.Clone()
                End Using
            End Using
        End Using
    End Sub
#End Region
#Region "Draw Arrow"
    ''' <summary>
    ''' Renders a block arrow pointing right. Mode 0 is the only mode that adds vertices; modes 1
    ''' through 4 and any other value leave the point list empty. The head is a triangle as wide as
    ''' the object is high, so ObjectWidth must exceed ObjectHeight for the shaft to have positive
    ''' length.
    ''' </summary>
    Public Sub DrawArrow(_mode As Integer)
        Using _BorderPen As New Pen(_BorderColor)
            With _BorderPen
                .Color = Color.FromArgb(CInt(_BorderOpacity / 100 * 255), _BorderColor)
                .Width = _BorderWidth
                .DashStyle = BorderLine
                .Alignment = Drawing2D.PenAlignment.Inset
            End With
            Using _bitmap As New Bitmap(CInt(ObjectWidth), CInt(ObjectHeight))
                Dim c As Single = ObjectHeight / 2
                ' c is the vertical centre, where the tip sits. c2 is one third of the height, and
                ' the shaft runs from c2 to 2*c2, so it is the middle third of the height.
                Dim c2 As Single = ObjectHeight / 3
                Using _gfx = Graphics.FromImage(_bitmap)
                    _gfx.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                    _gfx.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    _gfx.CompositingMode = Drawing2D.CompositingMode.SourceOver
                    _gfx.PixelOffsetMode = Drawing2D.PixelOffsetMode.Default
                    _gfx.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    Dim _points As New List(Of PointF)
                    ' Vertices that lie on the bitmap edges are pulled in by half the pen width,
                    ' so a thick border is not clipped there. This value reads BorderWidth, while
                    ' the pen width is set from _BorderWidth.
                    Dim _borderAdjust As Single = BorderWidth / 2
                    Select Case _mode
                        ' Example: W=300, H=90 and a border of 4 give an adjustment of 2. The
                        ' shaft runs from (2,30) to (210,30), the head goes up to (210,2), out to
                        ' the tip (298,45), down to (210,88), back in to (210,60), and the shaft
                        ' returns to (2,60).
                        Case 0
                            _points.Add(New PointF(_borderAdjust, c2))
                            _points.Add(New PointF(ObjectWidth - ObjectHeight, c2))
                            _points.Add(New PointF(ObjectWidth - ObjectHeight, _borderAdjust))
                            _points.Add(New PointF(ObjectWidth - _borderAdjust, c))
                            _points.Add(New PointF(ObjectWidth - ObjectHeight, ObjectHeight - _borderAdjust))
                            _points.Add(New PointF(ObjectWidth - ObjectHeight, c2 * 2))
                            _points.Add(New PointF(_borderAdjust, c2 * 2))
                        ' Modes 1 through 4 have no vertices yet, so for them the path below
                        ' receives an empty array.
                        Case 1

                        Case 2

                        Case 3

                        Case 4

                    End Select
                    ' The outline is built the same way as for the trapezoid: the lines are joined
                    ' in order and then closed back from the lower-left shaft corner to the
                    ' upper-left one.
                    Using _path As New Drawing2D.GraphicsPath
                        _path.AddLines(_points.ToArray)
                        _path.CloseFigure()
                        If ShapeFillColor <> Color.Transparent Then
                            Dim _fillColor As Color
                            If BackOpacity <> 100 Then
                                _fillColor = Color.FromArgb(CInt(BackOpacity / 100 * 255), ShapeFillColor)
                            Else
                                _fillColor = ShapeFillColor
                            End If
                            Using _fillBrush As New SolidBrush(_fillColor)
                                _gfx.FillPath(_fillBrush, _path)
                            End Using
                        End If
                        If _BorderColor <> Color.Transparent Then _gfx.DrawPath(_BorderPen, _path)

                        ' Here the clone is taken inside the path's Using block, but still before
                        ' the bitmap itself is disposed.
                        _builtImage = _bitmap.Clone()
                    End Using
                End Using
            End Using
        End Using
    End Sub
#End Region
#Region "Draw Pentagon"
    ''' <summary>
    ''' Renders a pentagon with its apex at the top centre, stretched to the object's width and
    ''' height. It has no _mode and no border adjustment, and it relies on the Inset pen to keep the
    ''' stroke within the bitmap.
    ''' </summary>
    Public Sub DrawPentagon()
        Using _BorderPen As New Pen(_BorderColor)
            With _BorderPen
                .Color = Color.FromArgb(CInt(_BorderOpacity / 100 * 255), _BorderColor)
                .Width = _BorderWidth
                .DashStyle = BorderLine
                .Alignment = Drawing2D.PenAlignment.Inset
            End With
            Using _bitmap As New Bitmap(CInt(ObjectWidth), CInt(ObjectHeight))
                Using _gfx = Graphics.FromImage(_bitmap)
                    _gfx.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                    _gfx.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    _gfx.CompositingMode = Drawing2D.CompositingMode.SourceOver
                    _gfx.PixelOffsetMode = Drawing2D.PixelOffsetMode.Default
                    _gfx.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    Dim _listOfPoints As New List(Of PointF)

                    ' The side vertices sit at 39 percent of the height and the base vertices at
                    ' 20 and 80 percent of the width. For a 100 by 100 object the outline runs
                    ' (0,39), (50,0), (100,39), (80,100), (20,100).
                    _listOfPoints.Add(New PointF(0, ObjectHeight * 0.39))
                    _listOfPoints.Add(New PointF(ObjectWidth * 0.5, 0))
                    _listOfPoints.Add(New PointF(ObjectWidth - 0, ObjectHeight * 0.39))
                    _listOfPoints.Add(New PointF(ObjectWidth * 0.8, ObjectHeight - 0))
                    _listOfPoints.Add(New PointF(ObjectWidth * 0.2, ObjectHeight - 0))

                    ' Closing the figure adds the bottom-left to left-side edge, so the five
                    ' listed vertices yield all five sides.
                    Using _path As New Drawing2D.GraphicsPath
                        _path.AddLines(_listOfPoints.ToArray)
                        _path.CloseFigure()
                        If ShapeFillColor <> Color.Transparent Then
                            Dim _fillColor As Color
                            If BackOpacity <> 100 Then
                                _fillColor = Color.FromArgb(CInt(BackOpacity / 100 * 255), ShapeFillColor)
                            Else
                                _fillColor = ShapeFillColor
                            End If
                            Using _fillBrush As New SolidBrush(_fillColor)
                                _gfx.FillPath(_fillBrush, _path)
                            End Using
                        End If
                        If _BorderColor <> Color.Transparent Then _gfx.DrawPath(_BorderPen, _path)

                        ' The clone is taken while _bitmap is still alive, because the enclosing
                        ' Using disposes it right after the path is released.
                        _builtImage = _bitmap.Clone()
                    End Using
                End Using
            End Using
        End Using
    End Sub
#End Region
End Class
