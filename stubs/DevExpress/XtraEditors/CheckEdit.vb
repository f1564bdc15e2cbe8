' Stand-in for the DevExpress WinForms control suite, which can't be had here: CheckEdit and RadioGroup.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Repository
Imports XC = DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Controls

    Public Enum CheckBoxStyle
        [Default]
        Radio
        SvgCheckBox1
        SvgRadio1
    End Enum

    Public Class CheckBoxOptions
        Public Property Style As CheckBoxStyle
    End Class

    Public Class RadioGroupItem
        Public Sub New()
        End Sub
        Public Sub New(value As Object, description As String)
            Me.Value = value
            Me.Description = description
        End Sub
        Public Property Value As Object
        Public Property Description As String = ""
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Private _caption As String = "Check"

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                OnPropertiesChanged()
            End Set
        End Property

        ''' <summary>CheckEdits of one parent with the same RadioGroupIndex (0 or more) keep exactly one checked.</summary>
        Public Property RadioGroupIndex As Integer = -1
        Public ReadOnly Property CheckBoxOptions As New XC.CheckBoxOptions

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New CheckEdit()
        End Function
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem

        Public Sub New()
            AddHandler Items.Changed, Sub() OnPropertiesChanged()
        End Sub

        Public ReadOnly Property Items As New Utils.ItemList(Of XC.RadioGroupItem)
        Public Property Columns As Integer

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New RadioGroup()
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>A check box (or a radio button under the Radio style) whose Checked is its Boolean EditValue.</summary>
    <DefaultEvent("CheckedChanged")>
    Public Class CheckEdit
        Inherits BaseEdit

        Private _box As ButtonBase
        Private ReadOnly _tips As New ToolTip()
        Private _toolTip As String = ""

        Public Event CheckedChanged As EventHandler

        Public Sub New()
            Size = New Size(75, 19)
            MyBase.EditValue = False
            OnPropertiesChanged()
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemCheckEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemCheckEdit)
            End Get
        End Property

        Private ReadOnly Property IsRadio As Boolean
            Get
                Dim s = Properties.CheckBoxOptions.Style
                Return s = XC.CheckBoxStyle.Radio OrElse s = XC.CheckBoxStyle.SvgRadio1
            End Get
        End Property

        Protected Overrides Sub OnPropertiesChanged()
            MyBase.OnPropertiesChanged()
            If _tips Is Nothing Then Return
            If _box Is Nothing OrElse (TypeOf _box Is RadioButton) <> IsRadio Then
                If _box IsNot Nothing Then _box.Dispose()
                If IsRadio Then
                    _box = New RadioButton With {.AutoCheck = False}
                Else
                    _box = New CheckBox With {.AutoCheck = False}
                End If
                HostControl(_box)
                _box.TabStop = TabStop
                _tips.SetToolTip(_box, _toolTip)
                ShowEditValue(EditValue)
            End If
            _box.Text = Properties.Caption
            _box.Enabled = Not Properties.ReadOnly
            Properties.Appearance.ApplyTo(_box)
        End Sub

        Public Property Checked As Boolean
            Get
                Return EditValue IsNot Nothing AndAlso Not TypeOf EditValue Is DBNull AndAlso Convert.ToBoolean(EditValue)
            End Get
            Set(value As Boolean)
                EditValue = value
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return Properties.Caption
            End Get
            Set(value As String)
                Properties.Caption = value
            End Set
        End Property

        Public Property ToolTip As String
            Get
                Return _toolTip
            End Get
            Set(value As String)
                _toolTip = If(value, "")
                If _box IsNot Nothing Then _tips.SetToolTip(_box, _toolTip)
            End Set
        End Property

        Protected Overrides Sub ShowEditValue(value As Object)
            If _box Is Nothing Then Return
            Dim isOn = value IsNot Nothing AndAlso Not TypeOf value Is DBNull AndAlso Convert.ToBoolean(value)
            If TypeOf _box Is CheckBox Then CType(_box, CheckBox).Checked = isOn Else CType(_box, RadioButton).Checked = isOn
        End Sub

        Protected Overrides Sub OnEditValueChanged()
            If Checked AndAlso Properties.RadioGroupIndex >= 0 AndAlso Parent IsNot Nothing Then
                For Each other In Parent.Controls.OfType(Of CheckEdit)()
                    If other IsNot Me AndAlso other.Properties.RadioGroupIndex = Properties.RadioGroupIndex Then other.Checked = False
                Next
            End If
            MyBase.OnEditValueChanged()
            RaiseEvent CheckedChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            If Not Properties.ReadOnly AndAlso Enabled Then
                ' A click makes the box the active editor before its value changes.
                If Not ContainsFocus Then Focus()
                If Properties.RadioGroupIndex < 0 Then
                    Checked = Not Checked
                Else
                    Checked = True
                End If
            End If
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnTabStopChanged(e As EventArgs)
            MyBase.OnTabStopChanged(e)
            If _box IsNot Nothing Then _box.TabStop = TabStop
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _tips.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A group of radio buttons laid out in Columns; SelectedIndex picks one, EditValue is its Value.</summary>
    <DefaultEvent("SelectedIndexChanged")>
    Public Class RadioGroup
        Inherits BaseEdit

        Private ReadOnly _panel As TableLayoutPanel
        Private _selectedIndex As Integer = -1
        Private _building As Boolean

        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            _panel = New TableLayoutPanel()
            HostControl(_panel)
            Size = New Size(100, 96)
            OnPropertiesChanged()
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemRadioGroup()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemRadioGroup
            Get
                Return CType(MyBase.Properties, RepositoryItemRadioGroup)
            End Get
        End Property

        Protected Overrides Sub OnPropertiesChanged()
            MyBase.OnPropertiesChanged()
            If _panel Is Nothing Then Return
            _building = True
            _panel.SuspendLayout()
            _panel.Controls.Clear()
            Dim items = Properties.Items
            Dim cols = If(Properties.Columns > 0, Properties.Columns, 1)
            Dim rows = Math.Max(1, CInt(Math.Ceiling(items.Count / cols)))
            _panel.ColumnStyles.Clear()
            _panel.RowStyles.Clear()
            _panel.ColumnCount = cols
            _panel.RowCount = rows
            For c = 1 To cols
                _panel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0F / cols))
            Next
            For r = 1 To rows
                _panel.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0F / rows))
            Next
            For i = 0 To items.Count - 1
                Dim rb As New RadioButton With {.Text = items(i).Description, .Enabled = Not Properties.ReadOnly,
                    .Checked = (i = _selectedIndex), .Tag = i, .AutoSize = True, .Anchor = AnchorStyles.Left}
                AddHandler rb.CheckedChanged, Sub(s, e)
                                                  If Not _building AndAlso CType(s, RadioButton).Checked Then SelectedIndex = CInt(CType(s, Control).Tag)
                                              End Sub
                _panel.Controls.Add(rb, i Mod cols, i \ cols)
            Next
            _panel.ResumeLayout()
            _building = False
        End Sub

        Public Property SelectedIndex As Integer
            Get
                Return _selectedIndex
            End Get
            Set(value As Integer)
                If value < -1 OrElse value >= Properties.Items.Count Then value = -1
                If value = _selectedIndex Then Return
                _selectedIndex = value
                EditValue = If(value >= 0, Properties.Items(value).Value, Nothing)
                If value >= 0 Then ShowSelection()
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Sub ShowEditValue(value As Object)
            If _panel Is Nothing Then Return
            ' If no item's Value equals the new EditValue, _selectedIndex keeps its old value and
            ' that button stays checked. In DevExpress, SelectedIndex becomes -1 for a value that
            ' matches no item.
            If _selectedIndex < 0 OrElse Not Object.Equals(Properties.Items(_selectedIndex).Value, value) Then
                For i = 0 To Properties.Items.Count - 1
                    If Object.Equals(Properties.Items(i).Value, value) Then
                        _selectedIndex = i
                        RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
                        Exit For
                    End If
                Next
            End If
            ShowSelection()
        End Sub

        Private Sub ShowSelection()
            _building = True
            For Each rb In _panel.Controls.OfType(Of RadioButton)()
                rb.Checked = CInt(rb.Tag) = _selectedIndex
            Next
            _building = False
        End Sub
    End Class

End Namespace
