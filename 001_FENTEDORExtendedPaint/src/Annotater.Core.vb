Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Text.RegularExpressions

Partial Public Class Annotater

#Region "Build"
    ''' <summary>
    ''' Builds the layer's picture from its own properties into BuiltImage: ObjectWidth by
    ''' ObjectHeight, unrotated (DrawIt turns and places it), then the layer effects (grey scale,
    ''' colour adjustments, filters, colour overlay, skew, inner shadow). ProxyImage gets a copy for
    ''' drags and the shadow, and a masked layer also gets its canvas-sized copy. Shadow and mask
    ''' themselves are applied by DrawIt. rebuild also renders an SVG again from its markup at the
    ''' current size.
    ''' </summary>
    Public Sub BuildImage(Optional ByVal rebuild As Boolean = False)
        Try
            If Single.IsNaN(ObjectWidth) OrElse Single.IsNaN(ObjectHeight) Then Exit Sub
            Dim w As Integer = CInt(Math.Ceiling(ObjectWidth)), h As Integer = CInt(Math.Ceiling(ObjectHeight))
            If w < 1 OrElse h < 1 OrElse w > 16000 OrElse h > 16000 Then Exit Sub
            Select Case _AnnotaterType
                Case ObjectModes.Trapezius_1 : DrawTrapezius(1)
                Case ObjectModes.Trapezius_2 : DrawTrapezius(2)
                Case ObjectModes.Trapezius_3 : DrawTrapezius(3)
                Case ObjectModes.Star_5C1 : DrawStar()
                Case ObjectModes.Star_4C : DrawStar_1()
                Case ObjectModes.Star_2 : DrawStar_2()
                Case ObjectModes.Star_3 : DrawStar_3()
                Case ObjectModes.Star_5C2 : DrawStar_4()
                Case ObjectModes.Arrow_1 : DrawArrow(0)
                Case ObjectModes.Pentagon : DrawPentagon()
                Case ObjectModes.Rating : DrawRating()
                Case ObjectModes.Point, ObjectModes.BalloonEllipse
                    DrawPoint()
                    If _AnnotaterType = ObjectModes.BalloonEllipse Then AddText(_builtImage, BalloonTextBox(w, h, True))
                Case Else
                    _builtImage = BuildOwn(w, h, rebuild)
            End Select
            If _builtImage Is Nothing Then Exit Sub
            _builtImage = ApplyEffects(_builtImage)
            ProxyImage = CType(_builtImage.Clone, Image)
            ProxyImageFinal = If(_ClipByCover, FinalBuiltImage(False), Nothing)
            _Redraw = False
            RequestRepaint()
        Catch ex As Exception
            Debug.WriteLine("BuildImage: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A layer of the canvas that is rebuilt (a property panel changed it) asks the canvas for one
    ''' repaint once the current work is done. RepaintCounter counts the requests of a batch of
    ''' rebuilds, so one AssembleBitmap serves them all; an AssembleBitmap in between sets it back
    ''' to 0 and the pending request is dropped.
    ''' </summary>
    Private Sub RequestRepaint()
        Dim cv As CanvasBase = mduCodes.MainCanvas
        If IsLoading OrElse cv Is Nothing OrElse Not cv.IsHandleCreated OrElse Not cv.gAnnotates.Contains(Me) Then Exit Sub
        mduCodes.RepaintCounter += 1
        If mduCodes.RepaintCounter > 1 Then Exit Sub
        cv.BeginInvoke(New MethodInvoker(Sub()
                                             If mduCodes.RepaintCounter = 0 Then Exit Sub
                                             mduCodes.RepaintCounter = 0
                                             cv.AssembleBitmap()
                                         End Sub))
    End Sub

    ''' <summary>
    ''' Text, image, SVG, barcode, lines, point paths and the closed shapes that have no Draw
    ''' routine of their own.
    ''' </summary>
    Private Function BuildOwn(ByVal w As Integer, ByVal h As Integer, ByVal rebuild As Boolean) As Bitmap
        Dim bmp As New Bitmap(w, h, PixelFormat.Format32bppArgb)
        Dim box As New RectangleF(0, 0, w, h)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.SmoothingMode = SmoothingMode.HighQuality
            g.InterpolationMode = InterpolationMode.HighQualityBicubic
            g.PixelOffsetMode = PixelOffsetMode.HighQuality
            g.TextRenderingHint = TextRenderingHint.AntiAlias
            Select Case _AnnotaterType
                Case ObjectModes.Text
                    PaintBackground(g, box, rebuild)
                    PaintText(g, Deflate(box, _TextMargin))
                    PaintBorder(g, box)
                Case ObjectModes.Image, ObjectModes.Barcode
                    PaintBackground(g, box, rebuild)
                    PaintBorder(g, box)
                Case ObjectModes.Line
                    Using pen As Pen = LinePen()
                        Dim m As Single = Math.Min(pen.Width * 2, w / 4.0F)
                        g.DrawLine(pen, m, h / 2.0F, w - m, h / 2.0F)
                    End Using
                Case ObjectModes.PolyLine, ObjectModes.Curve, ObjectModes.Bezier, ObjectModes.Path
                    PaintPoints(g, box)
                Case ObjectModes.BalloonRectangle, ObjectModes.BalloonBubble
                    Dim b As New SpeechBalloon With {
                        .Left = 0.05 * w, .Top = 0.05 * h, .Width = 0.9 * w, .Height = 0.7 * h,
                        .BorderColor = If(_BorderWidth > 0, Opacity(_BorderColor, _BorderOpacity), Color.Transparent),
                        .BorderWidth = _BorderWidth, .FillColor = FillColor(),
                        .RectangleCornerRadius = _Radius, .TailBaseWidth = CInt(Math.Max(6, w * 0.12)),
                        .TailLength = h * 0.3, .TailRotation = 110, .BubbleSmoothness = 0.5F}
                    If _AnnotaterType = ObjectModes.BalloonBubble Then
                        b.Shape = BalloonShape.Ellipse
                        b.TailVisible = False
                        b.BubbleSize = 3
                        b.BubbleWidth = CInt(Math.Max(4, h * 0.12))
                    Else
                        b.Shape = BalloonShape.Rectangle
                    End If
                    b.Draw(g)
                    PaintText(g, BalloonTextBox(w, h, b.Shape = BalloonShape.Ellipse))
                Case Else
                    Dim inset As Single = _BorderWidth / 2.0F
                    Dim r As New RectangleF(inset, inset, w - 2 * inset, h - 2 * inset)
                    Using path As GraphicsPath = ShapePath(r)
                        PaintShape(g, path)
                    End Using
                    If CanPasteText() Then PaintText(g, ShapeTextBox(box))
            End Select
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' Outlines of the closed shapes drawn here, fitted in r.
    ''' </summary>
    Private Function ShapePath(ByVal r As RectangleF) As GraphicsPath
        Dim p As New GraphicsPath
        Dim x As Single = r.X, y As Single = r.Y, w As Single = r.Width, h As Single = r.Height
        Select Case _AnnotaterType
            Case ObjectModes.Rectangle
                If _Radius > 0 Then p.AddPath(GetPath(r), False) Else p.AddRectangle(r)
            Case ObjectModes.Circle
                Dim d As Single = Math.Min(w, h)
                p.AddEllipse(x + (w - d) / 2, y + (h - d) / 2, d, d)
            Case ObjectModes.Ellipse
                p.AddEllipse(r)
            Case ObjectModes.Diamond
                p.AddPolygon({New PointF(x + w / 2, y), New PointF(x + w, y + h / 2), New PointF(x + w / 2, y + h), New PointF(x, y + h / 2)})
            Case ObjectModes.Hexagon
                p.AddPolygon({New PointF(x + w * 0.25F, y), New PointF(x + w * 0.75F, y), New PointF(x + w, y + h / 2), New PointF(x + w * 0.75F, y + h), New PointF(x + w * 0.25F, y + h), New PointF(x, y + h / 2)})
            Case ObjectModes.Parallelogram
                Dim d As Single = w * Math.Max(0, Math.Min(90, _Distance)) / 100
                p.AddPolygon({New PointF(x + d, y), New PointF(x + w, y), New PointF(x + w - d, y + h), New PointF(x, y + h)})
            Case ObjectModes.Triangle_1
                p.AddPolygon({New PointF(x + w / 2, y), New PointF(x + w, y + h), New PointF(x, y + h)})
            Case ObjectModes.Triangle_2
                p.AddPolygon({New PointF(x, y), New PointF(x + w, y + h), New PointF(x, y + h)})
            Case ObjectModes.Triangle_3
                p.AddPolygon({New PointF(x + w, y), New PointF(x + w, y + h), New PointF(x, y + h)})
            Case ObjectModes.Banner_1
                ' A ribbon with a V cut into each end.
                Dim n As Single = Math.Min(h / 2, w / 4)
                p.AddPolygon({New PointF(x, y), New PointF(x + w, y), New PointF(x + w - n, y + h / 2), New PointF(x + w, y + h), New PointF(x, y + h), New PointF(x + n, y + h / 2)})
            Case ObjectModes.Banner_2
                ' A ribbon with pointed ends.
                Dim n As Single = Math.Min(h / 2, w / 4)
                p.AddPolygon({New PointF(x + n, y), New PointF(x + w - n, y), New PointF(x + w, y + h / 2), New PointF(x + w - n, y + h), New PointF(x + n, y + h), New PointF(x, y + h / 2)})
            Case Else
                p.AddRectangle(r)
        End Select
        Return p
    End Function

    ''' <summary>
    ''' Fills with ShapeFillColor at BackOpacity (the named Transparent fills nothing) and outlines
    ''' with the border pen, as the Draw routines of the other shapes do.
    ''' </summary>
    Private Sub PaintShape(ByVal g As Graphics, ByVal path As GraphicsPath)
        If _BackColor <> Color.Transparent Then
            Using br As New SolidBrush(FillColor())
                g.FillPath(br, path)
            End Using
        End If
        If _BorderColor <> Color.Transparent AndAlso _BorderWidth > 0 Then
            Using pen As New Pen(Opacity(_BorderColor, _BorderOpacity), _BorderWidth)
                pen.DashStyle = _BorderLine
                pen.LineJoin = LineJoin.Round
                g.DrawPath(pen, path)
            End Using
        End If
    End Sub

    Private Function FillColor() As Color
        If _BackColor = Color.Transparent Then Return Color.Transparent
        Return If(_backOpacity <> 100, Color.FromArgb(CInt(_backOpacity / 100 * 255), _BackColor), _BackColor)
    End Function

    Private Shared Function Opacity(ByVal c As Color, ByVal percent As Single) As Color
        Dim p As Single = Math.Max(0, Math.Min(100, percent))
        Return Color.FromArgb(CInt(p / 100 * 255), c)
    End Function

    Private Function LinePen() As Pen
        Dim pen As New Pen(Opacity(_BorderColor, _BorderOpacity), Math.Max(1, _BorderWidth))
        pen.DashStyle = _BorderLine
        pen.StartCap = _StartCap
        pen.EndCap = _EndCap
        pen.LineJoin = LineJoin.Round
        Return pen
    End Function

    ''' <summary>
    ''' Background of text, image and barcode layers: BackColor at BackOpacity, then the picture
    ''' (the barcode made from Barcode, the SVG rendered, or BackgroundImage), flipped as
    ''' BackgroundImageFlip says, at ImageOpacity for images, stretched when Stretch is on (a barcode
    ''' always is) and otherwise fitted with its proportions kept. Radius rounds the corners.
    ''' </summary>
    Private Sub PaintBackground(ByVal g As Graphics, ByVal box As RectangleF, ByVal rebuild As Boolean)
        Dim clip As GraphicsPath = Nothing
        If _Radius > 0 Then
            clip = GetPath(box)
            g.SetClip(clip)
        End If
        If _AnnotaterType <> ObjectModes.Barcode AndAlso _BackColor.A > 0 Then
            Using br As New SolidBrush(Color.FromArgb(CInt(_BackColor.A * Math.Max(0, Math.Min(100, _backOpacity)) / 100), _BackColor))
                g.FillRectangle(br, box)
            End Using
        End If
        Dim pic As Image = Nothing
        Dim isBarcode As Boolean = _AnnotaterType = ObjectModes.Barcode AndAlso Not String.IsNullOrEmpty(_Barcode)
        If isBarcode Then
            pic = BarcodeBitmap()
        Else
            If IsSvgLayer() AndAlso (rebuild OrElse _backgroundImage Is Nothing) Then RenderSvg()
            If _backgroundImage IsNot Nothing Then pic = CType(_backgroundImage.Clone, Image)
        End If
        If pic IsNot Nothing Then
            Select Case _BackgroundFlip
                Case BackgroundFlip.Horizontal : pic.RotateFlip(RotateFlipType.RotateNoneFlipX)
                Case BackgroundFlip.Vertical : pic.RotateFlip(RotateFlipType.RotateNoneFlipY)
                Case BackgroundFlip.VerticalHorizontal : pic.RotateFlip(RotateFlipType.RotateNoneFlipXY)
            End Select
            Dim dest As RectangleF = box
            If Not (_Stretch OrElse _AnnotaterType = ObjectModes.Barcode) Then
                Dim k As Single = Math.Min(box.Width / pic.Width, box.Height / pic.Height)
                dest = New RectangleF((box.Width - pic.Width * k) / 2, (box.Height - pic.Height * k) / 2, pic.Width * k, pic.Height * k)
            End If
            Dim oldMode As InterpolationMode = g.InterpolationMode
            If _AnnotaterType = ObjectModes.Barcode Then g.InterpolationMode = InterpolationMode.NearestNeighbor
            Using ia As New ImageAttributes
                If _AnnotaterType = ObjectModes.Image AndAlso _ImageOpacity < 100 Then
                    ia.SetColorMatrix(New ColorMatrix With {.Matrix33 = Math.Max(0, _ImageOpacity) / 100})
                End If
                g.DrawImage(pic, Rectangle.Round(dest), 0, 0, pic.Width, pic.Height, GraphicsUnit.Pixel, ia)
            End Using
            g.InterpolationMode = oldMode
            pic.Dispose()
        End If
        If clip IsNot Nothing Then
            g.ResetClip()
            clip.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' BorderType's outline (rectangle, rounded by Radius, or ellipse) in the border pen, kept
    ''' inside the box.
    ''' </summary>
    Private Sub PaintBorder(ByVal g As Graphics, ByVal box As RectangleF)
        If _BorderType = eBorderType.None OrElse _BorderWidth <= 0 OrElse _BorderColor.A = 0 Then Exit Sub
        Dim inset As Single = _BorderWidth / 2.0F
        Dim r As New RectangleF(inset, inset, box.Width - _BorderWidth, box.Height - _BorderWidth)
        If r.Width < 1 OrElse r.Height < 1 Then Exit Sub
        Using pen As New Pen(Opacity(_BorderColor, _BorderOpacity), _BorderWidth)
            pen.DashStyle = _BorderLine
            If _BorderType = eBorderType.Ellipse Then
                g.DrawEllipse(pen, r)
            ElseIf _Radius > 0 Then
                Using p As GraphicsPath = GetPath(r)
                    g.DrawPath(pen, p)
                End Using
            Else
                g.DrawRectangle(pen, r.X, r.Y, r.Width, r.Height)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Polyline, curve and Bezier points are kept in the layer's own coordinates with a margin (5
    ''' for a polyline, 50 for a curve) and a free path in canvas coordinates; all are scaled to the
    ''' current size. A figure whose last point meets its first is closed and filled.
    ''' </summary>
    Private Sub PaintPoints(ByVal g As Graphics, ByVal box As RectangleF)
        Using pen As Pen = LinePen()
            If _AnnotaterType = ObjectModes.Path Then
                If _gPath Is Nothing OrElse _gPath.PointCount < 2 Then Exit Sub
                Using p As GraphicsPath = CType(_gPath.Clone, GraphicsPath)
                    Dim src As RectangleF = p.GetBounds()
                    Using m As Matrix = FitMatrix(src, New RectangleF(10, 10, box.Width - 15, box.Height - 15))
                        p.Transform(m)
                    End Using
                    Dim pts As PointF() = p.PathPoints
                    If _BackColor <> Color.Transparent AndAlso Distance2(pts(0), pts(pts.Length - 1)) < 4 Then
                        Using br As New SolidBrush(FillColor())
                            g.FillPath(br, p)
                        End Using
                    End If
                    g.DrawPath(pen, p)
                End Using
                Exit Sub
            End If
            If _PolyLine Is Nothing OrElse _PolyLine.Count < 2 Then Exit Sub
            Dim margin As Single = If(_AnnotaterType = ObjectModes.PolyLine, 5, 50)
            margin = Math.Min(margin, Math.Min(box.Width, box.Height) / 4)
            Dim pts2 As PointF() = _PolyLine.ToArray
            Dim minX As Single = pts2.Min(Function(q) q.X), minY As Single = pts2.Min(Function(q) q.Y)
            Dim srcR As New RectangleF(minX, minY, pts2.Max(Function(q) q.X) - minX, pts2.Max(Function(q) q.Y) - minY)
            Using m As Matrix = FitMatrix(srcR, New RectangleF(margin, margin, box.Width - 2 * margin, box.Height - 2 * margin))
                m.TransformPoints(pts2)
            End Using
            Dim closed As Boolean = pts2.Length > 2 AndAlso _PolyLine(0) = _PolyLine(_PolyLine.Count - 1)
            Using p As New GraphicsPath
                Select Case _AnnotaterType
                    Case ObjectModes.PolyLine
                        p.AddLines(pts2)
                    Case ObjectModes.Bezier
                        If pts2.Length >= 4 AndAlso (pts2.Length - 1) Mod 3 = 0 Then p.AddBeziers(pts2) Else p.AddCurve(pts2)
                    Case Else
                        If closed Then p.AddClosedCurve(pts2.Take(pts2.Length - 1).ToArray) Else p.AddCurve(pts2)
                End Select
                If closed Then
                    p.CloseFigure()
                    If _BackColor <> Color.Transparent Then
                        Using br As New SolidBrush(FillColor())
                            g.FillPath(br, p)
                        End Using
                    End If
                End If
                g.DrawPath(pen, p)
            End Using
        End Using
    End Sub

    Private Shared Function Distance2(ByVal a As PointF, ByVal b As PointF) As Single
        Return (a.X - b.X) ^ 2 + (a.Y - b.Y) ^ 2
    End Function

    ''' <summary>
    ''' Maps src onto dest; a side of zero size is only moved.
    ''' </summary>
    Private Shared Function FitMatrix(ByVal src As RectangleF, ByVal dest As RectangleF) As Matrix
        Dim m As New Matrix
        m.Translate(dest.X, dest.Y)
        m.Scale(If(src.Width > 0, dest.Width / src.Width, 1), If(src.Height > 0, dest.Height / src.Height, 1))
        m.Translate(-src.X, -src.Y)
        Return m
    End Function

    Private Shared Function Deflate(ByVal r As RectangleF, ByVal p As Padding) As RectangleF
        Dim d As New RectangleF(r.X + p.Left, r.Y + p.Top, r.Width - p.Horizontal, r.Height - p.Vertical)
        Return If(d.Width < 1 OrElse d.Height < 1, r, d)
    End Function

    ''' <summary>
    ''' Where text goes inside a shape: within TextMargin, and for round and diamond shapes within
    ''' the part of the box the shape covers.
    ''' </summary>
    Private Function ShapeTextBox(ByVal box As RectangleF) As RectangleF
        Dim k As Single = 1
        Select Case _AnnotaterType
            Case ObjectModes.Circle, ObjectModes.Ellipse : k = 0.7F
            Case ObjectModes.Diamond : k = 0.5F
            Case ObjectModes.Banner_1, ObjectModes.Banner_2 : k = 0.75F
        End Select
        Dim r As New RectangleF(box.X + box.Width * (1 - k) / 2, box.Y + box.Height * (1 - k) / 2, box.Width * k, box.Height * k)
        If _AnnotaterType = ObjectModes.Circle Then r.Inflate((Math.Min(box.Width, box.Height) * k - r.Width) / 2, (Math.Min(box.Width, box.Height) * k - r.Height) / 2)
        Return Deflate(r, _TextMargin)
    End Function

    Private Function BalloonTextBox(ByVal w As Integer, ByVal h As Integer, ByVal round As Boolean) As RectangleF
        Dim k As Single = If(round, 0.7F, 1)
        Dim bw As Single = 0.9F * w, bh As Single = 0.7F * h
        Return Deflate(New RectangleF(0.05F * w + bw * (1 - k) / 2, 0.05F * h + bh * (1 - k) / 2, bw * k, bh * k), _TextMargin)
    End Function

    Private Sub AddText(ByVal bmp As Bitmap, ByVal r As RectangleF)
        If bmp Is Nothing OrElse String.IsNullOrEmpty(_Text) Then Exit Sub
        Using g As Graphics = Graphics.FromImage(bmp)
            g.SmoothingMode = SmoothingMode.HighQuality
            g.TextRenderingHint = TextRenderingHint.AntiAlias
            PaintText(g, r)
        End Using
    End Sub
#End Region

#Region "Text"
    ''' <summary>
    ''' The layer's text in Font and TextColor at TextOpacity, with an outline of TextOutline width
    ''' (TextOutlineColor, TextOutlineOpacity, TextOutlineLineJoin), aligned in r as the string format
    ''' (alignment, right to left) says. Fitted text is stretched to fill r; TextCharSpacing adds
    ''' space between letters; rich text (TextType HTML) shows the text of RtfText.
    ''' </summary>
    Private Sub PaintText(ByVal g As Graphics, ByVal r As RectangleF)
        Dim txt As String = If(_TextType = eTextType.HTML, RichText(), _Text)
        If String.IsNullOrEmpty(txt) OrElse _font Is Nothing Then Exit Sub
        Dim em As Single = _font.SizeInPoints * g.DpiY / 72
        Using path As New GraphicsPath, fmt As StringFormat = CType(sf.Clone, StringFormat)
            If _TextType = eTextType.Fitted OrElse _TextCharSpacing <> 0 Then
                If _TextCharSpacing <> 0 Then
                    AddSpacedText(g, path, txt, em, r.Width, fmt.Alignment)
                Else
                    fmt.FormatFlags = fmt.FormatFlags Or StringFormatFlags.NoWrap
                    path.AddString(txt, _font.FontFamily, CInt(_font.Style), em, New PointF(0, 0), fmt)
                End If
                If path.PointCount > 0 Then
                    Dim b As RectangleF = path.GetBounds()
                    Dim dest As RectangleF
                    If _TextType = eTextType.Fitted Then
                        dest = r
                    Else
                        Dim x As Single = r.X + If(fmt.Alignment = StringAlignment.Center, (r.Width - b.Width) / 2, If(fmt.Alignment = StringAlignment.Far, r.Width - b.Width, 0))
                        Dim y As Single = r.Y + If(fmt.LineAlignment = StringAlignment.Center, (r.Height - b.Height) / 2, If(fmt.LineAlignment = StringAlignment.Far, r.Height - b.Height, 0))
                        dest = New RectangleF(x, y, b.Width, b.Height)
                    End If
                    Using m As Matrix = FitMatrix(b, dest)
                        path.Transform(m)
                    End Using
                End If
            Else
                path.AddString(txt, _font.FontFamily, CInt(_font.Style), em, r, fmt)
            End If
            If path.PointCount = 0 Then
                ' No outline from this font: plain text drawing.
                Using br As New SolidBrush(Opacity(_TextColor, _TextOpacity))
                    g.DrawString(txt, _font, br, r, fmt)
                End Using
                Exit Sub
            End If
            If _TextOutline > 0 Then
                Using pen As New Pen(Opacity(_TextOutlineColor, _TextOutlineOpacity), _TextOutline)
                    pen.LineJoin = _TextOutlineLineJoin
                    g.DrawPath(pen, path)
                End Using
            End If
            Using br As New SolidBrush(Opacity(_TextColor, _TextOpacity))
                g.FillPath(br, path)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Lays the text out letter by letter with TextCharSpacing pixels between letters, line by line,
    ''' each line aligned within width.
    ''' </summary>
    Private Sub AddSpacedText(ByVal g As Graphics, ByVal path As GraphicsPath, ByVal txt As String, ByVal em As Single, ByVal width As Single, ByVal align As StringAlignment)
        Dim fmt As StringFormat = CType(StringFormat.GenericTypographic.Clone, StringFormat)
        fmt.FormatFlags = fmt.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces
        Dim lineH As Single = _font.GetHeight(g)
        Dim y As Single = 0
        For Each line As String In txt.Replace(vbCr, "").Split(ControlChars.Lf)
            Using lp As New GraphicsPath
                Dim x As Single = 0
                For Each ch As Char In line
                    lp.AddString(ch.ToString, _font.FontFamily, CInt(_font.Style), em, New PointF(x, y), fmt)
                    x += g.MeasureString(ch.ToString, _font, PointF.Empty, fmt).Width + _TextCharSpacing
                Next
                Dim lineW As Single = x - _TextCharSpacing
                Dim shift As Single = If(align = StringAlignment.Center, (width - lineW) / 2, If(align = StringAlignment.Far, width - lineW, 0))
                Using m As New Matrix
                    m.Translate(shift, 0)
                    lp.Transform(m)
                End Using
                If lp.PointCount > 0 Then path.AddPath(lp, False)
            End Using
            y += lineH
        Next
        fmt.Dispose()
    End Sub

    ''' <summary>
    ''' The plain text of RtfText (through its HTML form), or Text when there is none.
    ''' </summary>
    Private Function RichText() As String
        If String.IsNullOrEmpty(_RtfText) Then Return _Text
        Try
            Dim html As String = RtfPipe.Rtf.ToHtml(_RtfText)
            html = Regex.Replace(html, "<br\s*/?>|</p>|</div>|</li>", vbLf, RegexOptions.IgnoreCase)
            html = Regex.Replace(html, "<[^>]+>", "")
            Dim plain As String = Net.WebUtility.HtmlDecode(html).Trim(ControlChars.Lf, " "c)
            Return If(plain = "", _Text, plain)
        Catch ex As Exception
            Return _Text
        End Try
    End Function
