' Panel for editing a barcode annotation's fill color, background color and their opacities. The
' owner sets CanvasControl and ActiveCanvas, then assigns CurrentShape, which copies the shape's
' values into the editors while _Loading mutes the change handlers. User edits flow the other way:
' a swatch picker sets a color editor, whose ColorChanged handler writes the shape and records an
' undo step through ActiveCanvas.AddHistory. Editing the barcode content and restoring its
' original size are handed to CanvasControl.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ColorPick.Picker
Imports DevExpress.XtraEditors.Repository
Imports FENTEDOR.ColorPicker
Imports FENTEDOR.ExtendedPaint.CanvasBase
Imports FENTEDOR.ExtendedPaint.Enums

Public Class ucBarcodeProperties
#Region "Variables"
    Private _CurrentShape As Annotater = Nothing 'holds current shape
    Private _CanvasControl As CanvasFullDesigner = Nothing 'holds a pointer to the canvas control form that called this form
    ''' <summary>
    ''' Receives one history entry after each edit the user makes here. The handlers call it without
    ''' a null check, so it must be set before the panel is used.
    ''' </summary>
    Private _ActiveCanvas As CanvasBase = Nothing
    Private _Loading As Boolean = False 'toggles bypass of events.  Primarily used when loading values from the CurrentShape
    Private _Height As Integer = 207
#End Region
#Region "Properties"
    Public Property CurrentShape() As Annotater
        Get
            Return _CurrentShape
        End Get
        Set(ByVal Value As Annotater)
            If Not Value Is Me._CurrentShape Then
                Me._CurrentShape = Value
            End If
            ' Runs even when the same shape is assigned again, so reassigning refreshes the
            ' editors after the shape was changed elsewhere.
            Me.SetValues()
        End Set
    End Property

    Public Property CanvasControl() As CanvasFullDesigner
        Get
            Return _CanvasControl
        End Get
        Set(ByVal value As CanvasFullDesigner)
            _CanvasControl = value
        End Set
    End Property
    Public Property ActiveCanvas As CanvasBase
        Get
            Return _ActiveCanvas
        End Get
        Set(value As CanvasBase)
            _ActiveCanvas = value
        End Set
    End Property
#End Region
#Region "Functions"
    'sets controls based on values of the current shape
    Sub SetValues()
        Me._Loading = True 'temporarily turn off events
        If CurrentShape IsNot Nothing Then
            ' For any other shape type the editors keep whatever values they showed before.
            If CurrentShape.AnnotaterType = ObjectModes.Barcode Then
                Me.ceColorEdit.Color = Me.CurrentShape.ShapeFillColor
                Me.txtOpacity.Value = Me.CurrentShape.BarcodeOpacity

                Me.ceBackColor.Color = Me.CurrentShape.BarcodeBackColor
                Me.txtBackOpacity.Value = Me.CurrentShape.BarcodeBackOpacity
            End If
        End If
        Me._Loading = False 'turn them back on
    End Sub
