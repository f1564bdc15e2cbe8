' Edits the background color and opacity of a text or image shape. Assigning CurrentShape copies
' the shape's values into the editors while a loading flag is set, so the change handlers ignore
' those programmatic updates. Later user edits flow back into the shape. The color picker and the
' dialog button both set txtColor, so each color change reaches the shape through the one
' ColorChanged handler.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.ColorPick.Picker
Imports DevExpress.XtraEditors.Repository

Public Class ucBackgroundProperties

    Private _CurrentShape As Annotater = Nothing
    Private _CanvasControl As CanvasFullDesigner = Nothing

    Private _ActiveCanvas As CanvasBase = Nothing
    ''' <summary>
    ''' True only while SetValues fills the editors; each change handler exits early while it is
    ''' set, so loading a shape neither writes back to it nor records history.
    ''' </summary>
    Private _Loading As Boolean = False
#Region "Properties"


    Private _Height As Integer = 86

    ''' <summary>
    ''' Gets or sets the shape whose background is edited.
    ''' </summary>
    Public Property CurrentShape() As Annotater
        Get
            Return _CurrentShape
        End Get
        Set(ByVal value As Annotater)
            If Not value Is _CurrentShape Then
                _CurrentShape = value
            End If
            ' Runs even when the same shape is reassigned, so reassigning refreshes the editors
            ' from the shape.
            SetValues()
        End Set
    End Property

    ''' <summary>
    ''' Sets or gets the Canvas object
    ''' </summary>
    Public Property CanvasControl() As CanvasFullDesigner
        Get
            Return _CanvasControl
        End Get
        Set(ByVal value As CanvasFullDesigner)
            _CanvasControl = value
        End Set
    End Property

    ''' <summary>
    ''' Sets or gets the active Canvas
    ''' </summary>
    Public Property ActiveCanvas() As CanvasBase
        Get
            Return _ActiveCanvas
        End Get
        Set(ByVal value As CanvasBase)
            _ActiveCanvas = value
        End Set
    End Property

#End Region
#Region "Methods"

    Private Sub SetValues()

        _Loading = True
        ' For Nothing or any shape type other than Text or Image, the editors keep whatever values
        ' they last showed.
        If CurrentShape Is Nothing Then
        ElseIf CurrentShape.AnnotaterType = Enums.ObjectModes.Text Or CurrentShape.AnnotaterType = Enums.ObjectModes.Image Then
            With CurrentShape
                txtOpacity.Value = .BackOpacity
                txtColor.Color = .BackColor
            End With
        Else
            'do nothing 
        End If

        _Loading = False
    End Sub

#End Region
    Private Sub txtColor_ColorChanged(sender As Object, e As EventArgs) Handles txtColor.ColorChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        CurrentShape.BackColor = txtColor.Color
        ' ActiveCanvas must be assigned before a color edit, because it is dereferenced here; only
        ' color changes record history, not opacity.
        ActiveCanvas.AddHistory()
    End Sub

    Private Sub txtOpacity_EditValueChanged(sender As Object, e As EventArgs) Handles txtOpacity.EditValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        ' Writes opacity only while the user is actively editing, so value changes made in code do
        ' not update the shape.
        If txtOpacity.IsEditorActive Then
            CurrentShape.BackOpacity = Convert.ToInt32(txtOpacity.Value)
        End If

    End Sub

    Private Sub cpColorPicker_SelectedColorChanged(sender As Object, e As EventArgs) Handles cpColorPicker.SelectedColorChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        ' Setting txtColor raises txtColor_ColorChanged, which applies the color to the shape and
        ' records history.
        txtColor.Color = cpColorPicker.SelectedColor
    End Sub

    Private Sub txtColor_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtColor.ButtonClick
        ' Button index 1 opens a picker dialog and index 2 sets the color to transparent.
        If e.Button.Index = 1 Then
            Dim rep As New RepositoryItemColorPickEdit
            rep.ColorDialogOptions.AllowTransparency = False
            ' The dialog starts from the current color's RGB with alpha forced to 255, and sender
            ' is late-bound, so .Color is resolved at run time.
            Dim frm As New FrmColorPicker(rep) With {.StartPosition = FormStartPosition.CenterScreen, .SelectedColor = Color.FromArgb(sender.Color.R, sender.Color.G, sender.Color.B), .TopMost = True}
            If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                sender.Color = frm.SelectedColor
            End If
            frm.Dispose()
        ElseIf e.Button.Index = 2 Then
            sender.Color = Color.Transparent
        End If

    End Sub
End Class
