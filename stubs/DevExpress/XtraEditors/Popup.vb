' Stand-in for the DevExpress WinForms control suite, which can't be had here: editors with a drop-down (PopupBaseEdit, PopupContainerEdit).
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Repository
Imports XC = DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit

        Public Sub New()
            TextEditStyle = XC.TextEditStyles.Standard
        End Sub

        ''' <summary>The drop-down's size; Empty lets the editor pick (its own width).</summary>
        Public Property PopupFormSize As Size
        Public Property PopupFormMinSize As Size
        Public Property PopupSizeable As Boolean = True
        Public Property ShowPopupCloseButton As Boolean = True
        Public Property CloseUpKey As Utils.KeyShortcut = New Utils.KeyShortcut(Keys.F4)
    End Class

    Public Class RepositoryItemPopupContainerEdit
        Inherits RepositoryItemPopupBase

        Public Property PopupControl As PopupContainerControl

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New PopupContainerEdit()
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>A ButtonEdit whose first Combo (or drop-down) button, F4 or Alt+Down opens a drop-down holding the
    ''' control that CreatePopupControl gives.</summary>
    Public Class PopupBaseEdit
        Inherits ButtonEdit

        Private _drop As ToolStripDropDown
        Private _content As Control

        Public Event BeforePopup As EventHandler
        Public Event QueryPopUp As CancelEventHandler
        Public Event Popup As EventHandler
        Public Event QueryCloseUp As CancelEventHandler
        Public Event Closed As EventHandler

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemPopupBase()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemPopupBase
            Get
                Return CType(MyBase.Properties, RepositoryItemPopupBase)
            End Get
        End Property

        ''' <summary>The control shown in the drop-down (made once, on first opening).</summary>
        Protected Overridable Function CreatePopupControl() As Control
            Return Nothing
        End Function

        ''' <summary>The button that opens the drop-down: the first Combo/DropDown button, else the first button.</summary>
        Protected Function IsPopupButton(button As XC.EditorButton) As Boolean
            Dim first = Properties.Buttons.FirstOrDefault(Function(b) b.Kind = XC.ButtonPredefines.Combo OrElse b.Kind = XC.ButtonPredefines.DropDown)
            If first Is Nothing Then first = Properties.Buttons.FirstOrDefault()
            Return button Is first
        End Function

        Protected Overrides Function ButtonGlyph(button As XC.EditorButton) As String
            Dim g = MyBase.ButtonGlyph(button)
            Return If(g = "" AndAlso button.ImageOptions.Image Is Nothing AndAlso IsPopupButton(button), ChrW(&H25BE), g)
        End Function

        Protected Overrides Sub OnButtonPressed(e As XC.ButtonPressedEventArgs)
            MyBase.OnButtonPressed(e)
            If IsPopupButton(e.Button) Then
                If IsPopupOpen Then ClosePopup() Else ShowPopup()
            End If
        End Sub

        Public ReadOnly Property IsPopupOpen As Boolean
            Get
                Return _drop IsNot Nothing AndAlso _drop.Visible
            End Get
        End Property

        Public ReadOnly Property PopupControl As Control
            Get
                Return _content
            End Get
        End Property

        Public Overridable Sub ShowPopup()
            If Properties.ReadOnly OrElse Not Enabled OrElse IsPopupOpen Then Return
            RaiseEvent BeforePopup(Me, EventArgs.Empty)
            Dim q As New CancelEventArgs()
            RaiseEvent QueryPopUp(Me, q)
            If q.Cancel Then Return
            If _content Is Nothing Then _content = CreatePopupControl()
            If _content Is Nothing Then Return
            If _drop Is Nothing Then
                _drop = New ToolStripDropDown With {.AutoSize = False, .Padding = Padding.Empty}
                Dim host As New ToolStripControlHost(_content) With {.AutoSize = False, .Margin = Padding.Empty, .Padding = Padding.Empty,
                    .ControlAlign = ContentAlignment.TopLeft}
                _drop.Items.Add(host)
                AddHandler _drop.Closed, Sub() OnPopupClosed()
            End If
            OnPopupShowing()
            Dim sz = Properties.PopupFormSize
            If sz.IsEmpty Then sz = New Size(Math.Max(Width, _content.Width), _content.Height)
            sz = New Size(Math.Max(sz.Width, Properties.PopupFormMinSize.Width), Math.Max(sz.Height, Properties.PopupFormMinSize.Height))
            _content.Size = sz
            _drop.Items(0).Size = sz
            _drop.Size = New Size(sz.Width + _drop.Padding.Horizontal, sz.Height + _drop.Padding.Vertical)
            _content.Location = Point.Empty
            _drop.Show(Me, New Point(0, Height))
            RaiseEvent Popup(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Runs before the drop-down shows: the editors fill it with the current value.</summary>
        Protected Overridable Sub OnPopupShowing()
        End Sub

        Public Sub ClosePopup()
            If Not IsPopupOpen Then Return
            Dim q As New CancelEventArgs()
            RaiseEvent QueryCloseUp(Me, q)
            If Not q.Cancel Then _drop.Close()
        End Sub

        Public Sub CancelPopup()
            If IsPopupOpen Then _drop.Close()
        End Sub

        Protected Overridable Sub OnPopupClosed()
            RaiseEvent Closed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            If keyData = Properties.CloseUpKey.Key OrElse keyData = (Keys.Alt Or Keys.Down) Then
                If IsPopupOpen Then ClosePopup() Else ShowPopup()
                Return True
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _drop IsNot Nothing Then _drop.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>The panel a PopupContainerEdit shows in its drop-down.</summary>
    Public Class PopupContainerControl
        Inherits Panel
    End Class

    ''' <summary>A PopupBaseEdit that drops down its Properties.PopupControl.</summary>
    Public Class PopupContainerEdit
        Inherits PopupBaseEdit

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemPopupContainerEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemPopupContainerEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemPopupContainerEdit)
            End Get
        End Property

        Protected Overrides Function CreatePopupControl() As Control
            Return Properties.PopupControl
        End Function
    End Class

End Namespace
