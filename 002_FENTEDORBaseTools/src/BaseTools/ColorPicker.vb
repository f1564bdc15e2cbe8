Imports System.Drawing.Drawing2D

''' <summary>A screen colour picker: press on it and drag anywhere on the screen; it shows the spot under
''' the cursor magnified Zoom times, and releasing takes the colour of the pixel under the cursor.
''' Idle, it shows SelectedColor when AllowDraw is set, else a target mark on its Appearance.</summary>
<System.ComponentModel.DefaultEvent("SelectedColorChanged")>
Public Class ColorPicker
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Stays Color.Empty until the user picks a colour or a caller sets SelectedColor; OnPaint
    ''' fills it over the checkerboard only when AllowDraw is set.
    ''' </summary>
    Private _color As Color = Color.Empty
    Private _allowDraw As Boolean = True
    ''' <summary>
    ''' Set only between a left-button press and its release, so OnMouseMove, OnMouseUp and OnPaint
    ''' all test it to tell whether a pick is in progress.
    ''' </summary>
    Private _loupe As Bitmap

    ''' <summary>Raised when the user has picked a colour.</summary>
    Public Event SelectedColorChanged(sender As Object, e As EventArgs)

    Public Sub New()
        DoubleBuffered = True
        Size = New Size(35, 22)
    End Sub

    Public Property StyleController As Object

    ''' <summary>
    ''' UpdateLoupe treats values below 1 as 1, so the copied area never divides by zero.
    ''' </summary>
    Public Property Zoom As Integer = 4

    Public Property AllowDraw As Boolean
        Get
            Return _allowDraw
        End Get
        Set(value As Boolean)
            _allowDraw = value
            Invalidate()
        End Set
    End Property

    Public Property SelectedColor As Color
        Get
            Return _color
        End Get
        Set(value As Color)
            _color = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If e.Button <> MouseButtons.Left Then Return
        ' Capturing the mouse keeps moves and the release coming to this control after the cursor
        ' leaves it, which lets the drag reach any point on the screen.
        Capture = True
        UpdateLoupe()
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If _loupe IsNot Nothing Then UpdateLoupe()
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        ' A release with no loupe, such as after a right-button press, picks nothing and raises no
        ' event.
        If _loupe Is Nothing Then Return
        Capture = False
        ' Cursor.Position gives screen coordinates, unlike e, which is relative to the control, so
        ' the 1x1 copy is the exact pixel under the cursor.
        Using px As New Bitmap(1, 1), g = Graphics.FromImage(px)
            g.CopyFromScreen(Cursor.Position, Point.Empty, px.Size)
            _color = px.GetPixel(0, 0)
        End Using
        ' The loupe is cleared before the event is raised, so handlers and the next paint see the
        ' idle state.
        _loupe.Dispose()
        _loupe = Nothing
        Invalidate()
        RaiseEvent SelectedColorChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>Copies the screen around the cursor, Zoom times smaller than the control.</summary>
    Private Sub UpdateLoupe()
        Dim z = Math.Max(1, Zoom)
        ' With the default 35x22 control and Zoom 4, the loupe is 8x5 (35\4, 22\4). Each copied
        ' pixel then covers about 4x4 control pixels.
        Dim sz As New Size(Math.Max(1, Width \ z), Math.Max(1, Height \ z))
        ' The bitmap is remade only when the control size or Zoom changes. Otherwise each move
        ' reuses it.
        If _loupe Is Nothing OrElse _loupe.Size <> sz Then
            _loupe?.Dispose()
            _loupe = New Bitmap(sz.Width, sz.Height)
        End If
        Dim p = Cursor.Position
        Using g = Graphics.FromImage(_loupe)
            ' The source rectangle is centred on the cursor. For 8x5 it starts 4 pixels left of
            ' the cursor and 2 above it.
            g.CopyFromScreen(p.X - sz.Width \ 2, p.Y - sz.Height \ 2, 0, 0, sz)
        End Using
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g = e.Graphics
        Dim r = ClientRectangle
        ' DrawRectangle covers width+1 by height+1 pixels, so the border would overflow the client
        ' area without this shrink.
        r.Width -= 1 : r.Height -= 1
        If _loupe IsNot Nothing Then
            ' Nearest-neighbour sampling with a half-pixel offset keeps each screen pixel a sharp,
            ' aligned block instead of a blur.
            g.InterpolationMode = InterpolationMode.NearestNeighbor
            g.PixelOffsetMode = PixelOffsetMode.Half
            g.DrawImage(_loupe, ClientRectangle)
            ' The red square frames about one magnified pixel at the centre, the one OnMouseUp
            ' samples, and is at least 2 pixels wide.
            g.DrawRectangle(Pens.Red, Width \ 2 - Zoom \ 2, Height \ 2 - Zoom \ 2, Math.Max(2, Zoom), Math.Max(2, Zoom))
        ElseIf AllowDraw Then
            ' A translucent colour shows the checkerboard through it. Color.Empty has alpha 0, so
            ' only the checkerboard appears.
            Using br As New HatchBrush(HatchStyle.LargeCheckerBoard, Color.LightGray, Color.White), fill As New SolidBrush(_color)
                g.FillRectangle(br, r)
                g.FillRectangle(fill, r)
            End Using
        Else
            ' On 35x22, d = 22\2-2 = 9, giving a circle 9 across with crosshair arms 9 long each
            ' way. The minimum of 3 keeps tiny controls visible.
            Dim c As New Point(Width \ 2, Height \ 2), d = Math.Max(3, Math.Min(Width, Height) \ 2 - 2)
            Using pen As New Pen(ForeColor)
                g.DrawEllipse(pen, c.X - d \ 2, c.Y - d \ 2, d, d)
                g.DrawLine(pen, c.X - d, c.Y, c.X + d, c.Y)
                g.DrawLine(pen, c.X, c.Y - d, c.X, c.Y + d)
            End Using
        End If
        g.DrawRectangle(SystemPens.ControlDark, r)
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        ' Releases the loupe if the control is disposed in the middle of a drag.
        If disposing Then _loupe?.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
