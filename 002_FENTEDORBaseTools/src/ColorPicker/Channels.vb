Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Namespace Global.FENTEDOR.ColorPicker

    ''' <summary>The colour state shared by ColorBox and VerticalColorSlider. The channel index is the
    ''' eDrawStyle value of both controls: 0 hue, 1 saturation, 2 lightness, 3 red, 4 green, 5 blue.
    ''' ColorBox's plane shows the two other channels of the group (x to the right, y upwards).</summary>
    Friend Class ChannelState
        Public Hsl As New HSL With {.S = 1, .L = 1}
        Public Rgb As Color = Color.Red

        Public Sub SetHsl(value As HSL)
            Hsl = value.Copy()
            Rgb = Utilities.HSL_to_RGB(Hsl)
        End Sub

        Public Sub SetRgb(value As Color)
            Rgb = Color.FromArgb(value.R, value.G, value.B)
            Dim h = Utilities.RGB_to_HSL(Rgb)
            ' A grey keeps the hue (and black the saturation) the user had.
            If h.S = 0 OrElse h.L = 0 Then h.H = Hsl.H
            If h.L = 0 Then h.S = Hsl.S
            Hsl = h
        End Sub

        ''' <summary>The colour at plane position (fx, fy), both 0..1, fy upwards, with the channel held.</summary>
        Public Function PlaneColor(channel As Integer, fx As Double, fy As Double) As Color
            Return Picked(channel, fx, fy).Rgb
        End Function

        ''' <summary>A copy of this state with the plane position (fx, fy) taken.</summary>
        Public Function Picked(channel As Integer, fx As Double, fy As Double) As ChannelState
            Dim n As New ChannelState With {.Hsl = Hsl.Copy(), .Rgb = Rgb}
            Dim h = n.Hsl
            Select Case channel
                Case 0 : h.S = fx : h.L = fy
                Case 1 : h.H = fx : h.L = fy
                Case 2 : h.H = fx : h.S = fy
                Case 3 : n.Rgb = Color.FromArgb(Rgb.R, B(fy), B(fx))
                Case 4 : n.Rgb = Color.FromArgb(B(fy), Rgb.G, B(fx))
                Case Else : n.Rgb = Color.FromArgb(B(fx), B(fy), Rgb.B)
            End Select
            If channel < 3 Then n.SetHsl(h) Else n.SetRgb(n.Rgb)
            Return n
        End Function

        ''' <summary>The plane position (fx, fy) of the current colour.</summary>
        Public Function PlanePosition(channel As Integer) As PointF
            Select Case channel
                Case 0 : Return New PointF(CSng(Hsl.S), CSng(Hsl.L))
                Case 1 : Return New PointF(CSng(Hsl.H), CSng(Hsl.L))
                Case 2 : Return New PointF(CSng(Hsl.H), CSng(Hsl.S))
                Case 3 : Return New PointF(Rgb.B / 255.0F, Rgb.G / 255.0F)
                Case 4 : Return New PointF(Rgb.B / 255.0F, Rgb.R / 255.0F)
                Case Else : Return New PointF(Rgb.R / 255.0F, Rgb.G / 255.0F)
            End Select
        End Function

        ''' <summary>The value 0..1 of the held channel.</summary>
        Public Function ChannelValue(channel As Integer) As Double
            Dim v As Double() = {Hsl.H, Hsl.S, Hsl.L, Rgb.R / 255, Rgb.G / 255, Rgb.B / 255}
            Return v(channel)
        End Function

        ''' <summary>A copy of this state with the held channel at value (0..1).</summary>
        Public Function WithChannel(channel As Integer, value As Double) As ChannelState
            Dim n As New ChannelState With {.Hsl = Hsl.Copy(), .Rgb = Rgb}
            Select Case channel
                Case 0 : n.Hsl.H = value : n.SetHsl(n.Hsl)
                Case 1 : n.Hsl.S = value : n.SetHsl(n.Hsl)
                Case 2 : n.Hsl.L = value : n.SetHsl(n.Hsl)
                Case 3 : n.SetRgb(Color.FromArgb(B(value), Rgb.G, Rgb.B))
                Case 4 : n.SetRgb(Color.FromArgb(Rgb.R, B(value), Rgb.B))
                Case Else : n.SetRgb(Color.FromArgb(Rgb.R, Rgb.G, B(value)))
            End Select
            Return n
        End Function

        Private Shared Function B(f As Double) As Integer
            Return CInt(Math.Max(0, Math.Min(1, f)) * 255)
        End Function

        ''' <summary>A bitmap of w × h whose pixel (x, y) has the colour pixelColor(fx, fy) (fy upwards).</summary>
        Public Shared Function Paint(w As Integer, h As Integer, pixelColor As Func(Of Double, Double, Color)) As Bitmap
            w = Math.Max(1, w) : h = Math.Max(1, h)
            Dim px(w * h - 1) As Integer
            For y = 0 To h - 1
                For x = 0 To w - 1
                    px(y * w + x) = pixelColor(x / Math.Max(1, w - 1), 1 - y / Math.Max(1, h - 1)).ToArgb()
                Next
            Next
            Dim bmp As New Bitmap(w, h, PixelFormat.Format32bppArgb)
            Dim data = bmp.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
            For y = 0 To h - 1
                Marshal.Copy(px, y * w, data.Scan0 + y * data.Stride, w)
            Next
            bmp.UnlockBits(data)
            Return bmp
        End Function
    End Class

    ''' <summary>What ColorBox and VerticalColorSlider share: the colour state, the channel shown
    ''' (DrawStyle), the cached picture and picking by clicking or dragging.</summary>
    Public MustInherit Class ChannelControl
        Inherits Control

        Public Enum eDrawStyle
            HueChannel
            SaturationChannel
            LightnessChannel
            RedChannel
            GreenChannel
            BlueChannel
        End Enum

        Friend State As New ChannelState
        Friend Picture As Bitmap
        Private _style As eDrawStyle = eDrawStyle.HueChannel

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
                Return State.Hsl.Copy()
            End Get
            Set(value As HSL)
                State.SetHsl(value)
                Redraw()
            End Set
        End Property

        Protected Sub SetRgb(value As Color)
            State.SetRgb(value)
            Redraw()
        End Sub

        Protected Sub Redraw()
            Picture?.Dispose()
            Picture = Nothing
            Invalidate()
        End Sub

        ''' <summary>Takes the colour at the mouse point; the other channels stay, so only the marker moves.</summary>
        Protected MustOverride Sub Pick(pt As Point)

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            Redraw()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left Then Pick(e.Location)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If e.Button = MouseButtons.Left Then Pick(e.Location)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Picture?.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
