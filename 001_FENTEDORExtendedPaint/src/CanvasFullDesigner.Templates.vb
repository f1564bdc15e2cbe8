' Wires a DevExpress user control's canvas (cvPaint), layer list and template gallery (dgv00)
' together: it keeps the canvas centred in its scrolling container, forwards menu and toolbar
' clicks as events to the host, and builds the template's locked base and cover layers from the
' selected pack and the two colour editors. FolderTemplate is the central routine; colour editors,
' check boxes, the gallery and the pickers all end up calling it, then reorder and reassemble the
' canvas. Two flags gate this chain: _IsLoading makes FolderTemplate and the gallery handler do
' nothing while saved settings are pushed into the controls, and cvPaint.MakingChange makes the
' colour handlers skip their rebuild while editors are set from code. Values written to cvPaint
' (Template, ProjectMode, hex colours) are what SetThemeProperties and SetFolderTemplate later
' read back into the controls.
Imports DevExpress.LookAndFeel.DesignService
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraEditors
Imports FENTEDOR.ColorPicker
Imports FENTEDOR.Colors
Imports FENTEDOR.ExtendedPaint.Enums
Imports Svg

Partial Public Class CanvasFullDesigner
    Inherits XtraUserControl

    ''' <summary>
    ''' Places the canvas after its size changes. With an image, the canvas takes exactly w by h and
    ''' is centred in the container, with a floor of 15 px on each axis: for an 800-wide container
    ''' and w = 512, the left is (800 - 512) / 2 = 144; for a 400-wide container, (400 - 512) / 2 =
    ''' -56 is raised to 15.
    ''' </summary>
    Private Sub cvPaint_CanvasResize(w As Integer, h As Integer) Handles cvPaint.CanvasResize
        If cvPaint.Image IsNot Nothing Then
            ' Scroll offsets are reset first so the positions computed below are measured from the
            ' container's unscrolled origin rather than from the current view.
            pnlCanvasContainer.HorizontalScroll.Value = 0
            pnlCanvasContainer.VerticalScroll.Value = 0
            cvPaint.Bounds = New Rectangle(CInt(Math.Max((pnlCanvasContainer.Width - w) / 2.0, 15)), CInt(Math.Max((pnlCanvasContainer.Height - h) / 2.0, 15)), w, h)
            ' The margin label is kept at the canvas's bottom-right corner in every layout path of
            ' this file, so it always follows the canvas.
            lblTopLeftMargin.Location = New Point(cvPaint.Left + w, cvPaint.Top + h)
        Else
            ' Without an image the w and h arguments are ignored and the canvas fills the control
            ' less 70 px on each axis, then is centred with the same 15 px floor.
            cvPaint.Width = Me.Width - 70
            cvPaint.Height = Me.Height - 70
            cvPaint.Location = New Point(CInt(Math.Max((pnlCanvasContainer.Width - cvPaint.Width) / 2.0, 15)), CInt(Math.Max((pnlCanvasContainer.Height - cvPaint.Height) / 2.0, 15)))
            lblTopLeftMargin.Location = New Point(cvPaint.Left + cvPaint.Width, cvPaint.Top + cvPaint.Height)
        End If
    End Sub

    Private Sub pnlCanvasContainer_SizeChanged(sender As Object, e As EventArgs) Handles pnlCanvasContainer.SizeChanged
        Try
            ' Only re-centres; the canvas size is left as it is, using the same formula and 15 px
            ' floor as the resize handler. Any exception is swallowed so a layout pass never
            ' raises to the UI.
            cvPaint.Location = New Point(CInt(Math.Max((pnlCanvasContainer.Width - cvPaint.Width) / 2.0, 15)), CInt(Math.Max((pnlCanvasContainer.Height - cvPaint.Height) / 2.0, 15)))
            lblTopLeftMargin.Location = New Point(cvPaint.Left + cvPaint.Width, cvPaint.Top + cvPaint.Height)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub pnlCanvasContainer_Click(sender As Object, e As EventArgs) Handles pnlCanvasContainer.Click
        ' Reacts only to clicks on the container itself, i.e. empty space around the canvas, and
        ' clears both selection flags on every annotation plus the selection list before dropping
        ' the current annotation.
        If sender Is pnlCanvasContainer Then
            If cvPaint.IsProjectOpen Then
                For i As Integer = 0 To cvPaint.gAnnotates.Count - 1
                    cvPaint.gAnnotates(i).CustomSelected = False
                    cvPaint.gAnnotates(i).Selected = False
                Next
                cvPaint.SelectedList.Clear()
            End If
            cvPaint.UnselectCurrentAnotate()
        End If
        ' Focus goes back to the canvas on every click, even when the sender check fails.
        cvPaint.Focus()
    End Sub

    Private Sub ucProjectControl_SaveAsPng()
        If cvPaint.IsProjectOpen Then
            ' Export is skipped when no project is open, so there is never an empty canvas to
            ' write.
            SaveAsImage(Me, Imaging.ImageFormat.Png)
        End If
    End Sub

    Private Sub ucProjectControl_SaveAsPDF()
        If cvPaint.IsProjectOpen Then
            ExportAsPDF(Me)
        End If
    End Sub

    Private Sub ucProjectControl_ResizeProject()
        ' After the resize routine runs, the project's stored pixel size is brought in line with
        ' the canvas image, when one exists.
        ResizeTheProject(Me)
        If cvPaint.Image IsNot Nothing Then cvPaint.ProjectDimensions.SetSizeInPx(cvPaint.Image.Size)
    End Sub

    Private Sub cvPaint_VisibleChanged(sender As Object, e As EventArgs) Handles cvPaint.VisibleChanged
        ' Save and Close follow whether a project is open, Undo and Redo follow the history
        ' controller; all four are refreshed whenever visibility flips, in either direction.
        btnSave.Enabled = cvPaint.IsProjectOpen
        btnClose.Enabled = cvPaint.IsProjectOpen
        btnUndo.Enabled = cvPaint.NewHistoryController.HasUndo
        btnRedo.Enabled = cvPaint.NewHistoryController.HasRedo
        If cvPaint.Visible Then
            ' The background is only swapped while the canvas is visible: the resource image shows
            ' behind a transparent canvas, otherwise the background is cleared.
            If CanvasTransparent Then
                cvPaint.BackgroundImage = My.Resources.Pix
            Else
                cvPaint.BackgroundImage = Nothing
            End If
        End If
    End Sub

    Private Sub tbMainMenu_AboutMe() Handles tbMainMenu.AboutMe, btnAbout.ItemClick
        RaiseEvent AboutMe()
    End Sub

    Private Sub tbMainMenu_Activate() Handles tbMainMenu.Activate, btnActivate.ItemClick
        RaiseEvent RunAct()
    End Sub

    ''' <summary>
    ''' Three sources raise the same Details event: the menu's own event, the license details button
    ''' and the deactivate button.
    ''' </summary>
    Private Sub tbMainMenu_Details() Handles tbMainMenu.Details, btnLicenseDetails.ItemClick, btnDeactivate.ItemClick
        RaiseEvent Details()
    End Sub

    Private Sub tbMainMenu_RunUpdate() Handles tbMainMenu.RunUpdate, btnUpdate.ItemClick
        RaiseEvent RunUpdate()
    End Sub

    Private Sub tbMainMenu_AddShape() Handles tbMainMenu.AddShape
        RaiseEvent AddShape()
    End Sub

    Private Sub tbMainMenu_CallOptions() Handles tbMainMenu.CallOptions
        RaiseEvent CallOptions()
    End Sub

    Private Sub tbMainMenu_CloseApplication() Handles tbMainMenu.CloseApplication
        RaiseEvent CloseApplication()
    End Sub

    Private Sub chkLockTemplate_CheckedChanged(sender As Object, e As EventArgs) Handles chkLockTemplate.CheckedChanged
        Try
            ' Locking applies to both template layers, the cover and the base, each only when
            ' present, and the layer list is redrawn so the lock state shows there.
            If cvPaint.HasCover Then cvPaint.CoverLayer().Locked = chkLockTemplate.Checked
            If cvPaint.HasBaseLayer Then cvPaint.BaseLayer().Locked = chkLockTemplate.Checked
            lstLayers.RefreshList()
            If cvPaint.CurrentAnnotator IsNot Nothing Then
                ' If the selected annotation is a template layer it is deselected, so a layer that
                ' just became locked does not stay active.
                If cvPaint.CurrentAnnotator.IsCover Or cvPaint.CurrentAnnotator.IsBaseLayer Then cvPaint.UnselectCurrentAnotate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restores template settings from saved canvas data. _IsLoading is raised for the whole body,
    ''' so the check-box and colour changes below cannot trigger a layer rebuild: the gallery
    ''' handler and FolderTemplate both return early while it is set. ProjectMode is read, not
    ''' written, so it must already be set on cvPaint before this call.
    ''' </summary>
    Public Sub SetThemeProperties(_Canv As CanvasData)
        _IsLoading = True
        cvPaint.Template = _Canv.Template
        cvPaint.CustomColor = _Canv.CustomBack
        cvPaint.BaseColor = _Canv.BaseColor
        cvPaint.CustomBackColor = _Canv.BackColor
        If cvPaint.ProjectMode = ProjectModes.Template Then
            chkTemplate.Checked = True
            ' Empty hex strings leave the editors' current colours untouched.
            If cvPaint.BaseColor <> "" Then ceFolderColor.Color = HexToColor(cvPaint.BaseColor)
            If cvPaint.CustomBackColor <> "" Then ceBackColor.Color = HexToColor(cvPaint.CustomBackColor)
            chkCustomBackColor.Checked = cvPaint.CustomColor
            If cvPaint.Template <> "" Then
                For i As Integer = 0 To dgv00.RowCount - 1
                    ' MainCanvas is assigned cvPaint in the Load handler, so this compares against
                    ' the template just copied in. The loop has no early exit, so when several
                    ' rows share the pack name the last one keeps the focus.
                    If dgv00.GetDataRow(i)("clmPackName") = MainCanvas.Template Then
                        dgv00.FocusedRowHandle = i
                    End If
                Next
            Else
                dgv00.FocusedRowHandle = 0
            End If
        ElseIf cvPaint.ProjectMode = ProjectModes.CustomImage Then
            chkTemplate.Checked = False
            ' A custom-image project carries no template layers, so any base or cover layer is
            ' dropped from the annotation list.
            If cvPaint.HasBaseLayer Then cvPaint.gAnnotates.Remove(cvPaint.BaseLayer())
            If cvPaint.HasCover Then cvPaint.gAnnotates.Remove(cvPaint.CoverLayer())
        End If
        _IsLoading = False
    End Sub

    ''' <summary>
    ''' Same restore as the overload above for the newer data shape, except that the gallery search
    ''' stops at the first matching pack name.
    ''' </summary>
    Public Sub SetThemeProperties(_Canv As CanvasDataV2)
        _IsLoading = True
        cvPaint.Template = _Canv.Template
        cvPaint.CustomColor = _Canv.CustomBack
        cvPaint.BaseColor = _Canv.BaseColor
        cvPaint.CustomBackColor = _Canv.BackColor
        If cvPaint.ProjectMode = ProjectModes.Template Then
            chkTemplate.Checked = True
            If cvPaint.BaseColor <> "" Then ceFolderColor.Color = HexToColor(cvPaint.BaseColor)
            If cvPaint.CustomBackColor <> "" Then ceBackColor.Color = HexToColor(cvPaint.CustomBackColor)
            chkCustomBackColor.Checked = cvPaint.CustomColor
            If cvPaint.Template <> "" Then
                For i As Integer = 0 To dgv00.RowCount - 1
                    If dgv00.GetDataRow(i)("clmPackName") = MainCanvas.Template Then
                        dgv00.FocusedRowHandle = i
                        Exit For
                    End If
                Next
            Else
                dgv00.FocusedRowHandle = 0
            End If
        ElseIf cvPaint.ProjectMode = ProjectModes.CustomImage Then
            chkTemplate.Checked = False
            If cvPaint.HasBaseLayer Then cvPaint.gAnnotates.Remove(cvPaint.BaseLayer())
            If cvPaint.HasCover Then cvPaint.gAnnotates.Remove(cvPaint.CoverLayer())
        End If
        _IsLoading = False
    End Sub

    Public Sub LoadTemplates()
        gcFolderIcon.DataSource = IconPainter.tblPacks
    End Sub

    ''' <summary>
    ''' Focuses the gallery row whose pack name matches cvPaint.Template, then loads the stored hex
    ''' colours into the editors. MakingChange is raised first so the editors' ColorChanged handlers
    ''' skip their rebuild; it is left True here and is reset to False at the end of FolderTemplate.
    ''' </summary>
    Public Sub SetFolderTemplate()
        For i As Integer = 0 To dgv00.RowCount - 1
            If dgv00.GetDataRow(i)("clmPackName") = cvPaint.Template Then
                dgv00.FocusedRowHandle = i
                Exit For
            End If
        Next
        cvPaint.MakingChange = True
        ceFolderColor.Color = HexToColor(cvPaint.BaseColor)
        ceBackColor.Color = HexToColor(cvPaint.CustomBackColor)
    End Sub

    Private Sub dgv00_ItemClick(sender As Object, e As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewItemClickEventArgs) Handles dgv00.ItemClick
        Try
            ' Ignored while SetThemeProperties is loading, which covers the call
            ' chkTemplate_CheckedChanged makes when the check box is set from code.
            If _IsLoading Then Exit Sub
            If dgv00.GetFocusedDataRow IsNot Nothing Then
                ' Selection is cleared before the layers are rebuilt, then the layer order is
                ' refreshed and the bitmap is reassembled from the new layers.
                cvPaint.UnselectCurrentAnotate()
                cvPaint.ClearCustomSelection()
                FolderTemplate()
                cvPaint.Order(Nothing)
                cvPaint.AssembleBitmap(False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the template layers from the focused pack and the colour editors. A pack with both
    ''' Layer_1 and Layer_3 and the custom back colour ticked yields two layers: a base painted with
    ''' the back colour and a cover painted with the folder colour. Any other case yields a single
    ''' base layer painted with the folder colour. Existing layers are repainted in place; missing
    ''' ones are created at 512 x 512 at the origin, locked and aspect-locked. The canvas then
    ''' stores the pack and colours and one history entry is added.
    ''' </summary>
    Public Sub FolderTemplate()
        Try
            If Not _IsLoading Then

                ' MakingChange stays True while the editors are adjusted below, so their
                ' ColorChanged handlers do not re-enter this routine.
                If cvPaint IsNot Nothing Then cvPaint.MakingChange = True
                cvPaint.UnselectCurrentAnotate()
                If chkTemplate.Checked Then
                    If dgv00.GetFocusedDataRow IsNot Nothing Then
                        ' Pack details are loaded by the row's ID column, while the pack name
                        ' column is what the layers and canvas store as their template.
                        _SelectedPack = New GetSvgDetails(dgv00.GetFocusedDataRow("ID"))
                        ' The custom back colour option is only offered for packs that define
                        ' Layer_3; without it both the check box and the back colour editor are
                        ' disabled.
                        If _SelectedPack.Layer_3 <> "" Then
                            chkCustomBackColor.Enabled = True
                            If chkCustomBackColor.Checked Then
                                ceBackColor.Enabled = True
                            Else
                                ceBackColor.Enabled = False
                            End If
                        Else
                            ceBackColor.Enabled = False
                            chkCustomBackColor.Enabled = False
                        End If

                        ' A transparent colour, or an editor whose text reads Transparent or
                        ' White, counts as unset and is replaced by the pack's default. A colour
                        ' handler that turns Transparent into White therefore ends with the pack
                        ' default on the next rebuild.
                        If ceFolderColor.Color = Color.Transparent Or ceFolderColor.Text = "Transparent" Or ceFolderColor.Text = "White" Then ceFolderColor.Color = _SelectedPack.DefaultColor
                        If ceBackColor.Color = Color.Transparent Or ceBackColor.Text = "Transparent" Or ceBackColor.Text = "White" Then ceBackColor.Color = _SelectedPack.DefaultBackColor

                        ' Without a custom back colour there is no cover layer, so any existing
                        ' one is removed. An exception from the removal is ignored so the rebuild
                        ' continues.
                        If Not chkCustomBackColor.Checked Then
                            Try
                                cvPaint.gAnnotates.Remove(cvPaint.CoverLayer())
                            Catch ex As Exception
                            End Try
                        End If
                        If chkCustomBackColor.Checked Then
                            ' The two-layer layout needs both Layer_1 and Layer_3; a pack missing
                            ' either falls to the single-layer branch further down.
                            If _SelectedPack.Layer_1 <> "" AndAlso _SelectedPack.Layer_3 <> "" Then
                                If cvPaint.HasBaseLayer Then

                                    If _SelectedPack.Layer_1 <> "" Then
                                        ' Bitmap, SVG and colour extractor are replaced together
                                        ' so the three views of the base layer always describe the
                                        ' same painted image in the back colour.
                                        cvPaint.BaseLayer().BackgroundImage = _SelectedPack.Paint_Back(ceBackColor.Color, False)
                                        cvPaint.BaseLayer().SvgImage = _SelectedPack.Paint_Back_Svg(ceBackColor.Color, False)
                                        cvPaint.BaseLayer().SvgObject = New SvgColorExtractor(cvPaint.BaseLayer().SvgImage)
                                    Else
                                        Try
                                            cvPaint.gAnnotates.Remove(cvPaint.BaseLayer())
                                        Catch ex As Exception
                                        End Try
                                    End If
                                Else
                                    If _SelectedPack.Layer_1 <> "" Then
                                        Dim NewAnot As New Annotater
                                        With NewAnot
                                            .BackgroundImage = _SelectedPack.Paint_Back(ceBackColor.Color, False)
                                            .SvgImage = _SelectedPack.Paint_Back_Svg(ceBackColor.Color, False)
                                            .SvgObject = New SvgColorExtractor(.SvgImage)
                                            ' The base layer's ID ends in _0 and the cover's in
                                            ' _1, so two layers created in the same second still
                                            ' get different IDs.
                                            .ID = Now.ToString("yy_MM_dd_HH_mm_ss_0")
                                            .Object_X = 0
                                            .Object_Y = 0
                                            ' New template layers always start at 512 x 512 at the
                                            ' origin, locked, aspect-locked, with zero back
                                            ' opacity, and appended to the annotation list.
                                            .ObjectWidth = 512
                                            .ObjectHeight = 512
                                            .Locked = True
                                            .IsBaseLayer = True
                                            .KeepRatio = True
                                            .AnnotaterType = ObjectModes.Image
                                            .Template = dgv00.GetFocusedDataRow("clmPackName")
                                            .BackOpacity = 0
                                            .Title = "Base Layer"

                                        End With
                                        cvPaint.gAnnotates.Add(NewAnot)

                                    Else
                                        Try
                                            cvPaint.gAnnotates.Remove(cvPaint.BaseLayer())
                                        Catch ex As Exception
                                        End Try
                                    End If

                                End If
                                If cvPaint.HasCover Then
                                    ' The cover is repainted with the folder colour through the
                                    ' front-painting methods, again keeping bitmap, SVG and
                                    ' extractor in step.
                                    cvPaint.CoverLayer().BackgroundImage = _SelectedPack.Paint_Front(ceFolderColor.Color)
                                    cvPaint.CoverLayer().SvgImage = _SelectedPack.Paint_Front_Svg(ceFolderColor.Color)
                                    cvPaint.CoverLayer().SvgObject = New SvgColorExtractor(cvPaint.CoverLayer().SvgImage)
                                Else
                                    Dim NewAnot As New Annotater
                                    With NewAnot
                                        .BackgroundImage = _SelectedPack.Paint_Front(ceFolderColor.Color)
                                        .SvgImage = _SelectedPack.Paint_Front_Svg(ceFolderColor.Color)
                                        .SvgObject = New SvgColorExtractor(.SvgImage)
                                        .ID = Now.ToString("yy_MM_dd_HH_mm_ss_1")
                                        .Object_X = 0
                                        .Object_Y = 0
                                        .ObjectWidth = 512
                                        .ObjectHeight = 512
                                        .Locked = True
                                        .IsCover = True
                                        .KeepRatio = True
                                        .AnnotaterType = ObjectModes.Image
                                        .Template = dgv00.GetFocusedDataRow("clmPackName")
                                        .BackOpacity = 0
                                        .Title = "Cover Layer"

                                    End With

                                    ' A new cover is inserted at the index of the first base
                                    ' layer, so it sits directly ahead of that layer in the list;
                                    ' the search stops at the first match.
                                    For i As Integer = 0 To cvPaint.gAnnotates.Count - 1
                                        If cvPaint.gAnnotates(i).IsBaseLayer Then
                                            cvPaint.gAnnotates.Insert(i, NewAnot)
                                            Exit For
                                        End If
                                    Next
                                End If
                            Else
                                ' Both template layers are removed before the single-layer view is
                                ' built, each removal ignoring its own exception; the HasBaseLayer
                                ' check that follows then decides whether a base is repainted or
                                ' recreated.
                                Try
                                    cvPaint.gAnnotates.Remove(cvPaint.BaseLayer())
                                Catch ex As Exception
                                End Try

                                Try
                                    cvPaint.gAnnotates.Remove(cvPaint.CoverLayer())
                                Catch ex As Exception
                                End Try
                                If cvPaint.HasBaseLayer Then
                                    ' The single-layer view paints the whole pack at 512 px in the
                                    ' folder colour; the back colour plays no part here.
                                    cvPaint.BaseLayer().BackgroundImage = _SelectedPack.Paint_NormalView_Image(ceFolderColor.Color, 512)
                                    cvPaint.BaseLayer().SvgImage = _SelectedPack.Paint_NormalView_Svg(ceFolderColor.Color)
                                    cvPaint.BaseLayer().SvgObject = New SvgColorExtractor(cvPaint.BaseLayer().SvgImage)
                                    cvPaint.AssembleBitmap(False)
                                Else
                                    Dim NewAnot As New Annotater
                                    With NewAnot
                                        .BackgroundImage = _SelectedPack.Paint_NormalView_Image(ceFolderColor.Color, 512)
                                        .SvgImage = _SelectedPack.Paint_NormalView_Svg(ceFolderColor.Color)
                                        .SvgObject = New SvgColorExtractor(.SvgImage)
                                        .Object_X = 0
                                        .Object_Y = 0
                                        .ID = Now.ToString("yy_MM_dd_HH_mm_ss_0")
                                        .ObjectWidth = 512
                                        .ObjectHeight = 512
                                        .Locked = True
                                        .IsBaseLayer = True
                                        .KeepRatio = True
                                        .AnnotaterType = ObjectModes.Image
                                        .Template = dgv00.GetFocusedDataRow("clmPackName")
                                        .BackOpacity = 0
                                        .Title = "Base Layer"

                                    End With
                                    cvPaint.gAnnotates.Add(NewAnot)
                                    cvPaint.AssembleBitmap(False)
                                    cvPaint.RefreshList()
                                End If
                            End If

                            ' Runs after either two-layer outcome, so the canvas is reassembled
                            ' and its list refreshed even when layers were only repainted in
                            ' place.
                            cvPaint.AssembleBitmap(False)
                            cvPaint.RefreshList()
                        Else
                            ' Custom back colour unticked: same single base layer as above,
                            ' repainted in place when one exists, otherwise created and appended.
                            If cvPaint.HasBaseLayer Then
                                cvPaint.BaseLayer().BackgroundImage = _SelectedPack.Paint_NormalView_Image(ceFolderColor.Color, 512)
                                cvPaint.BaseLayer().SvgImage = _SelectedPack.Paint_NormalView_Svg(ceFolderColor.Color)
                                cvPaint.BaseLayer().SvgObject = New SvgColorExtractor(cvPaint.BaseLayer().SvgImage)
                                cvPaint.AssembleBitmap(False)
                            Else
                                Dim NewAnot As New Annotater
                                With NewAnot
                                    .BackgroundImage = _SelectedPack.Paint_NormalView_Image(ceFolderColor.Color, 512)
                                    .SvgImage = _SelectedPack.Paint_NormalView_Svg(ceFolderColor.Color)
                                    .SvgObject = New SvgColorExtractor(.SvgImage)
                                    .Object_X = 0
                                    .Object_Y = 0
                                    .ID = Now.ToString("yy_MM_dd_HH_mm_ss_0")
                                    .ObjectWidth = 512
                                    .ObjectHeight = 512
                                    .Locked = True
                                    .IsBaseLayer = True
                                    .KeepRatio = True
                                    .AnnotaterType = ObjectModes.Image
                                    .Template = dgv00.GetFocusedDataRow("clmPackName")
                                    .BackOpacity = 0
                                    .Title = "Base Layer"

                                End With
                                cvPaint.gAnnotates.Add(NewAnot)
                                cvPaint.AssembleBitmap(False)
                                cvPaint.RefreshList()
                            End If
                        End If
                    End If
                End If
                ' Whenever a row is focused, the canvas records its pack name and colours and
                ' switches to Template mode.
                Try
                    If dgv00.GetFocusedDataRow IsNot Nothing Then
                        cvPaint.Template = dgv00.GetFocusedDataRow("clmPackName")
                        cvPaint.ProjectMode = ProjectModes.Template
                        ' Colours are stored as hex strings; SetThemeProperties and
                        ' SetFolderTemplate turn them back into editor colours with HexToColor.
                        cvPaint.BaseColor = ColorHelper.ColorToHEX(ceFolderColor.Color)
                        cvPaint.CustomBackColor = ColorHelper.ColorToHEX(ceBackColor.Color)
                        cvPaint.CustomColor = chkCustomBackColor.Checked
                    End If
                Catch ex As Exception

                End Try
                If cvPaint IsNot Nothing Then
                    ' MakingChange is cleared before the history entry, so the whole rebuild is
                    ' recorded as one AddedNewLayer step rather than one per layer change.
                    cvPaint.MakingChange = False
                    cvPaint.AddHistory(ActionTypes.AddedNewLayer, Nothing, Nothing)
                End If
                ' When an annotation is still current it is used as the ordering reference, and
                ' the canvas is rebuilt in full.
                If cvPaint.CurrentAnnotator IsNot Nothing Then
                    cvPaint.Order(cvPaint.CurrentAnnotator)
                    cvPaint.RebuildAll()
                End If
                cvPaint.RefreshList()
                lstLayers.RefreshList()

            End If
        Catch ex As Exception
            ' On failure MakingChange is still reset; left True, the colour and check-box handlers
            ' would skip every later rebuild.
            If cvPaint IsNot Nothing Then cvPaint.MakingChange = False
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the layers when the user changes the folder colour. Changes made from code while
    ''' MakingChange is set are ignored. Transparent is turned into White, which FolderTemplate then
    ''' treats as unset and swaps for the pack default.
    ''' </summary>
    Private Sub ceFolderColor_ColorChanged(sender As Object, e As EventArgs) Handles ceFolderColor.ColorChanged
        Try
            If Not cvPaint.MakingChange Then
                If ceFolderColor.Color = Color.Transparent Then ceFolderColor.Color = Color.White
                FolderTemplate()
                cvPaint.Order(Nothing)
                cvPaint.AssembleBitmap(False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the folder colour handler, for the back colour used by the base layer in the
    ''' two-layer layout.
    ''' </summary>
    Private Sub ceBackColor_ColorChanged(sender As Object, e As EventArgs) Handles ceBackColor.ColorChanged
        Try
            If Not cvPaint.MakingChange Then
                If ceBackColor.Color = Color.Transparent Then ceBackColor.Color = Color.White
                FolderTemplate()
                cvPaint.Order(Nothing)
                cvPaint.AssembleBitmap(False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub chkCustomBackColor_CheckedChanged(sender As Object, e As EventArgs) Handles chkCustomBackColor.CheckedChanged
        ' The back colour editor is enabled even when a rebuild is skipped, so it always matches
        ' the check box.
        ceBackColor.Enabled = chkCustomBackColor.Checked
        If Not cvPaint.MakingChange Then
            If ceBackColor.Color = Color.Transparent Then ceBackColor.Color = Color.White
            FolderTemplate()
            cvPaint.Order(Nothing)
            cvPaint.AssembleBitmap(False)
        End If
        ' Runs every time the check box changes, whether or not MakingChange skipped the rebuild.
        chkFHFolderIcon_CheckedChanged(Nothing, Nothing)
    End Sub

    Private Sub tbDrawBar_AddShape() Handles tbDrawBar.AddShape
        RaiseEvent AddShape()
    End Sub

    Private Sub CanvasFullDesigner_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' MainCanvas must be assigned before any template restore, since SetThemeProperties
        ' matches gallery rows against MainCanvas.Template.
        MainCanvas = Me.cvPaint
        LoadTools()
    End Sub

    Private Sub tmrControls_Tick(sender As Object, e As EventArgs) Handles tmrControls.Tick
        ' One-shot timer: it stops itself before loading the property editors, so they are loaded
        ' once per start.
        tmrControls.Stop()
        LoadPropertyEditors()
    End Sub

    Private Sub cpColorF_SelectedColorChanged(sender As Object, e As EventArgs) Handles cpColorF.SelectedColorChanged
        ' Pushing the picked colour into the editor raises its ColorChanged handler, which does
        ' the rebuild.
        ceFolderColor.Color = cpColorF.SelectedColor
    End Sub

    Private Sub cpColorB_SelectedColorChanged(sender As Object, e As EventArgs) Handles cpColorB.SelectedColorChanged
        ceBackColor.Color = cpColorB.SelectedColor
    End Sub

    Private Sub chkTemplate_CheckedChanged(sender As Object, e As EventArgs) Handles chkTemplate.CheckedChanged
        Try
            If chkTemplate.Checked Then
                btnSelectTemplate.Enabled = True
                ' Ticking reuses the gallery click path to rebuild from the focused pack; that
                ' handler reads neither argument, so Nothing is passed. During SetThemeProperties
                ' it returns at once.
                dgv00_ItemClick(Nothing, Nothing)
            Else
                btnSelectTemplate.Enabled = False
                ' Unticking clears the template name and both template layers, then refreshes the
                ' list, selection, order and bitmap so the canvas shows no template.
                cvPaint.Template = ""
                cvPaint.RemoveBase()
                cvPaint.RemoveCover()
                cvPaint.RefreshList()
                cvPaint.UnselectCurrentAnotate()
                cvPaint.Order(Nothing)
                cvPaint.AssembleBitmap(False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSvgEditor_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnNew_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnNew.ItemClick
        If cvPaint.IsProjectOpen Then
            ' An unsaved project prompts first: Cancel aborts, any other answer continues with
            ' NewDoc(False). A saved project, or none at all, goes straight to NewDoc(True).
            If Not cvPaint.IsDocSaved Then
                If CheckSave() = DialogResult.Cancel Then Exit Sub
                NewDoc(False)
            Else
                NewDoc(True)
            End If
        Else
            NewDoc(True)
        End If
        ' If a project is open after NewDoc, its stored pixel size is set from the canvas image.
        If cvPaint.IsProjectOpen Then
            cvPaint.ProjectDimensions.SetSizeInPx(cvPaint.Image.Size)
        End If
    End Sub

End Class
