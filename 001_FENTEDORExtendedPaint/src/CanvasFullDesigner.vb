' Hosts the cvPaint canvas in a DevExpress user control and ties it to the toolbars, the layer
' list and a set of property editors. Setting ViewMode runs SetViewStyles and then PrepareToolbar,
' which decide which menu and toolbar items show for each mode. Document commands (new, open,
' save, close, resize, add text or image) are mostly handed on to mduCodes together with this
' control. Those that work here directly reset the canvas annotations, the history and the project
' caption in a fixed order. LoadTools starts a timer, and LoadPropertyEditors binds each editor to
' both the canvas and this control.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports FENTEDOR.BaseTools
Imports FENTEDOR.ColorPicker
Imports FENTEDOR.Colors
Imports FENTEDOR.DataBase
Imports FENTEDOR.ImageTools
Imports QRCoder
Imports Svg
Imports vCardLib
Partial Public Class CanvasFullDesigner
    Inherits XtraUserControl


#Region "Properties"


    ''' <summary>
    ''' Folder that LoadPropertyEditors passes to CanvasShapes1.LoadShapes, so it must be set before
    ''' the editors are loaded.
    ''' </summary>
    Public Property ShapesPath() As String
        Get
            Return _ShapesPath
        End Get
        Set(value As String)
            _ShapesPath = value
        End Set
    End Property
    ''' <summary>
    ''' Size kept for new documents; the NewDoc overload that takes a size writes it here and to
    ''' cvPaint.DocumentDefaultSize.
    ''' </summary>
    Public Property DocumentDefaultSize() As Size
        Get
            Return _DocumentDefaultSize
        End Get
        Set(value As Size)
            _DocumentDefaultSize = value
        End Set
    End Property

    Public Property DefaultProjectBackColor() As Color
        Get
            Return _DefaultProjectBackColor
        End Get
        Set(value As Color)
            _DefaultProjectBackColor = value
        End Set
    End Property
    ''' <summary>
    ''' Both the getter and the setter push the stored color into cvPaint.BackColor, so reading the
    ''' property also brings the canvas back in line with it.
    ''' </summary>
    Public Property CanvasBackColor() As Color
        Get
            cvPaint.BackColor = _CanvasBackColor
            Return _CanvasBackColor
        End Get
        Set(value As Color)
            _CanvasBackColor = value
            cvPaint.BackColor = _CanvasBackColor
        End Set
    End Property

    ''' <summary>
    ''' Like CanvasBackColor, both the getter and the setter copy the stored color to
    ''' pnlCanvasContainer.BackColor, the area around the canvas.
    ''' </summary>
    Public Property CanvasAreaColor() As Color
        Get
            pnlCanvasContainer.BackColor = _CanvasAreaColor
            Return _CanvasAreaColor
        End Get
        Set(value As Color)
            _CanvasAreaColor = value
            pnlCanvasContainer.BackColor = _CanvasAreaColor
        End Set
    End Property

    ''' <summary>
    ''' When true, the canvas background becomes the Pix resource image; when false, the background
    ''' image is removed.
    ''' </summary>
    Public Property CanvasTransparent() As Boolean
        Get
            If _CanvasTransparent Then
                cvPaint.BackgroundImage = My.Resources.Pix
            Else
                cvPaint.BackgroundImage = Nothing
            End If

            Return _CanvasTransparent
        End Get
        Set(value As Boolean)
            _CanvasTransparent = value
            ' The setter changes the image only while cvPaint is visible; if it is hidden, the new
            ' value takes effect the next time the getter is read.
            If cvPaint.Visible Then
                If _CanvasTransparent Then
                    cvPaint.BackgroundImage = My.Resources.Pix
                Else
                    cvPaint.BackgroundImage = Nothing
                End If
            End If

        End Set
    End Property
    ''' <summary>
    ''' The order matters: the mode goes to both toolbars first, then SetViewStyles sets the full
    ''' visibility table, and PrepareToolbar runs last, so its settings for New, Open, Save and
    ''' Close override the table. For example, in SSE the table shows btnNew, but PrepareToolbar
    ''' then hides it.
    ''' </summary>
    Public Property ViewMode() As Enums.ViewModes
        Get
            Return _ViewMode
        End Get
        Set(value As Enums.ViewModes)
            _ViewMode = value
            tbMainMenu.ViewMode = value
            tbDrawBar.ViewMode = value
            SetViewStyles()
            PrepareToolbar()
        End Set
    End Property


    ''' <summary>
    ''' Updates the project button only outside FIP mode; in FIP the path is stored but the caption
    ''' and Tag are left alone.
    ''' </summary>
    Public Property DocumentPath() As String
        Get
            Return _DocumentPath
        End Get
        Set(value As String)
            _DocumentPath = value
            If Not _ViewMode = Enums.ViewModes.FIP Then
                ' An empty path with a project open clears Tag and shows "Project: (Untitled)";
                ' with no project, only the caption changes to "(No Project)" and Tag keeps its
                ' old value.
                If _DocumentPath = "" Then
                    If cvPaint.IsProjectOpen Then
                        btnProjcet.Tag = ""
                        btnProjcet.Caption = "Project: " & "(Untitled)"
                    Else
                        btnProjcet.Caption = "(No Project)"
                    End If
                Else
                    ' Tag keeps the full path, but the caption shows only the file name, so a path
                    ' ending in "card.fed" gives "Project: card.fed".
                    btnProjcet.Tag = value
                    btnProjcet.Caption = "Project: " & FileIO.FileSystem.GetName(_DocumentPath)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike DocumentPath, this setter always clears Tag and rewrites the caption, whatever the
    ''' view mode.
    ''' </summary>
    Public Property ProjectTitle() As String
        Get
            Return _ProjectTitle
        End Get
        Set(value As String)
            _ProjectTitle = value
            btnProjcet.Tag = ""
            btnProjcet.Caption = "Project: " & _ProjectTitle
        End Set
    End Property
    ''' <summary>
    ''' Sets toolbar and menu visibility for the current ViewMode in two passes: first a few
    ''' mode-family switches, then a table for each mode. An item that a case does not set keeps
    ''' whatever state it had before. Any exception is caught and ignored, so the assignments after
    ''' the failing line are not made.
    ''' </summary>
    Public Sub SetViewStyles()
        Try
            ' The layer-mode menu is hidden first and shown again only by the FIP and FIPM
            ' branches below.
            cvPaint.mnuLayerMode.Visible = False
            If ViewMode = Enums.ViewModes.FIP Then
                ' gbQR is hidden only here and is not shown again by this method, so it stays
                ' hidden after leaving FIP.
                btnFolderTemplates.Visible = True
                btnProjcet.Visibility = BarItemVisibility.Always
                btnShapes.Visible = False
                gbQR.Visible = False
                cvPaint.mnuLayerMode.Visible = True

            ElseIf ViewMode = Enums.ViewModes.FIPM Then
                ' The FIPM branch does not touch btnFolderTemplates, so that button keeps its
                ' previous visibility.
                cvPaint.mnuLayerMode.Visible = True
                btnProjcet.Visibility = BarItemVisibility.Always
                btnShapes.Visible = True
            Else

                btnShapes.Visible = True
                btnFolderTemplates.Visible = False
                btnProjcet.Visibility = BarItemVisibility.Always
                ' EGDB goes through the general branch but hides btnShapes again right after it
                ' was shown.
                If ViewMode = Enums.ViewModes.EGDB Then
                    btnShapes.Visible = False
                End If
            End If

            ' There is no FIPM case, so in FIPM only the settings from the first block apply.
            Select Case ViewMode
                ' EDO leaves btnAddQrCode unchanged.
                Case Enums.ViewModes.EDO
                    btnNew.Visibility = BarItemVisibility.Always
                    btnOpen.Visibility = BarItemVisibility.Always
                    btnSave.Visibility = BarItemVisibility.Always
                    btnSaveAs.Visibility = BarItemVisibility.Always
                    btnExportPng.Visibility = BarItemVisibility.Always
                    mnuExport.Visibility = BarItemVisibility.Always
                    btnExportPDF.Visibility = BarItemVisibility.Never
                    btnClose.Visibility = BarItemVisibility.Never
                    btnExit.Visibility = BarItemVisibility.Always
                    btnResizeProject.Visibility = BarItemVisibility.Never
                    btnChangeBackground.Visibility = BarItemVisibility.Never
                    btnOptions.Visibility = BarItemVisibility.Never
                    btnRtf.Visibility = BarItemVisibility.Never
                    subText.Visibility = BarItemVisibility.Never
                    mnuVector.Visibility = BarItemVisibility.Always
                    mnuQuotes.Visibility = BarItemVisibility.Always
                    mnuHelp.Visibility = BarItemVisibility.Never
                    btnActivate.Visibility = BarItemVisibility.Never
                    btnLicenseDetails.Visibility = BarItemVisibility.Never
                    btnTELVALIN.Visibility = BarItemVisibility.Never
                    btnUpdate.Visibility = BarItemVisibility.Never
                    btnAbout.Visibility = BarItemVisibility.Never

                Case Enums.ViewModes.EGD
                    btnNew.Visibility = BarItemVisibility.Always
                    btnOpen.Visibility = BarItemVisibility.Always
                    btnSave.Visibility = BarItemVisibility.Always
                    btnSaveAs.Visibility = BarItemVisibility.Always
                    btnExportPng.Visibility = BarItemVisibility.Always
                    mnuExport.Visibility = BarItemVisibility.Always
                    btnExportPDF.Visibility = BarItemVisibility.Always
                    btnClose.Visibility = BarItemVisibility.Always
                    btnExit.Visibility = BarItemVisibility.Always
                    btnResizeProject.Visibility = BarItemVisibility.Always
                    btnChangeBackground.Visibility = BarItemVisibility.Always
                    btnOptions.Visibility = BarItemVisibility.Always
                    btnRtf.Visibility = BarItemVisibility.Never
                    subText.Visibility = BarItemVisibility.Never
                    btnAddQrCode.Visibility = BarItemVisibility.Always
                    mnuVector.Visibility = BarItemVisibility.Always
                    mnuQuotes.Visibility = BarItemVisibility.Always
                    mnuHelp.Visibility = BarItemVisibility.Always
                    btnActivate.Visibility = BarItemVisibility.Always
                    btnLicenseDetails.Visibility = BarItemVisibility.Always
                    btnTELVALIN.Visibility = BarItemVisibility.Always
                    btnUpdate.Visibility = BarItemVisibility.Always
                    btnAbout.Visibility = BarItemVisibility.Always
                Case Enums.ViewModes.EGDB
                    btnNew.Visibility = BarItemVisibility.Always
                    btnOpen.Visibility = BarItemVisibility.Always
                    btnSave.Visibility = BarItemVisibility.Always
                    btnSaveAs.Visibility = BarItemVisibility.Always
                    btnExportPng.Visibility = BarItemVisibility.Always
                    mnuExport.Visibility = BarItemVisibility.Always
                    btnExportPDF.Visibility = BarItemVisibility.Always
                    btnClose.Visibility = BarItemVisibility.Always
                    btnExit.Visibility = BarItemVisibility.Always
                    btnResizeProject.Visibility = BarItemVisibility.Always
                    btnChangeBackground.Visibility = BarItemVisibility.Always
                    btnOptions.Visibility = BarItemVisibility.Always
                    btnRtf.Visibility = BarItemVisibility.Never
                    subText.Visibility = BarItemVisibility.Never
                    btnAddQrCode.Visibility = BarItemVisibility.Never
                    mnuVector.Visibility = BarItemVisibility.Never
                    mnuQuotes.Visibility = BarItemVisibility.Never
                    mnuHelp.Visibility = BarItemVisibility.Always
                    btnActivate.Visibility = BarItemVisibility.Always
                    btnLicenseDetails.Visibility = BarItemVisibility.Always
                    btnTELVALIN.Visibility = BarItemVisibility.Always
                    btnUpdate.Visibility = BarItemVisibility.Always
                    btnAbout.Visibility = BarItemVisibility.Always
                ' btnClose is shown here, but PrepareToolbar runs after this in the ViewMode
                ' setter and hides it for FIP. FIP also leaves btnExportPDF unchanged.
                Case Enums.ViewModes.FIP
                    btnNew.Visibility = BarItemVisibility.Always
                    btnOpen.Visibility = BarItemVisibility.Always
                    btnSave.Visibility = BarItemVisibility.Always
                    btnSaveAs.Visibility = BarItemVisibility.Never
                    btnExportPng.Visibility = BarItemVisibility.Never
                    mnuExport.Visibility = BarItemVisibility.Never
                    btnClose.Visibility = BarItemVisibility.Always
                    btnExit.Visibility = BarItemVisibility.Never
                    btnResizeProject.Visibility = BarItemVisibility.Never
                    btnChangeBackground.Visibility = BarItemVisibility.Never
                    btnOptions.Visibility = BarItemVisibility.Never
                    btnRtf.Visibility = BarItemVisibility.Never
                    subText.Visibility = BarItemVisibility.Never
                    btnAddQrCode.Visibility = BarItemVisibility.Never
                    mnuVector.Visibility = BarItemVisibility.Always
                    mnuQuotes.Visibility = BarItemVisibility.Never
                    mnuHelp.Visibility = BarItemVisibility.Never
                    btnActivate.Visibility = BarItemVisibility.Never
                    btnLicenseDetails.Visibility = BarItemVisibility.Never
                    btnTELVALIN.Visibility = BarItemVisibility.Never
                    btnUpdate.Visibility = BarItemVisibility.Never
                    btnAbout.Visibility = BarItemVisibility.Never
                ' SSE does not set btnExportPDF, btnAddQrCode or mnuHelp, so they keep their
                ' earlier state.
                Case Enums.ViewModes.SSE
                    btnNew.Visibility = BarItemVisibility.Always
                    btnOpen.Visibility = BarItemVisibility.Always
                    btnSave.Visibility = BarItemVisibility.Always
                    btnSaveAs.Visibility = BarItemVisibility.Always
                    btnExportPng.Visibility = BarItemVisibility.Always
                    mnuExport.Visibility = BarItemVisibility.Always
                    btnClose.Visibility = BarItemVisibility.Always
                    btnExit.Visibility = BarItemVisibility.Never
                    btnResizeProject.Visibility = BarItemVisibility.Always
                    btnChangeBackground.Visibility = BarItemVisibility.Never
                    btnOptions.Visibility = BarItemVisibility.Never
                    btnRtf.Visibility = BarItemVisibility.Never
                    subText.Visibility = BarItemVisibility.Never
                    mnuVector.Visibility = BarItemVisibility.Never
                    mnuQuotes.Visibility = BarItemVisibility.Never
                    btnActivate.Visibility = BarItemVisibility.Never
                    btnLicenseDetails.Visibility = BarItemVisibility.Never
                    btnTELVALIN.Visibility = BarItemVisibility.Never
                    btnUpdate.Visibility = BarItemVisibility.Never
                    btnAbout.Visibility = BarItemVisibility.Never
            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Overrides only New, Open, Save and Close. EGDB and FIPM have no case, so for those modes the
    ''' values from SetViewStyles stand.
    ''' </summary>
    Public Sub PrepareToolbar()
        Select Case ViewMode
            Case Enums.ViewModes.EDO
                btnNew.Visibility = BarItemVisibility.Always
                btnOpen.Visibility = BarItemVisibility.Always
                btnSave.Visibility = BarItemVisibility.Always
                btnClose.Visibility = BarItemVisibility.Never
            Case Enums.ViewModes.EGD
                btnNew.Visibility = BarItemVisibility.Always
                btnOpen.Visibility = BarItemVisibility.Always
                btnSave.Visibility = BarItemVisibility.Always
                btnClose.Visibility = BarItemVisibility.Always
            Case Enums.ViewModes.FIP
                btnNew.Visibility = BarItemVisibility.Always
                btnOpen.Visibility = BarItemVisibility.Always
                btnSave.Visibility = BarItemVisibility.Always
                btnClose.Visibility = BarItemVisibility.Never
            Case Enums.ViewModes.SSE
                btnNew.Visibility = BarItemVisibility.Never
                btnOpen.Visibility = BarItemVisibility.Never
                btnSave.Visibility = BarItemVisibility.Always
                btnClose.Visibility = BarItemVisibility.Never
        End Select
    End Sub
    Public Property InitialPath() As String
        Get
            Return _InitialPath
        End Get
        Set(value As String)
            _InitialPath = value
        End Set
    End Property
