' Stand-in for the DevExpress WinForms control suite, which can't be had here: the accordion side panel and the navigation frame with its pages.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars.Navigation

    Public Enum ElementStyle
        Group
        Item
    End Enum

    Public Enum ScrollBarMode
        [Default]
        Fixed
    End Enum

    ''' <summary>The panel an accordion element shows under its header while expanded: its designed height at
    ''' least, and all of the panel it holds.</summary>
    Public Class AccordionContentContainer
        Inherits Panel

        Public Sub New()
            AutoSize = True
        End Sub
    End Class

    ''' <summary>An entry of an AccordionControl: a header that expands or collapses its ContentContainer.</summary>
    Public Class AccordionControlElement
        Private _text As String = ""
        Private _visible As Boolean = True
        Private _expanded As Boolean

        Friend Owner As AccordionControl

        Public Sub New()
            AddHandler ImageOptions.Changed, Sub() Owner?.ElementChanged(Me)
        End Sub

        Public Property Name As String = ""
        Public Property Tag As Object
        ''' <summary>
        ''' Style is only stored and never read: every element, group or item alike, gets the same
        ''' flat button header whose click toggles Expanded. DevExpress draws groups and items
        ''' differently.
        ''' </summary>
        Public Property Style As ElementStyle = ElementStyle.Group
        Public Property ContentContainer As AccordionContentContainer
        Public ReadOnly Property ImageOptions As New ImageOptions

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                Owner?.ElementChanged(Me)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Owner?.ElementChanged(Me)
            End Set
        End Property

        Public Property Expanded As Boolean
            Get
                Return _expanded
            End Get
            Set(value As Boolean)
                _expanded = value
                Owner?.ElementChanged(Me)
            End Set
        End Property
    End Class

    Public Class AccordionControlAppearances
        Public ReadOnly Property Item As New StateAppearances
    End Class

    Public Class AccordionContextButtonOptions
        Public Property AllowGlyphSkinning As Boolean
    End Class

    Public Class HtmlTemplate
        Public Property Template As String = ""
        Public Property Styles As String = ""
    End Class

    Public Class AccordionHtmlTemplates
        Public ReadOnly Property Item As New HtmlTemplate
    End Class

    ''' <summary>A scrolling side panel: one header button per visible element, each expanded element's
    ''' content container laid out under its header.</summary>
    Public Class AccordionControl
        Inherits Panel
        Implements ISupportInitialize

        Private Const HeaderHeight As Integer = 28
        Private ReadOnly _headers As New Dictionary(Of AccordionControlElement, Button)
        Private _arranging As Boolean

        Public Sub New()
            Elements = New ItemList(Of AccordionControlElement)(Sub(el)
                                                                    el.Owner = Me
                                                                    ElementChanged(el)
                                                                End Sub)
            AutoScroll = True
        End Sub

        Public ReadOnly Property Elements As ItemList(Of AccordionControlElement)
        Public ReadOnly Property Appearance As New AccordionControlAppearances
        ''' <summary>
        ''' ContextButtonsOptions, HtmlTemplates, AllowGlyphSkinning and ScrollBarMode are only
        ''' stored and never read in this stub. DevExpress uses them when it renders the control:
        ''' HTML item templates, glyph skinning and the scroll bar mode.
        ''' </summary>
        Public ReadOnly Property ContextButtonsOptions As New AccordionContextButtonOptions
        Public ReadOnly Property HtmlTemplates As New AccordionHtmlTemplates
        Public Property AllowGlyphSkinning As DefaultBoolean = DefaultBoolean.Default
        Public Property ScrollBarMode As ScrollBarMode

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each el In Elements
                ElementChanged(el)
            Next
        End Sub

        ''' <summary>Makes or refreshes the header of an element and lays the panel out again.</summary>
        Friend Sub ElementChanged(el As AccordionControlElement)
            Dim header As Button = Nothing
            If Not _headers.TryGetValue(el, header) Then
                header = New Button With {.FlatStyle = FlatStyle.Flat, .TextAlign = ContentAlignment.MiddleLeft,
                                          .ImageAlign = ContentAlignment.MiddleLeft, .TextImageRelation = TextImageRelation.ImageBeforeText}
                header.FlatAppearance.BorderSize = 0
                AddHandler header.Click, Sub() el.Expanded = Not el.Expanded
                _headers.Add(el, header)
                Controls.Add(header)
            End If
            header.Text = el.Text
            header.Image = el.ImageOptions.Image
            Appearance.Item.Normal.ApplyTo(header)
            PerformLayout()
        End Sub

        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            If _arranging Then Return
            _arranging = True
            Try
                ' Twice: the scroll bars follow the height just set, then the panels take the width the bars leave.
                For i = 1 To 2
                    Arrange()
                    MyBase.OnLayout(levent)
                Next
            Finally
                _arranging = False
            End Try
        End Sub

        Private Sub Arrange()
            Dim y = AutoScrollPosition.Y
            Dim w = DisplayRectangle.Width
            For Each el In Elements
                Dim header = _headers(el)
                header.Visible = el.Visible
                If el.Visible Then
                    header.SetBounds(0, y, w, HeaderHeight)
                    y += HeaderHeight
                End If
                Dim cc = el.ContentContainer
                If cc Is Nothing Then Continue For
                If cc.Parent IsNot Me Then Controls.Add(cc)
                cc.Visible = el.Visible AndAlso el.Expanded
                If cc.Visible Then
                    cc.SetBounds(0, y, w, cc.Height)
                    y += cc.Height
                End If
            Next
            AutoScrollMinSize = New Size(0, y - AutoScrollPosition.Y)
        End Sub
    End Class

    ''' <summary>A page of a NavigationFrame.</summary>
    Public Class NavigationPageBase
        Inherits Panel

        Public Property Caption As String = ""
    End Class

    Public Class NavigationPage
        Inherits NavigationPageBase
    End Class

    ''' <summary>Shows one of its pages (SelectedPage) filling the frame.</summary>
    Public Class NavigationFrame
        Inherits Panel
        Implements ISupportInitialize

        Private _selected As NavigationPageBase

        Public Sub New()
            Pages = New ItemList(Of NavigationPageBase)(Sub(p)
                                                           If p.Parent IsNot Me Then Controls.Add(p)
                                                           ShowSelected()
                                                       End Sub)
        End Sub

        Public ReadOnly Property Pages As ItemList(Of NavigationPageBase)
        ''' <summary>
        ''' Only stored: this stub switches pages at once by setting Visible, unlike DevExpress,
        ''' which can animate the change from one page to the next.
        ''' </summary>
        Public Property AllowTransitionAnimation As DefaultBoolean = DefaultBoolean.Default

        Public Property SelectedPage As NavigationPageBase
            Get
                Return _selected
            End Get
            Set(value As NavigationPageBase)
                If value Is _selected Then Return
                _selected = value
                ShowSelected()
            End Set
        End Property

        Public Property SelectedPageIndex As Integer
            Get
                Return Pages.IndexOf(_selected)
            End Get
            Set(value As Integer)
                SelectedPage = If(value >= 0 AndAlso value < Pages.Count, Pages(value), Nothing)
            End Set
        End Property

        Friend Sub ShowSelected()
            For Each c As Control In Controls
                If TypeOf c Is NavigationPageBase Then
                    c.Dock = DockStyle.Fill
                    c.Visible = c Is _selected
                End If
            Next
        End Sub

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            ShowSelected()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ShowSelected()
        End Sub
    End Class

End Namespace