#End Region

#Region "Effects"
    Private Function ApplyEffects(ByVal bmp As Bitmap) As Bitmap
        If _GrayScale Then bmp.Filters.GrayScale()
        If _Brightness <> 0 OrElse _Hue <> 0 OrElse _Saturation <> 0 OrElse _Luminence <> 0 Then bmp.Filters.AdjustColors(_Brightness, _Hue, _Saturation, _Luminence)
        If _GausianBlur > 0 Then bmp.Filters.GausianBlur(_GausianBlur)
        If _OilPainting > 0 Then bmp.Filters.OilPaint(_OilPainting)
        If _Static > 0 Then bmp.Filters.StaticNoise(_Static)
        If _Jitter > 0 Then bmp.Filters.Jitter(_Jitter)
        If _IsOverlay AndAlso _ColorOverlay.A > 0 Then
            Dim o As Image = ImageTools.Filters.ColorOverlay(bmp, _ColorOverlay)
            If o IsNot Nothing Then bmp = New Bitmap(o)
        End If
        If _HorizontalSkew <> 0 OrElse _VerticalSkew <> 0 Then bmp = Skewed(bmp)
        If _InnerShadow Then
            ' The shadow is kept inside the layer's own shape: each pixel keeps its own alpha.
            Dim s As Bitmap = CType(ApplyInnerShadow(bmp), Bitmap)
            If s IsNot Nothing Then
                Using src As New FastPix(bmp, True), dst As New FastPix(s, False)
                    Dim sp = src.PixelArray, dp = dst.PixelArray
                    For i As Integer = 0 To dp.Length - 1
                        dp(i) = (sp(i) And &HFF000000) Or (dp(i) And &HFFFFFF)
                    Next
                End Using
                bmp = s
            End If
        End If
        Return bmp
    End Function

    ''' <summary>
    ''' Slants the picture by HorizontalSkew and VerticalSkew degrees (each kept within ±80) and
    ''' scales the result back into the layer's size.
    ''' </summary>
    Private Function Skewed(ByVal src As Bitmap) As Bitmap
        Dim sx As Single = CSng(Math.Tan(Math.Max(-80, Math.Min(80, _HorizontalSkew)) * Math.PI / 180))
        Dim sy As Single = CSng(Math.Tan(Math.Max(-80, Math.Min(80, _VerticalSkew)) * Math.PI / 180))
        Dim w As Integer = src.Width, h As Integer = src.Height
        Dim result As New Bitmap(w, h)
        Using m As New Matrix(1, sy, sx, 1, 0, 0)
            Dim c As PointF() = {New PointF(0, 0), New PointF(w, 0), New PointF(w, h), New PointF(0, h)}
            m.TransformPoints(c)
            Dim minX As Single = c.Min(Function(p) p.X), minY As Single = c.Min(Function(p) p.Y)
            Dim bw As Single = c.Max(Function(p) p.X) - minX, bh As Single = c.Max(Function(p) p.Y) - minY
            Dim k As Single = Math.Min(w / bw, h / bh)
            m.Translate(-minX, -minY, MatrixOrder.Append)
            m.Scale(k, k, MatrixOrder.Append)
            m.Translate((w - bw * k) / 2, (h - bh * k) / 2, MatrixOrder.Append)
            Using g As Graphics = Graphics.FromImage(result)
                g.InterpolationMode = InterpolationMode.HighQualityBicubic
                g.Transform = m
                g.DrawImage(src, New Rectangle(0, 0, w, h))
            End Using
        End Using
        Return result
    End Function
