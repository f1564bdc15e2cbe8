' Stand-in for the DevExpress WinForms control suite, which can't be had here: the layout control, which places its items' controls.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraLayout

    Public Class OptionsCustomizationForm
        Public Property DesignTimeCustomizationFormPositionAndSize As Rectangle
    End Class

    ''' <summary>
    ''' Holds the controls of its items where the designer put them. When it gets bigger or smaller than
    ''' its design size, the room is shared out among the items that may stretch (not those with a fixed
    ''' Custom MaxSize, nor one-line editors and buttons in height); rows and columns of hidden items close up.
    ''' It draws the items' captions, the frames and captions of groups, and the headers of tabbed groups.
    ''' </summary>
    Public Class LayoutControl
        Inherits Panel
        Implements ISupportInitialize

        ''' <summary>Room that an item (its control and caption) or a group's frame takes, as designed.</summary>
        Private Structure Span
            Public Bounds As Rectangle
            Public Collapsed As Boolean
            Public FixedWidth As Boolean
            Public FixedHeight As Boolean
            ' A shown group's frame: its room is kept, but it neither stretches nor holds its content still.
            Public Frame As Boolean
        End Structure

        Private _root As LayoutControlGroup
        Private _initCount As Integer
        Private _applying As Boolean
        Private _captured As Boolean
        Private _designSize As Size
        ' How much the form's automatic scaling has grown the design (caption sizes grow with it).
        Private _scale As New SizeF(1, 1)
        ' Design bounds of each item's control, taken once the designer has placed them.
        Private ReadOnly _design As New Dictionary(Of LayoutControlItem, Rectangle)
        ' The Visible state last put on each item's control (a control the code hides itself stays so until its item changes).
        Private ReadOnly _shown As New Dictionary(Of LayoutControlItem, Boolean)

        Public Sub New()
            HiddenItems = New ItemList(Of BaseLayoutItem)(Sub(i)
                                                                    i.OwnerControl = Me
                                                                    i.IsHiddenItem = True
                                                                End Sub)
            AddHandler HiddenItems.Changed, Sub() OnItemChanged()
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public ReadOnly Property HiddenItems As ItemList(Of BaseLayoutItem)
        Public ReadOnly Property OptionsCustomizationForm As New OptionsCustomizationForm
        ''' <summary>
        ''' AllowCustomization is stored but never read, so no customization menu or form opens at
        ''' run time. In DevExpress, while it is True, the user can right-click to rearrange the
        ''' layout.
        ''' </summary>
        Public Property AllowCustomization As Boolean = True

        Public Property Root As LayoutControlGroup
            Get
                Return _root
            End Get
            Set(value As LayoutControlGroup)
                _root = value
                If value IsNot Nothing Then value.OwnerControl = Me
                OnItemChanged()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _initCount > 0 Then _initCount -= 1
            If _initCount = 0 Then
                _captured = False
                ApplyLayout()
            End If
        End Sub

        ''' <summary>An item's visibility, content or selected tab changed: places the controls again.</summary>
        Friend Sub OnItemChanged()
            If _initCount > 0 OrElse Not _captured Then Return
            ApplyLayout()
            If AutoSize Then Parent?.PerformLayout()
        End Sub

        Private Shared Iterator Function Descendants(item As BaseLayoutItem) As IEnumerable(Of BaseLayoutItem)
            Yield item
            Dim children As IEnumerable(Of BaseLayoutItem) = Nothing
            If TypeOf item Is LayoutControlGroup Then children = DirectCast(item, LayoutControlGroup).Items
            If TypeOf item Is TabbedControlGroup Then children = DirectCast(item, TabbedControlGroup).TabPages
            If children Is Nothing Then Return
            For Each child In children
                For Each d In Descendants(child)
                    Yield d
                Next
            Next
        End Function

        Private Sub TakeDesign()
            _design.Clear()
            _shown.Clear()
            If _root Is Nothing Then Return
            For Each item In Descendants(_root).OfType(Of LayoutControlItem)()
                If item.Control IsNot Nothing Then _design(item) = item.Control.Bounds
            Next
            _designSize = If(_root.Size.IsEmpty, ClientSize, _root.Size)
            _captured = True
        End Sub

        Private Function BuildSpans() As List(Of Span)
            Dim spans As New List(Of Span)
            Dim leafBounds As New Dictionary(Of LayoutControlItem, Rectangle)
            For Each kv In _design
                Dim item = kv.Key, r = kv.Value
                Dim caption = CaptionBounds(item, r)
                Dim custom = item.SizeConstraintsType = SizeConstraintsType.Custom
                leafBounds(item) = If(caption.IsEmpty, r, Rectangle.Union(r, caption))
                spans.Add(New Span With {.Bounds = leafBounds(item), .Collapsed = item.IsCollapsed(),
                          .FixedWidth = custom AndAlso item.MaxSize.Width > 0,
                          .FixedHeight = (custom AndAlso item.MaxSize.Height > 0) OrElse r.Height <= 30})
            Next
            ' A hidden group gives up the room of its frame and caption as well.
            For Each group In Descendants(_root).Where(AddressOf HasFrame)
                Dim collapsed = group.IsCollapsed()
                Dim content = Rectangle.Empty
                For Each leaf In Descendants(group).OfType(Of LayoutControlItem)().Where(Function(l) leafBounds.ContainsKey(l) AndAlso (collapsed OrElse Not l.IsCollapsed()))
                    content = If(content.IsEmpty, leafBounds(leaf), Rectangle.Union(content, leafBounds(leaf)))
                Next
                If Not content.IsEmpty Then spans.Add(New Span With {.Bounds = FrameBounds(group, content), .Collapsed = collapsed, .Frame = Not collapsed})
            Next
            Return spans
        End Function

        ''' <summary>
        ''' Cuts one axis at every edge; a stretch covered only by collapsed spans closes, a stretch covered by a
        ''' visible span that may grow takes a share of the room. Returns the edges and where they go.
        ''' </summary>
        Private Function MapAxis(spans As List(Of Span), horizontal As Boolean, target As Integer, ByRef edges As List(Of Integer)) As List(Of Double)
            Dim cuts As New SortedSet(Of Integer) From {0, If(horizontal, _designSize.Width, _designSize.Height)}
            For Each r In spans.Select(Function(sp) sp.Bounds).Concat(_design.Values)
                cuts.Add(If(horizontal, r.Left, r.Top))
                cuts.Add(If(horizontal, r.Right, r.Bottom))
            Next
            edges = cuts.ToList()
            Dim n = edges.Count - 1
            Dim sizes(n) As Double
            Dim stretch(n), empty(n) As Boolean
            Dim fixedTotal, stretchTotal As Double
            For k = 0 To n - 1
                Dim visible = False, hidden = False, fixedHere = False, framed = False
                For Each sp In spans
                    Dim lo = If(horizontal, sp.Bounds.Left, sp.Bounds.Top)
                    Dim hi = If(horizontal, sp.Bounds.Right, sp.Bounds.Bottom)
                    If lo > edges(k) OrElse hi < edges(k + 1) Then Continue For
                    If sp.Collapsed Then
                        hidden = True
                    ElseIf sp.Frame Then
                        framed = True
                    Else
                        visible = True
                        If If(horizontal, sp.FixedWidth, sp.FixedHeight) Then fixedHere = True
                    End If
                Next
                sizes(k) = If(hidden AndAlso Not visible, 0, edges(k + 1) - edges(k))
                stretch(k) = visible AndAlso Not fixedHere
                If stretch(k) Then stretchTotal += sizes(k) Else fixedTotal += sizes(k)
                empty(k) = Not visible AndAlso Not hidden AndAlso Not framed
            Next
            ' Nothing may stretch: the widest empty stretch (an empty-space item, most likely) takes the room.
            If stretchTotal = 0 AndAlso target >= 0 Then
                Dim widest = Enumerable.Range(0, n).Where(Function(i) empty(i)).OrderByDescending(Function(i) sizes(i)).DefaultIfEmpty(-1).First()
                If widest >= 0 AndAlso sizes(widest) > 0 Then
                    stretch(widest) = True
                    stretchTotal = sizes(widest)
                    fixedTotal -= sizes(widest)
                End If
            End If
            Dim factor = If(target >= 0 AndAlso stretchTotal > 0, Math.Max(0, (target - fixedTotal) / stretchTotal), 1)
            Dim mapped As New List(Of Double) From {Math.Min(edges(0), 0)}
            For k = 0 To n - 1
                mapped.Add(mapped(k) + If(stretch(k), sizes(k) * factor, sizes(k)))
            Next
            Return mapped
        End Function

        Private Shared Function MapValue(edges As List(Of Integer), mapped As List(Of Double), v As Integer) As Integer
            Return CInt(Math.Round(mapped(edges.BinarySearch(v))))
        End Function

        Private Sub ApplyLayout()
            If _applying Then Return
            If Not _captured Then TakeDesign()
            If Not _captured Then Return
            _applying = True
            Try
                Dim spans = BuildSpans()
                Dim xe As List(Of Integer) = Nothing, ye As List(Of Integer) = Nothing
                ' Not sized yet (ClientSize 0): the controls keep their design sizes.
                Dim xm = MapAxis(spans, True, If(ClientSize.Width > 0, ClientSize.Width, -1), xe)
                Dim ym = MapAxis(spans, False, If(ClientSize.Height > 0, ClientSize.Height, -1), ye)
                For Each kv In _design
                    Dim item = kv.Key, r = kv.Value
                    Dim x = MapValue(xe, xm, r.Left), y = MapValue(ye, ym, r.Top)
                    Dim bounds As New Rectangle(x, y, MapValue(xe, xm, r.Right) - x, MapValue(ye, ym, r.Bottom) - y)
                    If item.Control.Bounds <> bounds Then item.Control.Bounds = bounds
                    Dim show = Not item.IsCollapsed() AndAlso Not item.IsTabHidden() AndAlso item.ContentVisible
                    Dim last As Boolean
                    If Not _shown.TryGetValue(item, last) OrElse last <> show Then
                        item.Control.Visible = show
                        _shown(item) = show
                    End If
                Next
                For Each item In HiddenItems.SelectMany(Function(h) Descendants(h)).OfType(Of LayoutControlItem)()
                    If item.Control IsNot Nothing Then item.Control.Visible = False
                Next
            Finally
                _applying = False
            End Try
            Invalidate()
        End Sub

        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            If _initCount = 0 AndAlso _root IsNot Nothing Then ApplyLayout()
        End Sub

        ''' <summary>The design size less the rows and columns of hidden items (used when AutoSize is on).</summary>
        Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
            If Not _captured Then Return MyBase.GetPreferredSize(proposedSize)
            Dim spans = BuildSpans()
            Dim xe As List(Of Integer) = Nothing, ye As List(Of Integer) = Nothing
            Dim w = MapAxis(spans, True, -1, xe).Last()
            Dim h = MapAxis(spans, False, -1, ye).Last()
            Return New Size(CInt(w) + Padding.Horizontal, CInt(h) + Padding.Vertical)
        End Function

        Protected Overrides Sub ScaleControl(factor As SizeF, specified As BoundsSpecified)
            MyBase.ScaleControl(factor, specified)
            If Not _captured OrElse (factor.Width = 1 AndAlso factor.Height = 1) Then Return
            For Each item In _design.Keys.ToList()
                Dim r = _design(item)
                _design(item) = Rectangle.Round(New RectangleF(r.X * factor.Width, r.Y * factor.Height, r.Width * factor.Width, r.Height * factor.Height))
            Next
            _designSize = Size.Round(New SizeF(_designSize.Width * factor.Width, _designSize.Height * factor.Height))
            _scale = New SizeF(_scale.Width * factor.Width, _scale.Height * factor.Height)
        End Sub

        ' ---- Captions, group frames, tab headers ----

        ''' <summary>Where an item's caption goes beside (or above) the given bounds of its control.</summary>
        Private Function CaptionBounds(item As LayoutControlItem, c As Rectangle) As Rectangle
            If item.Control Is Nothing OrElse Not item.TextVisible OrElse String.IsNullOrEmpty(item.Text) Then Return Rectangle.Empty
            Dim measured = TextRenderer.MeasureText(item.Text, Font)
            Dim w = If(item.TextSize.Width > 0, CInt(item.TextSize.Width * _scale.Width), measured.Width)
            Dim h = If(item.TextSize.Height > 0, CInt(item.TextSize.Height * _scale.Height), measured.Height)
            ' Only Top is told apart here: Right and Bottom captions also go to the left of the
            ' control, unlike DevExpress, which places them on those sides.
            If item.TextLocation = Locations.Top Then Return New Rectangle(c.Left, c.Top - item.TextToControlDistance - h, c.Width, h)
            Return New Rectangle(c.Left - item.TextToControlDistance - w, c.Top, w, c.Height)
        End Function

        Private Shared Function HasFrame(group As BaseLayoutItem) As Boolean
            If TypeOf group Is TabbedControlGroup Then Return True
            Dim g = TryCast(group, LayoutControlGroup)
            Return g IsNot Nothing AndAlso g.GroupBordersVisible AndAlso g.Parent IsNot Nothing AndAlso Not TypeOf g.Parent Is TabbedControlGroup
        End Function

        ''' <summary>The frame around a group's content: with a caption bar on top, or the tab headers of a tabbed group.</summary>
        Private Shared Function FrameBounds(group As BaseLayoutItem, content As Rectangle) As Rectangle
            If TypeOf group Is TabbedControlGroup Then Return Rectangle.FromLTRB(content.Left - 4, content.Top - 28, content.Right + 4, content.Bottom + 4)
            Dim caption = group.TextVisible AndAlso group.Text <> ""
            Return Rectangle.FromLTRB(content.Left - 5, content.Top - If(caption, 24, 5), content.Right + 5, content.Bottom + 5)
        End Function

        Private Shared Function IsShown(item As BaseLayoutItem) As Boolean
            Return Not item.IsCollapsed() AndAlso Not item.IsTabHidden()
        End Function

        ''' <summary>The room now taken by the controls and captions of the items under a group (tab-hidden ones too).</summary>
        Private Function ContentBounds(group As BaseLayoutItem) As Rectangle
            Dim result = Rectangle.Empty
            For Each item In Descendants(group).OfType(Of LayoutControlItem)()
                If Not _design.ContainsKey(item) OrElse item.IsCollapsed() Then Continue For
                Dim caption = CaptionBounds(item, item.Control.Bounds)
                Dim r = If(caption.IsEmpty, item.Control.Bounds, Rectangle.Union(item.Control.Bounds, caption))
                result = If(result.IsEmpty, r, Rectangle.Union(result, r))
            Next
            Return result
        End Function

        Private Function TabHeaders(tabs As TabbedControlGroup) As Dictionary(Of LayoutControlGroup, Rectangle)
            Dim result As New Dictionary(Of LayoutControlGroup, Rectangle)
            Dim content = ContentBounds(tabs)
            If content.IsEmpty Then Return result
            Dim x = content.Left - 4
            For Each page In tabs.TabPages.OfType(Of LayoutControlGroup)()
                If page.IsCollapsed() Then Continue For
                Dim w = TextRenderer.MeasureText(page.Text, Font).Width + 16
                result(page) = New Rectangle(x, content.Top - 28, w, 21)
                x += w
            Next
            Return result
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _captured Then PaintItem(e.Graphics, _root)
        End Sub

        Private Sub PaintItem(g As Graphics, item As BaseLayoutItem)
            If item Is Nothing OrElse Not IsShown(item) Then Return
            Dim leaf = TryCast(item, LayoutControlItem)
            If leaf IsNot Nothing Then
                If Not _design.ContainsKey(leaf) OrElse Not leaf.ContentVisible Then Return
                Dim r = CaptionBounds(leaf, leaf.Control.Bounds)
                If Not r.IsEmpty Then TextRenderer.DrawText(g, leaf.Text, Font, r, ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPadding)
                Return
            End If
            Dim content = ContentBounds(item)
            If HasFrame(item) AndAlso Not content.IsEmpty Then
                Dim frame = FrameBounds(item, content)
                Dim tabs = TryCast(item, TabbedControlGroup)
                If tabs IsNot Nothing Then
                    g.DrawRectangle(SystemPens.ControlDark, Rectangle.FromLTRB(frame.Left, content.Top - 7, frame.Right, frame.Bottom))
                    For Each kv In TabHeaders(tabs)
                        g.FillRectangle(If(kv.Key Is tabs.SelectedTabPage, SystemBrushes.Window, SystemBrushes.ControlLight), kv.Value)
                        g.DrawRectangle(SystemPens.ControlDark, kv.Value)
                        TextRenderer.DrawText(g, kv.Key.Text, Font, kv.Value, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                    Next
                Else
                    g.DrawRectangle(SystemPens.ControlDark, frame)
                    If item.TextVisible AndAlso item.Text <> "" Then
                        Dim header As New Rectangle(frame.Left + 1, frame.Top + 1, frame.Width - 1, 19)
                        g.FillRectangle(SystemBrushes.ControlLight, header)
                        TextRenderer.DrawText(g, item.Text, Font, header, ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                    End If
                End If
            End If
            Dim children As IEnumerable(Of BaseLayoutItem) = Nothing
            If TypeOf item Is LayoutControlGroup Then children = DirectCast(item, LayoutControlGroup).Items
            If TypeOf item Is TabbedControlGroup Then children = DirectCast(item, TabbedControlGroup).TabPages
            If children Is Nothing Then Return
            For Each child In children
                PaintItem(g, child)
            Next
        End Sub

        ''' <summary>A click on a tab header selects its page.</summary>
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If Not _captured Then Return
            For Each tabs In Descendants(_root).OfType(Of TabbedControlGroup)().Where(AddressOf IsShown)
                For Each kv In TabHeaders(tabs)
                    If kv.Value.Contains(e.Location) Then tabs.SelectedTabPage = kv.Key
                Next
            Next
        End Sub

    End Class

End Namespace
