' Stand-in for the DevExpress WinForms control suite, which can't be had here: ColorPickEdit, its palette drop-down and the FrmColorPicker dialog.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports XC = DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Repository

    Public Class ColorDialogOptions
        Public Property AllowTransparency As Boolean = True
    End Class

    Public Class RepositoryItemColorPickEdit
        Inherits RepositoryItemPopupBase

        Private _colorAlignment As HorzAlignment = HorzAlignment.Near

        Public Sub New()
            TextEditStyle = XC.TextEditStyles.DisableTextEditor
        End Sub

        ''' <summary>The colour an empty EditValue stands for (shown as "Automatic").</summary>
        Public Property AutomaticColor As Color = Color.Black
        Public ReadOnly Property ColorDialogOptions As New ColorDialogOptions

        ''' <summary>Center shows the colour alone over the whole box; Near shows a swatch and its name.</summary>
        Public Property ColorAlignment As HorzAlignment
            Get
                Return _colorAlignment
            End Get
            Set(value As HorzAlignment)
                _colorAlignment = value
                OnPropertiesChanged()
            End Set
        End Property

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New ColorPickEdit()
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors.ColorPick.Picker

    ''' <summary>A grid of colour cells; a click picks the cell's colour.</summary>
    Friend Class ColorPalette
        Inherits Control

        Private Const Cell As Integer = 16
        Private Shared ReadOnly Bases As Color() = {Color.White, Color.Black, Color.Red, Color.Orange, Color.Yellow, Color.LimeGreen,
            Color.Green, Color.Cyan, Color.DodgerBlue, Color.Blue, Color.Purple, Color.Magenta}
        Private ReadOnly _colors As New List(Of Color)
        Public Event ColorPicked As EventHandler(Of ColorEventArgs)

        Public Sub New()
            DoubleBuffered = True
            ' Each column is one base colour: the colour itself, two tints and two shades.
            For Each f In {0.0F, 0.5F, 0.25F, -0.25F, -0.5F}
                For Each b In Bases
                    _colors.Add(Shade(b, f))
                Next
            Next
            Size = New Size(Bases.Length * Cell + 1, 5 * Cell + 1)
        End Sub

        Private Shared Function Shade(c As Color, f As Single) As Color
            If f >= 0 Then
                Return Color.FromArgb(c.R + CInt((255 - c.R) * f), c.G + CInt((255 - c.G) * f), c.B + CInt((255 - c.B) * f))
            End If
            Return Color.FromArgb(CInt(c.R * (1 + f)), CInt(c.G * (1 + f)), CInt(c.B * (1 + f)))
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            For i = 0 To _colors.Count - 1
                Dim r As New Rectangle((i Mod Bases.Length) * Cell, (i \ Bases.Length) * Cell, Cell - 1, Cell - 1)
                Using br As New SolidBrush(_colors(i))
                    e.Graphics.FillRectangle(br, r)
                End Using
                e.Graphics.DrawRectangle(Pens.Gray, r)
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim i = (e.Y \ Cell) * Bases.Length + e.X \ Cell
            If e.X \ Cell < Bases.Length AndAlso i >= 0 AndAlso i < _colors.Count Then RaiseEvent ColorPicked(Me, New ColorEventArgs(_colors(i)))
        End Sub
    End Class

    Friend Class ColorEventArgs
        Inherits EventArgs
        Public Sub New(c As Color)
            Color = c
        End Sub
        Public ReadOnly Property Color As Color
    End Class

    ''' <summary>The colour dialog: a palette, red/green/blue (and alpha when the item allows transparency) boxes,
    ''' a hex box and a preview; OK returns the colour in SelectedColor.</summary>
    Public Class FrmColorPicker
        Inherits Form

        Private ReadOnly _item As RepositoryItemColorPickEdit
        Private ReadOnly _spins As New Dictionary(Of String, NumericUpDown)
        Private ReadOnly _hex As New TextBox With {.Width = 80}
        Private ReadOnly _preview As New Panel With {.Size = New Size(60, 40), .BorderStyle = BorderStyle.FixedSingle}
        Private _color As Color = Color.Black
        Private _syncing As Boolean

        Public Sub New(item As RepositoryItemColorPickEdit)
            _item = If(item, New RepositoryItemColorPickEdit())
            Text = "Select Color"
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            Dim flow As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .Padding = New Padding(8), .AutoSize = True}
            Dim palette As New ColorPalette()
            AddHandler palette.ColorPicked, Sub(s, e) SelectedColor = Color.FromArgb(If(_item.ColorDialogOptions.AllowTransparency, _color.A, 255), e.Color)
            flow.Controls.Add(palette)
            Dim row As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False}
            For Each part In If(_item.ColorDialogOptions.AllowTransparency, {"R", "G", "B", "A"}, {"R", "G", "B"})
                row.Controls.Add(New Label With {.Text = part, .AutoSize = True, .Margin = New Padding(3, 6, 0, 0)})
                Dim n As New NumericUpDown With {.Maximum = 255, .Width = 50}
                AddHandler n.ValueChanged, AddressOf Spin_ValueChanged
                _spins(part) = n
                row.Controls.Add(n)
            Next
            flow.Controls.Add(row)
            Dim row2 As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False}
            row2.Controls.Add(New Label With {.Text = "#", .AutoSize = True, .Margin = New Padding(3, 6, 0, 0)})
            AddHandler _hex.Leave, AddressOf Hex_Changed
            AddHandler _hex.KeyDown, Sub(s, e)
                                         If e.KeyCode = Keys.Enter Then Hex_Changed(s, e)
                                     End Sub
            row2.Controls.Add(_hex)
            row2.Controls.Add(_preview)
            flow.Controls.Add(row2)
            Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
            Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
            Dim buttons As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False}
            buttons.Controls.Add(ok)
            buttons.Controls.Add(cancel)
            flow.Controls.Add(buttons)
            AcceptButton = ok
            CancelButton = cancel
            Controls.Add(flow)
            AutoSize = True
            AutoSizeMode = AutoSizeMode.GrowAndShrink
            ShowColor()
        End Sub

        Public Property SelectedColor As Color
            Get
                Return _color
            End Get
            Set(value As Color)
                If Not _item.ColorDialogOptions.AllowTransparency Then value = Color.FromArgb(255, value)
                _color = value
                ShowColor()
            End Set
        End Property

        Private Sub ShowColor()
            _syncing = True
            _spins("R").Value = _color.R
            _spins("G").Value = _color.G
            _spins("B").Value = _color.B
            If _spins.ContainsKey("A") Then _spins("A").Value = _color.A
            _hex.Text = String.Format("{0:X2}{1:X2}{2:X2}", _color.R, _color.G, _color.B)
            _preview.BackColor = Color.FromArgb(255, _color)
            _syncing = False
        End Sub

        Private Sub Spin_ValueChanged(sender As Object, e As EventArgs)
            If _syncing Then Return
            Dim a = If(_spins.ContainsKey("A"), CInt(_spins("A").Value), 255)
            SelectedColor = Color.FromArgb(a, CInt(_spins("R").Value), CInt(_spins("G").Value), CInt(_spins("B").Value))
        End Sub

        Private Sub Hex_Changed(sender As Object, e As EventArgs)
            Dim v As Integer
            If Integer.TryParse(_hex.Text.Trim().TrimStart("#"c), Globalization.NumberStyles.HexNumber, Nothing, v) Then
                SelectedColor = Color.FromArgb(_color.A, Color.FromArgb(v))
            Else
                ShowColor()
            End If
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>A colour editor: shows its Color (EditValue) as a swatch; the Combo button drops down a palette with
    ''' Automatic and More Colors (the FrmColorPicker dialog). ColorChanged follows each change.</summary>
    <DefaultEvent("ColorChanged")>
    Public Class ColorPickEdit
        Inherits PopupBaseEdit

        Private ReadOnly _swatch As Panel

        Public Event ColorChanged As EventHandler

        Public Sub New()
            _swatch = New Panel With {.Dock = DockStyle.Fill}
            AddHandler _swatch.Paint, AddressOf Swatch_Paint
            AddHandler _swatch.MouseDown, Sub() If Not IsPopupOpen Then ShowPopup()
            Controls.Add(_swatch)
            _swatch.BringToFront()
            Box.Visible = False
            MyBase.EditValue = Color.Empty
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemColorPickEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemColorPickEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemColorPickEdit)
            End Get
        End Property

        Public Property Color As Color
            Get
                Return If(TypeOf EditValue Is Color, CType(EditValue, Color), Color.Empty)
            End Get
            Set(value As Color)
                EditValue = value
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return ColorText(Color)
            End Get
            Set(value As String)
                Try
                    EditValue = ColorTranslator.FromHtml(value)
                Catch ex As Exception
                    EditValue = Color.Empty
                End Try
            End Set
        End Property

        Private Function ColorText(c As Color) As String
            If c.IsEmpty Then Return "Automatic"
            If c.IsNamedColor Then Return c.Name
            Return If(c.A < 255, c.A & ",", "") & c.R & "," & c.G & "," & c.B
        End Function

        Protected Overrides Sub ShowEditValue(value As Object)
            If _swatch IsNot Nothing Then _swatch.Invalidate()
        End Sub

        Protected Overrides Sub OnEditValueChanged()
            MyBase.OnEditValueChanged()
            RaiseEvent ColorChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnPropertiesChanged()
            MyBase.OnPropertiesChanged()
            If _swatch IsNot Nothing Then _swatch.Invalidate()
        End Sub

        Private Sub Swatch_Paint(sender As Object, e As PaintEventArgs)
            Dim c = Color
            If c.IsEmpty Then c = Properties.AutomaticColor
            Dim r = _swatch.ClientRectangle
            r.Inflate(-2, -2)
            Dim centre = Properties.ColorAlignment = HorzAlignment.Center
            Dim box = If(centre, r, New Rectangle(r.X, r.Y, Math.Min(r.Height * 2, r.Width), r.Height))
            If c.A < 255 Then
                ' A checkerboard shows through a (partly) transparent colour.
                For y = box.Top To box.Bottom - 1 Step 4
                    For x = box.Left To box.Right - 1 Step 4
                        If ((x - box.Left) \ 4 + (y - box.Top) \ 4) Mod 2 = 0 Then e.Graphics.FillRectangle(Brushes.LightGray, x, y, Math.Min(4, box.Right - x), Math.Min(4, box.Bottom - y))
                    Next
                Next
            End If
            Using br As New SolidBrush(c)
                e.Graphics.FillRectangle(br, box)
            End Using
            e.Graphics.DrawRectangle(Pens.Gray, box)
            If Not centre Then
                Dim tr As New Rectangle(box.Right + 4, r.Y, Math.Max(0, r.Right - box.Right - 4), r.Height)
                TextRenderer.DrawText(e.Graphics, ColorText(Color), Properties.Appearance.Font, tr, ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            End If
        End Sub

        Protected Overrides Function CreatePopupControl() As Control
            Dim flow As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .AutoSize = True, .WrapContents = False, .Padding = New Padding(2)}
            Dim auto As New Button With {.Text = "Automatic", .FlatStyle = FlatStyle.Flat, .Width = 193}
            AddHandler auto.Click, Sub()
                                       ClosePopup()
                                       UserWork(Sub() Color = Color.Empty)
                                   End Sub
            Dim palette As New ColorPick.Picker.ColorPalette()
            AddHandler palette.ColorPicked, Sub(s, e)
                                                ClosePopup()
                                                UserWork(Sub() Color = e.Color)
                                            End Sub
            Dim more As New Button With {.Text = "More Colors...", .FlatStyle = FlatStyle.Flat, .Width = 193}
            AddHandler more.Click, Sub()
                                       ClosePopup()
                                       Using dlg As New ColorPick.Picker.FrmColorPicker(Properties)
                                           dlg.SelectedColor = If(Color.IsEmpty, Properties.AutomaticColor, Color)
                                           If dlg.ShowDialog(FindForm()) = DialogResult.OK Then UserWork(Sub() Color = dlg.SelectedColor)
                                       End Using
                                   End Sub
            flow.Controls.AddRange({auto, palette, more})
            flow.Size = flow.PreferredSize
            Return flow
        End Function
    End Class

End Namespace