#End Region

#Region "SVG and barcode"
    Private Function IsSvgLayer() As Boolean
        Return _AnnotaterType = ObjectModes.Image AndAlso Not String.IsNullOrEmpty(_Svg)
    End Function

    ''' <summary>
    ''' Renders the SVG again, with the colours of SvgObject applied, at the layer's current size
    ''' into BackgroundImage, then rebuilds the layer.
    ''' </summary>
    Public Sub RefreshSVG()
        If String.IsNullOrEmpty(_Svg) Then Exit Sub
        RenderSvg()
        _Redraw = True
        If Not _IsLoading Then BuildImage(False)
    End Sub

    Private Sub RenderSvg()
        Try
            Dim svg As String = If(_SvgObject Is Nothing, _Svg, _SvgObject.Apply(_Svg))
            Dim doc As Global.Svg.SvgDocument = GetSvgDoc(svg)
            Dim w As Single = Math.Max(1, ObjectWidth), h As Single = Math.Max(1, ObjectHeight)
            ' Unless Stretch is on, the drawing keeps its own proportions within the layer.
            Dim d As SizeF = doc.GetDimensions()
            If Not _Stretch AndAlso d.Width > 0 AndAlso d.Height > 0 Then
                Dim k As Single = Math.Min(w / d.Width, h / d.Height)
                w = d.Width * k
                h = d.Height * k
            End If
            Dim img As Bitmap = doc.Draw(Math.Max(1, CInt(Math.Ceiling(w))), Math.Max(1, CInt(Math.Ceiling(h))))
            If img IsNot Nothing Then _backgroundImage = img
        Catch ex As Exception
            Debug.WriteLine("RenderSvg: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The QR code of Barcode at ModuleCode pixels per module: bars in ShapeFillColor at
    ''' BarcodeOpacity, background in BarcodeBackColor at BarcodeBackOpacity (none with
    ''' TransparentBackColor). Its natural size is kept for SetBarcodeSize.
    ''' </summary>
    Private Function BarcodeBitmap() As Bitmap
        Dim bar As Color = Opacity(_BackColor, _BarcodeOpcity)
        Dim back As Color = Opacity(_BarcodeBackColor, _BarcodeBackOpacity)
        If _BackColor = Color.Transparent Then bar = Color.FromArgb(0, bar)
        If _BarcodeBackColor = Color.Transparent OrElse _TransparentBackColor Then back = Color.FromArgb(0, back)
        If bar.A = 0 AndAlso back.A = 0 Then bar = Color.Black
        Dim gen As New QRCoder.QRCodeGenerator()
        Dim data As QRCoder.QRCodeData = gen.CreateQrCode(_Barcode, QRCoder.QRCodeGenerator.ECCLevel.Q, True, False, QRCoder.QRCodeGenerator.EciMode.Default, -1)
        Dim bmp As Bitmap = New QRCoder.QRCode(data).GetGraphic(Math.Max(1, _Module), bar, back, True)
        _BarcodeSize = bmp.Size
        Return bmp
    End Function

    ''' <summary>
    ''' Gives a barcode layer its natural size: the QR code's own pixel size, or for a barcode kept
    ''' only as a picture the size of its original image. The layer is rebuilt and the canvas told
    ''' to redraw.
    ''' </summary>
    Public Sub SetBarcodeSize()
        If Not String.IsNullOrEmpty(_Barcode) Then
            BarcodeBitmap().Dispose()
        ElseIf _BaseImage IsNot Nothing Then
            Using img As Image = Image.FromStream(New IO.MemoryStream(_BaseImage))
                _BarcodeSize = img.Size
            End Using
        ElseIf _backgroundImage IsNot Nothing Then
            _BarcodeSize = _backgroundImage.Size
        End If
        Rect = New RectangleF(Rect.X, Rect.Y, _BarcodeSize.Width, _BarcodeSize.Height)
        _Redraw = True
        BuildImage(False)
        If Not IsLoading AndAlso mduCodes.MainCanvas IsNot Nothing AndAlso Not mduCodes.MainCanvas.MakingChange Then
            RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
        End If
        RaiseEvent SizeChanged(Rect)
        RaiseEvent NeedToReDraw(Me)
    End Sub
