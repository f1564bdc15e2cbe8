' Stand-in for the DevExpress WinForms control suite, which can't be had here: TextEdit, MemoEdit and their repository items and masks.
Imports System.Globalization
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors.Mask

    ''' <summary>The mask of a text editor; the masks used here are .NET numeric format strings ("N00", "f2").</summary>
    Public Class MaskSettings
        Private ReadOnly _values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Public Event Changed As EventHandler

        Public Sub [Set](name As String, value As Object)
            _values(name) = value
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Function [Get](name As String) As Object
            Dim value As Object = Nothing
            Return If(_values.TryGetValue(name, value), value, Nothing)
        End Function

        Public Property EditMask As String
            Get
                Return If(TryCast([Get]("mask"), String), "")
            End Get
            Set(value As String)
                [Set]("mask", value)
            End Set
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Private _useMaskAsDisplayFormat As Boolean

        Public Sub New()
            AddHandler MaskSettings.Changed, Sub() OnPropertiesChanged()
        End Sub

        Public ReadOnly Property MaskSettings As New Mask.MaskSettings

        Public Property EditMask As String
            Get
                Return MaskSettings.EditMask
            End Get
            Set(value As String)
                MaskSettings.EditMask = value
            End Set
        End Property

        ''' <summary>
        ''' Only stored here, since FormatValue applies a numeric mask to the shown text whether or
        ''' not this is set; DevExpress instead formats an unfocused editor's text with the mask
        ''' only when this is true, and by its display format otherwise.
        ''' </summary>
        Public Property UseMaskAsDisplayFormat As Boolean
            Get
                Return _useMaskAsDisplayFormat
            End Get
            Set(value As Boolean)
                _useMaskAsDisplayFormat = value
                OnPropertiesChanged()
            End Set
        End Property

        ''' <summary>True when the mask is a numeric format: the editor then takes numbers only.</summary>
        Public ReadOnly Property IsNumericMask As Boolean
            Get
                Dim m = EditMask
                Return m.Length > 0 AndAlso "NnFfDdCcPp".IndexOf(m(0)) >= 0
            End Get
        End Property

        ''' <summary>The text shown for a value.</summary>
        Public Function FormatValue(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If IsNumericMask AndAlso (TypeOf value Is IFormattable) AndAlso IsNumber(value) Then
                Return CType(value, IFormattable).ToString(EditMask, CultureInfo.CurrentCulture)
            End If
            Return Convert.ToString(value, CultureInfo.CurrentCulture)
        End Function

        Friend Shared Function IsNumber(value As Object) As Boolean
            Return TypeOf value Is Decimal OrElse TypeOf value Is Double OrElse TypeOf value Is Single OrElse
                TypeOf value Is Integer OrElse TypeOf value Is Long OrElse TypeOf value Is Short OrElse TypeOf value Is Byte
        End Function

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New TextEdit()
        End Function
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New MemoEdit()
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>A one-line text editor (a TextBox underneath); with a numeric mask it takes and holds a Decimal.</summary>
    Public Class TextEdit
        Inherits BaseEdit

        Protected Friend ReadOnly Box As TextBox

        Public Sub New()
            Box = CreateBox()
            HostControl(Box)
            AddHandler Box.TextChanged, AddressOf Box_TextChanged
            AddHandler Box.KeyPress, AddressOf Box_KeyPress
            AddHandler Box.Leave, Sub() ShowEditValue(EditValue)
            Size = New Size(100, 20)
            OnPropertiesChanged()
        End Sub

        Protected Overridable Function CreateBox() As TextBox
            Return New TextBox()
        End Function

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemTextEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemTextEdit)
            End Get
        End Property

        Protected Overrides Sub OnPropertiesChanged()
            MyBase.OnPropertiesChanged()
            If Box Is Nothing Then Return
            Dim p = Properties
            Properties.Appearance.ApplyTo(Box)
            If p.Appearance.Options.UseTextOptions Then
                Box.TextAlign = If(p.Appearance.TextOptions.HAlignment = Utils.HorzAlignment.Center, HorizontalAlignment.Center,
                                   If(p.Appearance.TextOptions.HAlignment = Utils.HorzAlignment.Far, HorizontalAlignment.Right, HorizontalAlignment.Left))
            End If
            Box.BorderStyle = If(p.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder, BorderStyle.None, BorderStyle.Fixed3D)
            Box.ReadOnly = p.ReadOnly
            If Not Box.Focused Then ShowEditValue(EditValue)
        End Sub

        Public Overrides Property Text As String
            Get
                Return If(Box Is Nothing, MyBase.Text, Box.Text)
            End Get
            Set(value As String)
                If Box Is Nothing Then
                    MyBase.Text = value
                Else
                    Box.Text = value
                End If
            End Set
        End Property

        Protected Overrides Sub ShowEditValue(value As Object)
            If Box Is Nothing Then Return
            Dim shown = Properties.FormatValue(value)
            If Box.Text <> shown Then Box.Text = shown
        End Sub

        ''' <summary>The value the typed text stands for (a Decimal under a numeric mask).</summary>
        Protected Overridable Function ParseText(text As String) As Object
            If Properties.IsNumericMask Then
                Dim d As Decimal
                If Decimal.TryParse(text, NumberStyles.Number, CultureInfo.CurrentCulture, d) Then Return d
                Return If(text.Trim() = "", Nothing, EditValue)
            End If
            Return text
        End Function

        Private Sub Box_TextChanged(sender As Object, e As EventArgs)
            TakeEditValue(ParseText(Box.Text))
            OnTextChanged(e)
        End Sub

        Private Sub Box_KeyPress(sender As Object, e As KeyPressEventArgs)
            If Not Properties.IsNumericMask OrElse Char.IsControl(e.KeyChar) OrElse Char.IsDigit(e.KeyChar) Then Return
            Dim nf = CultureInfo.CurrentCulture.NumberFormat
            If e.KeyChar.ToString() = nf.NegativeSign OrElse e.KeyChar.ToString() = nf.NumberDecimalSeparator OrElse e.KeyChar.ToString() = nf.NumberGroupSeparator Then Return
            e.Handled = True
        End Sub

    End Class

    ''' <summary>A multi-line text editor.</summary>
    Public Class MemoEdit
        Inherits TextEdit

        Public Sub New()
            Box.Multiline = True
            Box.AcceptsReturn = True
            Box.ScrollBars = ScrollBars.Vertical
            Size = New Size(100, 96)
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemMemoEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemMemoEdit)
            End Get
        End Property
    End Class

End Namespace
