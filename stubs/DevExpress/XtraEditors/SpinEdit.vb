' Stand-in for the DevExpress WinForms control suite, which can't be had here: SpinEdit, a number box with up/down arrows.
Imports System.Globalization
Imports DevExpress.XtraEditors.Repository
Imports XC = DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit

        Private _minValue As Decimal
        Private _maxValue As Decimal
        Private _isFloatValue As Boolean = True

        Public Property Increment As Decimal = 1D

        Public Property MinValue As Decimal
            Get
                Return _minValue
            End Get
            Set(value As Decimal)
                _minValue = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property MaxValue As Decimal
            Get
                Return _maxValue
            End Get
            Set(value As Decimal)
                _maxValue = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property IsFloatValue As Boolean
            Get
                Return _isFloatValue
            End Get
            Set(value As Boolean)
                _isFloatValue = value
                OnPropertiesChanged()
            End Set
        End Property

        ''' <summary>The value kept within MinValue..MaxValue (no limits while both are 0) and whole unless IsFloatValue.</summary>
        Public Function Fit(value As Decimal) As Decimal
            If Not IsFloatValue Then value = Math.Round(value, MidpointRounding.AwayFromZero)
            If _minValue <> 0D OrElse _maxValue <> 0D Then value = Math.Min(Math.Max(value, _minValue), _maxValue)
            Return value
        End Function

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New SpinEdit()
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>A number editor: EditValue and Value are a Decimal kept within MinValue..MaxValue; the arrows,
    ''' the Up/Down keys and the mouse wheel step it by Increment.</summary>
    Public Class SpinEdit
        Inherits ButtonEdit

        Public Sub New()
            Dim arrows As New Panel With {.Dock = DockStyle.Right, .Width = 16}
            For Each up In {True, False}
                Dim b As New GlyphButton With {.Glyph = If(up, ChrW(&H25B4), ChrW(&H25BE)), .Dock = If(up, DockStyle.Top, DockStyle.Fill),
                    .Margin = Padding.Empty, .TabStop = False}
                Dim stepUp = up
                AddHandler b.Click, Sub() Spin(stepUp)
                arrows.Controls.Add(b)
                b.BringToFront()
            Next
            AddHandler arrows.Resize, Sub() arrows.Controls(arrows.Controls.Count - 1).Height = arrows.Height \ 2
            Controls.Add(arrows)
            arrows.BringToFront()
            Box.BringToFront()
            AddHandler Box.KeyDown, AddressOf Box_KeyDown
            AddHandler Box.Leave, Sub() If EditValue IsNot Nothing Then Value = Value
            MyBase.EditValue = 0D
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemSpinEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemSpinEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemSpinEdit)
            End Get
        End Property

        Protected Overrides Function IsBuiltInButton(button As Controls.EditorButton) As Boolean
            Return button.Kind = XC.ButtonPredefines.Combo
        End Function

        Public Property Value As Decimal
            Get
                Return ToDecimal(EditValue)
            End Get
            Set(value As Decimal)
                EditValue = Properties.Fit(value)
            End Set
        End Property

        Public Overrides Property EditValue As Object
            Get
                Return MyBase.EditValue
            End Get
            Set(value As Object)
                MyBase.EditValue = If(value Is Nothing OrElse TypeOf value Is DBNull, value, CObj(ToDecimal(value)))
            End Set
        End Property

        Private Shared Function ToDecimal(value As Object) As Decimal
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return 0D
            If TypeOf value Is String Then
                Dim d As Decimal
                Return If(Decimal.TryParse(CStr(value), NumberStyles.Number, CultureInfo.CurrentCulture, d), d, 0D)
            End If
            Return Convert.ToDecimal(value, CultureInfo.CurrentCulture)
        End Function

        Protected Overrides Sub ShowEditValue(value As Object)
            If Box Is Nothing Then Return
            Dim shown As String
            ' Only Nothing shows as empty text. A DBNull EditValue is shown as 0 here, and leaving
            ' the box turns it into 0 through Value, whereas DevExpress editors show their
            ' NullText for DBNull just as for null.
            If value Is Nothing Then
                shown = ""
            ElseIf Properties.EditMask <> "" Then
                shown = Properties.FormatValue(ToDecimal(value))
            ElseIf Not Properties.IsFloatValue Then
                shown = ToDecimal(value).ToString("0", CultureInfo.CurrentCulture)
            Else
                shown = ToDecimal(value).ToString(CultureInfo.CurrentCulture)
            End If
            If Box.Text <> shown Then Box.Text = shown
        End Sub

        Protected Overrides Function ParseText(text As String) As Object
            Dim d As Decimal
            If Decimal.TryParse(text, NumberStyles.Number, CultureInfo.CurrentCulture, d) Then Return d
            Return If(text.Trim() = "", Nothing, EditValue)
        End Function

        ''' <summary>Steps the value one Increment up or down.</summary>
        Public Sub Spin(up As Boolean)
            If Properties.ReadOnly OrElse Not Enabled Then Return
            If Not Box.Focused Then Box.Focus()
            Value = Value + If(up, Properties.Increment, -Properties.Increment)
        End Sub

        Private Sub Box_KeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down Then
                Spin(e.KeyCode = Keys.Up)
                e.Handled = True
            End If
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If Properties.AllowMouseWheel AndAlso Focused AndAlso e.Delta <> 0 Then Spin(e.Delta > 0)
        End Sub

        Protected Overrides Sub OnPropertiesChanged()
            MyBase.OnPropertiesChanged()
            If Box IsNot Nothing AndAlso Not Box.Focused AndAlso EditValue IsNot Nothing Then ShowEditValue(EditValue)
        End Sub
    End Class

End Namespace
