Namespace Global.FENTEDOR.ColorPicker

    ''' <summary>A vertical bar of the DrawStyle channel (its maximum at the top), set by clicking or dragging.</summary>
    Public Class VerticalColorSlider
        Inherits Control

        Public Enum eDrawStyle
            HueChannel
            SaturationChannel
            LightnessChannel
            RedChannel
            GreenChannel
            BlueChannel
        End Enum

        ''' <summary>Raised while the user clicks or drags on the bar.</summary>
        Public Event ColorSliderScroll()

        Private _state As New ChannelState
        Private _style As eDrawStyle = eDrawStyle.HueChannel
        Private _bar As Bitmap
        Private Const Arrow As Integer = 5

        Public Sub New()
            DoubleBuffered = True
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
        End Sub

        Public Property DrawStyle As eDrawStyle
            Get
                Return _style
            End Get
            Set(value As eDrawStyle)
                _style = value
                Redraw()
            End Set
        End Property

        Public Property cbHSL As HSL
            Get
                Return _state.Hsl.Copy()
            End Get
            Set(value As HSL)
                _state.SetHsl(value)
                Redraw()
            End Set
        End Property

        Public Property RGB As Color
            Get
                Return _state.Rgb
            End Get
            Set(value As Color)
                _state.SetRgb(value)
                Redraw()
            End Set
        End Property

        Private Sub Redraw()
            _bar?.Dispose()
            _bar = Nothing
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            Redraw()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim barWidth = Math.Max(1, Width - 2 * Arrow)
            ' The hue bar shows the full colours; the others the current colour along the channel.
            Dim shown = If(_style = eDrawStyle.HueChannel, New ChannelState, _state)
            If _bar Is Nothing Then _bar = ChannelState.Paint(barWidth, Height - 2 * Arrow, Function(fx, fy) shown.WithChannel(_style, fy).Rgb)
            e.Graphics.DrawImageUnscaled(_bar, Arrow, Arrow)
            Dim y = Arrow + CSng((1 - _state.ChannelValue(_style)) * (Height - 2 * Arrow - 1))
            Using br As New SolidBrush(ForeColor)
                e.Graphics.FillPolygon(br, {New PointF(0, y - Arrow), New PointF(Arrow, y), New PointF(0, y + Arrow)})
                e.Graphics.FillPolygon(br, {New PointF(Width, y - Arrow), New PointF(Width - Arrow, y), New PointF(Width, y + Arrow)})
            End Using
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left Then Pick(e.Y)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If e.Button = MouseButtons.Left Then Pick(e.Y)
        End Sub

        Private Sub Pick(y As Integer)
            Dim v = Math.Max(0, Math.Min(1, 1 - (y - Arrow) / Math.Max(1, Height - 2 * Arrow - 1)))
            _state = _state.WithChannel(_style, v)
            ' The bar shows the other channels, which stay: only the arrows move.
            Invalidate()
            RaiseEvent ColorSliderScroll()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _bar?.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
