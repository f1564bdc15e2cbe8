Imports System.Drawing.Drawing2D

''' <summary>
''' A speech balloon: a body (ellipse, or rectangle with RectangleCornerRadius corners) at Left,
''' Top, Width, Height and a tail pointing TailRotation degrees (clockwise from the right, so 90 is
''' straight down) that reaches TailLength beyond the body. The tail is TailBaseWidth wide where it
''' leaves the centre, and its sides bend with BubbleSmoothness (0 is straight). With TailVisible
''' off, BubbleSize circles (the largest BubbleWidth across) lead away from the body instead, as in
''' a thought balloon. Body and tail are filled with FillColor and share one outline of BorderColor.
''' </summary>
Public Class SpeechBalloon
    Public Property Left As Double
    Public Property Top As Double
    Public Property Width As Double = 100
    Public Property Height As Double = 60
    Public Property BubbleWidth As Integer = 20
    Public Property BubbleSize As Integer = 3
    Public Property BubbleSmoothness As Single = 0.5F
    Public Property RectangleCornerRadius As Integer = 10
    Public Property TailBaseWidth As Integer = 20
    Public Property TailLength As Double = 30
    Public Property TailRotation As Integer = 135
    Public Property TailVisible As Boolean = True
    Public Property BorderColor As Color = Color.Black
    Public Property BorderWidth As Single = 1
    Public Property FillColor As Color = Color.Transparent
    Public Property Text As String = ""
    Public Property Shape As BalloonShape = BalloonShape.Rectangle

    Public ReadOnly Property Body As RectangleF
        Get
            Return New RectangleF(CSng(Left), CSng(Top), CSng(Width), CSng(Height))
        End Get
    End Property

    Public Sub Draw(ByVal g As Graphics)
        Dim r As RectangleF = Body
        If r.Width < 1 OrElse r.Height < 1 Then Exit Sub
        Dim parts As New List(Of GraphicsPath)
        Dim bodyPath As New GraphicsPath
        If Shape = BalloonShape.Ellipse Then
            bodyPath.AddEllipse(r)
        Else
            Dim d As Single = Math.Min(RectangleCornerRadius * 2, Math.Min(r.Width, r.Height))
            If d < 1 Then
                bodyPath.AddRectangle(r)
            Else
                bodyPath.AddArc(r.X, r.Y, d, d, 180, 90)
                bodyPath.AddArc(r.Right - d, r.Y, d, d, 270, 90)
                bodyPath.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
                bodyPath.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
                bodyPath.CloseFigure()
            End If
        End If
        parts.Add(bodyPath)

        ' The ray from the centre, and the distance along it to the body's edge.
        Dim ang As Double = TailRotation * Math.PI / 180
        Dim dx As Double = Math.Cos(ang), dy As Double = Math.Sin(ang)
        Dim a As Double = r.Width / 2, b As Double = r.Height / 2
        Dim cx As Double = r.X + a, cy As Double = r.Y + b
        Dim edge As Double
        If Shape = BalloonShape.Ellipse Then
            edge = a * b / Math.Sqrt((b * dx) ^ 2 + (a * dy) ^ 2)
        Else
            edge = Math.Min(If(dx = 0, Double.MaxValue, a / Math.Abs(dx)), If(dy = 0, Double.MaxValue, b / Math.Abs(dy)))
        End If

        If TailVisible AndAlso TailLength > 0 Then
            Dim baseD As Double = edge * 0.5, half As Double = TailBaseWidth / 2
            Dim b1 As New PointF(CSng(cx + dx * baseD - dy * half), CSng(cy + dy * baseD + dx * half))
            Dim b2 As New PointF(CSng(cx + dx * baseD + dy * half), CSng(cy + dy * baseD - dx * half))
            Dim tip As New PointF(CSng(cx + dx * (edge + TailLength)), CSng(cy + dy * (edge + TailLength)))
            ' Each side passes through its midpoint pulled towards the ray, so the tail narrows in a
            ' curve.
            Dim mid As Double = (baseD + edge + TailLength) / 2, pull As Single = 0.3F * BubbleSmoothness
            Dim axis As New PointF(CSng(cx + dx * mid), CSng(cy + dy * mid))
            Dim m1 As New PointF((b1.X + tip.X) / 2, (b1.Y + tip.Y) / 2)
            Dim m2 As New PointF((b2.X + tip.X) / 2, (b2.Y + tip.Y) / 2)
            m1 = New PointF(m1.X + (axis.X - m1.X) * pull, m1.Y + (axis.Y - m1.Y) * pull)
            m2 = New PointF(m2.X + (axis.X - m2.X) * pull, m2.Y + (axis.Y - m2.Y) * pull)
            Dim tail As New GraphicsPath
            tail.AddCurve(New PointF() {b1, m1, tip}, BubbleSmoothness)
            tail.AddCurve(New PointF() {tip, m2, b2}, BubbleSmoothness)
            tail.CloseFigure()
            parts.Add(tail)
        ElseIf Not TailVisible AndAlso BubbleSize > 0 Then
            ' The circles shrink one by one and are scaled down together when they would not fit in
            ' TailLength.
            Dim gap As Double = Math.Max(1, TailLength * 0.1)
            Dim total As Double = 0
            For i As Integer = 0 To BubbleSize - 1
                total += BubbleWidth * (1 - i / (BubbleSize + 1.0))
            Next
            Dim f As Double = If(total > 0, Math.Min(1, Math.Max(0.1, (TailLength - gap * BubbleSize) / total)), 1)
            Dim dist As Double = edge
            For i As Integer = 0 To BubbleSize - 1
                Dim dia As Double = Math.Max(2, BubbleWidth * (1 - i / (BubbleSize + 1.0)) * f)
                dist += gap + dia / 2
                Dim bub As New GraphicsPath
                bub.AddEllipse(CSng(cx + dx * dist - dia / 2), CSng(cy + dy * dist - dia / 2), CSng(dia), CSng(dia))
                parts.Add(bub)
                dist += dia / 2
            Next
        End If

        Dim whole As New Region(parts(0))
        For i As Integer = 1 To parts.Count - 1
            whole.Union(parts(i))
        Next
        If FillColor.A > 0 Then
            Using br As New SolidBrush(FillColor)
                If FillColor.A = 255 Then
                    For Each p In parts
                        g.FillPath(br, p)
                    Next
                Else
                    g.FillRegion(br, whole)
                End If
            End Using
        End If
        ' The outline is drawn twice as wide with the inside clipped away, so only the outer edge of
        ' body and tail together shows.
        If BorderColor.A > 0 AndAlso BorderWidth > 0 Then
            Dim oldClip As Region = g.Clip
            Dim outside As New Region(g.VisibleClipBounds)
            outside.Exclude(whole)
            g.Clip = outside
            Using pen As New Pen(BorderColor, BorderWidth * 2)
                pen.LineJoin = LineJoin.Round
                For Each p In parts
                    g.DrawPath(pen, p)
                Next
            End Using
            g.Clip = oldClip
            outside.Dispose()
        End If
        whole.Dispose()
        For Each p In parts
            p.Dispose()
        Next
    End Sub
End Class
