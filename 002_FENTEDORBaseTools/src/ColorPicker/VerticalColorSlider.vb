Namespace Global.FENTEDOR.ColorPicker

    ''' <summary>A vertical bar of the DrawStyle channel (its maximum at the top), set by clicking or dragging.</summary>
    Public Class VerticalColorSlider
        Inherits ChannelControl

        ''' <summary>Raised while the user clicks or drags on the bar.</summary>
        Public Event ColorSliderScroll()

        Private Const Arrow As Integer = 5

        Public Property RGB As Color
            Get
                Return State.Rgb
            End Get
            Set(value As Color)
                SetRgb(value)
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim barWidth = Math.Max(1, Width - 2 * Arrow)
            ' The hue bar shows the full colours; the others the current colour along the channel.
            Dim shown = If(DrawStyle = eDrawStyle.HueChannel, New ChannelState, State)
            If Picture Is Nothing Then Picture = ChannelState.Paint(barWidth, Height - 2 * Arrow, Function(fx, fy) shown.WithChannel(DrawStyle, fy).Rgb)
            e.Graphics.DrawImageUnscaled(Picture, Arrow, Arrow)
            Dim y = Arrow + CSng((1 - State.ChannelValue(DrawStyle)) * (Height - 2 * Arrow - 1))
            Using br As New SolidBrush(ForeColor)
                e.Graphics.FillPolygon(br, {New PointF(0, y - Arrow), New PointF(Arrow, y), New PointF(0, y + Arrow)})
                e.Graphics.FillPolygon(br, {New PointF(Width, y - Arrow), New PointF(Width - Arrow, y), New PointF(Width, y + Arrow)})
            End Using
        End Sub

        Protected Overrides Sub Pick(pt As Point)
            Dim v = Math.Max(0, Math.Min(1, 1 - (pt.Y - Arrow) / Math.Max(1, Height - 2 * Arrow - 1)))
            State = State.WithChannel(DrawStyle, v)
            Invalidate()
            RaiseEvent ColorSliderScroll()
        End Sub

    End Class

End Namespace
