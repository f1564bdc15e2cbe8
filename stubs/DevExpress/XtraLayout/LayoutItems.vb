' Stand-in for the DevExpress WinForms control suite, which can't be had here: the layout items (control items, groups, tabbed groups, empty space, separators).
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraLayout.Utils

    Public Enum LayoutVisibility
        Always
        Never
        OnlyInCustomization
    End Enum

    ''' <summary>Inner spacing of a layout item or group.</summary>
    Public Structure Padding
        Public Sub New(all As Integer)
            Me.New(all, all, all, all)
        End Sub
        Public Sub New(left As Integer, right As Integer, top As Integer, bottom As Integer)
            Me.Left = left
            Me.Right = right
            Me.Top = top
            Me.Bottom = bottom
        End Sub
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer
    End Structure

End Namespace

Namespace DevExpress.XtraLayout

    Public Enum SizeConstraintsType
        [Default]
        Custom
    End Enum

    Public Enum TextAlignModeItem
        UseParentOptions
        AutoSize
        CustomSize
    End Enum

    ''' <summary>A cell of a layout: its place in the designer (Location/Size inside its group), its caption and visibility.</summary>
    Public MustInherit Class BaseLayoutItem
        Inherits Component
        Implements ISupportInitialize

        Private _visibility As Utils.LayoutVisibility = Utils.LayoutVisibility.Always

        Public Property Name As String = ""
        Public Property Location As Point
        Public Property Size As Size
        Public Property Text As String = ""
        Public Property TextVisible As Boolean = True
        Public Property TextSize As Size
        Public Property MinSize As Size
        Public Property MaxSize As Size
        Public Property SizeConstraintsType As SizeConstraintsType
        Public Property AllowHotTrack As Boolean = True
        Public Property Padding As New Utils.Padding(2)

        ''' <summary>The group (or tabbed group) holding this item.</summary>
        Public Property Parent As BaseLayoutItem

        ''' <summary>Set on the root group and on the layout's hidden items.</summary>
        Friend Property OwnerControl As LayoutControl
        Friend Property IsHiddenItem As Boolean

        Public Property Visibility As Utils.LayoutVisibility
            Get
                Return _visibility
            End Get
            Set(value As Utils.LayoutVisibility)
                _visibility = value
                OnChanged()
            End Set
        End Property

        Public ReadOnly Property Owner As LayoutControl
            Get
                Return If(OwnerControl, Parent?.Owner)
            End Get
        End Property

        ''' <summary>True when the item takes no room at run time (Visibility, a hidden group or the hidden-items list).</summary>
        Friend Function IsCollapsed() As Boolean
            If IsHiddenItem OrElse _visibility = Utils.LayoutVisibility.Never OrElse _visibility = Utils.LayoutVisibility.OnlyInCustomization Then Return True
            Return Parent IsNot Nothing AndAlso Parent.IsCollapsed()
        End Function

        ''' <summary>True when the item sits on a tab page that is not selected.</summary>
        Friend Function IsTabHidden() As Boolean
            Dim tabs = TryCast(Parent, TabbedControlGroup)
            If tabs IsNot Nothing AndAlso tabs.SelectedTabPage IsNot Me Then Return True
            Return Parent IsNot Nothing AndAlso Parent.IsTabHidden()
        End Function

        Protected Sub OnChanged()
            Owner?.OnItemChanged()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            OnChanged()
        End Sub
    End Class

    ''' <summary>An item that holds a control, with a caption to its left or above.</summary>
    Public Class LayoutControlItem
        Inherits BaseLayoutItem

        Private _contentVisible As Boolean = True

        Public Property Control As Control
        Public Property ContentVertAlignment As VertAlignment
        Public Property TextAlignMode As TextAlignModeItem
        Public Property TextLocation As Locations
        Public Property TextToControlDistance As Integer = 5

        ''' <summary>False hides the control and caption but keeps their room.</summary>
        Public Property ContentVisible As Boolean
            Get
                Return _contentVisible
            End Get
            Set(value As Boolean)
                _contentVisible = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class EmptySpaceItem
        Inherits BaseLayoutItem
    End Class

    Public Class SimpleSeparator
        Inherits BaseLayoutItem
    End Class

    ''' <summary>A group of items, drawn with a frame and caption unless GroupBordersVisible is False.</summary>
    Public Class LayoutControlGroup
        Inherits BaseLayoutItem

        Public Sub New()
            Items = New ItemList(Of BaseLayoutItem)(Sub(i) i.Parent = Me)
            AddHandler Items.Changed, Sub() OnChanged()
        End Sub

        Public ReadOnly Property Items As ItemList(Of BaseLayoutItem)
        Public Property GroupBordersVisible As Boolean = True
        Public Property EnableIndentsWithoutBorders As DefaultBoolean
        Public Property GroupStyle As GroupStyle
    End Class

    ''' <summary>A group whose pages (groups) show one at a time under tab headers.</summary>
    Public Class TabbedControlGroup
        Inherits BaseLayoutItem

        Private _selected As LayoutControlGroup

        Public Sub New()
            TabPages = New ItemList(Of BaseLayoutItem)(Sub(i) i.Parent = Me)
            AddHandler TabPages.Changed, Sub() OnChanged()
        End Sub

        Public ReadOnly Property TabPages As ItemList(Of BaseLayoutItem)

        Public Property SelectedTabPage As LayoutControlGroup
            Get
                Return If(_selected, TryCast(TabPages.FirstOrDefault(), LayoutControlGroup))
            End Get
            Set(value As LayoutControlGroup)
                _selected = value
                OnChanged()
            End Set
        End Property

        Public Property SelectedTabPageIndex As Integer
            Get
                Return TabPages.IndexOf(SelectedTabPage)
            End Get
            Set(value As Integer)
                SelectedTabPage = TryCast(TabPages(value), LayoutControlGroup)
            End Set
        End Property
    End Class

End Namespace
