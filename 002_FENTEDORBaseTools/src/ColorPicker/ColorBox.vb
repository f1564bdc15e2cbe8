Namespace Global.FENTEDOR.ColorPicker

    ''' <summary>A colour plane: the two channels that DrawStyle does not hold, picked by clicking or dragging.</summary>
    Public Class ColorBox
        Inherits Control

        Public Enum eDrawStyle
            HueChannel
            SaturationChannel
            LightnessChannel
            RedChannel
            GreenChannel
            BlueChannel
        End Enum

        ''' <summary>Raised while the user clicks or drags in the plane.</summary>
        Public Event ColorBoxScrolled()

        Private ReadOnly _state As New ChannelState
        Private _style As eDrawStyle = eDrawStyle.HueChannel
        Private _plane As Bitmap

        Public Sub New()
            DoubleBuffered = True
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
        End Sub

        Public Property MarkerColor As Color = Color.White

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

        Public Property cbRGB As Color
            Get
                Return _state.Rgb
            End Get
            Set(value As Color)
                _state.SetRgb(value)
                Redraw()
            End Set
        End Property

        Private Sub Redraw()
            _plane?.Dispose()
            _plane = Nothing
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            Redraw()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If _plane Is Nothing Then _plane = ChannelState.Paint(Width, Height, Function(fx, fy) _state.PlaneColor(_style, fx, fy))
            e.Graphics.DrawImageUnscaled(_plane, 0, 0)
            Dim p = _state.PlanePosition(_style)
            Dim x = p.X * (Width - 1), y = (1 - p.Y) * (Height - 1)
            Using pen As New Pen(MarkerColor)
                e.Graphics.DrawEllipse(pen, x - 5, y - 5, 10, 10)
            End Using
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left Then Pick(e.Location)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If e.Button = MouseButtons.Left Then Pick(e.Location)
        End Sub

        Private Sub Pick(pt As Point)
            Dim fx = Math.Max(0, Math.Min(1, pt.X / Math.Max(1, Width - 1)))
            Dim fy = Math.Max(0, Math.Min(1, 1 - pt.Y / Math.Max(1, Height - 1)))
            Dim n = _state.Picked(_style, fx, fy)
            _state.Hsl = n.Hsl
            _state.Rgb = n.Rgb
            ' The plane holds one channel fixed, so only the marker moves.
            Invalidate()
            RaiseEvent ColorBoxScrolled()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _plane?.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