#End Region


#Region "Load Components"
    ''' <summary>
    ''' Only starts tmrControls; editor wiring happens later rather than during this call.
    ''' </summary>
    Public Sub LoadTools()
        tmrControls.Start()
    End Sub

    ''' <summary>
    ''' Runs under _LockObj so the binding is not run twice at once. Shapes are loaded from
    ''' ShapesPath before the editors are wired.
    ''' </summary>
    Private Sub LoadPropertyEditors()

        SyncLock _LockObj
            ' Turns off the WinForms cross-thread check for every control, not just this one.
            Control.CheckForIllegalCrossThreadCalls = False
            CanvasShapes1.LoadShapes(ShapesPath)

            ' Each property editor gets the canvas it edits through ActiveCanvas and, below, this
            ' host control through CanvasControl.
            UcBackgroundProperties1.ActiveCanvas = cvPaint
            UcBarcodeProperties1.ActiveCanvas = cvPaint
            UcBorderProperties1.ActiveCanvas = cvPaint
            UcFiltersProperties1.ActiveCanvas = cvPaint
            UcImageProperties1.ActiveCanvas = cvPaint
            UcLineProperties1.ActiveCanvas = cvPaint
            UcPolylineProperties1.ActiveCanvas = cvPaint
            UcPolygonProperties1.ActiveCanvas = cvPaint
            UcRichTextProperties1.ActiveCanvas = cvPaint
            UcSimpleText1.ActiveCanvas = cvPaint

            CanvasShapes1.BaseCanvas = cvPaint
            ucSvgColorEdit.BaseCanvas = cvPaint
            UcBackgroundProperties1.CanvasControl = Me
            UcBarcodeProperties1.CanvasControl = Me
            UcBorderProperties1.CanvasControl = Me
            UcFiltersProperties1.CanvasControl = Me
            UcImageProperties1.CanvasControl = Me
            UcLineProperties1.CanvasControl = Me
            UcPolylineProperties1.CanvasControl = Me
            UcPolygonProperties1.CanvasControl = Me
            UcRichTextProperties1.CanvasControl = Me
            UcSimpleText1.CanvasControl = Me
        End SyncLock
    End Sub

#End Region

#Region "Open And Save Document"


    ''' <summary>
    ''' Passes the splash choice on to mduCodes; by default the splash is used.
    ''' </summary>
    Public Sub OpenDocNoCheck(_Path As String, Optional _useSplash As Boolean = True)
        mduCodes.OpenTheDocumentNoCheck(Me, _Path, _useSplash)
    End Sub

    ''' <summary>
    ''' Does not save anything itself; it raises SaveMyDocument with the given path so a handler can
    ''' act on it.
    ''' </summary>
    Public Sub SaveFolderIcon(ByVal _Path As Object)
        RaiseEvent SaveMyDocument(_Path)
    End Sub
    ''' <summary>
    ''' Prompts only when the canvas has annotations and is not marked saved; an empty or already
    ''' saved canvas returns No without asking.
    ''' </summary>
    Public Function CheckSave() As DialogResult
        Dim res As New DialogResult
        If cvPaint.gAnnotates.Count > 0 And Not cvPaint.IsDocSaved Then
            res = MessageBoxMdu.ShowMessage(FindForm(), "Save Project", "Do you want to save the project?", MessageBoxButtons.YesNoCancel)
            ' After SaveDoc, Yes is returned only when the project was saved; a cancelled Save As
            ' counts as Cancel. Any answer other than Yes or No, including closing the box, counts
            ' as Cancel.
            If res = DialogResult.Yes Then
                SaveDoc()
                ' IsDocSaved is checked again because SaveDoc may not have saved, for example
                ' after a cancelled Save As.
                Return If(cvPaint.IsDocSaved, DialogResult.Yes, DialogResult.Cancel)
            ElseIf res = DialogResult.No Then
                Return DialogResult.No
            Else
                Return DialogResult.Cancel
            End If
        Else
            Return DialogResult.No
        End If
    End Function

    Public Sub OpenProject(_Path As String)
        OpenDoc(_Path)
    End Sub




    ''' <summary>
    ''' Does nothing further if mduCodes.CreateNewDoc returns False. On success it marks the
    ''' document saved and clears the history. It then records a single history entry from the
    ''' current layers and image, which becomes the starting point for undo.
    ''' </summary>
    Public Sub NewDoc(Optional CheckSave As Boolean = True)
        If Not mduCodes.CreateNewDoc(Me, CheckSave) Then Exit Sub
        ProjectTitle = "(Untitled)"
        cvPaint.IsDocSaved = True
        cvPaint.NewHistoryController.Clear()
        cvPaint.NewHistoryController.Add(cvPaint.GetLayers(), cvPaint.Image)
        RefreshMenus()
    End Sub
    ''' <summary>
    ''' The size is stored on this control and on the canvas before CreateNewDoc runs, so it stays
    ''' changed even if creation is cancelled.
    ''' </summary>
    Public Sub NewDoc(BaseSize As Size, Optional CheckSave As Boolean = True)
        DocumentDefaultSize = BaseSize
        cvPaint.DocumentDefaultSize = BaseSize
        If Not mduCodes.CreateNewDoc(Me, CheckSave) Then Exit Sub
        ProjectTitle = "(Untitled)"
        cvPaint.IsDocSaved = True
        cvPaint.NewHistoryController.Clear()
        cvPaint.NewHistoryController.Add(cvPaint.GetLayers(), cvPaint.Image)
        RefreshMenus()
    End Sub

    ''' <summary>
    ''' Only raises OpenDocument; any opening is left to a handler of that event.
    ''' </summary>
    Public Sub RaiseOpenDoc()
        RaiseEvent OpenDocument()
    End Sub
    Public Sub OpenDoc()
        mduCodes.OpenTheDocument(Me)
    End Sub
    Public Sub OpenDoc(_Path As String)
        mduCodes.OpenTheDocument(Me, _Path)

    End Sub
    ''' <summary>
    ''' Returns False and changes nothing if the save prompt is cancelled. Otherwise it tears down
    ''' the document in order: deselect first, then clear the image, path, annotations and history.
    ''' After that it reloads the layer list and rebuilds the canvas bitmap.
    ''' </summary>
    Public Function CloseDoc() As Boolean
        If CheckSave() = DialogResult.Cancel Then Return False
        ' Deselecting happens before gAnnotates is cleared, so the current annotator is released
        ' while it is still in the collection.
        cvPaint.UnselectCurrentAnotate()
        cvPaint.Image = Nothing
        ' Going through the DocumentPath setter also resets the project button caption.
        DocumentPath = ""
        cvPaint.gAnnotates.Clear()
        cvPaint.NewHistoryController.Clear()
        lstLayers.ReloadList()
        ' The bitmap is rebuilt from the now empty annotations so the old content is not redrawn
        ' by the Refresh that follows.
        cvPaint.AssembleBitmap(False)
        cvPaint.Refresh()
        GetProjectSize()
        RefreshMenus()
        Return True
    End Function
    ''' <summary>
    ''' Saving is carried out by mduCodes.SaveDocument; CheckSave relies on it setting
    ''' cvPaint.IsDocSaved when the save succeeds.
    ''' </summary>
    Public Sub SaveDoc()

        mduCodes.SaveDocument(Me)
    End Sub
    Public Sub SaveAsDoc()
        mduCodes.SaveDocumentAs(Me)
    End Sub
    ''' <summary>
    ''' Hands the chosen image format to mduCodes.SaveAsImage.
    ''' </summary>
    Public Sub SaveAs(_format As Imaging.ImageFormat)
        mduCodes.SaveAsImage(Me, _format)
    End Sub

    ''' <summary>
    ''' The dialog is disposed by Using. The canvas image is replaced and rebuilt only when the user
    ''' confirms with OK.
    ''' </summary>
    Public Sub ResizeProject()
        Using xfrmResize As New frmResizeImage
        xfrmResize.Text = "Image Size"
        xfrmResize.Canvas = cvPaint
        If xfrmResize.ShowDialog = DialogResult.OK Then
            cvPaint.Image = xfrmResize.NewImage
            cvPaint.AssembleBitmap(False)
        End If
        End Using
    End Sub

    Public Sub AddText(_Type As Enums.eTextType)
        mduCodes.AddTheText(Me, _Type)
    End Sub
    Public Sub AddText(_Text As String)
        mduCodes.AddTheText(Me, _Text)
    End Sub


    Public Sub AddImage()
        mduCodes.AddTheImage(Me)
    End Sub
    Public Sub AddImage(_Path As String)
        mduCodes.AddTheImage(Me, _Path)
    End Sub

    Public Sub AddImageSvg()
        mduCodes.AddTheSvgImage(Me)
    End Sub

    ''' <summary>
    ''' Has no effect when nothing is selected or when the selection is a text annotator.
    ''' </summary>
    Public Sub RenameLayer()
        If cvPaint.CurrentAnnotator Is Nothing Then Exit Sub
        If cvPaint.CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Text Then Exit Sub
        lstLayers.RenameLayer()
    End Sub

    ''' <summary>
    ''' After duplicating, the selection and property handlers run again for whatever is now the
    ''' current annotator, so the editors match it. They are skipped if there is no current
    ''' annotator.
    ''' </summary>
    Public Sub DuplicateLayer()
        If cvPaint.CurrentAnnotator Is Nothing Then Exit Sub
        cvPaint.DuplicateCurrentLayer()
        If Not cvPaint.CurrentAnnotator Is Nothing Then
            CvPaint_IsSelected(cvPaint.CurrentAnnotator)
            CvPaint_CheckProperties(cvPaint.CurrentAnnotator)
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Double-clicking the empty area starts a new document only when no project is open; NewDoc
    ''' still checks whether to save first.
    ''' </summary>
    Private Sub pnlCanvasContainer_DoubleClick(sender As Object, e As EventArgs) Handles pnlCanvasContainer.DoubleClick
        If Not cvPaint.IsProjectOpen Then
            NewDoc()
        End If


    End Sub
    ''' <summary>
    ''' The coordinates are integers, so rounding to two decimals leaves them unchanged; (120, 45)
    ''' shows as "X: 120; Y: 45".
    ''' </summary>
    Private Sub CvPaint_CursorPosition(_x As Integer, _y As Integer) Handles cvPaint.CursorPosition
        lblMousePosition.Caption = String.Format("X: {0}; Y: {1}",
                                                 Math.Round(CDec(_x), 2),
                                                 Math.Round(CDec(_y), 2))

    End Sub

    Private Sub CvPaint_AddImage() Handles cvPaint.AddImage
        AddImage()
    End Sub

    ''' <summary>
    ''' Text added from the canvas always uses the Normal text type.
    ''' </summary>
    Private Sub CvPaint_AddText() Handles cvPaint.AddText
        AddText(Enums.eTextType.Normal)
    End Sub

    ''' <summary>
    ''' Hands the annotator whose image should change to mduCodes.ChangeImage along with this
    ''' control.
    ''' </summary>
    Private Sub CvPaint_ChangeImage(_obj As Annotater) Handles cvPaint.ChangeImage
        mduCodes.ChangeImage(Me, _obj)
    End Sub
#Region "Set Background"

#End Region
End Class
