' Stand-in for the DevExpress WinForms control suite, which can't be had here: editors with a drop-down (PopupBaseEdit).
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Repository
Imports XC = DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit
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

        ''' <summary>The button that opens the drop-down: the first Combo button, else the first button.</summary>
        Protected Function IsPopupButton(button As XC.EditorButton) As Boolean
            Dim first = Properties.Buttons.FirstOrDefault(Function(b) b.Kind = XC.ButtonPredefines.Combo)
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

        Public Overridable Sub ShowPopup()
            If Properties.ReadOnly OrElse Not Enabled OrElse IsPopupOpen Then Return
            RaiseEvent BeforePopup(Me, EventArgs.Empty)
            If _content Is Nothing Then _content = CreatePopupControl()
            If _content Is Nothing Then Return
            If _drop Is Nothing Then
                _drop = New ToolStripDropDown With {.AutoSize = False, .Padding = Padding.Empty}
                Dim host As New ToolStripControlHost(_content) With {.AutoSize = False, .Margin = Padding.Empty, .Padding = Padding.Empty,
                    .ControlAlign = ContentAlignment.TopLeft}
                _drop.Items.Add(host)
            End If
            OnPopupShowing()
            Dim sz As New Size(Math.Max(Width, _content.Width), _content.Height)
            _content.Size = sz
            _drop.Items(0).Size = sz
            _drop.Size = New Size(sz.Width + _drop.Padding.Horizontal, sz.Height + _drop.Padding.Vertical)
            _content.Location = Point.Empty
            _drop.Show(Me, New Point(0, Height))
        End Sub

        ''' <summary>Runs before the drop-down shows: the editors fill it with the current value.</summary>
        Protected Overridable Sub OnPopupShowing()
        End Sub

        Public Sub ClosePopup()
            If IsPopupOpen Then _drop.Close()
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            If keyData = Keys.F4 OrElse keyData = (Keys.Alt Or Keys.Down) Then
                If IsPopupOpen Then ClosePopup() Else ShowPopup()
                Return True
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            ' Mono keeps a drop-down closed by code as its keyboard capture until a click outside it, and
            ' then reads its Handle: Mono's own ToolStrip.KeyboardActive lets it go before it is disposed.
            If disposing AndAlso _drop IsNot Nothing Then
                GetType(ToolStrip).GetProperty("KeyboardActive", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.SetValue(_drop, False)
                _drop.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
