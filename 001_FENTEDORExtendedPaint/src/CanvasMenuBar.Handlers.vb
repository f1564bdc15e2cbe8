Imports DevExpress.XtraBars

Partial Public Class CanvasMenuBar

    ''' <summary>
    ''' These items do what the designer's own bar items of the same name do, so each one clicks
    ''' its twin on cvCanvas and that item's handler does the work.
    ''' </summary>
    Private Sub BarTwin_Click(sender As Object, e As EventArgs) Handles btnNewProject.Click, btnOpenProject.Click, btnSave.Click, btnSaveAs.Click,
            btnPNG.Click, btnPNG_2.Click, btnTIFF.Click, btnBtmap.Click, btnJPG.Click, btnJpgCmyk.Click, btnPdfExport.Click, btnCloseProject.Click,
            btnCopy.Click, btnPaste.Click, btnPasteImaheFromClipbaord.Click, mnuSaveLayer.Click, btnSelectAll.Click, btnClearSelection.Click,
            btnProjectResize.Click, btnChangeBackground.Click, mnuRenameLayer.Click, mnuDuplicateLayer.Click, mnuRasterize.Click, mnuDelete.Click,
            btnTop.Click, btnMiddle.Click, btnBottom.Click, btnLeft.Click, btnCenter.Click, btnRight.Click,
            btnTopLeft.Click, btnTopCenter.Click, btnTopRight.Click, btnMiddleLeft.Click, btnMiddleCenter.Click, btnMiddleRight.Click,
            btnBotomLeft.Click, btnBottomCenter.Click, btnBottomRight.Click,
            btnSendToBack.Click, btnSendBackward.Click, btnBringForeward.Click, btnBringToFront.Click,
            btnAlign2ObjectLeft.Click, btnAlign2ObjectCenter.Click, btnAlign2ObjectRight.Click, btnAlign2ObjectTop.Click,
            btnAlign2ObjectMiddle.Click, btnAlign2ObjectBottom.Click, btnAlign2ObjectMidCent.Click,
            btnWidthSame.Click, btnHeightSame.Click, btnSizeSame.Click, btnHorSpacing.Click, btnVerSpacing.Click, btnHorSpacingRem.Click, btnVerSpacingRem.Click,
            mnuNormalText.Click, mnuRichText.Click, mnuAddImage.Click, mnuAddQrCode.Click, mnuLine.Click, mnuPolyline.Click, mnuCurve.Click
        ' With no designer assigned the click does nothing.
        If cvCanvas Is Nothing Then Exit Sub
        With cvCanvas
            ' The map is rebuilt on each click from the designer's current bar items, keyed by the
            ' menu item that raised the event; btnPNG and btnPNG_2 both lead to the same PNG
            ' export. Any item added to the Handles list needs an entry here too. Values may
            ' repeat, but keys must stay distinct or the initializer throws ArgumentException.
            Dim twins As New Dictionary(Of Object, BarItem) From {
                {btnNewProject, .btnNew}, {btnOpenProject, .btnOpen}, {btnSave, .btnSave}, {btnSaveAs, .btnSaveAs},
                {btnPNG, .btnExportPng}, {btnPNG_2, .btnExportPng}, {btnTIFF, .btnExportTIFF}, {btnBtmap, .btnExportBitmap},
                {btnJPG, .btnExportJPG}, {btnJpgCmyk, .btnExportJPG_CMYK}, {btnPdfExport, .btnExportPDF}, {btnCloseProject, .btnClose},
                {btnCopy, .btnCopyText}, {btnPaste, .btnPasteText}, {btnPasteImaheFromClipbaord, .btnPasteImageFromClipboard},
                {mnuSaveLayer, .btnSaveLayer}, {btnSelectAll, .btnSelectAll}, {btnClearSelection, .btnClearSelection},
                {btnProjectResize, .btnResizeProject}, {btnChangeBackground, .btnChangeBackground},
                {mnuRenameLayer, .btnRename}, {mnuDuplicateLayer, .btnDuplicate}, {mnuRasterize, .btnRasterize}, {mnuDelete, .btnDeleteLayers},
                {btnTop, .btnDockTop}, {btnMiddle, .btnDockMiddle}, {btnBottom, .btnDockBottom},
                {btnLeft, .btnDockLeft}, {btnCenter, .btnDockCenter}, {btnRight, .btnDockRight},
                {btnTopLeft, .btnTopLeft}, {btnTopCenter, .btnTopCenter}, {btnTopRight, .btnTopRight},
                {btnMiddleLeft, .btnMiddleLeft}, {btnMiddleCenter, .btnMiddleCenter}, {btnMiddleRight, .btnMiddleRight},
                {btnBotomLeft, .btnBottomLeft}, {btnBottomCenter, .btnBottomCenter}, {btnBottomRight, .btnBottomRight},
                {btnSendToBack, .btnSendToBack}, {btnSendBackward, .btnSendBackward}, {btnBringForeward, .btnBringForward}, {btnBringToFront, .btnBringToFront},
                {btnAlign2ObjectLeft, .btnAlignToLeft}, {btnAlign2ObjectCenter, .AlignToCenter}, {btnAlign2ObjectRight, .btnAlignToRight},
                {btnAlign2ObjectTop, .btnAlignToTop}, {btnAlign2ObjectMiddle, .btnAlignToMiddle}, {btnAlign2ObjectBottom, .btnAlignToBottom},
                {btnAlign2ObjectMidCent, .btnAlignToCenter},
                {btnWidthSame, .btnSameWidth}, {btnHeightSame, .btnSameHeight}, {btnSizeSame, .btnSameSize},
                {btnHorSpacing, .bbiEqualH}, {btnVerSpacing, .bbiEqualV}, {btnHorSpacingRem, .btnRemHS}, {btnVerSpacingRem, .btnRemVS},
                {mnuNormalText, .btnAddText}, {mnuRichText, .btnRtf}, {mnuAddImage, .btnAddImage}, {mnuAddQrCode, .btnAddQrCode},
                {mnuLine, .btnAddLine}, {mnuPolyline, .btnAddPolyLine}, {mnuCurve, .btnArrCurve}}
            ' A sender missing from the map makes this lookup throw KeyNotFoundException.
            ' PerformClick raises the twin's click, so the designer's handler runs as if its own
            ' bar item were clicked.
            twins(sender).PerformClick()
        End With
    End Sub

    ''' <summary>
    ''' Undo and redo have no twin; they go straight to the paint surface, and the null-conditional
    ''' skips the call only when no designer is set.
    ''' </summary>
    Private Sub btnUndo_Click(sender As Object, e As EventArgs) Handles btnUndo.Click
        cvCanvas?.cvPaint.Undo()
    End Sub

    Private Sub btnRedo_Click(sender As Object, e As EventArgs) Handles btnRedo.Click
        cvCanvas?.cvPaint.Redo()
    End Sub

    ''' <summary>Merges the selected layers into one, as the canvas's context menu does.</summary>
    Private Sub mnuMerge_Click(sender As Object, e As EventArgs) Handles mnuMerge.Click
        ' Merge is not in the twin map either; CheckMenuStatus enables it only when CanMerge is
        ' true.
        cvCanvas?.cvPaint.JoinLayers()
    End Sub

    ''' <summary>Exit and Options are the host's to carry out, so the bar raises its events.</summary>
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' RaiseEvent with no handler attached does nothing, so these items have no effect unless
        ' the host subscribes.
        RaiseEvent CloseApplication()
    End Sub

    Private Sub btnOptions_Click(sender As Object, e As EventArgs) Handles btnOptions.Click
        RaiseEvent CallOptions()
    End Sub

    ''' <summary>
    ''' As a menu opens, its items follow the canvas: CheckMenuStatus sets those of File, Edit and
    ''' Layers from the project, selection, clipboard and history; the Draw items need an open
    ''' project.
    ''' </summary>
    Private Sub mnu_DropDownOpening(sender As Object, e As EventArgs) Handles mnuFile.DropDownOpening, mnuEdit.DropDownOpening, mnuLayers.DropDownOpening, mnuDraw.DropDownOpening
        ' CheckMenuStatus returns early on its own without a designer or paint surface; the check
        ' below guards the Draw loop separately, since that loop reads cvCanvas directly. A click
        ' on a top-level menu also runs CheckMenuStatus through mnuFile_Click.
        CheckMenuStatus()
        If cvCanvas Is Nothing Then Exit Sub
        ' The Draw items are reset whenever any of the four menus opens, not only Draw, and each
        ' item takes the same single test of an open project.
        For Each item As ToolStripItem In mnuDraw.DropDownItems
            item.Enabled = cvCanvas.cvPaint.IsProjectOpen
        Next
    End Sub

End Class
