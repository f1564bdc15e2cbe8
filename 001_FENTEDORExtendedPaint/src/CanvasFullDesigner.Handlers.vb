Imports DevExpress.XtraBars
Imports FENTEDOR.ExtendedPaint.Enums

''' <summary>
''' Handlers of the designer's bar items, boxes and canvas events that had none; each calls the
''' method that already does its action.
''' </summary>
Partial Public Class CanvasFullDesigner

#Region "History"

    Private Sub btnUndo_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnUndo.ItemClick
        cvPaint.Undo()
    End Sub

    Private Sub btnRedo_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnRedo.ItemClick
        cvPaint.Redo()
    End Sub

    ''' <summary>The menus and tool bars follow the history (an edit, an undo or a redo).</summary>
    Private Sub CvPaint_HistoryChanged() Handles cvPaint.HistoryChanged
        RefreshMenus()
    End Sub

#End Region

#Region "Zoom"

    ''' <summary>
    ''' The status bar's slider (10 to 190 %) sets the canvas zoom; the zoom items set the slider.
    ''' A value out of its range is brought back into it first.
    ''' </summary>
    Private Sub tbZoomDev_EditValueChanged(sender As Object, e As EventArgs) Handles tbZoomDev.EditValueChanged
        If Not IsNumeric(tbZoomDev.EditValue) Then Exit Sub
        Dim pc As Double = Math.Max(10, Math.Min(190, CDbl(tbZoomDev.EditValue)))
        If pc <> CDbl(tbZoomDev.EditValue) Then
            tbZoomDev.EditValue = pc
        ElseIf Math.Abs(cvPaint.ZoomFactor * 100 - pc) > 0.001 Then
            cvPaint.ZoomFactor = pc / 100
        End If
    End Sub

    ''' <summary>The presets' captions are their percentages ("25%" … "175%").</summary>
    Private Sub btnZoomPreset_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnZoom25P.ItemClick, btnZoom50P.ItemClick, btnZoom75P.ItemClick, btnZoom125P.ItemClick, btnZoom150P.ItemClick, btnZoom175P.ItemClick
        tbZoomDev.EditValue = CDbl(e.Item.Caption.TrimEnd("%"c))
    End Sub

    ''' <summary>The captions are the steps: "-10" and "+10".</summary>
    Private Sub btnZoomStep_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnZoomM10.ItemClick, btnZoomP10.ItemClick
        tbZoomDev.EditValue = CDbl(tbZoomDev.EditValue) + CDbl(e.Item.Caption)
    End Sub

#End Region

#Region "Position and size boxes"

    ''' <summary>
    ''' A box of the Tools bar changes the current layer: X and Y place its bounding box (as the
    ''' properties dialog does), W and H size it (the other side follows while it keeps its ratio)
    ''' and the angle turns it. A box only acts when its value differs from the layer's, so filling
    ''' the boxes from a layer changes nothing.
    ''' </summary>
    Private Sub txtX_EditValueChanged(sender As Object, e As EventArgs) Handles txtX.EditValueChanged, txtY.EditValueChanged, txtW.EditValueChanged, txtH.EditValueChanged, txtAngle.EditValueChanged
        Dim g As Annotater = cvPaint.CurrentAnnotator
        Dim box As BarEditItem = CType(sender, BarEditItem)
        If g Is Nothing OrElse Not IsNumeric(box.EditValue) Then Exit Sub
        Dim v As Single = CSng(box.EditValue)
        Dim now As Single = If(box Is txtX, g.MinX(), If(box Is txtY, g.MinY(), If(box Is txtW, g.ObjectWidth, If(box Is txtH, g.ObjectHeight, g.RotateAngle))))
        If Math.Abs(v - now) < 0.01 OrElse ((box Is txtW Or box Is txtH) AndAlso v < 1) Then Exit Sub
        g.IsLoading = True
        If box Is txtX Then
            g.Object_X += v - now
        ElseIf box Is txtY Then
            g.Object_Y += v - now
        ElseIf box Is txtW Then
            g.ObjectWidth = v
        ElseIf box Is txtH Then
            g.ObjectHeight = v
        Else
            g.RotateAngle = CInt(v)
        End If
        ApplyLayerChange(g)
    End Sub

    ''' <summary>The Tools bar's Align Mode: By Layer (0) or By Selection (1), kept by the canvas.</summary>
    Private Sub bbiAlignType_EditValueChanged(sender As Object, e As EventArgs) Handles bbiAlignType.EditValueChanged
        cvPaint.IsAlignBySlection = IsNumeric(bbiAlignType.EditValue) AndAlso CInt(bbiAlignType.EditValue) = 1
    End Sub

    Private Sub chkRatio_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles chkRatio.CheckedChanged
        Dim g As Annotater = cvPaint.CurrentAnnotator
        If g Is Nothing OrElse g.KeepRatio = chkRatio.Checked Then Exit Sub
        g.IsLoading = True
        g.KeepRatio = chkRatio.Checked
        ApplyLayerChange(g)
    End Sub

    ''' <summary>Rebuilds a layer changed while IsLoading was set, shows it with its handles, records it and refills the boxes.</summary>
    Private Sub ApplyLayerChange(ByVal g As Annotater)
        g.IsLoading = False
        g._Redraw = True
        g.BuildImage(False)
        cvPaint.Order(g)
        cvPaint.SetPointsCurrent()
        cvPaint.AssembleBitmap(False)
        cvPaint.AddHistory(ActionTypes.ChangeProperties)
        CvPaint_CheckProperties(g)
    End Sub

#End Region

#Region "Menus"

    ''' <summary>
    ''' One handler serves the File, Edit, Layers, Draw, Vectors and Quotes menus: the items follow
    ''' the canvas (an open project, the selection and the history) and the clipboard when a menu
    ''' opens.
    ''' </summary>
    Private Sub mnuFile_Popup(sender As Object, e As EventArgs) Handles mnuFile.Popup, mnuEdit.Popup, mnuLayer.Popup, mnuDraw.Popup, mnuVector.Popup, mnuQuotes.Popup
        RefreshMenus()
        btnPasteText.Enabled = cvPaint.IsProjectOpen AndAlso Clipboard.ContainsText()
        btnPasteImageFromClipboard.Enabled = cvPaint.IsProjectOpen AndAlso cvPaint.CanPasteFromClipboard()
    End Sub

    ''' <summary>
    ''' Enables the menu items from the canvas state. Many of them are on the tool bars too, so this
    ''' also runs when the history changes and when the canvas is sized (a new or opened project);
    ''' the clipboard is asked only when a menu opens.
    ''' </summary>
    Private Sub RefreshMenus()
        Dim isOpen As Boolean = cvPaint.IsProjectOpen
        Dim cur As Annotater = cvPaint.CurrentAnnotator
        For Each item As BarItem In {btnSave, btnSaveAs, btnExportPng, mnuExport, btnClose, btnSelectAll, btnResizeProject, btnChangeBackground, btnAddSvg, btnAddQuote, btnAddCover, btnQuoteLeft, btnQuoteRight}
            item.Enabled = isOpen
        Next
        For Each link As LinkPersistInfo In mnuDraw.LinksPersistInfo
            link.Item.Enabled = isOpen
        Next
        btnUndo.Enabled = isOpen AndAlso cvPaint.CanUndo()
        btnRedo.Enabled = isOpen AndAlso cvPaint.CanRedo()
        btnCopyText.Enabled = cur IsNot Nothing AndAlso cur.CanPasteText()
        btnSaveLayer.Enabled = cvPaint.CanSaveLayer()
        btnClearSelection.Enabled = cvPaint.CanClearSelection()
        btnRename.Enabled = cvPaint.CanRename()
        btnDuplicate.Enabled = cvPaint.CanDuplicate()
        btnRasterize.Enabled = cvPaint.CanRasterize()
        btnMerge.Enabled = cvPaint.CanMerge()
        btnDeleteLayers.Enabled = cvPaint.CanDelete()
        btnRestoreOriginalImage.Enabled = cur IsNot Nothing AndAlso cur.AnnotaterType = ObjectModes.Image
        mnuLignAlignmnen.Enabled = cvPaint.CanAlign()
        mnuAlignment.Enabled = cvPaint.CanAlign()
        mnuOrder.Enabled = cvPaint.CanArrange()
        mnuAlignToCurrent.Enabled = cvPaint.CanAlignToLayer()
        mnuAdjustSize.Enabled = cvPaint.CanAlignSizes()
        For Each item As BarItem In {bbiEqualH, bbiEqualV, btnRemHS, btnRemVS}
            item.Enabled = cvPaint.CanAdjustSpaces()
        Next
        btnEditSVG.Enabled = cur IsNot Nothing AndAlso cur.IsSVG
        btnExportSVG.Enabled = btnEditSVG.Enabled
        btnFitToProject.Enabled = isOpen AndAlso cur IsNot Nothing
    End Sub

    ''' <summary>The Vectors, Quotes and Help items whose work the old menu bar's twin items do.</summary>
    Private Sub TwinItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnExportSVG.ItemClick, btnAddQuote.ItemClick, btnAddCover.ItemClick, btnManual.ItemClick, btnVideoTutorial.ItemClick, btnTELVALIN.ItemClick, btnGraphicDesigner.ItemClick, btnTemplates.ItemClick
        With tbMainMenu
            Dim twins As New Dictionary(Of BarItem, ToolStripItem) From {
                {btnExportSVG, .mnuExportSvg}, {btnAddQuote, .btnAddQuotes}, {btnAddCover, .btnAddDarkCover},
                {btnManual, .btnHelpContent}, {btnVideoTutorial, .btnVideoTuts}, {btnTELVALIN, .btnTelvaLin},
                {btnGraphicDesigner, .btnGraphicDesigner}, {btnTemplates, .btnTemplateCenter}}
            twins(e.Item).PerformClick()
        End With
    End Sub

    ''' <summary>The current layer takes the project's size and place; its handles and boxes follow.</summary>
    Private Sub btnFitToProject_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnFitToProject.ItemClick
        If cvPaint.CurrentAnnotator Is Nothing Then Exit Sub
        FitImageToProject()
        cvPaint.SetPointsCurrent()
        cvPaint.AssembleBitmap(False)
        CvPaint_CheckProperties(cvPaint.CurrentAnnotator)
    End Sub

    Private Sub btnQuoteLeft_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnQuoteLeft.ItemClick
        cvPaint.AddSvgAnnotation(My.Resources.quote_left, "Quote Left")
    End Sub

    Private Sub btnQuoteRight_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnQuoteRight.ItemClick
        cvPaint.AddSvgAnnotation(My.Resources.get_quote, "Quote Right")
    End Sub

    ''' <summary>The project size in the status bar opens the project resize, where the mode offers it.</summary>
    Private Sub lblPrjSize_ItemClick(sender As Object, e As ItemClickEventArgs) Handles lblPrjSize.ItemClick
        If cvPaint.IsProjectOpen AndAlso btnResizeProject.Visibility <> BarItemVisibility.Never Then btnResizeProject.PerformClick()
    End Sub

