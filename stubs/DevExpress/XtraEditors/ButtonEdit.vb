' Stand-in for the DevExpress WinForms control suite, which can't be had here: editor buttons and ButtonEdit (a text box with buttons).
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph
        Close
        OK
        Plus
        Redo
        Delete
        Search
        Clear
        Combo
        Ellipsis
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
    End Enum

    Public Class EditorButtonImageOptions
        Inherits ImageOptions
    End Class

    ''' <summary>A button of a ButtonEdit; Index is its place in the owner's Buttons.</summary>
    Public Class EditorButton
        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub

        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        ''' <summary>
        ''' The stub ignores isLeft, shortcut, the hovered, pressed and disabled appearances,
        ''' superTip and toolTipAnchor. DevExpress keeps them on the button as IsLeft, Shortcut,
        ''' AppearanceHovered, AppearancePressed, AppearanceDisabled, SuperTip and ToolTipAnchor.
        ''' </summary>
        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean,
                       imageOptions As EditorButtonImageOptions, shortcut As KeyShortcut, appearance As SerializableAppearanceObject,
                       appearanceHovered As SerializableAppearanceObject, appearancePressed As SerializableAppearanceObject,
                       appearanceDisabled As SerializableAppearanceObject, toolTip As String, tag As Object, superTip As Object,
                       toolTipAnchor As ToolTipAnchor)
            Me.Kind = kind
            Me.Caption = caption
            Me.Width = width
            Me.Enabled = enabled
            Me.Visible = visible
            If imageOptions IsNot Nothing Then Me.ImageOptions = imageOptions
            If appearance IsNot Nothing Then Me.Appearance = appearance
            Me.ToolTip = toolTip
            Me.Tag = tag
        End Sub

        Public Property Kind As ButtonPredefines
        Public Property Caption As String = ""
        Public Property Width As Integer = -1
        Public Property Enabled As Boolean = True
        Public Property Visible As Boolean = True
        Public Property ImageOptions As New EditorButtonImageOptions
        Public Property Appearance As AppearanceObject = New SerializableAppearanceObject
        Public Property ToolTip As String = ""
        Public Property Tag As Object
        Public Property Collection As EditorButtonCollection

        Public ReadOnly Property Index As Integer
            Get
                Return If(Collection Is Nothing, -1, Collection.IndexOf(Me))
            End Get
        End Property

        ''' <summary>The text a plain WinForms button shows for this kind.</summary>
        Friend Function DisplayText() As String
            Select Case Kind
                Case ButtonPredefines.Glyph : Return If(ImageOptions.Image Is Nothing, If(Caption, ""), "")
                Case ButtonPredefines.Combo : Return ChrW(&H25BE)
                Case ButtonPredefines.Ellipsis : Return "..."
                Case ButtonPredefines.Close, ButtonPredefines.Delete, ButtonPredefines.Clear : Return "x"
                Case ButtonPredefines.Plus : Return "+"
                Case ButtonPredefines.OK : Return "OK"
                Case ButtonPredefines.Redo : Return ChrW(&H21B7)
                Case ButtonPredefines.Search : Return ChrW(&H2315)
                Case Else : Return If(Caption, "")
            End Select
        End Function
    End Class

    Public Class EditorButtonCollection
        Inherits System.Collections.ObjectModel.Collection(Of EditorButton)

        Public Event CollectionChanged As EventHandler

        Public Sub AddRange(buttons As EditorButton())
            For Each b In buttons
                Add(b)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As EditorButton)
            item.Collection = Me
            MyBase.InsertItem(index, item)
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Collection = Nothing
            MyBase.RemoveItem(index)
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            For Each b In Me
                b.Collection = Nothing
            Next
            MyBase.ClearItems()
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub
        Public ReadOnly Property Button As EditorButton
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Private _textEditStyle As Controls.TextEditStyles

        Public Sub New()
            AddHandler Buttons.CollectionChanged, Sub() OnPropertiesChanged()
        End Sub

        Public ReadOnly Property Buttons As New Controls.EditorButtonCollection
        ''' <summary>
        ''' AllowGlyphSkinning and ContextImageOptions are only stored and never read in this stub,
        ''' unlike DevExpress, which applies them when it draws button glyphs and the context image.
        ''' </summary>
        Public Property AllowGlyphSkinning As DefaultBoolean = DefaultBoolean.Default
        Public ReadOnly Property ContextImageOptions As New ImageOptions

        Public Property TextEditStyle As Controls.TextEditStyles
            Get
                Return _textEditStyle
            End Get
            Set(value As Controls.TextEditStyles)
                _textEditStyle = value
                OnPropertiesChanged()
            End Set
        End Property

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New ButtonEdit()
        End Function
    End Class

    ''' <summary>The Clear button of a SearchControl.</summary>
    Public Class ClearButton
        Inherits Controls.EditorButton
        Public Sub New()
            MyBase.New(Controls.ButtonPredefines.Clear)
        End Sub
    End Class

    ''' <summary>The Search button of a SearchControl.</summary>
    Public Class SearchButton
        Inherits Controls.EditorButton
        Public Sub New()
            MyBase.New(Controls.ButtonPredefines.Search)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>A text editor with a row of buttons (plain WinForms buttons) on its side; a click raises
    ''' ButtonPressed and ButtonClick with the EditorButton.</summary>
    <DefaultEvent("ButtonClick")>
    Public Class ButtonEdit
        Inherits TextEdit

        ''' <summary>A small button that draws its glyph itself (a triangle for the arrow glyphs) so it shows at any size.</summary>
        Friend Class GlyphButton
            Inherits Button

            Public Property Glyph As String = ""

            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                MyBase.OnPaint(e)
                Dim c = If(Enabled, ForeColor, SystemColors.GrayText)
                Dim cx = Width \ 2, cy = Height \ 2
                If Glyph = ChrW(&H25BE) OrElse Glyph = ChrW(&H25B4) Then
                    Dim d = If(Glyph = ChrW(&H25BE), 1, -1)
                    Using br As New SolidBrush(c)
                        e.Graphics.FillPolygon(br, {New Point(cx - 4, cy - 2 * d), New Point(cx + 4, cy - 2 * d), New Point(cx, cy + 2 * d)})
                    End Using
                ElseIf Image Is Nothing Then
                    TextRenderer.DrawText(e.Graphics, Glyph, Font, ClientRectangle, c,
                                          TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPadding)
                End If
            End Sub
        End Class

        Private ReadOnly _strip As FlowLayoutPanel
        Private ReadOnly _tips As New ToolTip()

        Public Event ButtonClick As Controls.ButtonPressedEventHandler

        Public Sub New()
            ' Every visible button goes into this one strip docked on the right. DevExpress puts
            ' buttons whose IsLeft is set on the left side of the text.
            _strip = New FlowLayoutPanel With {.Dock = DockStyle.Right, .AutoSize = True, .WrapContents = False,
                .AutoSizeMode = AutoSizeMode.GrowAndShrink, .Padding = Padding.Empty, .Margin = Padding.Empty}
            Controls.Add(_strip)
            OnPropertiesChanged()
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemButtonEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        ''' <summary>What a button shows when it has no image.</summary>
        Protected Overridable Function ButtonGlyph(button As Controls.EditorButton) As String
            Return button.DisplayText()
        End Function

        ''' <summary>Buttons of these kinds are drawn by the editor itself (a spin box's arrows, a combo's arrow).</summary>
        Protected Overridable Function IsBuiltInButton(button As Controls.EditorButton) As Boolean
            Return False
        End Function

        Protected Overrides Sub OnPropertiesChanged()
            MyBase.OnPropertiesChanged()
            If _strip Is Nothing Then Return
            Box.ReadOnly = Properties.ReadOnly OrElse Properties.TextEditStyle <> DevExpress.XtraEditors.Controls.TextEditStyles.Standard
            _strip.SuspendLayout()
            For Each c As Control In _strip.Controls.Cast(Of Control)().ToList()
                c.Dispose()
            Next
            For Each eb In Properties.Buttons
                If Not eb.Visible OrElse IsBuiltInButton(eb) Then Continue For
                Dim b As New GlyphButton With {.Glyph = ButtonGlyph(eb), .Image = eb.ImageOptions.Image, .Enabled = eb.Enabled,
                    .Margin = Padding.Empty, .Tag = eb, .TabStop = False, .Height = Math.Max(16, Height)}
                b.Width = If(eb.Width > 0, eb.Width, Math.Max(20, TextRenderer.MeasureText(b.Glyph, b.Font).Width + 8))
                If eb.ToolTip <> "" Then _tips.SetToolTip(b, eb.ToolTip)
                AddHandler b.Click, Sub(s, e) PerformClick(CType(CType(s, Control).Tag, Controls.EditorButton))
                _strip.Controls.Add(b)
            Next
            _strip.ResumeLayout()
        End Sub

        ''' <summary>Presses a button as a click would: the editor's own action, then ButtonClick.</summary>
        Public Sub PerformClick(button As Controls.EditorButton)
            If button Is Nothing OrElse Not button.Enabled OrElse Not Enabled Then Return
            Dim e As New Controls.ButtonPressedEventArgs(button)
            UserWork(Sub()
                         OnButtonPressed(e)
                         RaiseEvent ButtonClick(Me, e)
                     End Sub)
        End Sub

        Private _working As Boolean

        ''' <summary>As in DevExpress, the editor is active while the user works in it: focused, or through one of its
        ''' buttons and the popup or dialog that it opens.</summary>
        Public Overrides ReadOnly Property IsEditorActive As Boolean
            Get
                Return MyBase.IsEditorActive OrElse _working
            End Get
        End Property

        ''' <summary>Runs what the user does through a button of the editor, its popup or dialog.</summary>
        Protected Sub UserWork(work As Action)
            Dim was = _working
            _working = True
            Try
                work()
            Finally
                _working = was
            End Try
        End Sub

        ''' <summary>What the editor itself does for a pressed button (opening a drop-down).</summary>
        Protected Overridable Sub OnButtonPressed(e As Controls.ButtonPressedEventArgs)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _tips.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