#End Region

#Region "Copies, hit test, recolour"
    ''' <summary>
    ''' A full copy that keeps this layer's ID (history snapshots, undo and redo).
    ''' </summary>
    Public Function CopyOldID() As Annotater
        Return Duplicate(True)
    End Function

    ''' <summary>
    ''' A full copy with a new ID and no selection, for a duplicated layer.
    ''' </summary>
    Public Function CopyLayer() As Annotater
        Return Duplicate(False)
    End Function

    ''' <summary>
    ''' Copies every value; pictures, paths, lists, font, format and colour list are copied too, so
    ''' the copy shares nothing that either side changes. Event handlers are not copied.
    ''' </summary>
    Private Function Duplicate(ByVal keepID As Boolean) As Annotater
        Dim c As Annotater = CType(MemberwiseClone(), Annotater)
        c.IsSelectedEvent = Nothing
        c.NeedToReDrawEvent = Nothing
        c.SizeChangedEvent = Nothing
        c.AnnotaterChangedEvent = Nothing
        c.sf = CType(sf.Clone, StringFormat)
        If _font IsNot Nothing Then c._font = CType(_font.Clone, Font)
        If _tPts IsNot Nothing Then c._tPts = CType(_tPts.Clone, GraphicsPath)
        If _gPath IsNot Nothing Then c._gPath = CType(_gPath.Clone, GraphicsPath)
        If _MyRegion IsNot Nothing Then c._MyRegion = CType(_MyRegion.Clone, GraphicsPath)
        If _MyMatrix IsNot Nothing Then c._MyMatrix = _MyMatrix.Clone
        If _Mask IsNot Nothing Then c._Mask = _Mask.Clone
        If _PolyLine IsNot Nothing Then c._PolyLine = New List(Of PointF)(_PolyLine)
        If _BaseImage IsNot Nothing Then c._BaseImage = CType(_BaseImage.Clone, Byte())
        If _SvgObject IsNot Nothing Then
            c._SvgObject = New SvgColorExtractor
            For Each col As Colors In _SvgObject.ColorList
                c._SvgObject.ColorList.Add(New Colors(col.From, col.ToColor))
            Next
        End If
        c._backgroundImage = CopyOf(_backgroundImage)
        c._builtImage = CopyOf(_builtImage)
        c._shImage = CopyOf(_shImage)
        c._AppliedMask = CopyOf(_AppliedMask)
        c._MaskImage = CopyOf(_MaskImage)
        c.ProxyImage = CopyOf(ProxyImage)
        c.ProxyImageFinal = CopyOf(ProxyImageFinal)
        c.mBuiltImage = Nothing
        c.curPtr = IntPtr.Zero
        If Not keepID Then
            c._ID = NewID()
            c._Selected = False
            c._CustomSelected = False
        End If
        Return c
    End Function

    Private Shared Function CopyOf(Of T As Image)(ByVal img As T) As T
        If img Is Nothing Then Return Nothing
        Return CType(img.Clone, T)
    End Function

    ''' <summary>
    ''' True when pt (canvas coordinates) lies on the layer's rectangle as it is turned on the
    ''' canvas.
    ''' </summary>
    Public Function IsMouseOver_Object(ByVal pt As PointF) As Boolean
        SetPoints()
        If ptsRect Is Nothing Then Return False
        Using path As New GraphicsPath
            path.AddPolygon(ptsRect)
            Return path.IsVisible(pt)
        End Using
    End Function

    ''' <summary>
    ''' The black silhouette of the picture with its alpha kept, as the mask tool makes it.
    ''' </summary>
    Public Function doRecolorImage(ByVal image As Image, ByVal _val As Color) As Bitmap
        Return frmMask.doRecolorImage(image, _val)
    End Function

    ''' <summary>
    ''' A copy of the picture in which every visible pixel of fromColor's RGB becomes toColor, its
    ''' alpha scaled by the pixel's own alpha.
    ''' </summary>
    Public Function doRecolorImage(ByVal image As Bitmap, ByVal fromColor As Color, ByVal toColor As Color) As Bitmap
        Dim result As New Bitmap(image)
        Dim fromRgb As Integer = fromColor.ToArgb And &HFFFFFF, toRgb As Integer = toColor.ToArgb And &HFFFFFF
        Using fp As New FastPix(result, False)
            Dim px = fp.PixelArray
            For i As Integer = 0 To px.Length - 1
                Dim a As Integer = (px(i) >> 24) And &HFF
                If a > 0 AndAlso (px(i) And &HFFFFFF) = fromRgb Then px(i) = ((a * toColor.A \ 255) << 24) Or toRgb
            Next
        End Using
        Return result
    End Function
#End Region

End Class
