' Routes the designer's ribbon and menu item clicks to the canvas control cvPaint, the layer list
' lstLayers, the zoom editor tbZoomDev, the helper module mduCodes, or document methods of this
' same partial class. Most handlers are a single call, and cvPaint is the shared state they all
' act on. Handlers that add content or change the document often first drop the current annotation
' selection. Open and resize then copy the canvas image's pixel size back into ProjectDimensions.
' The shape items create annotations with fixed default colors and sizes, and the JPEG exports
' save a color-mode setting before writing the file.
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Columns
Imports FENTEDOR.BaseTools
Imports QRCoder.QRCodeGenerator
Imports Svg
Partial Public Class CanvasFullDesigner
    Inherits DevExpress.XtraEditors.XtraUserControl


#Region "Menus and tools click"


    ''' <summary>
    ''' Opens a document and then brings the project size back in line with what was loaded. The
    ''' order matters: the selection is released before the canvas content is replaced, and the size
    ''' sync runs only after OpenDoc and GetProjectSize have finished.
    ''' </summary>
    Private Sub btnOpen_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOpen.ItemClick
        ' Drops the active annotation before the document changes, so no selection from the old
        ' document is carried over into the new one.
        cvPaint.UnselectCurrentAnotate()
        Me.OpenDoc
        GetProjectSize()
        ' Copies the pixel size of the loaded canvas image into ProjectDimensions. When nothing
        ' was loaded and Image is Nothing, the dimensions are left as they were.
        If cvPaint.Image IsNot Nothing Then cvPaint.ProjectDimensions.SetSizeInPx(cvPaint.Image.Size)
    End Sub


    ''' <summary>
    ''' Save and Save As go to separate document methods of this class, so their behaviour for a
    ''' document that has never been saved is decided there, not here.
    ''' </summary>
    Private Sub btnSave_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
        Me.SaveDoc()
    End Sub

    Private Sub btnSaveAs_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSaveAs.ItemClick
        Me.SaveAsDoc()
    End Sub

    ''' <summary>
    ''' The PNG, TIFF and bitmap exports all share SaveAs and differ only in the ImageFormat passed.
    ''' The JPEG items below also change a stored setting first.
    ''' </summary>
    Private Sub bbiExportPng_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExportPng.ItemClick
        Me.SaveAs(Imaging.ImageFormat.Png)
    End Sub

    Private Sub btnExportTIFF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExportTIFF.ItemClick
        Me.SaveAs(Imaging.ImageFormat.Tiff)
    End Sub

    Private Sub btnExportBitmap_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExportBitmap.ItemClick
        Me.SaveAs(Imaging.ImageFormat.Bmp)
    End Sub

    ''' <summary>
    ''' Plain JPEG export. The only difference from the CMYK item is the empty ColorMode string
    ''' written here. It is persisted with SaveSettings before SaveAs runs, and it remains stored
    ''' after the export.
    ''' </summary>
    Private Sub btnExportJPG_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExportJPG.ItemClick
        mduCodes.Settings.ColorMode = ""
        mduCodes.Settings.SaveSettings()
        Me.SaveAs(Imaging.ImageFormat.Jpeg)
    End Sub
    ''' <summary>
    ''' CMYK JPEG export. It calls the same SaveAs(Jpeg) as the plain item, so the CMYK output
    ''' depends on the "CMYK" ColorMode value saved just before the call.
    ''' </summary>
    Private Sub btnExportJPG_CMYK_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExportJPG_CMYK.ItemClick
        mduCodes.Settings.ColorMode = "CMYK"
        mduCodes.Settings.SaveSettings()
        Me.SaveAs(Imaging.ImageFormat.Jpeg)
    End Sub

    ''' <summary>
    ''' PDF export is done entirely in mduCodes, which receives the whole designer control so it can
    ''' reach the canvas itself.
    ''' </summary>
    Private Sub btnExportPDF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExportPDF.ItemClick
        mduCodes.ExportAsPDF(Me)
    End Sub

    Private Sub btnClose_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClose.ItemClick
        Me.CloseDoc()
    End Sub

    ''' <summary>
    ''' The designer does not close the application itself. It raises CloseApplication and leaves
    ''' the shutdown to whatever handles that event.
    ''' </summary>
    Private Sub btnExit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExit.ItemClick
        RaiseEvent CloseApplication()
    End Sub

    ''' <summary>
    ''' Text copy and paste are both handled in mduCodes, with the designer passed in. Nothing on
    ''' the canvas is changed here directly.
    ''' </summary>
    Private Sub btnCopyText_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCopyText.ItemClick
        mduCodes.CopyText(Me)
    End Sub

    Private Sub btnPasteText_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPasteText.ItemClick
        mduCodes.PasteText(Me)
    End Sub

    ''' <summary>
    ''' Adds the clipboard image as a new annotation called "ClipboardImage" and records it in the
    ''' history.
    ''' </summary>
    Private Sub btnPasteImageFromClipboard_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPasteImageFromClipboard.ItemClick
        ' Any exception during the paste is discarded (MakingChange is set back), so a failed
        ' clipboard read or annotation build leaves the user with no message. When the clipboard
        ' holds no image, the click does nothing.
        Try
            If Clipboard.ContainsImage Then
                ' MakingChange is raised across the build steps and cleared before AddHistory. The
                ' history entry is written only after the annotation was added, built and
                ' assembled without an exception. If any step throws, AddHistory is never reached.
                cvPaint.MakingChange = True
                cvPaint.AddAnnotation(Clipboard.GetImage(), "ClipboardImage")
                ' Builds the new current annotator's image right after AddAnnotation. This relies
                ' on AddAnnotation having made the pasted image the CurrentAnnotator.
                cvPaint.CurrentAnnotator.BuildImage(True)
                cvPaint.Invalidate()
                ' Invalidate schedules a repaint of the control. AssembleBitmap(False) then
                ' recomposes the canvas bitmap so that it includes the pasted layer.
                cvPaint.AssembleBitmap(False)
                cvPaint.MakingChange = False
                ' The history entry is recorded as ChangeProperties with both payload arguments
                ' left as Nothing.
                cvPaint.AddHistory(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)

            End If
        Catch ex As Exception
            cvPaint.MakingChange = False
        End Try
    End Sub
    ''' <summary>
    ''' Saves the current layer as a separate image file. Which layer is saved, and what happens
    ''' when none is selected, are decided inside cvPaint.SaveLayerAsImage.
    ''' </summary>
    Private Sub btnSaveLayer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSaveLayer.ItemClick
        cvPaint.SaveLayerAsImage()
    End Sub

    ''' <summary>
    ''' Selection is changed through lstLayers, not cvPaint, so the layer list drives which
    ''' annotations count as selected.
    ''' </summary>
    Private Sub btnSelectAll_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSelectAll.ItemClick
        lstLayers.SelectAllLayers()
    End Sub

    Private Sub btnClearSelection_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClearSelection.ItemClick
        lstLayers.ClearSelection()
    End Sub

    ''' <summary>
    ''' Resizes the project through mduCodes, then repeats the size sync used after opening a
    ''' document.
    ''' </summary>
    Private Sub btnResizeProject_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnResizeProject.ItemClick
        mduCodes.ResizeTheProject(Me)
        ' Keeps ProjectDimensions equal to the canvas image's pixel size after a resize. It is
        ' skipped when the canvas has no image.
        If cvPaint.Image IsNot Nothing Then cvPaint.ProjectDimensions.SetSizeInPx(cvPaint.Image.Size)
    End Sub
    Private Sub btnChangeBackground_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnChangeBackground.ItemClick
        mduCodes.ChangeTheBackground(Me)
    End Sub

    ''' <summary>
    ''' Opens a new ucProject options dialog on each click. The dialog is shown with the canvas
    ''' colors and transparency already filled in.
    ''' </summary>
    Private Sub btnOptions_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOptions.ItemClick
        Dim frmoptions As New ucProject()
        frmoptions.CanvasControl = Me
        ' These handlers let the options dialog start a PNG save, a PDF export or a project resize
        ' while it is still open, using this designer's ucProject handlers.
        AddHandler frmoptions.SaveAsPng, AddressOf ucProjectControl_SaveAsPng
        AddHandler frmoptions.SaveAsPDF, AddressOf ucProjectControl_SaveAsPDF
        AddHandler frmoptions.ResizeProject, AddressOf ucProjectControl_ResizeProject
        Dim dr As DialogResult
        ' Loads the drawing-area color, the canvas back color and the transparency flag into the
        ' dialog, so it opens showing the current values.
        frmoptions.ceDrawingArea.Color = Me.CanvasAreaColor
        frmoptions.ceCancvasBackColor.Color = Me.CanvasBackColor
        frmoptions.chkCanvasTransparent.Checked = Me.CanvasTransparent

        dr = frmoptions.ShowDialog
        ' The three values are copied back only on OK. Any other result leaves the canvas settings
        ' unchanged, even if the user edited them in the dialog.
        If dr = DialogResult.OK Then
            Me.CanvasAreaColor = frmoptions.ceDrawingArea.Color
            Me.CanvasBackColor = frmoptions.ceCancvasBackColor.Color
            Me.CanvasTransparent = frmoptions.chkCanvasTransparent.Checked
        End If
    End Sub
    ''' <summary>
    ''' Two items, ZoomIn and ZoomP5, share this handler. It raises the zoom editor's value by a
    ''' fixed step of 5, so a zoom of 100 becomes 105. The cvPaint check only guards against the
    ''' canvas being absent; the change is applied to tbZoomDev.
    ''' </summary>
    Private Sub btnZoomIn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnZoomIn.ItemClick, btnZoomP5.ItemClick
        If Me.cvPaint IsNot Nothing Then
            With Me.tbZoomDev
                ' EditValue is typed Object, so += 5 is resolved at run time against the editor's
                ' stored value. This handler does no range check of its own.
                .EditValue += 5
            End With

        End If
    End Sub

    ''' <summary>
    ''' Zoom out, shared by ZoomOut and ZoomM5. It lowers the editor value by 5, so 100 becomes 95.
    ''' No lower limit is applied in this handler.
    ''' </summary>
    Private Sub btnZoomOut_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnZoomOut.ItemClick, btnZoomM5.ItemClick
        If Me.cvPaint IsNot Nothing Then
            With Me.tbZoomDev
                .EditValue -= 5
            End With

        End If
    End Sub
    ''' <summary>
    ''' Sets the zoom editor to exactly 100, whatever the current value is. Two items share this
    ''' handler.
    ''' </summary>
    Private Sub btnZoom100pc_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnZoom100pc.ItemClick, btnZoom100C.ItemClick
        If Me.cvPaint IsNot Nothing Then Me.tbZoomDev.EditValue = 100
    End Sub

    ''' <summary>
    ''' Fit-to-window zoom is worked out in ZoomFit. Unlike the other zoom items, this handler has
    ''' no cvPaint check here.
    ''' </summary>
    Private Sub btnZoomdFit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnZoomdFit.ItemClick, btnZoomFitS.ItemClick
        Me.ZoomFit
    End Sub

    Private Sub btnRename_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRename.ItemClick
        Me.RenameLayer
    End Sub


    ''' <summary>
    ''' Duplication runs only when there is a current annotator, so with nothing selected the click
    ''' does nothing.
    ''' </summary>
    Private Sub btnDuplicate_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDuplicate.ItemClick
        If cvPaint.CurrentAnnotator IsNot Nothing Then Me.DuplicateLayer()
    End Sub

    ''' <summary>
    ''' Rasterize has no selection check in this handler. Any requirement for a selected layer is
    ''' left to RasterizeLayer.
    ''' </summary>
    Private Sub btnRasterize_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRasterize.ItemClick
        Me.RasterizeLayer
    End Sub

    ''' <summary>
    ''' Merging needs at least two selected annotations. With zero or one selected, JoinLayers is
    ''' not called.
    ''' </summary>
    Private Sub btnMerge_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMerge.ItemClick
        If cvPaint.SelectedList.Count > 1 Then cvPaint.JoinLayers
    End Sub

    ''' <summary>
    ''' Asks for Yes/No confirmation through MessageBoxMdu, with the designer's form as the owner,
    ''' before anything is deleted.
    ''' </summary>
    Private Sub btnDeleteLayers_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDeleteLayers.ItemClick
        Dim dr As DialogResult = MessageBoxMdu.ShowMessage(Me.FindForm, "Delete Layers", "Do you want to delete the selected layer(s)?", MessageBoxButtons.YesNo)
        ' Only a Yes answer deletes. No leaves every layer in place.
        If dr = DialogResult.Yes Then cvPaint.DeleteAnnotation()
    End Sub

    ''' <summary>
    ''' Restores the original size only when the current annotator is an image. Any exception raised
    ''' while checking or restoring is discarded, and the user sees no message.
    ''' </summary>
    Private Sub btnRestoreOriginalImage_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRestoreOriginalImage.ItemClick
        Try
            If Me.cvPaint.CurrentAnnotator IsNot Nothing Then
                ' Other annotator types such as shapes or text are skipped silently.
                If Me.cvPaint.CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Image Then
                    Me.RestoreOriginalSize()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The dock items from here to BottomRight all call AlignToBoundries. Each passes a different
    ''' CanvasBase.Alignments value: first the edges and centre lines, then the nine grid positions
    ''' from TopLeft to BottomRight.
    ''' </summary>
    Private Sub btnDockTop_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDockTop.ItemClick
        cvPaint.AlignToBoundries(CanvasBase.Alignments.Top)
    End Sub
    Private Sub btnDockMiddle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDockMiddle.ItemClick
        cvPaint.AlignToBoundries(CanvasBase.Alignments.Middle)
    End Sub
    Private Sub btnDockBottom_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDockBottom.ItemClick
        cvPaint.AlignToBoundries(CanvasBase.Alignments.Bottom)
    End Sub
    Private Sub btnDockLeft_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDockLeft.ItemClick
        cvPaint.AlignToBoundries(CanvasBase.Alignments.Left)
    End Sub
    Private Sub btnDockCenter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDockCenter.ItemClick
        cvPaint.AlignToBoundries(CanvasBase.Alignments.Center)
    End Sub

    Private Sub btnDockRight_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDockRight.ItemClick
        cvPaint.AlignToBoundries(CanvasBase.Alignments.Right)
    End Sub

    ''' <summary>
    ''' The grid positions use compound values such as TopLeft. They are separate enum members from
    ''' the single-edge values used by the dock items above.
    ''' </summary>
    Private Sub btnTopLeft_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTopLeft.ItemClick
        cvPaint.AlignToBoundries(CanvasBase.Alignments.TopLeft)
    End Sub

    Private Sub btnTopCenter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTopCenter.ItemClick
        cvPaint.AlignToBoundries(CanvasBase.Alignments.TopCenter)
    End Sub

    Private Sub btnTopRight_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTopRight.ItemClick
        cvPaint.AlignToBoundries(CanvasBase.Alignments.TopRight)
    End Sub

    Private Sub btnMiddleLeft_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMiddleLeft.ItemClick
        cvPaint.AlignToBoundries(CanvasBase.Alignments.MiddleLeft)
    End Sub

    Private Sub btnMiddleCenter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMiddleCenter.ItemClick
        cvPaint.AlignToBoundries(CanvasBase.Alignments.MiddleCenter)
    End Sub

    Private Sub btnMiddleRight_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMiddleRight.ItemClick
        cvPaint.AlignToBoundries(CanvasBase.Alignments.MiddleRight)
    End Sub

    Private Sub btnBottomLeft_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBottomLeft.ItemClick
        cvPaint.AlignToBoundries(CanvasBase.Alignments.BottomLeft)
    End Sub

    Private Sub btnBottomCenter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBottomCenter.ItemClick
        cvPaint.AlignToBoundries(CanvasBase.Alignments.BottomCenter)
    End Sub

    Private Sub btnBottomRight_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBottomRight.ItemClick
        cvPaint.AlignToBoundries(CanvasBase.Alignments.BottomRight)
    End Sub
    ''' <summary>
    ''' Z-order items. Bring-to-front and send-to-back move the annotation to the end of the stack,
    ''' while forward and backward move it one step. All four act on cvPaint's current selection.
    ''' </summary>
    Private Sub btnBringToFront_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBringToFront.ItemClick
        cvPaint.BringToFrontAnnotation
    End Sub

    Private Sub btnBringForward_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBringForward.ItemClick
        cvPaint.BringForeward
    End Sub

    Private Sub btnSendBackward_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSendBackward.ItemClick
        cvPaint.SendBackward
    End Sub

    Private Sub btnSendToBack_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSendToBack.ItemClick
        cvPaint.SendToBackAnnotation
    End Sub
    ''' <summary>
    ''' Alignment relative to other annotations uses AlignToAnnotator with
    ''' CanvasBase.AnnotatorAlignments. This is a different enum from the Alignments values used by
    ''' the dock items.
    ''' </summary>
    Private Sub btnAlignToLeft_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAlignToLeft.ItemClick
        cvPaint.AlignToAnnotator(CanvasBase.AnnotatorAlignments.Left)
    End Sub

    ''' <summary>
    ''' This item, AlignToCenter, sends Center. The similarly named btnAlignToCenter further down
    ''' sends MiddleCenter, so the two items are not interchangeable.
    ''' </summary>
    Private Sub AlignToCenter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles AlignToCenter.ItemClick
        cvPaint.AlignToAnnotator(CanvasBase.AnnotatorAlignments.Center)
    End Sub

    Private Sub btnAlignToRight_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAlignToRight.ItemClick
        cvPaint.AlignToAnnotator(CanvasBase.AnnotatorAlignments.Right)
    End Sub

    Private Sub btnAlignToTop_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAlignToTop.ItemClick
        cvPaint.AlignToAnnotator(CanvasBase.AnnotatorAlignments.Top)
    End Sub

    Private Sub btnAlignToMiddle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAlignToMiddle.ItemClick
        cvPaint.AlignToAnnotator(CanvasBase.AnnotatorAlignments.Middle)
    End Sub

    Private Sub btnAlignToBottom_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAlignToBottom.ItemClick
        cvPaint.AlignToAnnotator(CanvasBase.AnnotatorAlignments.Bottom)
    End Sub
    ''' <summary>
    ''' btnAlignToCenter passes MiddleCenter, unlike the AlignToCenter item, which passes Center.
    ''' </summary>
    Private Sub btnAlignToCenter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAlignToCenter.ItemClick
        cvPaint.AlignToAnnotator(CanvasBase.AnnotatorAlignments.MiddleCenter)
    End Sub
    ''' <summary>
    ''' The size-matching items share AlignSizes and pass Width, Height, or WidthHeight for both.
    ''' </summary>
    Private Sub btnSameWidth_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSameWidth.ItemClick
        cvPaint.AlignSizes(CanvasBase.SizeAlignment.Width)
    End Sub

    Private Sub btnSameHeight_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSameHeight.ItemClick
        cvPaint.AlignSizes(CanvasBase.SizeAlignment.Height)
    End Sub

    Private Sub btnSameSize_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSameSize.ItemClick
        cvPaint.AlignSizes(CanvasBase.SizeAlignment.WidthHeight)
    End Sub
    ''' <summary>
    ''' The equal-spacing and spacing-removal items also go through AlignToAnnotator. They pass
    ''' EqualHor, EqualVer, RemoveHor or RemoveVer rather than a position.
    ''' </summary>
    Private Sub bbiEqualH_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiEqualH.ItemClick
        cvPaint.AlignToAnnotator(CanvasBase.AnnotatorAlignments.EqualHor)
    End Sub

    Private Sub bbiEqualV_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiEqualV.ItemClick
        cvPaint.AlignToAnnotator(CanvasBase.AnnotatorAlignments.EqualVer)
    End Sub
    Private Sub btnRemHS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRemHS.ItemClick
        cvPaint.AlignToAnnotator(CanvasBase.AnnotatorAlignments.RemoveHor)
    End Sub

    Private Sub btnRemVS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRemVS.ItemClick
        cvPaint.AlignToAnnotator(CanvasBase.AnnotatorAlignments.RemoveVer)
    End Sub


    ''' <summary>
    ''' Plain text and the rich-text item both use AddText. The rich-text item passes
    ''' eTextType.HTML, not an RTF type.
    ''' </summary>
    Private Sub btnAddText_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAddText.ItemClick
        Me.AddText(Enums.eTextType.Normal)
    End Sub

    Private Sub btnRtf_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRtf.ItemClick
        Me.AddText(Enums.eTextType.HTML)
    End Sub


    ''' <summary>
    ''' Image insertion, including any file choice, is handled inside AddImage.
    ''' </summary>
    Private Sub btnAddImage_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAddImage.ItemClick
        Me.AddImage
    End Sub

    ''' <summary>
    ''' Adds a barcode through mduCodes after dropping the current selection.
    ''' </summary>
    Private Sub btnAddQrCode_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAddQrCode.ItemClick
        cvPaint.UnselectCurrentAnotate()
        ' The canvas bitmap is reassembled only when AddBarcode returns True, so a cancelled or
        ' failed barcode leaves the composed image untouched.
        If mduCodes.AddBarcode(Me) Then cvPaint.AssembleBitmap(False)
    End Sub

    ''' <summary>
    ''' Adds a line annotation. The arguments follow the same order as the shape items below: mode,
    ''' stroke color, 1, solid dash, two numbers, and a second color.
    ''' </summary>
    Private Sub btnAddLine_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAddLine.ItemClick
        ' The test compares opaque dark gray with Color.Transparent. These two colors differ in
        ' alpha, so the Else branch with the gray colors is the one taken, and the black variant
        ' is not reached.
        If Color.FromArgb(38, 38, 38) = Color.Transparent Then
            cvPaint.AddAnnotation(Enums.ObjectModes.Line, Color.Black, 1, Drawing2D.DashStyle.Solid, 100, 20, Color.Black)
        Else
            cvPaint.AddAnnotation(Enums.ObjectModes.Line, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 20, Color.FromArgb(100, 100, 100))
        End If
    End Sub

    ''' <summary>
    ''' Polyline, curve and freehand start an interactive draw mode instead of adding a finished
    ''' annotation. Each one first clears the current annotation and the whole selection list.
    ''' </summary>
    Private Sub btnAddPolyLine_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAddPolyLine.ItemClick
        cvPaint.UnselectCurrentAnotate()
        cvPaint.SelectedList.Clear()
        ' Draw modes need an open project. Without one, the user is asked to create a document and
        ' the mode stays as it was.
        If cvPaint.IsProjectOpen Then
            ' Passes the same stroke gray (38,38,38) and second gray (100,100,100) that the shape
            ' items use.
            cvPaint.SwitchToDrawMode(CanvasBase.DrawModes.Polyline, Color.FromArgb(38, 38, 38), Color.FromArgb(100, 100, 100))
        Else
            MsgBox("To continue please create a new document.")
        End If

    End Sub

    ''' <summary>
    ''' Same flow as polyline, but it switches to the Curve draw mode.
    ''' </summary>
    Private Sub btnArrCurve_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnArrCurve.ItemClick
        cvPaint.UnselectCurrentAnotate()
        cvPaint.SelectedList.Clear()
        If cvPaint.IsProjectOpen Then
            cvPaint.SwitchToDrawMode(CanvasBase.DrawModes.Curve, Color.FromArgb(38, 38, 38), Color.FromArgb(100, 100, 100))
        Else
            MsgBox("To continue please create a new document.")
        End If
    End Sub

    ''' <summary>
    ''' Freehand drawing uses the Path draw mode. The selection reset and the project-open check are
    ''' the same as for polyline and curve.
    ''' </summary>
    Private Sub btnFreeHand_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFreeHand.ItemClick
        cvPaint.UnselectCurrentAnotate()
        cvPaint.SelectedList.Clear()
        If cvPaint.IsProjectOpen Then
            cvPaint.SwitchToDrawMode(CanvasBase.DrawModes.Path, Color.FromArgb(38, 38, 38), Color.FromArgb(100, 100, 100))
        Else
            MsgBox("To continue please create a new document.")
        End If
    End Sub

    ''' <summary>
    ''' The shape items from here on call AddAnnotation directly, with no selection reset and no
    ''' project-open check in this file. They differ only in the object mode and the two numbers
    ''' after the dash style: 100,100 for the triangles.
    ''' </summary>
    Private Sub btnTriangle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTriangle.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Triangle_1, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 100, Color.FromArgb(100, 100, 100))
    End Sub

    Private Sub btnRightTriangleL_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRightTriangleL.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Triangle_2, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 100, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub btnRightTriangleRight_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRightTriangleRight.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Triangle_3, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 100, Color.FromArgb(100, 100, 100))
    End Sub
    ''' <summary>
    ''' Square and Rectangle both use ObjectModes.Rectangle. The only difference is the number pair
    ''' passed: 100,100 for the square and 100,65 for the rectangle.
    ''' </summary>
    Private Sub btnSquare_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSquare.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Rectangle, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 100, Color.FromArgb(100, 100, 100))
    End Sub

    Private Sub btnRectangle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRectangle.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Rectangle, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub

    ''' <summary>
    ''' The parallelogram uses 100,60, which is the only pair with 60 among the shape items.
    ''' </summary>
    Private Sub btnParallelopgram_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnParallelopgram.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Parallelogram, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 60, Color.FromArgb(100, 100, 100))
    End Sub

    ''' <summary>
    ''' The diamond's pair is 65,100, the reverse of the 100,65 used by most other shapes.
    ''' </summary>
    Private Sub btnDiamond_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDiamond.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Diamond, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 65, 100, Color.FromArgb(100, 100, 100))
    End Sub

    Private Sub btnPentagram_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPentagram.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Pentagon, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 100, Color.FromArgb(100, 100, 100))
    End Sub

    Private Sub btnHexagon_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHexagon.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Hexagon, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 100, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub btnTrapezoid_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTrapezoid.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Trapezius_1, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub

    Private Sub btnTrapezoid_RL_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTrapezoid_RL.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Trapezius_2, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub

    Private Sub btnTrapezoid_RR_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTrapezoid_RR.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Trapezius_3, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub

    Private Sub btnCircle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCircle.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Circle, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 100, Color.FromArgb(100, 100, 100))
    End Sub

    Private Sub btnEllipse_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEllipse.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Ellipse, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub
    ''' <summary>
    ''' The star items pass 100,65. The 6-point item sends Star_2 and the custom item sends Star_3,
    ''' so the item names do not match the enum names.
    ''' </summary>
    Private Sub btnStar4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStar4.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Star_4C, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub btnStar51_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStar51.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Star_5C1, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub btnStar52_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStar52.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Star_5C2, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub

    Private Sub btnStar6_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStar6.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Star_2, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub

    Private Sub btnStarCustom_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStarCustom.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Star_3, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub
    ''' <summary>
    ''' The rating shape uses the widest pair, 336,64.
    ''' </summary>
    Private Sub btnRating_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRating.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Rating, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 336, 64, Color.FromArgb(100, 100, 100))
    End Sub
    ''' <summary>
    ''' The arrow uses the common 100,65 pair with ObjectModes.Arrow_1.
    ''' </summary>
    Private Sub btnArrow_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnArrow.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Arrow_1, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub
    ''' <summary>
    ''' The point markers are SVG resources added through AddSvgAnnotation rather than built from an
    ''' ObjectModes value. All six are given the same name, "Point".
    ''' </summary>
    Private Sub btnPoint1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPoint1.ItemClick
        cvPaint.AddSvgAnnotation(My.Resources.Point_01, "Point")
    End Sub
    Private Sub btnPoint2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPoint2.ItemClick
        cvPaint.AddSvgAnnotation(My.Resources.Point_02, "Point")
    End Sub
    Private Sub btnPoint3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPoint3.ItemClick
        cvPaint.AddSvgAnnotation(My.Resources.Point_03, "Point")
    End Sub
    Private Sub btnPoint4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPoint4.ItemClick
        cvPaint.AddSvgAnnotation(My.Resources.Point_04, "Point")
    End Sub
    Private Sub btnPoint5_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPoint5.ItemClick
        cvPaint.AddSvgAnnotation(My.Resources.Point_05, "Point")
    End Sub
    Private Sub btnPoint6_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPoint6.ItemClick
        cvPaint.AddSvgAnnotation(My.Resources.Point_06, "Point")
    End Sub

    ''' <summary>
    ''' The rectangular balloon is wired to the btnBalloonRec item, even though the handler is named
    ''' btnBalloon.
    ''' </summary>
    Private Sub btnBalloon_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBalloonRec.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.BalloonRectangle, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub
    ''' <summary>
    ''' The ellipse and cloud balloons differ from the rectangular one only in their ObjectModes
    ''' value: BalloonEllipse and BalloonBubble.
    ''' </summary>
    Private Sub btnBalloonEllipse_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBalloonEllipse.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.BalloonEllipse, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub btnBalloonCloud_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBalloonCloud.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.BalloonBubble, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub
    ''' <summary>
    ''' btnBanner1 adds Banner_1 and btnBanner2 adds Banner_2, as the other bars' banner items do.
    ''' </summary>
    Private Sub btnBanner1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBanner1.ItemClick
        ' Both banner items use a wide, low 200,30 pair and differ only in their object mode.
        cvPaint.AddAnnotation(Enums.ObjectModes.Banner_1, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 200, 30, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub btnBanner2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBanner2.ItemClick
        cvPaint.AddAnnotation(Enums.ObjectModes.Banner_2, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 200, 30, Color.FromArgb(100, 100, 100))
    End Sub
    ''' <summary>
    ''' Adding an SVG depends on ViewMode. In FIP mode the AddShape event is raised for the host to
    ''' handle; in any other mode the SVG is added in this control through AddImageSvg.
    ''' </summary>
    Private Sub btnAddSvg_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAddSvg.ItemClick
        If ViewMode = Enums.ViewModes.FIP Then
            RaiseEvent AddShape()
        Else
            AddImageSvg()
        End If


    End Sub
    Private Sub btnEditSVG_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEditSVG.ItemClick

    End Sub

#End Region
End Class
