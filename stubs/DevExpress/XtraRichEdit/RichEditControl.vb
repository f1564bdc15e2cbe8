' Stand-in for the DevExpress WinForms control suite, which can't be had here: the rich-text editor (a WinForms RichTextBox underneath).

Namespace DevExpress.XtraRichEdit

    Public Enum RichEditViewType
        PrintLayout
        Simple
    End Enum

    Public Enum DocumentLayoutUnit
        Document
        Pixel
    End Enum

    Public Enum DocumentFormat
        Undefined
        PlainText
    End Enum

    Public Class DocumentSaveOptions
        Public Property CurrentFormat As DocumentFormat
    End Class

    Public Class RichEditControlOptions
        Public ReadOnly Property DocumentSaveOptions As New DocumentSaveOptions
    End Class

    ''' <summary>The simple view's colours: its BackColor is the editor's.</summary>
    Public Class SimpleView
        Private ReadOnly _owner As RichEditControl
        Friend Sub New(owner As RichEditControl)
            _owner = owner
        End Sub
        Public Property BackColor As Color
            Get
                Return _owner.BackColor
            End Get
            Set(value As Color)
                _owner.BackColor = value
            End Set
        End Property
    End Class

    Public Class RichEditViews
        Friend Sub New(owner As RichEditControl)
            SimpleView = New SimpleView(owner)
        End Sub
        Public ReadOnly Property SimpleView As SimpleView
    End Class

    ''' <summary>A rich-text box whose RtfText reads back exactly what was set until the user edits the text.</summary>
    Public Class RichEditControl
        Inherits RichTextBox

        Private _rtfText As String
        Private _setting As Boolean

        Public Sub New()
            Views = New RichEditViews(Me)
        End Sub

        Public ReadOnly Property Options As New RichEditControlOptions
        Public ReadOnly Property Views As RichEditViews
        Public Property ActiveViewType As RichEditViewType
        Public Property LayoutUnit As DocumentLayoutUnit

        ''' <summary>The document as RTF; plain text set here is shown as such.</summary>
        Public Property RtfText As String
            Get
                Return If(_rtfText, Rtf)
            End Get
            Set(value As String)
                _setting = True
                Try
                    If value IsNot Nothing AndAlso value.TrimStart().StartsWith("{\rtf") Then Rtf = value Else Text = value
                Finally
                    _setting = False
                End Try
                _rtfText = value
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If Not _setting Then _rtfText = Nothing
        End Sub

        ''' <summary>A click puts the focus in the box, as in the editor it stands in for.</summary>
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If Not Focused Then Focus()
            MyBase.OnMouseDown(e)
        End Sub
    End Class

End Namespace