#End Region

#Region "Canvas"

    ''' <summary>Files dragged over the canvas are copied in by cvPaint_DragDrop.</summary>
    Private Sub cvPaint_DragEnter(sender As Object, e As DragEventArgs) Handles cvPaint.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    ''' <summary>A sized canvas is a new, opened or resized project: the status bar and the menus follow it.</summary>
    Private Sub CvPaint_Sized(w As Integer, h As Integer) Handles cvPaint.CanvasResize
        GetProjectSize()
        RefreshMenus()
    End Sub

    ''' <summary>The canvas menu's Edit Shape shows the SVG colour panel for the current SVG layer.</summary>
    Private Sub CvPaint_EditShape() Handles cvPaint.EditShape
        Dim cur As Annotater = cvPaint.CurrentAnnotator
        If cur Is Nothing OrElse Not cur.IsSVG Then Exit Sub
        ucSvgColorEdit.Obj = cur
        gbSvgElement.Visible = True
        gbSvgElement.Expanded = True
    End Sub

#End Region

#Region "Folder template"

    ''' <summary>
    ''' Shows or hides the template list (the packs, in its zero-height row of the panel until now) in
    ''' a drop-down under the button; a click on a pack applies it (dgv00_ItemClick).
    ''' </summary>
    Private Sub btnSelectTemplate_Click(sender As Object, e As EventArgs) Handles btnSelectTemplate.Click
        If gcFolderIcon.Parent Is TableLayoutPanel3 Then
            TableLayoutPanel3.Controls.Remove(gcFolderIcon)
            gcFolderIcon.Dock = DockStyle.None
            gcFolderIcon.Size = New Size(TableLayoutPanel3.Width, 320)
            gcFolderIcon.Visible = True
        End If
        popOptions.Parent = btnSelectTemplate
        popOptions.UserControl = gcFolderIcon
        popOptions.IsVisible = Not popOptions.IsVisible
    End Sub

    ''' <summary>Puts the template layers back where and as large as FolderTemplate makes them.</summary>
    Private Sub btnRestoreSize_Click(sender As Object, e As EventArgs) Handles btnRestoreSize.Click
        Dim layers As List(Of Annotater) = cvPaint.gAnnotates.FindAll(Function(g) g.IsBaseLayer Or g.IsCover)
        If layers.Count = 0 Then Exit Sub
        For Each g As Annotater In layers
            g.IsLoading = True
            g.KeepRatio = False
            g.Object_X = 0
            g.Object_Y = 0
            g.ObjectWidth = 512
            g.ObjectHeight = 512
            g.KeepRatio = True
            g.IsLoading = False
            g._Redraw = True
            g.BuildImage(False)
        Next
        cvPaint.Order(cvPaint.CurrentAnnotator)
        cvPaint.SetPointsCurrent()
        cvPaint.AssembleBitmap(False)
        cvPaint.AddHistory(ActionTypes.ChangeProperties)
        If cvPaint.CurrentAnnotator IsNot Nothing Then cvPaint.CheckProp(cvPaint.CurrentAnnotator)
    End Sub

#End Region

End Class
