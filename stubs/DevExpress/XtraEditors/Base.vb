' Stand-in for the DevExpress WinForms control suite, which can't be had here: the form and user-control bases, BaseEdit and RepositoryItem.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors

    Public Enum ImageLocation
        [Default]
        TopCenter
        TopRight
        MiddleCenter
        MiddleLeft
        MiddleRight
        BottomCenter
        BottomRight
    End Enum

    ''' <summary>A Form whose Appearance (font, colours) is put on the form.</summary>
    Public Class XtraForm
        Inherits Form

        Public Sub New()
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me)
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
    End Class

    ''' <summary>A UserControl whose Appearance (font, colours) is put on the control.</summary>
    Public Class XtraUserControl
        Inherits UserControl

        Public Sub New()
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me)
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
    End Class

    ''' <summary>The suite's message box: shows a WinForms MessageBox.</summary>
    Public NotInheritable Class XtraMessageBox
        Private Sub New()
        End Sub

        Public Shared Function Show(owner As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons) As DialogResult
            Return MessageBox.Show(owner, text, caption, buttons)
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        [Default]
        NoBorder
    End Enum

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>The settings of an editor. An editor takes a copy's settings or shares the item itself
    ''' (a bar or grid cell editor); each change raises PropertiesChanged so the editor shows it.</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Private _initCount As Integer
        Private _borderStyle As Controls.BorderStyles
        Private _readOnly As Boolean

        Public Event PropertiesChanged As EventHandler

        Public Sub New()
            AddHandler Appearance.Changed, Sub() OnPropertiesChanged()
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public Property AllowMouseWheel As Boolean = True

        Public Property BorderStyle As Controls.BorderStyles
            Get
                Return _borderStyle
            End Get
            Set(value As Controls.BorderStyles)
                _borderStyle = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _initCount > 0 Then _initCount -= 1
            OnPropertiesChanged()
        End Sub

        Public ReadOnly Property IsLoading As Boolean
            Get
                Return _initCount > 0
            End Get
        End Property

        Protected Sub OnPropertiesChanged()
            If _initCount = 0 Then RaiseEvent PropertiesChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Creates a new editor of this item's kind that shares this item.</summary>
        Public Function CreateEditor() As BaseEdit
            Dim edit = CreateEditorInstance()
            edit.SetProperties(Me)
            Return edit
        End Function

        Protected Overridable Function CreateEditorInstance() As BaseEdit
            Return New TextEdit()
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>Base of all editors: a control holding EditValue, its Properties (a RepositoryItem) and the value events.</summary>
    <DefaultEvent("EditValueChanged")>
    Public Class BaseEdit
        Inherits Control
        Implements ISupportInitialize

        Private _properties As Repository.RepositoryItem
        Private _editValue As Object
        Private _settingValue As Boolean

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            SetProperties(CreateProperties())
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        ''' <summary>The settings item a new editor of this kind starts with.</summary>
        Protected Overridable Function CreateProperties() As Repository.RepositoryItem
            Return New Repository.RepositoryItem()
        End Function

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Properties As Repository.RepositoryItem
            Get
                Return _properties
            End Get
        End Property

        ''' <summary>Makes this editor use (and show) the given settings item.</summary>
        Public Sub SetProperties(item As Repository.RepositoryItem)
            If _properties IsNot Nothing Then RemoveHandler _properties.PropertiesChanged, AddressOf PropertiesChangedHandler
            _properties = item
            AddHandler item.PropertiesChanged, AddressOf PropertiesChangedHandler
            OnPropertiesChanged()
        End Sub

        Private Sub PropertiesChangedHandler(sender As Object, e As EventArgs)
            OnPropertiesChanged()
        End Sub

        ''' <summary>Puts the Properties' settings on the control; the editors add their own.</summary>
        Protected Overridable Sub OnPropertiesChanged()
            If _properties Is Nothing Then Return
            _properties.Appearance.ApplyTo(Me)
            Invalidate()
        End Sub

        Public Property StyleController As Object

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _properties.BeginInit()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _properties.EndInit()
        End Sub

        Public Overridable Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                If Object.Equals(value, _editValue) Then Return
                If Properties.IsLoading Then
                    ' The designer's values (between BeginInit and EndInit) are taken without events.
                    _editValue = value
                    ShowEditValue(value)
                    Return
                End If
                _editValue = value
                If Not _settingValue Then
                    _settingValue = True
                    Try
                        ShowEditValue(_editValue)
                    Finally
                        _settingValue = False
                    End Try
                End If
                OnEditValueChanged()
            End Set
        End Property

        ''' <summary>Shows a new EditValue in the control (the editors show it in their inner control).</summary>
        Protected Overridable Sub ShowEditValue(value As Object)
            MyBase.Text = If(value Is Nothing, "", Convert.ToString(value))
        End Sub

        ''' <summary>The inner control's value changed by the user: takes it as EditValue.</summary>
        Protected Sub TakeEditValue(value As Object)
            If _settingValue Then Return
            _settingValue = True
            Try
                EditValue = value
            Finally
                _settingValue = False
            End Try
        End Sub

        Protected Overridable Sub OnEditValueChanged()
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub

        Public Property [ReadOnly] As Boolean
            Get
                Return Properties.ReadOnly
            End Get
            Set(value As Boolean)
                Properties.ReadOnly = value
            End Set
        End Property

        Public Overridable ReadOnly Property IsEditorActive As Boolean
            Get
                Return ContainsFocus
            End Get
        End Property

        Private _inner As Control
        Private _forwarding As Boolean

        Public Overrides ReadOnly Property Focused As Boolean
            Get
                Return ContainsFocus
            End Get
        End Property

        ''' <summary>Focus goes on to the control underneath; GotFocus and LostFocus are raised for the control
        ''' underneath only.</summary>
        Protected Overrides Sub OnGotFocus(e As EventArgs)
            If _inner Is Nothing OrElse _forwarding Then
                MyBase.OnGotFocus(e)
            ElseIf _inner.CanFocus AndAlso Not _inner.Focused Then
                _inner.Focus()
            End If
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            If _inner Is Nothing OrElse _forwarding Then MyBase.OnLostFocus(e)
        End Sub

        Private Sub ForwardFocus(gained As Boolean, e As EventArgs)
            _forwarding = True
            Try
                If gained Then OnGotFocus(e) Else OnLostFocus(e)
            Finally
                _forwarding = False
            End Try
        End Sub

        ''' <summary>Adds a child control filling the editor (the real WinForms control underneath).</summary>
        Protected Sub HostControl(inner As Control)
            _inner = inner
            inner.Dock = DockStyle.Fill
            Controls.Add(inner)
            AddHandler inner.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler inner.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler inner.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler inner.MouseDown, Sub(s, e) OnMouseDown(e)
            AddHandler inner.MouseUp, Sub(s, e) OnMouseUp(e)
            AddHandler inner.MouseWheel, Sub(s, e) OnMouseWheel(e)
            AddHandler inner.Click, Sub(s, e) OnClick(e)
            AddHandler inner.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler inner.GotFocus, Sub(s, e) ForwardFocus(True, e)
            ' Only when the focus leaves the editor, not when it goes from the control underneath to the editor.
            AddHandler inner.LostFocus, Sub(s, e) If Not ContainsFocus Then ForwardFocus(False, e)
        End Sub
    End Class

End Namespace
