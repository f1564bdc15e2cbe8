' Layer commands and canvas event handlers for the designer's paint canvas, all working on cvPaint
' and mostly on its CurrentAnnotator. Image loads, reloads, crops and resizes follow one pattern:
' raise MakingChange and the layer's IsLoading, set properties, lower the flags, then call Order,
' AddHistory, RebuildCurrent and AssembleBitmap to redraw and record the step. RestoreOriginalSize
' is shared by the image commands and sizes a raster layer from its BaseImage bytes. Layer-list
' handlers map the list row index directly onto cvPaint.gAnnotates, so both must stay in the same
' order.
Imports System.IO

Imports FENTEDOR.Colors
Imports FENTEDOR.BaseTools
Imports FENTEDOR.ColorPicker
Imports FENTEDOR.ImageTools

Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraBars
Imports DevExpress.XtraRichEdit
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Columns
Imports System.Runtime.CompilerServices

Partial Public Class CanvasFullDesigner
    Inherits DevExpress.XtraEditors.XtraUserControl

    Public WithEvents cvPaint As CanvasBase

#Region "Canvas Events"
    ''' <summary>
    ''' Each dropped file is routed by extension: text files become text layers and the listed image
    ''' types become image layers. Any exception, including an unreadable file, ends the loop
    ''' silently.
    ''' </summary>
    Private Sub cvPaint_DragDrop(sender As Object, e As DragEventArgs) Handles cvPaint.DragDrop
        Try
            Dim files = DirectCast(e.Data.GetData(DataFormats.FileDrop), Object)
            For i As Integer = 0 To CInt(files.Length() - 1)
                If files(i).EndsWith(".txt") Then
                    AddText(FileIO.FileSystem.ReadAllText(files(i)))
                ElseIf files(i).ToLower.EndsWith(".png") Then
                    AddImage(files(i))
                ElseIf files(i).ToLower.EndsWith(".bmp") Then
                    AddImage(files(i))
                ElseIf files(i).ToLower.EndsWith(".jpg") Then
                    AddImage(files(i))
                ElseIf files(i).ToLower.EndsWith(".tif") Then
                    AddImage(files(i))
                ElseIf files(i).ToLower.EndsWith(".svg") Then
                    AddImage(files(i))
                End If
                ' Adding and then removing one leaves the width where it was; the pair only runs
                ' the ObjectWidth setter twice after each file.
                cvPaint.CurrentAnnotator.ObjectWidth += 1
                cvPaint.CurrentAnnotator.ObjectWidth -= 1
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub cvPaint_ZoomFactorChanged(sender As Object, e As EventArgs) Handles cvPaint.ZoomFactorChanged
        ' ZoomFactor is a ratio and the editor shows a percentage, so 1.5 becomes 150.
        tbZoomDev.EditValue = cvPaint.ZoomFactor * 100
    End Sub
#End Region

    ''' <summary>
    ''' Replaces the current layer's picture from a file the user picks, keeping the layer itself.
    ''' Flags are reset in the catch so a failed load does not leave the canvas stuck in change or
    ''' loading mode.
    ''' </summary>
    Sub ChangeLayerImage()
        Dim fopen As New OpenFileDialog
        With fopen
            .Filter = "All Supported Images (*.bmp;*.png;*.tiff;*.tif;*.jpg;*.jpeg;*.gif;*.svg)|*.bmp;*.png;*.tiff;*.tif;*.jpg;*.jpeg;*.gif;*.svg"
            If .ShowDialog = DialogResult.OK Then
                Try
                    cvPaint.CurrentAnnotator.IsLoading = True
                    Dim _SVG = ""
                    ' Only a name ending in lowercase .svg is read as SVG text; every other file
                    ' takes the raster path below.
                    If .FileName.EndsWith(".svg") Then
                        _SVG = FileIO.FileSystem.ReadAllText(.FileName)
                    End If
                    cvPaint.MakingChange = True
                    If _SVG <> "" Then
                        ' The SVG is rendered at the layer's current width, and the layer then
                        ' takes the rendered bitmap's height and width.
                        cvPaint.CurrentAnnotator.BackgroundImage = ImageToolsExtended.ConvertSvgPng(_SVG, CInt(cvPaint.CurrentAnnotator.ObjectWidth))
                        cvPaint.CurrentAnnotator.ObjectHeight = cvPaint.CurrentAnnotator.BackgroundImage.Height
                        cvPaint.CurrentAnnotator.ObjectWidth = cvPaint.CurrentAnnotator.BackgroundImage.Width
                        cvPaint.CurrentAnnotator.SvgImage = _SVG
                        cvPaint.CurrentAnnotator.BackgroundImagePath = .FileName
                    Else
                        cvPaint.CurrentAnnotator.SvgImage = ""
                        Dim _Image = .FileName
                        ' The raster path loads a compressed copy sized against the canvas image,
                        ' and BackgroundImagePath points at that copy rather than at the file the
                        ' user chose.
                        Dim comp = GetCompressedImage(.FileName, cvPaint.Image.Size)
                        Dim img = Codes.LoadImage(comp)
                        ' BaseImage keeps the bytes that RestoreOriginalSize reads back to size
                        ' the layer.
                        cvPaint.CurrentAnnotator.BaseImage = Convertor.ByteFromImage(img)
                        cvPaint.CurrentAnnotator.BackgroundImage = img
                        cvPaint.CurrentAnnotator.BackgroundImagePath = comp
                    End If
                    cvPaint.CurrentAnnotator.IsLoading = False
                    RestoreOriginalSize()
                    cvPaint.MakingChange = False
                    cvPaint.CurrentAnnotator._Redraw = True
                    cvPaint.CurrentAnnotator.BuildImage(False)
                    ' History is recorded both before and after Order, so the reorder gets its own
                    ' entry.
                    cvPaint.AddHistory()
                    cvPaint.Order()
                    cvPaint.AddHistory()
                    cvPaint.RebuildCurrent()
                    cvPaint.AssembleBitmap()
                Catch ex As Exception
                    cvPaint.MakingChange = False
                    cvPaint.CurrentAnnotator.IsLoading = False
                End Try
            End If
        End With
    End Sub
    ''' <summary>
    ''' Re-reads the current layer's image from its stored BackgroundImagePath, so the file there
    ''' must still exist. IsSVG decides whether it is parsed as SVG text or loaded as a raster
    ''' image.
    ''' </summary>
    Sub ReloadImage()
        Try
            Dim _Image = cvPaint.CurrentAnnotator.BackgroundImagePath
            cvPaint.CurrentAnnotator.IsLoading = True
            Dim _SVG = ""
            If cvPaint.CurrentAnnotator.IsSVG Then
                _SVG = FileIO.FileSystem.ReadAllText(_Image)
            End If
            cvPaint.MakingChange = True
            If _SVG <> "" Then
                cvPaint.CurrentAnnotator.BackgroundImage = ImageToolsExtended.ConvertSvgPng(_SVG, CInt(cvPaint.CurrentAnnotator.ObjectWidth))
                cvPaint.CurrentAnnotator.ObjectHeight = cvPaint.CurrentAnnotator.BackgroundImage.Height
                cvPaint.CurrentAnnotator.ObjectWidth = cvPaint.CurrentAnnotator.BackgroundImage.Width
                cvPaint.CurrentAnnotator.SvgImage = _SVG
                cvPaint.CurrentAnnotator.BackgroundImagePath = _Image
            Else
                cvPaint.CurrentAnnotator.SvgImage = ""
                ' Going to raster also replaces SvgObject with a fresh extractor, dropping any SVG
                ' colour data.
                cvPaint.CurrentAnnotator.SvgObject = New SvgColorExtractor
                ' For a layer loaded through ChangeLayerImage the stored path is already the
                ' compressed copy, and it is passed through GetCompressedImage again.
                _Image = GetCompressedImage(_Image, cvPaint.Image.Size)
                Dim Img = Codes.LoadImage(_Image)
                cvPaint.CurrentAnnotator.BaseImage = Convertor.ByteFromImage(Img)
                cvPaint.CurrentAnnotator.BackgroundImage = Img
                cvPaint.CurrentAnnotator.BackgroundImagePath = _Image
            End If
            cvPaint.CurrentAnnotator._Redraw = True
            ' Assigning the width to itself runs the setter with the new image in place without
            ' changing the value.
            cvPaint.CurrentAnnotator.ObjectWidth = cvPaint.CurrentAnnotator.ObjectWidth
            cvPaint.CurrentAnnotator.IsLoading = False
            RestoreOriginalSize()
            cvPaint.MakingChange = False
            cvPaint.Order()
            cvPaint.AddHistory()
            cvPaint.RebuildCurrent()
            cvPaint.AssembleBitmap()
        Catch ex As Exception
            cvPaint.MakingChange = False
            cvPaint.CurrentAnnotator.IsLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Opens the crop dialog for the current raster layer; SVG layers are refused with a message
    ''' and must be converted first.
    ''' </summary>
    Sub CropImage()
        Try
            If cvPaint.CurrentAnnotator IsNot Nothing Then
                If cvPaint.CurrentAnnotator.IsSVG Then
                    MessageBoxMdu.ShowMessage(FindForm(), "SVG Image", "SVG images can not be cropped. To crop the SVG images, first click 'Convert to Normal Image' and then try again.", MessageBoxButtons.OK)
                    Exit Sub
                End If
                Dim fCrop As New frmCrop
                ' The dialog gets a clone, so the layer's bitmap is untouched unless the user
                ' confirms.
                fCrop.BaseImage = cvPaint.CurrentAnnotator.BackgroundImage.Clone
                fCrop.TopMost = True
                If fCrop.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    cvPaint.MakingChange = True
                    cvPaint.CurrentAnnotator.IsLoading = True
                    ' Both BaseImage and BackgroundImage take the cropped result, so
                    ' RestoreOriginalSize then sizes the layer to it; a 200 by 100 crop gives a
                    ' 200 by 100 layer.
                    cvPaint.CurrentAnnotator.BaseImage = Convertor.ByteFromImage(fCrop.CroppedImaged)
                    cvPaint.CurrentAnnotator.BackgroundImage = fCrop.CroppedImaged
                    cvPaint.CurrentAnnotator._Redraw = True
                    cvPaint.CurrentAnnotator.BuildImage()
                    cvPaint.Order(cvPaint.CurrentAnnotator)
                    cvPaint.CurrentAnnotator.IsLoading = False
                    RestoreOriginalSize()
                    cvPaint.MakingChange = False
                    cvPaint.RebuildCurrent()
                    cvPaint.Order()
                    cvPaint.Order(cvPaint.CurrentAnnotator)
                    cvPaint.AssembleBitmap()
                    cvPaint.AddHistory()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stretches the current layer to cover the whole canvas image from its top-left corner.
    ''' </summary>
    Sub FitImageToProject()
        Try
            Dim A = cvPaint.CurrentAnnotator.CopyOldID
            cvPaint.MakingChange = True
            cvPaint.CurrentAnnotator.IsLoading = True
            ' KeepRatio is turned off first so height and width can be set independently; a 1920
            ' by 1080 canvas gives a 1920 by 1080 layer whatever its earlier proportions.
            cvPaint.CurrentAnnotator.KeepRatio = False
            cvPaint.CurrentAnnotator.ObjectHeight = cvPaint.Image.Height
            cvPaint.CurrentAnnotator.ObjectWidth = cvPaint.Image.Width
            cvPaint.CurrentAnnotator._Redraw = True
            cvPaint.CurrentAnnotator.Object_X = 0
            cvPaint.CurrentAnnotator.Object_Y = 0
            cvPaint.CurrentAnnotator.IsLoading = False
            cvPaint.CurrentAnnotator.BuildImage(True)
            cvPaint.MakingChange = False
            cvPaint.Order(cvPaint.CurrentAnnotator)
            cvPaint.CurrentAnnotator.ObjectWidth = cvPaint.Image.Width
            cvPaint.AssembleBitmap(True)
            cvPaint.AddHistory()
            ' Pending messages are handled before the explicit repaint, so the canvas redraws with
            ' the new size.
            Application.DoEvents()
            cvPaint.Invalidate()
            cvPaint.Refresh()
        Catch ex As Exception
            Debug.WriteLine(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the current layer's size to the pixel size of its BaseImage, for example 800 by 600 for
    ''' an 800 by 600 picture. A layer with non-empty SvgImage returns at once; a Nothing SvgImage
    ''' is treated like an empty one.
    ''' </summary>
    Sub RestoreOriginalSize()
        If cvPaint.CurrentAnnotator IsNot Nothing Then
            If cvPaint.CurrentAnnotator.SvgImage IsNot Nothing Then
                If cvPaint.CurrentAnnotator.SvgImage <> "" Then
                    Exit Sub
                Else
                    Dim _restoreimg = Convertor.ImageFromByte(cvPaint.CurrentAnnotator.BaseImage)
                    ' KeepRatio is off while height and width are set so neither assignment
                    ' rescales the other, and it is left on afterwards regardless of its earlier
                    ' value.
                    cvPaint.CurrentAnnotator.KeepRatio = False
                    cvPaint.CurrentAnnotator.ObjectHeight = _restoreimg.Height
                    cvPaint.CurrentAnnotator.ObjectWidth = _restoreimg.Width
                    cvPaint.CurrentAnnotator.KeepRatio = True
                    ' The decoded image is only needed for its dimensions and is disposed straight
                    ' away.
                    _restoreimg.Dispose()
                End If
            Else
                Dim _restoreimg = Convertor.ImageFromByte(cvPaint.CurrentAnnotator.BaseImage)
                cvPaint.CurrentAnnotator.KeepRatio = False
                cvPaint.CurrentAnnotator.ObjectHeight = _restoreimg.Height
                cvPaint.CurrentAnnotator.ObjectWidth = _restoreimg.Width
                cvPaint.CurrentAnnotator.KeepRatio = True
                _restoreimg.Dispose()
            End If
            ' Handle points and the property panel are refreshed only on the raster branches, not
            ' on the SVG early exit.
            cvPaint.SetPointsCurrent()
            cvPaint.CheckProp(cvPaint.CurrentAnnotator)
        End If
    End Sub

    ''' <summary>
    ''' Turns an SVG layer into a raster layer by taking its currently built bitmap as the new
    ''' BaseImage, so the raster keeps the size the SVG was drawn at.
    ''' </summary>
    Sub ConvertSvgLayerToRasterLayer()
        If cvPaint.CurrentAnnotator IsNot Nothing Then
            With cvPaint.CurrentAnnotator
                If .IsSVG Then
                    .IsLoading = True
                    .BaseImage = Convertor.ByteFromImage(.BuiltImage.Clone)
                    .SvgObject = New SvgColorExtractor
                    ' Clearing SvgImage also makes RestoreOriginalSize treat this layer as raster
                    ' from now on.
                    .SvgImage = ""
                    ._Redraw = True
                    .ObjectHeight = .ObjectHeight
                    .BuildImage(False)
                    .IsLoading = False
                End If
            End With
            ' History and the property refresh run for any current layer, even one that was not
            ' SVG.
            cvPaint.AddHistory()
            CvPaint_CheckProperties(cvPaint.CurrentAnnotator)
        End If
    End Sub
    Sub RasterizeLayer()
        If cvPaint.CurrentAnnotator IsNot Nothing Then
            cvPaint.ConvertLayer()
        End If
    End Sub
    ''' <summary>
    ''' Closes the current open shape by joining its last point back to its first. Polylines and
    ''' curves get the first point appended again, paths get a closing line segment, and an already
    ''' closed shape or any other layer type is left alone.
    ''' </summary>
    Sub ClosePolyline()
        If cvPaint.CurrentAnnotator IsNot Nothing Then
            With cvPaint.CurrentAnnotator
                If .AnnotaterType = Enums.ObjectModes.PolyLine Then
                    ' First and Last need at least one point; on an empty list they throw and this
                    ' method has no handler.
                    If .PolyLine.First <> .PolyLine.Last Then
                        .PolyLine.Add(.PolyLine.First)
                        .BuildImage()
                        cvPaint.AddHistory()
                    End If
                ElseIf .AnnotaterType = Enums.ObjectModes.Curve Then
                    If .PolyLine.First <> .PolyLine.Last Then
                        .PolyLine.Add(.PolyLine.First)
                        .BuildImage()
                        cvPaint.AddHistory()
                    End If
                ElseIf .AnnotaterType = Enums.ObjectModes.Path Then
                    If .gPath.PathPoints.First <> .gPath.PathPoints.Last Then
                        .gPath.AddLine(.gPath.PathPoints.Last, .gPath.PathPoints.First)
                        .BuildImage()
                        cvPaint.AddHistory()
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Deselects the current layer and returns focus to the canvas while keeping the scroll
    ''' position.
    ''' </summary>
    Private Sub DgvShapes_ItemClick(sender As Object, e As EventArgs)
        ' Focusing and reordering can move the container's scroll bars, so the offsets are saved
        ' here, kept in Tag, and written back below.
        Dim CX As Integer = pnlCanvasContainer.HorizontalScroll.Value
        Dim CY As Integer = pnlCanvasContainer.VerticalScroll.Value
        pnlCanvasContainer.Tag = New Point(CX, CY)
        cvPaint.UnselectCurrentAnotate()
        cvPaint.Order()
        cvPaint.Focus()
        CvPaint_CheckProperties(cvPaint.CurrentAnnotator)
        pnlCanvasContainer.HorizontalScroll.Value = CX
        pnlCanvasContainer.VerticalScroll.Value = CY
        pnlCanvasContainer.Refresh()
        cvPaint.Order(cvPaint.CurrentAnnotator)
    End Sub

#Region "Open Project"
    ''' <summary>
    ''' Shows the wait form while a project opens and is zoomed to fit.
    ''' </summary>
    Private Sub UcProjectTemplates1_OpenProject(_Path As String)
        ssmSplash.ShowWaitForm()
        OpenProject(_Path)
        ZoomFit()
        ' The half-second pause keeps the wait form visible for at least that long after loading
        ' ends.
        Threading.Thread.Sleep(500)
        ssmSplash.CloseWaitForm()
    End Sub

#End Region

#Region "Layers"

    ''' <summary>
    ''' Makes the layer picked in the list the canvas's current layer. Row index equals the index in
    ''' gAnnotates, and any failure, such as an index of -1, is swallowed.
    ''' </summary>
    Private Sub LstLayers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstLayers.SelectedIndexChanged
        Try
            ' With no focused row there is nothing to select, so the canvas selection is cleared
            ' instead.
            If lstLayers.tlLayers.FocusedNode Is Nothing Then
                cvPaint.UnselectCurrentAnotate()
                Exit Sub
            End If
            If cvPaint.CurrentAnnotator IsNot Nothing Then
                ' Nothing changes when the picked row is already the current layer.
                If lstLayers.SelectedIndex <> cvPaint.gAnnotates.IndexOf(cvPaint.CurrentAnnotator) Then
                    Dim Ind = lstLayers.SelectedIndex
                    ' The ticked layers stay selected (and their rows ticked), so the new layer
                    ' joins them; without ticks it starts as the only selected item.
                    cvPaint.CurrentAnnotator.Selected = False
                    cvPaint.SelectedList.RemoveAll(Function(a) Not a.CustomSelected)
                    cvPaint.CurrentAnnotator = cvPaint.gAnnotates(Ind)
                    cvPaint.AddToSelection(cvPaint.gAnnotates(Ind))
                    cvPaint.CurrentAnnotator.Selected = True
                    cvPaint.ResetAllHandlers(cvPaint.CurrentAnnotator)
                    CvPaint_CheckProperties(cvPaint.CurrentAnnotator)
                End If
            Else
                Dim Ind = lstLayers.SelectedIndex
                ' With no current layer, every earlier selection is dropped and the picked layer
                ' becomes the only selected one.
                cvPaint.SelectedList.Clear()
                cvPaint.UnselectCurrentAnotate()
                cvPaint.SelectedList.Clear()
                cvPaint.CurrentAnnotator = cvPaint.gAnnotates(Ind)
                cvPaint.AddToSelection(cvPaint.gAnnotates(Ind))
                cvPaint.CurrentAnnotator.Selected = True
                cvPaint.ResetAllHandlers(cvPaint.CurrentAnnotator)
                CvPaint_CheckProperties(cvPaint.CurrentAnnotator)
            End If
            ' With more than one layer selected, the canvas re-syncs its selection from the ticked
            ' rows.
            If cvPaint.SelectedList.Count > 1 Then
                cvPaint.LstLayers_CustomSelectionChanged(lstLayers.tlLayers)
            End If
            cvPaint.AssembleBitmap()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds the custom selection from the list's tick column, using value 5 of each node and
    ''' treating node i as gAnnotates(i). A ticked layer is marked CustomSelected and added to the
    ''' selection with its normal Selected flag off; an unticked one is removed; every layer is
    ''' rebuilt either way.
    ''' </summary>
    Sub LstLayers_CustomSelectionChanged() Handles lstLayers.CustomSelectionChanged
        For i As Integer = 0 To lstLayers.tlLayers.Nodes.Count - 1 Step 1
            If lstLayers.tlLayers.Nodes(i).GetValue(5) Then
                cvPaint.gAnnotates(i).Selected = False
                cvPaint.gAnnotates(i).CustomSelected = True
                cvPaint.AddToSelection(cvPaint.gAnnotates(i))
                cvPaint.gAnnotates(i).BuildImage(True)
            Else
                cvPaint.gAnnotates(i).CustomSelected = False
                cvPaint.SelectedList.Remove(cvPaint.gAnnotates(i))
                cvPaint.gAnnotates(i).BuildImage(True)
            End If
        Next
        ' If nothing is current, the list's selected row becomes current; an invalid index leaves
        ' it empty.
        Try
            If cvPaint.CurrentAnnotator Is Nothing Then
                cvPaint.CurrentAnnotator = cvPaint.gAnnotates(lstLayers.SelectedIndex)
            End If
        Catch ex As Exception
        End Try
        cvPaint.AssembleBitmap(False)
    End Sub

    ''' <summary>
    ''' A layer already serving as another layer's mask cannot be given one itself. The canvas is
    ''' reordered, the list refreshed and the bitmap assembled after the mask dialog closes,
    ''' whatever the dialog result.
    ''' </summary>
    Private Sub LstLayers_ApplyLayerMask(sender As Object, e As EventArgs) Handles lstLayers.ApplyLayerMask
        If cvPaint.CurrentAnnotator.IsUsedAsMask Then
            MessageBoxMdu.ShowMessage(FindForm(), "Mask", "This layer is used as mask for another layer.", MessageBoxButtons.OK)
            Exit Sub
        End If
        Dim _msk As New frmMask

        _msk.Canvas = cvPaint
        _msk.ShowDialog()
        cvPaint.Order(cvPaint.CurrentAnnotator)
        cvPaint.RefreshList()
        cvPaint.AssembleBitmap()
        _msk.Dispose()
    End Sub
    Private Sub LstLayers_AddImageLayer(sender As Object, e As EventArgs) Handles lstLayers.AddImageLayer
        AddImage()
    End Sub
    Private Sub LstLayers_AddTextLayer(sender As Object, e As EventArgs) Handles lstLayers.AddTextLayer
        AddText(Enums.eTextType.Normal)
    End Sub
    ''' <summary>
    ''' These list commands pass the current layer to the canvas handlers and ignore any exception
    ''' they raise.
    ''' </summary>
    Private Sub LstLayers_ChangeImage(sender As Object, e As EventArgs) Handles lstLayers.ChangeImage
        Try
            If cvPaint.CurrentAnnotator IsNot Nothing Then
                CvPaint_ChangeImage(cvPaint.CurrentAnnotator)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub LstLayers_DuplicateLayer(sender As Object, e As EventArgs) Handles lstLayers.DuplicateLayer
        Try
            If cvPaint.CurrentAnnotator IsNot Nothing Then
                CvPaint_DuplicateLayer(cvPaint.CurrentAnnotator)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub LstLayers_EditText(sender As Object, e As EventArgs) Handles lstLayers.EditText
        Try
            If cvPaint.CurrentAnnotator IsNot Nothing Then
                CvPaint_EditTextContent()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub LstLayers_DeleteLayer(sender As Object, e As EventArgs) Handles lstLayers.DeleteLayer
        Try
            cvPaint.DeleteAnnotation()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick the default project folder, starting from the saved one, and stores the
    ''' choice in the settings.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(sender As Object, e As EventArgs) Handles BarButtonItem2.ItemClick
        Dim fbrowse As New FolderBrowserDialog
        fbrowse.SelectedPath = mduCodes.Settings.DefaultProjectPath
        If fbrowse.ShowDialog = DialogResult.OK Then
            mduCodes.Settings.DefaultProjectPath = fbrowse.SelectedPath
            mduCodes.Settings.SaveSettings()
        End If
    End Sub
    ''' <summary>
    ''' Opens the default project folder through the shell; a missing folder or launch failure is
    ''' ignored.
    ''' </summary>
    Private Sub BarButtonItem3_ItemClick(sender As Object, e As EventArgs) Handles BarButtonItem3.ItemClick
        If mduCodes.Settings.DefaultProjectPath IsNot Nothing Then
            Try
                Diagnostics.Process.Start(mduCodes.Settings.DefaultProjectPath)
            Catch ex As Exception
            End Try
        End If
    End Sub

#End Region

#Region "Barcode"
    ''' <summary>
    ''' Edits the current barcode layer through the barcode dialog, which is first filled from the
    ''' layer's type, data, colours and opacities. The values are copied back only on OK, with
    ''' IsLoading raised during the copy.
    ''' </summary>
    Sub EditBarcode()
        If cvPaint.CurrentAnnotator IsNot Nothing Then
            With cvPaint.CurrentAnnotator
                Dim _bar As New frmBarCode
                _bar.rbType.SelectedIndex = .BarcodeType
                _bar.SetData(.Barcode, .BarcodeType)
                _bar.bColor.Color = .ShapeFillColor
                _bar.gColor.Color = .BarcodeBackColor

                _bar.txtBar.Value = .BarcodeOpacity
                _bar.txtBack.Value = .BarcodeBackOpacity
                If _bar.ShowDialog() = DialogResult.OK Then
                    .IsLoading = True
                    .BarcodeType = _bar.rbType.SelectedIndex
                    .Barcode = _bar.Barcode
                    .ModuleCode = _bar.cbPixels.Text
                    .ShapeFillColor = _bar.bColor.Color
                    .BarcodeBackColor = _bar.gColor.Color
                    .BarcodeOpacity = _bar.txtBar.Value
                    .BarcodeBackOpacity = _bar.txtBack.Value

                    .IsLoading = False
                End If
                ' The redraw, property refresh and history entry below run whether the dialog was
                ' confirmed or cancelled.
                ._Redraw = True
                CvPaint_CheckProperties(cvPaint.CurrentAnnotator)

                ' Assigning the width to itself runs the setter so the layer is laid out again
                ' with the new barcode settings.
                cvPaint.CurrentAnnotator.ObjectWidth = cvPaint.CurrentAnnotator.ObjectWidth
                UcBarcodeProperties1.CurrentShape = cvPaint.CurrentAnnotator
                UcBarcodeProperties1.SetValues()
                cvPaint.AssembleBitmap()
                cvPaint.AddHistory()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Resets a barcode layer to its natural size, except while that layer is still loading.
    ''' </summary>
    Sub BarcodeOriginalSize()
        If cvPaint.CurrentAnnotator IsNot Nothing Then
            If cvPaint.CurrentAnnotator.IsLoading = False Then
                cvPaint.CurrentAnnotator.SetBarcodeSize()
                cvPaint.CheckProp(cvPaint.CurrentAnnotator)
            End If
        End If
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Applies the properties dialog to a layer and records the change in history, also when the
    ''' dialog is cancelled.
    ''' </summary>
    Private Sub cvPaint_EditProperties(g As Annotater) Handles cvPaint.EditProperties
        If g IsNot Nothing Then
            Dim fProp As New frmProperties
            fProp.Obj = g
            If fProp.ShowDialog = DialogResult.OK Then
                g.IsLoading = True
                g.KeepRatio = False
                ' The typed X is the wanted left edge, so the position moves by its gap from MinX:
                ' with Object_X 50, MinX 40 and typed 100, Object_X becomes 110 and the left edge
                ' lands at 100.
                g.Object_X = g.Object_X + Convert.ToSingle(fProp.txtX.Value) - g.MinX()
                g.Object_Y = g.Object_Y + Convert.ToSingle(fProp.txtY.Value) - g.MinY()
                ' KeepRatio was switched off above so the typed width and height both apply as
                ' entered; the dialog's ratio choice is restored afterwards.
                g.ObjectWidth = Convert.ToSingle(fProp.txtWidth.Value)
                g.ObjectHeight = Convert.ToSingle(fProp.txtHeight.Value)
                g.RotateAngle = Convert.ToInt32(fProp.txtAngle.Value)
                g.KeepRatio = fProp.chkRatio.Checked
                g.IsLoading = False
                ' The double-click's trailing mouse-up must not take the new location for a drag.
                g.BaseLocation = g.Rect.Location
            End If
            fProp.Dispose()
            cvPaint.AddHistory(Enums.ActionTypes.ChangeProperties)
        End If
    End Sub
#End Region
End Class
