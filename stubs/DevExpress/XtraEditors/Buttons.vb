' Stand-in for the DevExpress WinForms control suite, which can't be had here: SimpleButton, CheckButton, LabelControl and PanelControl.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports XC = DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors

    Public Enum LabelAutoSizeMode
        [Default]
        None
        Vertical
    End Enum

    ''' <summary>The image options of a button: the image is shown where Location puts it.</summary>
    Public Class SimpleButtonImageOptions
        Inherits ImageOptions
    End Class

    ''' <summary>A push button (a WinForms Button) showing its ImageOptions.Image beside its text.</summary>
    Public Class SimpleButton
        Inherits Button

        Public Sub New()
            AddHandler ImageOptions.Changed, Sub() ShowImage()
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me)
        End Sub

        Public ReadOnly Property ImageOptions As New SimpleButtonImageOptions
        Public ReadOnly Property Appearance As New AppearanceObject
        ''' <summary>
        ''' This stub stores the controller but never reads it, so assigning one changes nothing. In
        ''' DevExpress, the controller's appearance and look-and-feel settings are applied to the
        ''' control.
        ''' </summary>
        Public Property StyleController As Object

        Private Sub ShowImage()
            Image = ImageOptions.Image
            Select Case ImageOptions.Location
                ' BottomCenter also puts the image above the text here, whereas DevExpress draws
                ' the image below the text for BottomCenter.
                Case ImageLocation.MiddleCenter, ImageLocation.TopCenter, ImageLocation.BottomCenter
                    ImageAlign = ContentAlignment.MiddleCenter
                    TextImageRelation = TextImageRelation.ImageAboveText
                Case ImageLocation.MiddleRight, ImageLocation.TopRight, ImageLocation.BottomRight
                    ImageAlign = ContentAlignment.MiddleRight
                    TextImageRelation = TextImageRelation.TextBeforeImage
                Case Else
                    ImageAlign = ContentAlignment.MiddleLeft
                    TextImageRelation = TextImageRelation.ImageBeforeText
            End Select
        End Sub
    End Class

    ''' <summary>A button that stays down while Checked; buttons of one parent with the same GroupIndex (0 or more)
    ''' keep exactly one checked.</summary>
    <DefaultEvent("CheckedChanged")>
    Public Class CheckButton
        Inherits SimpleButton

        Private _checked As Boolean

        Public Event CheckedChanged As EventHandler

        Public Property GroupIndex As Integer = -1

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                If value = _checked Then Return
                _checked = value
                If value AndAlso GroupIndex >= 0 AndAlso Parent IsNot Nothing Then
                    For Each other In Parent.Controls.OfType(Of CheckButton)()
                        If other IsNot Me AndAlso other.GroupIndex = GroupIndex Then other.Checked = False
                    Next
                End If
                Invalidate()
                OnCheckedChanged(EventArgs.Empty)
            End Set
        End Property

        Protected Overridable Sub OnCheckedChanged(e As EventArgs)
            RaiseEvent CheckedChanged(Me, e)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            If GroupIndex < 0 OrElse Not Checked Then Checked = Not Checked
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnPaint(pevent As PaintEventArgs)
            MyBase.OnPaint(pevent)
            If _checked Then
                Using br As New SolidBrush(Color.FromArgb(70, SystemColors.Highlight)), pen As New Pen(SystemColors.Highlight)
                    pevent.Graphics.FillRectangle(br, ClientRectangle)
                    pevent.Graphics.DrawRectangle(pen, 0, 0, Width - 1, Height - 1)
                End Using
            End If
        End Sub
    End Class

    ''' <summary>A text label (a WinForms Label); AutoSizeMode None keeps the designer's size.</summary>
    Public Class LabelControl
        Inherits Label

        Private _autoSizeMode As LabelAutoSizeMode

        Public Sub New()
            AutoSize = True
        End Sub

        Public Property StyleController As Object
        Public Property AllowHtmlString As Boolean

        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return _autoSizeMode
            End Get
            Set(value As LabelAutoSizeMode)
                _autoSizeMode = value
                ' In this stub, Vertical only turns AutoSize off, so the label keeps the height it
                ' was given. In DevExpress, Vertical keeps the width and grows the height to fit
                ' the wrapped text.
                AutoSize = value <> LabelAutoSizeMode.None AndAlso value <> LabelAutoSizeMode.Vertical
            End Set
        End Property

        ''' <summary>With AllowHtmlString the simple tags (&lt;b&gt;, &lt;br&gt; …) are taken out of the shown text.</summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If Not AllowHtmlString Then
                MyBase.OnPaint(e)
                Return
            End If
            Dim plain = Text.Replace("<br>", vbCrLf).Replace("<br/>", vbCrLf)
            ' Every remaining tag is simply removed, so bold, italic, colour and size tags change
            ' nothing in the drawn text. DevExpress renders that formatting.
            plain = System.Text.RegularExpressions.Regex.Replace(plain, "<[^>]+>", "")
            TextRenderer.DrawText(e.Graphics, plain, Font, ClientRectangle, ForeColor, TextFormatFlags.WordBreak)
        End Sub
    End Class

    ''' <summary>A container panel (a WinForms Panel).</summary>
    Public Class PanelControl
        Inherits Panel
        Implements System.ComponentModel.ISupportInitialize

        Public Property AllowTouchScroll As Boolean
        Public Property FireScrollEventOnMouseWheel As Boolean
        Public Property StyleController As Object
        Public ReadOnly Property Appearance As New AppearanceObject

        Public Sub New()
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me)
        End Sub

        ' The designer brackets its settings with these; a panel has nothing to defer.
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Shadows Property BorderStyle As Controls.BorderStyles
            Get
                ' Every style except NoBorder is drawn as a single line and reads back as Default,
                ' so a value such as Simple or Style3D is not returned as it was set. A DevExpress
                ' control returns the style that was set.
                Return If(MyBase.BorderStyle = Windows.Forms.BorderStyle.None, XC.BorderStyles.NoBorder, XC.BorderStyles.Default)
            End Get
            Set(value As Controls.BorderStyles)
                MyBase.BorderStyle = If(value = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder, Windows.Forms.BorderStyle.None, Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property
    End Class

End Namespace
