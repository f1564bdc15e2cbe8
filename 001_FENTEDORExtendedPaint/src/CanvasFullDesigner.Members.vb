Imports DevExpress.XtraBars
Imports FENTEDOR.ExtendedPaint.Enums

Partial Public Class CanvasFullDesigner

#Region "View"

    ''' <summary>
    ''' Zooms the canvas so the whole project fits the drawing area, inside the 15 px margin the
    ''' canvas keeps on each side and the zoom bar's range (10 to 190 %).
    ''' </summary>
    Public Sub ZoomFit()
        If cvPaint.Image Is Nothing Then Exit Sub
        Dim w As Double = Math.Max(1, pnlCanvasContainer.ClientSize.Width - 30)
        Dim h As Double = Math.Max(1, pnlCanvasContainer.ClientSize.Height - 30)
        cvPaint.ZoomFactor = Math.Max(0.1, Math.Min(1.9, Math.Min(w / cvPaint.Image.Width, h / cvPaint.Image.Height)))
        tbZoomDev.EditValue = cvPaint.ZoomFactor * 100
    End Sub

    ''' <summary>Shows the size of the open project (its image) in the status bar.</summary>
    Public Sub GetProjectSize()
        If cvPaint.Image Is Nothing Then
            lblPrjSize.Caption = "Project Size:"
        Else
            lblPrjSize.Caption = String.Format("Project Size: {0} x {1} px", cvPaint.Image.Width, cvPaint.Image.Height)
        End If
    End Sub

#End Region

#Region "Tools per selection"

    ''' <summary>The bar items the designer tags "Multi Object", with the menus that hold them.</summary>
    Public Sub MultiSelectTools(ByVal value As Boolean)
        SetTaggedTools("Multi Object", value)
        mnuAlignToCurrent.Enabled = value
        mnuAdjustSize.Enabled = value
    End Sub

    ''' <summary>
    ''' The bar items the designer tags "Single Object" (position and size boxes, rename,
    ''' duplicate, align, dock, order) and the layer commands for one layer.
    ''' </summary>
    Public Sub SingleSelectTools(ByVal value As Boolean)
        SetTaggedTools("Single Object", value)
        btnSaveLayer.Enabled = value
        btnRasterize.Enabled = value
        btnRestoreOriginalImage.Enabled = value AndAlso cvPaint.CurrentAnnotator IsNot Nothing AndAlso cvPaint.CurrentAnnotator.AnnotaterType = ObjectModes.Image
        mnuLignAlignmnen.Enabled = value
        mnuAlignment.Enabled = value
        mnuOrder.Enabled = value
    End Sub

    ''' <summary>Copy and paste of a layer's text.</summary>
    Public Sub TextSelectTools(ByVal value As Boolean)
        btnCopyText.Enabled = value
        btnPasteText.Enabled = value
    End Sub

    Private Sub SetTaggedTools(ByVal tag As String, ByVal value As Boolean)
        For Each item As BarItem In bmMain.Items
            If TypeOf item.Tag Is String AndAlso CStr(item.Tag) = tag Then item.Enabled = value
        Next
    End Sub

#End Region

#Region "Canvas events"

    ''' <summary>No layer is selected: layer tools off and the layer panels hidden.</summary>
    Private Sub CvPaint_NoneSelected() Handles cvPaint.NoneSelected
        MultiSelectTools(False)
        SingleSelectTools(False)
        TextSelectTools(False)
        CvPaint_CheckProperties(Nothing)
    End Sub

    ''' <summary>
    ''' A layer was selected: the one-layer tools while it is the only one, the multi-layer tools
    ''' once more are selected, the text tools for layers that hold text, and its panels.
    ''' </summary>
    Private Sub CvPaint_IsSelected(ByVal sender As Object) Handles cvPaint.IsSelected
        Dim obj As Annotater = TryCast(sender, Annotater)
        If obj Is Nothing Then obj = cvPaint.CurrentAnnotator
        If obj Is Nothing Then
            CvPaint_NoneSelected()
            Exit Sub
        End If
        Dim multi As Boolean = cvPaint.SelectedList.Count > 1
        MultiSelectTools(multi)
        SingleSelectTools(Not multi)
        TextSelectTools(Not multi AndAlso obj.CanPasteText())
        btnDeleteLayers.Enabled = True
        CvPaint_CheckProperties(obj)
    End Sub

    ''' <summary>
    ''' Shows the panels that fit the layer (the general, image, SVG, text, rich text, QR code, line,
    ''' polyline, shape and rating panels), hands the layer to them and fills the X, Y, W, H, angle
    ''' and ratio boxes. Nothing hides every layer panel.
    ''' </summary>
    Private Sub CvPaint_CheckProperties(ByVal obj As Annotater) Handles cvPaint.CheckProperties
        Dim t As ObjectModes = If(obj Is Nothing, ObjectModes.Text, obj.AnnotaterType)
        Dim has As Boolean = obj IsNot Nothing
        Dim isText As Boolean = has AndAlso t = ObjectModes.Text
        Dim isImage As Boolean = has AndAlso t = ObjectModes.Image
        Dim isPolyline As Boolean = has AndAlso (t = ObjectModes.PolyLine Or t = ObjectModes.Curve Or t = ObjectModes.Bezier)
        gbGeneral.Visible = isText Or isImage
        gbImage.Visible = isImage
        gbSvgElement.Visible = isImage AndAlso obj.IsSVG
        gbText.Visible = has AndAlso obj.CanPasteText()
        gbRTF.Visible = isText AndAlso obj.TextType = eTextType.HTML
        gbQR.Visible = has AndAlso t = ObjectModes.Barcode
        gbLine.Visible = has AndAlso t = ObjectModes.Line
        gbPolyLine.Visible = isPolyline
        gbProgress.Visible = has AndAlso t = ObjectModes.Rating
        gbPolygon.Visible = has AndAlso Not (isText Or isImage Or isPolyline Or t = ObjectModes.Line Or t = ObjectModes.Barcode Or t = ObjectModes.Rating)
        ucSvgColorEdit.Obj = If(gbSvgElement.Visible, obj, Nothing)
        If Not has Then Exit Sub

        If gbGeneral.Visible Then
            FillPanel(Sub() UcBackgroundProperties1.CurrentShape = obj)
            FillPanel(Sub() UcBorderProperties1.CurrentShape = obj)
        End If
        If gbImage.Visible Then FillPanel(Sub() UcImageProperties1.CurrentShape = obj)
        If gbText.Visible Then FillPanel(Sub() UcSimpleText1.CurrentShape = obj)
        If gbRTF.Visible Then FillPanel(Sub() UcRichTextProperties1.CurrentShape = obj)
        If gbQR.Visible Then FillPanel(Sub() UcBarcodeProperties1.CurrentShape = obj)
        If gbLine.Visible Then FillPanel(Sub() UcLineProperties1.CurrentShape = obj)
        If gbPolyLine.Visible Then FillPanel(Sub() UcPolylineProperties1.CurrentShape = obj)
        If gbPolygon.Visible Then FillPanel(Sub() UcPolygonProperties1.CurrentShape = obj)
        If gbProgress.Visible Then FillPanel(Sub() ucProgress.CurrentShape = obj)
        FillPanel(Sub() UcFiltersProperties1.CurrentShape = obj)

        txtX.EditValue = obj.MinX()
        txtY.EditValue = obj.MinY()
        txtW.EditValue = obj.ObjectWidth
        txtH.EditValue = obj.ObjectHeight
        txtAngle.EditValue = obj.RotateAngle
        chkRatio.Checked = obj.KeepRatio
    End Sub

    ''' <summary>A panel that can't read the layer keeps its old values; the others still fill.</summary>
    Private Shared Sub FillPanel(ByVal fill As Action)
        Try
            fill()
        Catch ex As Exception
            Debug.WriteLine("CheckProperties: " & ex.Message)
        End Try
    End Sub

    ''' <summary>The canvas menu asked to duplicate its current layer.</summary>
    Private Sub CvPaint_DuplicateLayer(ByVal obj As Annotater) Handles cvPaint.DuplicateLayer
        If obj IsNot Nothing Then DuplicateLayer()
    End Sub

    ''' <summary>
    ''' Edits the text of the current layer in frmNewText (text, fitted or normal drawing, right to
    ''' left). A rich-text layer is edited in its own panel, which is shown.
    ''' </summary>
    Private Sub CvPaint_EditTextContent() Handles cvPaint.EditTextContent
        Dim cur As Annotater = cvPaint.CurrentAnnotator
        If cur Is Nothing Then Exit Sub
        If cur.AnnotaterType = ObjectModes.Text AndAlso cur.TextType = eTextType.HTML Then
            gbRTF.Visible = True
            gbRTF.Expanded = True
            Exit Sub
        End If
        If Not cur.CanPasteText() Then Exit Sub
        Dim isText As Boolean = cur.AnnotaterType = ObjectModes.Text
        Using frm As New frmNewText
            frm.txtText.Text = cur.Text
            frm.chkRtl.Checked = cur.RTL
            frm.cbType.SelectedIndex = If(cur.TextType = eTextType.Fitted, 1, 0)
            frm.cbType.Enabled = isText
            If frm.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            cur.Text = frm.txtText.Text
            If isText Then cur.TextType = If(frm.cbType.SelectedIndex = 1, eTextType.Fitted, eTextType.Normal)
            cur.RTL = frm.chkRtl.Checked
        End Using
        cvPaint.Order(cur)
        cvPaint.AssembleBitmap(False)
        lstLayers.RefreshList()
        CvPaint_CheckProperties(cur)
    End Sub

#End Region

    ''' <summary>
    ''' Flips the folder template layers (base and cover) as the two boxes say: horizontally,
    ''' vertically or both. It also runs after the template layers are rebuilt.
    ''' </summary>
    Private Sub chkFHFolderIcon_CheckedChanged(sender As Object, e As EventArgs) Handles chkFHFolderIcon.CheckedChanged, chkFVFolderIcon.CheckedChanged
        Dim flip As BackgroundFlip = BackgroundFlip.None
        If chkFHFolderIcon.Checked AndAlso chkFVFolderIcon.Checked Then
            flip = BackgroundFlip.VerticalHorizontal
        ElseIf chkFHFolderIcon.Checked Then
            flip = BackgroundFlip.Horizontal
        ElseIf chkFVFolderIcon.Checked Then
            flip = BackgroundFlip.Vertical
        End If
        If cvPaint.gAnnotates Is Nothing Then Exit Sub
        Dim changed As Boolean = False
        For Each ga As Annotater In cvPaint.gAnnotates
            If (ga.IsBaseLayer Or ga.IsCover) AndAlso ga.BackgroundImageFlip <> flip Then
                ga.BackgroundImageFlip = flip
                changed = True
            End If
        Next
        If Not changed Then Exit Sub
        cvPaint.Order(cvPaint.CurrentAnnotator)
        cvPaint.AssembleBitmap(False)
    End Sub

End Class
