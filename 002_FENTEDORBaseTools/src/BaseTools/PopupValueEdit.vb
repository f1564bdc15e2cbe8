Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

''' <summary>The settings of a PaddingEditor or FontStyleEditor: a button edit whose button opens a popup.</summary>
Public Class RepositoryItemPopupValueEdit
    Inherits RepositoryItemButtonEdit

    Public Property PopupFormSize As Size = New Size(200, 150)
    Public Property PopupFormMinSize As Size
    Public Property PopupSizeable As Boolean
    Public Property ShowPopupCloseButton As Boolean = True
End Class

''' <summary>A box showing a value as text, whose buttons open a popup (the Content) to edit the value.
''' While the popup is open the editor counts as focused, as the callers apply only focused changes.
''' The popup is a borderless form, closed by a click outside it: Mono's menu items take the top-level control of
''' a box that gets a key for a Form.</summary>
Public MustInherit Class PopupValueEdit
    Inherits ButtonEdit
    Implements IMessageFilter

    Private _popup As Form

    Public Sub New()
        Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    End Sub

    Protected Overrides Function CreateProperties() As RepositoryItem
        Return New RepositoryItemPopupValueEdit()
    End Function

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
    Public Shadows ReadOnly Property Properties As RepositoryItemPopupValueEdit
        Get
            Return CType(MyBase.Properties, RepositoryItemPopupValueEdit)
        End Get
    End Property

    Public Overrides ReadOnly Property Focused As Boolean
        Get
            Return MyBase.Focused OrElse (_popup IsNot Nothing AndAlso _popup.Visible)
        End Get
    End Property

    ''' <summary>The controls the popup shows, set to the current value.</summary>
    Protected MustOverride Function CreateContent() As Control

    Protected Overrides Sub OnButtonPressed(e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        MyBase.OnButtonPressed(e)
        ShowPopup()
    End Sub

    Private Sub ShowPopup()
        _popup?.Dispose()
        Dim p = Properties
        Dim panel As New Panel With {.Size = p.PopupFormSize, .MinimumSize = p.PopupFormMinSize, .Font = Font}
        Dim content = CreateContent()
        content.Dock = DockStyle.Fill
        panel.Controls.Add(content)
        If p.ShowPopupCloseButton Then
            Dim close As New Button With {.Text = "Close", .Dock = DockStyle.Bottom}
            AddHandler close.Click, Sub() _popup.Close()
            panel.Controls.Add(close)
        End If
        Dim at = PointToScreen(New Point(0, Height))
        If at.Y + panel.Height > Screen.GetWorkingArea(Me).Bottom Then at.Y -= Height + panel.Height
        _popup = New Form With {.FormBorderStyle = FormBorderStyle.None, .ShowInTaskbar = False, .StartPosition = FormStartPosition.Manual,
                                .Location = at, .ClientSize = panel.Size}
        _popup.Controls.Add(panel)
        AddHandler _popup.Disposed, Sub() Application.RemoveMessageFilter(Me)
        Application.AddMessageFilter(Me)
        _popup.Show(FindForm())
    End Sub

    Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        If m.Msg = &H201 AndAlso Not _popup.Bounds.Contains(Cursor.Position) Then _popup.Close()
        Return False
    End Function

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then _popup?.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
