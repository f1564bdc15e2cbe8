' Stand-in for the DevExpress WinForms control suite, which can't be had here: the bar manager, its bars, dock controls, links and popup menu.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars

    Public Enum BarItemVisibility
        Always
        Never
        OnlyInRuntime
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        Caption
        CaptionInMenu
        CaptionGlyph
    End Enum

    Public Enum BarItemLinkAlignment
        [Default]
        Right
    End Enum

    Public Enum BarDockStyle
        None
        Left
        Top
        Right
        Bottom
    End Enum

    <Flags>
    Public Enum BarCanDockStyle
        None = 0
        Left = 2
        Top = 4
        Bottom = 16
        All = 63
    End Enum

    Public Enum CheckBoxVisibility
        None
        BeforeText
    End Enum

    ''' <summary>Which settings of a link are its own rather than its item's.</summary>
    <Flags>
    Public Enum BarLinkUserDefines
        None = 0
        Width = 8
    End Enum

    ''' <summary>The key combination that clicks a bar item while its manager's form has the focus.</summary>
    Public Class BarShortcut
        Inherits KeyShortcut
        Public Sub New(key As Keys)
            MyBase.New(key)
        End Sub

        ''' <summary>The keys as a menu shows them, e.g. "Ctrl+N" or "Ctrl++".</summary>
        Public Overrides Function ToString() As String
            If Key = Keys.None Then Return ""
            Dim code = Key And Keys.KeyCode
            Dim name As String
            Select Case code
                Case Keys.D0 To Keys.D9 : name = CStr(code - Keys.D0)
                Case Keys.Oemplus : name = "+"
                Case Keys.OemMinus : name = "-"
                Case Keys.OemOpenBrackets : name = "["
                Case Keys.OemCloseBrackets : name = "]"
                Case Else : name = New KeysConverter().ConvertToString(code)
            End Select
            Return If((Key And Keys.Control) <> 0, "Ctrl+", "") & If((Key And Keys.Shift) <> 0, "Shift+", "") & If((Key And Keys.Alt) <> 0, "Alt+", "") & name
        End Function
    End Class

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        Public ReadOnly Property Item As BarItem
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    ''' <summary>One link of an item in a bar, sub-menu or popup menu: the item, whether a group
    ''' separator comes before it, and its own width for editor items.</summary>
    Public Class LinkPersistInfo
        Public Sub New(item As BarItem)
            Me.New(item, False)
        End Sub
        Public Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub
        Public Sub New(userDefines As BarLinkUserDefines, item As BarItem, caption As String, beginGroup As Boolean, visible As Boolean, mostRecentlyUsed As Boolean, width As Integer)
            Me.New(item, beginGroup)
            Me.UserDefines = userDefines
            Me.Width = width
        End Sub

        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property BeginGroup As Boolean
        Public ReadOnly Property UserDefines As BarLinkUserDefines
        Public ReadOnly Property Width As Integer
    End Class

    ''' <summary>The links of a bar, sub-menu or popup menu.</summary>
    Public Class LinksInfo
        Inherits ItemList(Of LinkPersistInfo)

        ''' <summary>Adds a ToolStripItem (and group separator) for each link.</summary>
        Friend Shared Sub Fill(target As ToolStripItemCollection, links As IEnumerable(Of LinkPersistInfo), place As LinkPlace)
            For Each l In links
                If l.Item Is Nothing Then Continue For
                If l.BeginGroup AndAlso target.Count > 0 Then
                    Dim sep As New ToolStripSeparator()
                    l.Item.AddSeparator(sep)
                    target.Add(sep)
                End If
                target.Add(l.Item.CreateView(place, l))
            Next
        End Sub

        ''' <summary>Removes and disposes ToolStripItems made by Fill, with their drop-downs.</summary>
        Friend Shared Sub DisposeViews(items As ToolStripItemCollection)
            For Each v In items.Cast(Of ToolStripItem)().ToArray()
                Dim dd = TryCast(v, ToolStripDropDownItem)
                If dd IsNot Nothing Then DisposeViews(dd.DropDownItems)
                items.Remove(v)
                v.Dispose()
            Next
        End Sub
    End Class

    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DisableCustomization As Boolean
        Public Property DrawBorder As Boolean = True
        Public Property DrawDragBorder As Boolean = True
        Public Property MinHeight As Integer
        Public Property MultiLine As Boolean
        Public Property RotateWhenVertical As Boolean = True
        Public Property UseWholeRow As Boolean
    End Class

    ''' <summary>A tool bar, the main menu or the status bar of a BarManager: shown as a ToolStrip
    ''' (a MenuStrip for the main menu) in the manager's dock control on its DockStyle side.</summary>
    Public Class Bar
        Private _visible As Boolean = True

        Public Sub New()
            AddHandler LinksPersistInfo.Changed, Sub() Manager?.Build()
        End Sub

        Public Property Manager As BarManager
        Public Property BarName As String = ""
        Public Property Text As String = ""
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        Public Property CanDockStyle As BarCanDockStyle = BarCanDockStyle.All
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public ReadOnly Property OptionsBar As New BarOptions
        Public ReadOnly Property LinksPersistInfo As New LinksInfo

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Manager?.Build()
            End Set
        End Property

        ''' <summary>The ToolStrip showing the bar while it is built.</summary>
        Friend Strip As ToolStrip

        ''' <summary>Makes the ToolStrip. A horizontal tool bar wraps its links onto more rows (its links
        ''' show captions where the glyphs can't be drawn); the status bar keeps one row so that its
        ''' right-aligned links stay at the right.</summary>
        Friend Function CreateStrip(isMainMenu As Boolean, isStatusBar As Boolean) As ToolStrip
            Dim vertical = DockStyle = BarDockStyle.Left OrElse DockStyle = BarDockStyle.Right
            Dim s As ToolStrip = If(isMainMenu, New MenuStrip(), New ToolStrip())
            s.GripStyle = ToolStripGripStyle.Hidden
            s.Text = Text
            If vertical Then
                s.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
            ElseIf Not isStatusBar Then
                s.LayoutStyle = ToolStripLayoutStyle.Flow
            End If
            If OptionsBar.MinHeight > 0 AndAlso Not vertical Then s.MinimumSize = New Size(0, OptionsBar.MinHeight)
            LinksInfo.Fill(s.Items, LinksPersistInfo, If(isMainMenu, LinkPlace.MainMenu, LinkPlace.ToolBar))
            Strip = s
            Return s
        End Function

        Friend Sub DisposeStrip()
            If Strip Is Nothing Then Return
            LinksInfo.DisposeViews(Strip.Items)
            Strip.Parent = Nothing
            Strip.Dispose()
            Strip = Nothing
        End Sub
    End Class

    ''' <summary>A band at one side of the manager's form that holds the bars docked at that side; it
    ''' takes the height (or width) of its bars.</summary>
    Public Class BarDockControl
        Inherits Control

        Private _manager As BarManager

        ''' <summary>Takes no focus, so a click on the control it lies in focuses that control.</summary>
        Public Sub New()
            SetStyle(ControlStyles.Selectable, False)
        End Sub

        Public Property Manager As BarManager
            Get
                Return _manager
            End Get
            Set(value As BarManager)
                _manager = value
                If value IsNot Nothing AndAlso Not value.DockControls.Contains(Me) Then value.DockControls.Add(Me)
            End Set
        End Property

        Private ReadOnly Property IsVertical As Boolean
            Get
                Return Dock = DockStyle.Left OrElse Dock = DockStyle.Right
            End Get
        End Property

        Friend Sub AddStrip(strip As ToolStrip)
            strip.Dock = If(IsVertical, If(Dock = DockStyle.Right, DockStyle.Right, DockStyle.Left), DockStyle.Top)
            Controls.Add(strip)
            strip.BringToFront()
            AddHandler strip.SizeChanged, Sub() UpdateSize()
            UpdateSize()
        End Sub

        Friend Sub UpdateSize()
            Dim total = 0
            For Each c As Control In Controls
                total += If(IsVertical, c.Width, c.Height)
            Next
            If IsVertical Then
                If Width <> total Then Width = total
            ElseIf Height <> total Then
                Height = total
            End If
        End Sub

        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            UpdateSize()
        End Sub
    End Class

    ''' <summary>Owns the bar items and shows its bars in its dock controls. Clicks on any link raise
    ''' the item's ItemClick and then the manager's; item shortcuts work while the focus is in the
    ''' window of its Form.</summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize, IMessageFilter

        Private _initCount As Integer
        Private _form As Control
        Private _mainMenu As Bar
        Private _filterOn As Boolean

        Public Event ItemClick As ItemClickEventHandler

        Public Sub New()
            Bars = New ItemList(Of Bar)(Sub(b) b.Manager = Me)
            Items = New ItemList(Of BarItem)(Sub(i) i.Manager = Me)
            DockControls = New ItemList(Of BarDockControl)(Sub(d) If d.Manager IsNot Me Then d.Manager = Me)
            AddHandler Bars.Changed, Sub() Build()
            AddHandler DockControls.Changed, Sub() Build()
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            container?.Add(Me)
        End Sub

        Public ReadOnly Property Bars As ItemList(Of Bar)
        Public ReadOnly Property Items As ItemList(Of BarItem)
        Public ReadOnly Property DockControls As ItemList(Of BarDockControl)
        Public ReadOnly Property RepositoryItems As New ItemList(Of RepositoryItem)
        Public Property MaxItemId As Integer
        Public Property AllowGlyphSkinning As Boolean
        Public Property StatusBar As Bar

        Public Property MainMenu As Bar
            Get
                Return _mainMenu
            End Get
            Set(value As Bar)
                _mainMenu = value
                Build()
            End Set
        End Property

        Public Property Form As Control
            Get
                Return _form
            End Get
            Set(value As Control)
                _form = value
                If value IsNot Nothing AndAlso Not _filterOn Then
                    Application.AddMessageFilter(Me)
                    _filterOn = True
                End If
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _initCount > 0 Then _initCount -= 1
            Build()
        End Sub

        Friend Sub RaiseItemClick(e As ItemClickEventArgs)
            RaiseEvent ItemClick(Me, e)
        End Sub

        ''' <summary>Makes the ToolStrips of the bars anew and puts them in the dock controls.</summary>
        Friend Sub Build()
            If _initCount > 0 Then Return
            For Each b In Bars
                b.DisposeStrip()
            Next
            For Each b In Bars.OrderBy(Function(x) x.DockRow).ThenBy(Function(x) x.DockCol)
                If Not b.Visible Then Continue For
                Dim side As DockStyle
                Select Case b.DockStyle
                    Case BarDockStyle.Top : side = DockStyle.Top
                    Case BarDockStyle.Bottom : side = DockStyle.Bottom
                    Case BarDockStyle.Left : side = DockStyle.Left
                    Case BarDockStyle.Right : side = DockStyle.Right
                    Case Else : Continue For
                End Select
                Dim dock = DockControls.FirstOrDefault(Function(d) d.Dock = side)
                If dock Is Nothing Then Continue For
                dock.AddStrip(b.CreateStrip(b Is _mainMenu, b Is StatusBar))
            Next
            For Each d In DockControls
                d.UpdateSize()
            Next
        End Sub

        ''' <summary>Clicks the enabled, shown item whose shortcut is pressed in the window of Form. Keys
        ''' that a focused text box uses for typing or editing stay with the text box.</summary>
        Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            Const WM_KEYDOWN = &H100, WM_SYSKEYDOWN = &H104
            If m.Msg <> WM_KEYDOWN AndAlso m.Msg <> WM_SYSKEYDOWN Then Return False
            If _form Is Nothing OrElse _form.IsDisposed OrElse Not _form.IsHandleCreated OrElse Not _form.Visible Then Return False
            Dim target = Control.FromChildHandle(m.HWnd)
            Dim top = _form.FindForm()
            If target Is Nothing OrElse top Is Nothing OrElse target.FindForm() IsNot top Then Return False
            Dim key = CType(CInt(m.WParam.ToInt64() And &HFFFF), Keys) Or Control.ModifierKeys
            Dim box = TryCast(target, TextBoxBase)
            If box IsNot Nothing AndAlso Not box.ReadOnly AndAlso IsTextKey(key) Then Return False
            For Each item In Items
                If item.ItemShortcut IsNot Nothing AndAlso item.ItemShortcut.Key = key AndAlso item.Enabled AndAlso item.IsShown Then
                    item.PerformClick()
                    Return True
                End If
            Next
            Return False
        End Function

        Private Shared Function IsTextKey(key As Keys) As Boolean
            Dim mods = key And Keys.Modifiers
            If (mods And (Keys.Control Or Keys.Alt)) = 0 Then Return True
            Dim code = key And Keys.KeyCode
            Return mods = Keys.Control AndAlso (code = Keys.Z OrElse code = Keys.Y OrElse code = Keys.A OrElse code = Keys.C OrElse code = Keys.V OrElse code = Keys.X)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _filterOn Then
                Application.RemoveMessageFilter(Me)
                _filterOn = False
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A context menu of bar items: ShowPopup raises BeforePopup (which may cancel it), makes
    ''' the menu from the links, raises Popup and shows it at the screen point.</summary>
    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _menu As New ContextMenuStrip()

        Public Event BeforePopup As CancelEventHandler
        Public Event Popup As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        Public Property Manager As BarManager
        Public Property Name As String = ""
        Public ReadOnly Property LinksPersistInfo As New LinksInfo

        Public Sub ShowPopup(point As Point)
            Dim e As New CancelEventArgs()
            RaiseEvent BeforePopup(Me, e)
            If e.Cancel Then Return
            LinksInfo.DisposeViews(_menu.Items)
            LinksInfo.Fill(_menu.Items, LinksPersistInfo, LinkPlace.Menu)
            RaiseEvent Popup(Me, EventArgs.Empty)
            _menu.Show(point)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _menu.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Alerter

    ''' <summary>The designer only places it; nothing calls on it.</summary>
    Public Class AlertControl
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub
    End Class

End Namespace
