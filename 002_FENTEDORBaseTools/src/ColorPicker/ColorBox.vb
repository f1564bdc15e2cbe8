Namespace Global.FENTEDOR.ColorPicker

    ''' <summary>A colour plane: the two channels that DrawStyle does not hold, picked by clicking or dragging.</summary>
    Public Class ColorBox
        Inherits ChannelControl

        ''' <summary>Raised while the user clicks or drags in the plane.</summary>
        Public Event ColorBoxScrolled()

        Public Property MarkerColor As Color = Color.White

        Public Property cbRGB As Color
            Get
                Return State.Rgb
            End Get
            Set(value As Color)
                SetRgb(value)
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            ' The picture is rebuilt only after Redraw has cleared it (style change, colour set
            ' through a property, or resize); Pick only invalidates, because picking changes the
            ' two plane channels and keeps the held one, and the plane depends only on the held
            ' channel.
            If Picture Is Nothing Then Picture = ChannelState.Paint(Width, Height, Function(fx, fy) State.PlaneColor(DrawStyle, fx, fy))
            e.Graphics.DrawImageUnscaled(Picture, 0, 0)
            Dim p = State.PlanePosition(DrawStyle)
            ' fy runs upwards, so it is flipped: at Height 101 and p.Y 0.25, y = 0.75 × 100 = 75.
            Dim x = p.X * (Width - 1), y = (1 - p.Y) * (Height - 1)
            Using pen As New Pen(MarkerColor)
                e.Graphics.DrawEllipse(pen, x - 5, y - 5, 10, 10)
            End Using
        End Sub

        Protected Overrides Sub Pick(pt As Point)
            Dim fx = Math.Max(0, Math.Min(1, pt.X / Math.Max(1, Width - 1)))
            ' The clamp keeps a drag beyond the edge at the border, and Math.Max(1, …) avoids
            ' dividing by zero on a one-pixel control.
            Dim fy = Math.Max(0, Math.Min(1, 1 - pt.Y / Math.Max(1, Height - 1)))
            State = State.Picked(DrawStyle, fx, fy)
            Invalidate()
            RaiseEvent ColorBoxScrolled()
        End Sub

    End Class

End Namespace
