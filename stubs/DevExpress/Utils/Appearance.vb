' Stand-in for the DevExpress WinForms control suite, which can't be had here: appearance objects, shared enums and key shortcuts.
Imports System.ComponentModel

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum VertAlignment
        [Default]
        Center
    End Enum

    Public Enum ToolTipAnchor
        [Default]
    End Enum

    Public Enum Locations
        [Default]
        Top
    End Enum

    Public Enum GroupStyle
        [Default]
        Title
        Light
    End Enum

    ''' <summary>Which appearance values are taken instead of the parent's.</summary>
    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
    End Class

    ''' <summary>Colours, font and text options of a control part. Changed is raised on each change so the owner can apply it.</summary>
    Public Class AppearanceObject
        Private _backColor As Color = Color.Empty
        Private _foreColor As Color = Color.Empty
        Private _font As Font

        Public Event Changed As EventHandler

        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value
                Options.UseBackColor = Not value.IsEmpty
                OnChanged()
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(value As Color)
                _foreColor = value
                Options.UseForeColor = Not value.IsEmpty
                OnChanged()
            End Set
        End Property

        Public Property Font As Font
            Get
                Return If(_font, Control.DefaultFont)
            End Get
            Set(value As Font)
                _font = value
                Options.UseFont = value IsNot Nothing
                OnChanged()
            End Set
        End Property

        ''' <summary>Puts the used values on a WinForms control.</summary>
        Public Sub ApplyTo(c As Control)
            If Options.UseBackColor AndAlso Not _backColor.IsEmpty Then c.BackColor = _backColor
            If Options.UseForeColor AndAlso Not _foreColor.IsEmpty Then c.ForeColor = _foreColor
            If Options.UseFont AndAlso _font IsNot Nothing Then c.Font = _font
        End Sub

        Protected Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    <Serializable>
    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    ''' <summary>Appearance of an item in its normal state.</summary>
    Public Class StateAppearances
        Public ReadOnly Property Normal As New AppearanceObject
    End Class

    ''' <summary>A key combination that runs a command.</summary>
    Public Class KeyShortcut
        Public Sub New()
            Me.New(Keys.None)
        End Sub
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub
        Public ReadOnly Property Key As Keys
        Public Shared ReadOnly Property Empty As New KeyShortcut(Keys.None)
    End Class

End Namespace
