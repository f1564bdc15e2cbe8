' Edits the text-related properties of a single annotation shape on a canvas. Assigning
' CurrentShape copies the shape's RTF, opacity, right-to-left flag and margin into the editors.
' While that copy runs, _Loading blocks the change handlers. Opacity, right-to-left and margin
' edits go straight to the shape. Text edits wait for Apply, which compares them against the RTF
' snapshot kept in txtText.Tag.
Imports DevExpress.Utils
Imports DevExpress.XtraLayout.Utils
Imports FENTEDOR.BaseTools

Public Class ucRichTextProperties

    Private _CurrentShape As Annotater = Nothing
    Public Property CurrentShape As Annotater
        Get
            Return _CurrentShape
        End Get
        Set(value As Annotater)
            If value IsNot _CurrentShape Then _CurrentShape = value
            ' This runs even when the same shape is assigned again, so reassigning it reloads the
            ' editors from the shape.
            SetValues()
        End Set
    End Property

    Public Property CanvasControl As CanvasFullDesigner = Nothing
    Public Property ActiveCanvas As CanvasBase = Nothing

    Private _Loading As Boolean = False
    Private _Height As Integer = 182

    Private Sub SetValues()
        ' Setting the editors below raises their change events, and this flag makes those handlers
        ' return at once.
        _Loading = True
        If CurrentShape Is Nothing Then

        ElseIf CurrentShape.AnnotaterType = Enums.ObjectModes.Text Or CurrentShape.TextType = Enums.eTextType.HTML Then

            With CurrentShape
                txtText.RtfText = CurrentShape.RtfText
                ' Tag holds the unedited RTF as the baseline that Reset and Apply compare against.
                txtText.Tag = CurrentShape.RtfText
                txtOpacity.Value = .TextOpacity
                chkRtl.Checked = .IsRTL()
                txtMargin.ObjectPadding = .TextMargin
            End With

        Else

        End If
        _Loading = False
    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub

        ' An edit counts as a change only when the current RTF differs from the Tag baseline.
        If txtText.RtfText <> txtText.Tag Then
            If MessageBoxMdu.ShowMessage(Me.FindForm, "Reset Content", "Do you want to undo the changes?", Windows.Forms.MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                txtText.RtfText = txtText.Tag
            End If
        Else
            MessageBoxMdu.ShowMessage(Me.FindForm, "No Changes", "No changes has been made to your text.", Windows.Forms.MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub

        If txtText.RtfText <> txtText.Tag Then
            ' Painting is suspended while both text forms are written, so the canvas doesn't draw
            ' a half-updated shape. It resumes only after BuildImage has rebuilt the shape's
            ' image.
            ActiveCanvas.PreventPaint = True
            CurrentShape.IsLoading = True
            CurrentShape.RtfText = txtText.RtfText
            CurrentShape.Text = txtText.Text
            CurrentShape.IsLoading = False
            CurrentShape.BuildImage(False)
            ActiveCanvas.PreventPaint = False
            ActiveCanvas.AssembleBitmap(False)
            ActiveCanvas.AddHistory()
            ' The applied text becomes the new baseline, so a later Reset returns to this text
            ' rather than the text first loaded.
            txtText.Tag = txtText.RtfText
        Else
            MessageBoxMdu.ShowMessage(Me.FindForm, "No Changes", "No changes has been made to your text.", Windows.Forms.MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub txtOpacity_EditValueChanged(sender As Object, e As EventArgs) Handles txtOpacity.EditValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub

        ' Only values typed or spun by the user are pushed. Programmatic changes to the editor are
        ' ignored.
        If txtOpacity.IsEditorActive Then
            CurrentShape.TextOpacity = txtOpacity.Value
        End If
    End Sub

    Private Sub chkRtl_CheckedChanged(sender As Object, e As EventArgs) Handles chkRtl.CheckedChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub

        CurrentShape.SetTextRTL(chkRtl.Checked, True)
    End Sub

    Private Sub txtMargin_FontStyleChanged(sender As Object, e As EventArgs) Handles txtMargin.ObjectPaddingChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub

        CurrentShape.TextMargin = txtMargin.ObjectPadding
    End Sub


End Class
