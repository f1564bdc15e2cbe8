' Stand-in for the DevExpress WinForms control suite, which can't be had here: the bar items (buttons, check, static, sub-menu and editor items).
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars

    ''' <summary>Where a link of an item is shown: the main menu bar, a tool bar or a drop-down menu.</summary>
    Friend Enum LinkPlace
        MainMenu
        ToolBar
        Menu
    End Enum

    ''' <summary>A command of a BarManager. Each link of it (in a bar, sub-menu or popup menu) is a
    ''' ToolStripItem that shows the item's state; a click on any of them raises ItemClick.</summary>
    Public MustInherit Class BarItem
        Inherits Component

        Private _caption As String = ""
        Private _enabled As Boolean = True
        Private _visibility As BarItemVisibility = BarItemVisibility.Always
        Private _paintStyle As BarItemPaintStyle
        Private _alignment As BarItemLinkAlignment
        Private _shortcut As BarShortcut

        ''' <summary>The ToolStripItems showing this item, and the group separators before them.</summary>
        Friend ReadOnly Views As New List(Of ToolStripItem)
        Friend ReadOnly Separators As New List(Of ToolStripSeparator)

        Public Event ItemClick As ItemClickEventHandler

        Public Sub New()
            AddHandler ImageOptions.Changed, Sub() UpdateViews()
        End Sub

        Public Property Manager As BarManager
        Public Property Id As Integer
        Public Property Name As String = ""
        Public Property Tag As Object
        Public ReadOnly Property ImageOptions As New ImageOptions

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                UpdateViews()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                UpdateViews()
            End Set
        End Property

        Public Property Visibility As BarItemVisibility
            Get
                Return _visibility
            End Get
            Set(value As BarItemVisibility)
                _visibility = value
                UpdateViews()
            End Set
        End Property

        Public Property PaintStyle As BarItemPaintStyle
            Get
                Return _paintStyle
            End Get
            Set(value As BarItemPaintStyle)
                _paintStyle = value
                UpdateViews()
            End Set
        End Property

        Public Property Alignment As BarItemLinkAlignment
            Get
                Return _alignment
            End Get
            Set(value As BarItemLinkAlignment)
                _alignment = value
                UpdateViews()
            End Set
        End Property

        Public Property ItemShortcut As BarShortcut
            Get
                Return _shortcut
            End Get
            Set(value As BarShortcut)
                _shortcut = value
                UpdateViews()
            End Set
        End Property

        ''' <summary>True where the item shows at run time.</summary>
        Friend ReadOnly Property IsShown As Boolean
            Get
                Return _visibility = BarItemVisibility.Always OrElse _visibility = BarItemVisibility.OnlyInRuntime
            End Get
        End Property

        Public Sub PerformClick()
            OnClick()
        End Sub

        ''' <summary>Raises ItemClick on the item, then on its manager.</summary>
        Protected Friend Overridable Sub OnClick()
            Dim e As New ItemClickEventArgs(Me)
            RaiseEvent ItemClick(Me, e)
            If Manager IsNot Nothing Then Manager.RaiseItemClick(e)
        End Sub

        ''' <summary>Makes a new ToolStripItem showing this item for a link at the given place.</summary>
        Friend Function CreateView(place As LinkPlace, info As LinkPersistInfo) As ToolStripItem
            Dim v = CreateViewCore(place, info)
            Views.Add(v)
            AddHandler v.Disposed, Sub() Views.Remove(v)
            UpdateView(v)
            Return v
        End Function

        Friend Overridable Function CreateViewCore(place As LinkPlace, info As LinkPersistInfo) As ToolStripItem
            ' Each link here is a WinForms ToolStripItem made for that link. DevExpress keeps
            ' BarItemLink objects instead, which its bars and menus paint themselves.
            Dim v As ToolStripItem = If(place = LinkPlace.ToolBar, CType(New ToolStripButton(), ToolStripItem), New ToolStripMenuItem())
            AddHandler v.Click, Sub() OnClick()
            Return v
        End Function

        Friend Sub AddSeparator(sep As ToolStripSeparator)
            Separators.Add(sep)
            AddHandler sep.Disposed, Sub() Separators.Remove(sep)
            sep.Available = IsShown
        End Sub

        Protected Sub UpdateViews()
            For Each v In Views.ToArray()
                UpdateView(v)
            Next
            For Each s In Separators.ToArray()
                s.Available = IsShown
            Next
        End Sub

        ''' <summary>Puts the item's state on one of its ToolStripItems.</summary>
        Friend Overridable Sub UpdateView(v As ToolStripItem)
            v.Text = _caption
            v.Enabled = _enabled
            v.Available = IsShown
            ' Only the bitmap Image reaches the ToolStripItem. An SvgImage set on ImageOptions is
            ' never drawn in this stub, whereas DevExpress draws a bar item's SvgImage.
            v.Image = ImageOptions.Image
            v.Alignment = If(_alignment = BarItemLinkAlignment.Right, ToolStripItemAlignment.Right, ToolStripItemAlignment.Left)
            Dim keysText = If(_shortcut Is Nothing, "", _shortcut.ToString())
            Dim mi = TryCast(v, ToolStripMenuItem)
            If mi IsNot Nothing AndAlso Not (TypeOf v.Owner Is MenuStrip) Then
                mi.ShortcutKeyDisplayString = keysText
                mi.ShowShortcutKeys = keysText <> ""
            End If
            If TypeOf v Is ToolStripButton OrElse TypeOf v Is ToolStripDropDownButton Then
                ' Tool bar buttons show their glyph alone unless the paint style asks for the caption
                ' too; a button without a bitmap shows its caption.
                v.DisplayStyle = If(v.Image Is Nothing, ToolStripItemDisplayStyle.Text,
                                    If(_paintStyle = BarItemPaintStyle.CaptionGlyph OrElse _paintStyle = BarItemPaintStyle.Caption, ToolStripItemDisplayStyle.ImageAndText, ToolStripItemDisplayStyle.Image))
                v.ToolTipText = If(keysText = "", _caption, _caption & " (" & keysText & ")")
            End If
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    Public Class BarCheckItem
        Inherits BarItem

        Private _checked As Boolean

        Public Event CheckedChanged As ItemClickEventHandler

        ''' <summary>
        ''' CheckBoxVisibility is stored but never read, so no check box appears before the caption
        ''' in this stub. The checked state shows only through the ToolStripItem's own Checked look.
        ''' DevExpress draws a check box before the text when this is BeforeText.
        ''' </summary>
        Public Property CheckBoxVisibility As CheckBoxVisibility

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                If value = _checked Then Return
                _checked = value
                UpdateViews()
                RaiseEvent CheckedChanged(Me, New ItemClickEventArgs(Me))
            End Set
        End Property

        Protected Friend Overrides Sub OnClick()
            Checked = Not _checked
            MyBase.OnClick()
        End Sub

        Friend Overrides Sub UpdateView(v As ToolStripItem)
            MyBase.UpdateView(v)
            If TypeOf v Is ToolStripMenuItem Then
                DirectCast(v, ToolStripMenuItem).Checked = _checked
            ElseIf TypeOf v Is ToolStripButton Then
                DirectCast(v, ToolStripButton).Checked = _checked
            End If
        End Sub
    End Class

    ''' <summary>A caption shown in a bar (a label in a status bar).</summary>
    Public Class BarStaticItem
        Inherits BarItem

        Friend Overrides Function CreateViewCore(place As LinkPlace, info As LinkPersistInfo) As ToolStripItem
            If place = LinkPlace.Menu Then Return MyBase.CreateViewCore(place, info)
            Dim v As New ToolStripLabel()
            AddHandler v.Click, Sub() OnClick()
            Return v
        End Function
    End Class

    ''' <summary>A sub-menu: its links drop down under it. Popup is raised before it opens.</summary>
    Public Class BarSubItem
        Inherits BarItem

        Public Event Popup As EventHandler

        Public Sub New()
            AddHandler LinksPersistInfo.Changed, Sub() RefillViews()
        End Sub

        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public Property AllowDrawArrow As DefaultBoolean = DefaultBoolean.Default

        Friend Overrides Function CreateViewCore(place As LinkPlace, info As LinkPersistInfo) As ToolStripItem
            Dim v As ToolStripDropDownItem
            If place = LinkPlace.ToolBar Then
                v = New ToolStripDropDownButton() With {.ShowDropDownArrow = AllowDrawArrow <> DefaultBoolean.False}
            Else
                v = New ToolStripMenuItem()
            End If
            LinksInfo.Fill(v.DropDownItems, LinksPersistInfo, LinkPlace.Menu)
            AddHandler v.DropDownOpening, Sub() RaiseEvent Popup(Me, EventArgs.Empty)
            AddHandler v.Click, Sub() OnClick()
            Return v
        End Function

        Private Sub RefillViews()
            For Each v In Views.ToArray()
                Dim dd = TryCast(v, ToolStripDropDownItem)
                If dd Is Nothing Then Continue For
                LinksInfo.DisposeViews(dd.DropDownItems)
                LinksInfo.Fill(dd.DropDownItems, LinksPersistInfo, LinkPlace.Menu)
            Next
        End Sub
    End Class

    ''' <summary>An item hosting an editor made from its repository item (Edit). EditValue is shared by
    ''' every link's editor; a change by the user raises EditValueChanged.</summary>
    Public Class BarEditItem
        Inherits BarItem

        Private _edit As RepositoryItem
        Private _editValue As Object
        Private _syncing As Boolean
        Private ReadOnly _editors As New List(Of BaseEdit)

        Public Event EditValueChanged As EventHandler

        Public Property EditWidth As Integer = 100

        Public Property Edit As RepositoryItem
            Get
                Return _edit
            End Get
            Set(value As RepositoryItem)
                _edit = value
                For Each v In Views.ToArray()
                    Dim host = TryCast(v, ToolStripControlHost)
                    If host Is Nothing Then Continue For
                    SetEditor(DirectCast(host.Control, EditPanel))
                    host.Size = host.Control.Size
                Next
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                If Object.Equals(value, _editValue) Then Return
                _editValue = value
                _syncing = True
                Try
                    For Each ed In _editors
                        ed.EditValue = value
                    Next
                Finally
                    _syncing = False
                End Try
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Friend Overrides Function CreateViewCore(place As LinkPlace, info As LinkPersistInfo) As ToolStripItem
            Dim width = If(info IsNot Nothing AndAlso (info.UserDefines And BarLinkUserDefines.Width) <> 0 AndAlso info.Width > 0, info.Width, EditWidth)
            Dim panel As New EditPanel With {.EditWidth = width}
            SetEditor(panel)
            Return New ToolStripControlHost(panel) With {.AutoSize = False, .Size = panel.Size}
        End Function

        Private Sub SetEditor(panel As EditPanel)
            If panel.Editor IsNot Nothing Then
                _editors.Remove(panel.Editor)
                panel.Editor.Dispose()
                panel.Editor = Nothing
            End If
            If _edit IsNot Nothing Then
                Dim ed = _edit.CreateEditor()
                Dim typed As Boolean
                ed.EditValue = _editValue
                AddHandler ed.EditValueChanged, Sub()
                                                    If Not _syncing AndAlso Not typed Then EditValue = ed.EditValue
                                                End Sub
                ' A value typed with the keys is posted when Enter or Tab is pressed or the box loses focus, as
                ' DevExpress posts an in-place bar editor's value; a pick or a spin button posts at once.
                AddHandler ed.KeyDown, Sub(s, e)
                                           typed = e.KeyCode <> Keys.Enter AndAlso e.KeyCode <> Keys.Tab
                                           If Not typed Then EditValue = ed.EditValue
                                       End Sub
                AddHandler ed.LostFocus, Sub()
                                             If typed Then typed = False : EditValue = ed.EditValue
                                         End Sub
                AddHandler ed.Disposed, Sub() _editors.Remove(ed)
                _editors.Add(ed)
                panel.Editor = ed
            End If
            panel.Arrange()
        End Sub

        Friend Overrides Sub UpdateView(v As ToolStripItem)
            MyBase.UpdateView(v)
            Dim host = TryCast(v, ToolStripControlHost)
            If host Is Nothing Then Return
            Dim panel = DirectCast(host.Control, EditPanel)
            panel.Label.Text = Caption
            panel.ShowLabel = Caption <> "" AndAlso (PaintStyle <> BarItemPaintStyle.Standard OrElse ImageOptions.Image Is Nothing)
            panel.Arrange()
            host.Size = panel.Size
        End Sub

        ''' <summary>The control a link hosts: the caption label and the editor beside it.</summary>
        Friend Class EditPanel
            Inherits Panel

            Public ReadOnly Label As New Label With {.AutoSize = True, .TextAlign = ContentAlignment.MiddleLeft, .Visible = False}
            Public Editor As BaseEdit
            Public EditWidth As Integer
            Public ShowLabel As Boolean

            Public Sub New()
                Controls.Add(Label)
                Height = 22
            End Sub

            Public Sub Arrange()
                Dim x = 0
                Label.Visible = ShowLabel
                If ShowLabel Then
                    Label.Location = New Point(0, (Height - Label.PreferredHeight) \ 2)
                    x = Label.PreferredWidth + 3
                End If
                If Editor IsNot Nothing Then
                    If Editor.Parent IsNot Me Then Controls.Add(Editor)
                    Editor.SetBounds(x, 1, EditWidth, Height - 2)
                    x += EditWidth
                End If
                Width = Math.Max(x, 1)
            End Sub
        End Class
    End Class

End Namespace