#End Region
#Region "Events"
#Region "Form"
    Private Sub btnEditContent_Click(sender As Object, e As EventArgs) Handles btnEditContent.Click
        If CurrentShape Is Nothing = False Then
            If CurrentShape.AnnotaterType = ObjectModes.Barcode Then
                ' The panel only checks the shape type; CanvasControl must be set, and it performs
                ' the edit.
                CanvasControl.EditBarcode()
            End If
        End If
    End Sub

    Private Sub btnOriginalSize_Click(sender As Object, e As EventArgs) Handles btnOriginalSize.Click
        If CurrentShape Is Nothing = False Then
            If CurrentShape.AnnotaterType = ObjectModes.Barcode Then
                CanvasControl.BarcodeOriginalSize()
            End If
        End If
    End Sub
    Private Sub ceColorEdit_ColorChanged(sender As Object, e As EventArgs) Handles ceColorEdit.ColorChanged
        If _Loading = True Then Exit Sub
        If CurrentShape Is Nothing = True Then Exit Sub
        CurrentShape.ShapeFillColor = Me.ceColorEdit.Color
        ' Each fill color change adds exactly one history entry, including changes that come from
        ' the cpColor swatches.
        ActiveCanvas.AddHistory()
    End Sub

    Private Sub cpColor_SelectedColorChanged(sender As Object, e As EventArgs) Handles cpColor.SelectedColorChanged
        If _Loading = True Then Exit Sub
        ' Setting the editor raises its ColorChanged event, so the shape update and the history
        ' entry happen in ceColorEdit_ColorChanged, which also does the null check.
        ceColorEdit.Color = cpColor.SelectedColor
    End Sub

    Private Sub ceBackColor_ColorChanged(sender As Object, e As EventArgs) Handles ceBackColor.ColorChanged
        If _Loading = True Then Exit Sub
        If CurrentShape Is Nothing = True Then Exit Sub
        CurrentShape.BarcodeBackColor = Me.ceBackColor.Color
        ActiveCanvas.AddHistory()
    End Sub

    Private Sub cpBackColor_SelectedColorChanged(sender As Object, e As EventArgs) Handles cpBackColor.SelectedColorChanged
        If _Loading = True Then Exit Sub
        If CurrentShape Is Nothing = True Then Exit Sub
        ceBackColor.Color = cpBackColor.SelectedColor
    End Sub
    Private Sub txtOpacity_EditValueChanged(sender As Object, e As EventArgs) Handles txtOpacity.EditValueChanged
        If _Loading = True Then Exit Sub
        If CurrentShape Is Nothing = True Then Exit Sub
        ' Only a value the user is actively editing is written, so values set from code do not
        ' change the shape or add history.
        If txtOpacity.IsEditorActive Then
            CurrentShape.BarcodeOpacity = Convert.ToInt32(Me.txtOpacity.Value)
            ActiveCanvas.AddHistory()
        End If

    End Sub
    ''' <summary>
    ''' Button 1 opens the color dialog and button 2 makes the background transparent; other buttons
    ''' fall through.
    ''' </summary>
    Private Sub ceBackColor_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ceBackColor.ButtonClick
        If e.Button.Index = 1 Then
            Dim clrDialog As FrmColorPicker
            Dim rColorpicker As New RepositoryItemColorPickEdit
            With rColorpicker
                .ColorDialogOptions.AllowTransparency = False
            End With

            clrDialog = New FrmColorPicker(rColorpicker)
            clrDialog.StartPosition = FormStartPosition.CenterScreen
            ' The alpha channel is dropped, so the dialog starts from the opaque version of the
            ' current color. For example, ARGB (128, 10, 20, 30) opens as (255, 10, 20, 30).
            clrDialog.SelectedColor = Color.FromArgb(sender.Color.R, sender.Color.G, sender.Color.B)
            clrDialog.TopMost = True
            If clrDialog.ShowDialog(Me) = DialogResult.OK Then
                ' sender is typed as Object, so Color is resolved at run time. The assignment
                ' raises ColorChanged, which writes the shape and adds history.
                sender.Color = clrDialog.SelectedColor
            End If
            clrDialog.Dispose()
        ElseIf e.Button.Index = 2 Then
            sender.Color = Color.Transparent
        End If

    End Sub

    Private Sub txtBackOpacity_EditValueChanged(sender As Object, e As EventArgs) Handles txtBackOpacity.EditValueChanged
        If _Loading = True Then Exit Sub
        If CurrentShape Is Nothing = True Then Exit Sub
        ' Uses focus rather than IsEditorActive as the sign of a user edit, with the same goal of
        ' ignoring values set from code.
        If txtBackOpacity.Focused Then
            CurrentShape.BarcodeBackOpacity = Convert.ToInt32(Me.txtBackOpacity.Value)
            ActiveCanvas.AddHistory()

        End If
    End Sub

    ''' <summary>
    ''' Same dialog flow as the background editor, but this editor has no transparent button, so
    ''' only button 1 is handled.
    ''' </summary>
    Private Sub ceColorEdit_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ceColorEdit.ButtonClick
        If e.Button.Index = 1 Then
            Dim clrDialog As FrmColorPicker
            Dim rColorpicker As New RepositoryItemColorPickEdit
            With rColorpicker
                .ColorDialogOptions.AllowTransparency = False
            End With

            clrDialog = New FrmColorPicker(rColorpicker)
            clrDialog.StartPosition = FormStartPosition.CenterScreen
            clrDialog.SelectedColor = Color.FromArgb(sender.Color.R, sender.Color.G, sender.Color.B)
            clrDialog.TopMost = True
            If clrDialog.ShowDialog(Me) = DialogResult.OK Then
                sender.Color = clrDialog.SelectedColor
            End If
            clrDialog.Dispose()

        End If
    End Sub
#End Region
#End Region

End Class
