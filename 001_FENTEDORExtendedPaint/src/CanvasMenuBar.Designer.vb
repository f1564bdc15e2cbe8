Partial Class CanvasMenuBar
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CanvasMenuBar))
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNewProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnOpenProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile_00 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile_01 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPNG = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPNG_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTIFF = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBtmap = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnJPG = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnJpgCmyk = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPdfExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile_02 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCloseProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRedo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit_00 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPasteImaheFromClipbaord = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveLayer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit_01 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnClearSelection = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit_02 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnProjectResize = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnChangeBackground = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit_03 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnZoomIn = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnZoomOut = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnZoom100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnZoomFit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomFirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLayers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRenameLayer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDuplicateLayer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRasterize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMerge = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestoreOriginalSizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLayers_00 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAlignment = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMiddle = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBottom = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCenter = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAlignToProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTopLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTopCenter = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTopRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMiddleLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMiddleCenter = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMiddleRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBotomLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBottomCenter = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBottomRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuArrangeLayers = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSendToBack = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSendBackward = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBringForeward = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBringToFront = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLayers_01 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAlignToCurrent = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAlign2ObjectLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAlign2ObjectCenter = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAlign2ObjectRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAlign2ObjectTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAlign2ObjectMiddle = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAlign2ObjectBottom = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAlign2ObjectMidCent = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnWidthSame = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnHeightSame = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSizeSame = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLayers_02 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnHorSpacing = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnVerSpacing = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnHorSpacingRem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnVerSpacingRem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDraw = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNormalText = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRichText = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAddImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddQrCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuLine = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPolyline = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCurve = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFreeHand = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTriangle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNormalTriangle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLeftTriangle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRightTriangle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSquare = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRectangle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTrapezoid = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNormalTrapezoid = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLeftTrapezoid = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRightTrapezoid = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDiamond = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuParallelogram = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPentagon = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHexagon = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCircle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEllipse = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.RatingProgressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuArrow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPoint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPoint_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPoint_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPoint_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPoint_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPoint_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPoint_6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu4CorStar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu5CorStar_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu5CorStar_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu6CorStar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCustomStar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSpeechBubble = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSpeechRect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSpeechEllipse = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSpeechBalloon = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBanner = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBannerType_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBannerType_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSvgImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportSvg = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuModifySvg = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExportSvg = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQuotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAddQuotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAddDarkCover = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnFitToProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQuotes_00 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnInsertLeftQ = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnInsertRightQ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnActivate = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp_00 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnTelvaLin = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMSTech = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnGraphicDesigner = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTemplateCenter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp_01 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnHelpContent = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnVideoTuts = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCheckForUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp_02 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFolderIcon = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlatContextMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlatContextMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.FlatContextMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlatContextMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDraw_00 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDraw_01 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDraw_02 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDraw_03 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDraw_04 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.AutoSize = False
        Me.mnuMain.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuView, Me.mnuLayers, Me.mnuDraw, Me.mnuSvgImage, Me.mnuQuotes, Me.mnuHelp})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.mnuMain.Size = New System.Drawing.Size(1389, 32)
        Me.mnuMain.TabIndex = 10
        '
        'mnuFile
        '
        Me.mnuFile.AutoSize = False
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNewProject, Me.btnOpenProject, Me.mnuFile_00, Me.btnSave, Me.btnSaveAs, Me.mnuFile_01, Me.btnPNG, Me.mnuExport, Me.mnuFile_02, Me.btnCloseProject, Me.btnExit})
        Me.mnuFile.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(55, 26)
        Me.mnuFile.Text = "File"
        '
        'btnNewProject
        '
        Me.btnNewProject.Image = CType(resources.GetObject("btnNewProject.Image"), System.Drawing.Image)
        Me.btnNewProject.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnNewProject.Name = "btnNewProject"
        Me.btnNewProject.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.btnNewProject.Size = New System.Drawing.Size(236, 22)
        Me.btnNewProject.Text = "New"
        '
        'btnOpenProject
        '
        Me.btnOpenProject.Image = CType(resources.GetObject("btnOpenProject.Image"), System.Drawing.Image)
        Me.btnOpenProject.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnOpenProject.Name = "btnOpenProject"
        Me.btnOpenProject.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.btnOpenProject.Size = New System.Drawing.Size(236, 22)
        Me.btnOpenProject.Text = "Open"
        '
        'mnuFile_00
        '
        Me.mnuFile_00.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuFile_00.Name = "mnuFile_00"
        Me.mnuFile_00.Size = New System.Drawing.Size(233, 6)
        '
        'btnSave
        '
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSave.Name = "btnSave"
        Me.btnSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.btnSave.Size = New System.Drawing.Size(236, 22)
        Me.btnSave.Text = "Save Project"
        '
        'btnSaveAs
        '
        Me.btnSaveAs.Image = CType(resources.GetObject("btnSaveAs.Image"), System.Drawing.Image)
        Me.btnSaveAs.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSaveAs.Name = "btnSaveAs"
        Me.btnSaveAs.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.btnSaveAs.Size = New System.Drawing.Size(236, 22)
        Me.btnSaveAs.Text = "Save Project as ..."
        '
        'mnuFile_01
        '
        Me.mnuFile_01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuFile_01.Name = "mnuFile_01"
        Me.mnuFile_01.Size = New System.Drawing.Size(233, 6)
        '
        'btnPNG
        '
        Me.btnPNG.Image = CType(resources.GetObject("btnPNG.Image"), System.Drawing.Image)
        Me.btnPNG.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnPNG.Name = "btnPNG"
        Me.btnPNG.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys)
        Me.btnPNG.Size = New System.Drawing.Size(236, 22)
        Me.btnPNG.Text = "Export as PNG"
        '
        'mnuExport
        '
        Me.mnuExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPNG_2, Me.btnTIFF, Me.btnBtmap, Me.btnJPG, Me.btnJpgCmyk, Me.ToolStripSeparator6, Me.btnPdfExport})
        Me.mnuExport.Image = CType(resources.GetObject("mnuExport.Image"), System.Drawing.Image)
        Me.mnuExport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.Size = New System.Drawing.Size(236, 22)
        Me.mnuExport.Text = "Export as ..."
        '
        'btnPNG_2
        '
        Me.btnPNG_2.Image = CType(resources.GetObject("btnPNG_2.Image"), System.Drawing.Image)
        Me.btnPNG_2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnPNG_2.Name = "btnPNG_2"
        Me.btnPNG_2.Size = New System.Drawing.Size(137, 22)
        Me.btnPNG_2.Text = "PNG"
        '
        'btnTIFF
        '
        Me.btnTIFF.Image = CType(resources.GetObject("btnTIFF.Image"), System.Drawing.Image)
        Me.btnTIFF.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnTIFF.Name = "btnTIFF"
        Me.btnTIFF.Size = New System.Drawing.Size(137, 22)
        Me.btnTIFF.Text = "TIFF"
        '
        'btnBtmap
        '
        Me.btnBtmap.Image = CType(resources.GetObject("btnBtmap.Image"), System.Drawing.Image)
        Me.btnBtmap.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnBtmap.Name = "btnBtmap"
        Me.btnBtmap.Size = New System.Drawing.Size(137, 22)
        Me.btnBtmap.Text = "Bitmap"
        '
        'btnJPG
        '
        Me.btnJPG.Image = CType(resources.GetObject("btnJPG.Image"), System.Drawing.Image)
        Me.btnJPG.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnJPG.Name = "btnJPG"
        Me.btnJPG.Size = New System.Drawing.Size(137, 22)
        Me.btnJPG.Text = "JPG"
        '
        'btnJpgCmyk
        '
        Me.btnJpgCmyk.Image = CType(resources.GetObject("btnJpgCmyk.Image"), System.Drawing.Image)
        Me.btnJpgCmyk.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnJpgCmyk.Name = "btnJpgCmyk"
        Me.btnJpgCmyk.Size = New System.Drawing.Size(137, 22)
        Me.btnJpgCmyk.Text = "JPG (CMYK)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(134, 6)
        '
        'btnPdfExport
        '
        Me.btnPdfExport.Image = CType(resources.GetObject("btnPdfExport.Image"), System.Drawing.Image)
        Me.btnPdfExport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnPdfExport.Name = "btnPdfExport"
        Me.btnPdfExport.Size = New System.Drawing.Size(137, 22)
        Me.btnPdfExport.Text = "PDF"
        '
        'mnuFile_02
        '
        Me.mnuFile_02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuFile_02.Name = "mnuFile_02"
        Me.mnuFile_02.Size = New System.Drawing.Size(233, 6)
        '
        'btnCloseProject
        '
        Me.btnCloseProject.Image = CType(resources.GetObject("btnCloseProject.Image"), System.Drawing.Image)
        Me.btnCloseProject.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnCloseProject.Name = "btnCloseProject"
        Me.btnCloseProject.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.btnCloseProject.Size = New System.Drawing.Size(236, 22)
        Me.btnCloseProject.Text = "Close Project"
        '
        'btnExit
        '
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnExit.Name = "btnExit"
        Me.btnExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.btnExit.Size = New System.Drawing.Size(236, 22)
        Me.btnExit.Text = "Exit"
        '
        'mnuEdit
        '
        Me.mnuEdit.AutoSize = False
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnUndo, Me.btnRedo, Me.mnuEdit_00, Me.btnCopy, Me.btnPaste, Me.btnPasteImaheFromClipbaord, Me.mnuSaveLayer, Me.mnuEdit_01, Me.btnSelectAll, Me.btnClearSelection, Me.mnuEdit_02, Me.btnProjectResize, Me.btnChangeBackground, Me.mnuEdit_03, Me.btnOptions})
        Me.mnuEdit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(55, 26)
        Me.mnuEdit.Text = "Edit"
        '
        'btnUndo
        '
        Me.btnUndo.Image = CType(resources.GetObject("btnUndo.Image"), System.Drawing.Image)
        Me.btnUndo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.ShortcutKeyDisplayString = "Ctrl+Z"
        Me.btnUndo.Size = New System.Drawing.Size(224, 22)
        Me.btnUndo.Text = "Undo"
        '
        'btnRedo
        '
        Me.btnRedo.Image = CType(resources.GetObject("btnRedo.Image"), System.Drawing.Image)
        Me.btnRedo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnRedo.Name = "btnRedo"
        Me.btnRedo.ShortcutKeyDisplayString = "Ctrl+Y"
        Me.btnRedo.Size = New System.Drawing.Size(224, 22)
        Me.btnRedo.Text = "Redo"
        '
        'mnuEdit_00
        '
        Me.mnuEdit_00.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuEdit_00.Name = "mnuEdit_00"
        Me.mnuEdit_00.Size = New System.Drawing.Size(221, 6)
        '
        'btnCopy
        '
        Me.btnCopy.Image = CType(resources.GetObject("btnCopy.Image"), System.Drawing.Image)
        Me.btnCopy.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(224, 22)
        Me.btnCopy.Text = "Copy Text"
        '
        'btnPaste
        '
        Me.btnPaste.Image = CType(resources.GetObject("btnPaste.Image"), System.Drawing.Image)
        Me.btnPaste.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(224, 22)
        Me.btnPaste.Text = "Paste Text"
        '
        'btnPasteImaheFromClipbaord
        '
        Me.btnPasteImaheFromClipbaord.Image = CType(resources.GetObject("btnPasteImaheFromClipbaord.Image"), System.Drawing.Image)
        Me.btnPasteImaheFromClipbaord.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnPasteImaheFromClipbaord.Name = "btnPasteImaheFromClipbaord"
        Me.btnPasteImaheFromClipbaord.Size = New System.Drawing.Size(224, 22)
        Me.btnPasteImaheFromClipbaord.Text = "Paste Image From Clipboard"
        '
        'mnuSaveLayer
        '
        Me.mnuSaveLayer.Image = CType(resources.GetObject("mnuSaveLayer.Image"), System.Drawing.Image)
        Me.mnuSaveLayer.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuSaveLayer.Name = "mnuSaveLayer"
        Me.mnuSaveLayer.Size = New System.Drawing.Size(224, 22)
        Me.mnuSaveLayer.Text = "Save Layer as Image"
        '
        'mnuEdit_01
        '
        Me.mnuEdit_01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuEdit_01.Name = "mnuEdit_01"
        Me.mnuEdit_01.Size = New System.Drawing.Size(221, 6)
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Image = CType(resources.GetObject("btnSelectAll.Image"), System.Drawing.Image)
        Me.btnSelectAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(224, 22)
        Me.btnSelectAll.Text = "Select All"
        Me.btnSelectAll.Visible = False
        '
        'btnClearSelection
        '
        Me.btnClearSelection.Image = CType(resources.GetObject("btnClearSelection.Image"), System.Drawing.Image)
        Me.btnClearSelection.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnClearSelection.Name = "btnClearSelection"
        Me.btnClearSelection.Size = New System.Drawing.Size(224, 22)
        Me.btnClearSelection.Text = "Clear Selection"
        '
        'mnuEdit_02
        '
        Me.mnuEdit_02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuEdit_02.Name = "mnuEdit_02"
        Me.mnuEdit_02.Size = New System.Drawing.Size(221, 6)
        '
        'btnProjectResize
        '
        Me.btnProjectResize.Image = CType(resources.GetObject("btnProjectResize.Image"), System.Drawing.Image)
        Me.btnProjectResize.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnProjectResize.Name = "btnProjectResize"
        Me.btnProjectResize.Size = New System.Drawing.Size(224, 22)
        Me.btnProjectResize.Text = "Resize Project"
        '
        'btnChangeBackground
        '
        Me.btnChangeBackground.Image = CType(resources.GetObject("btnChangeBackground.Image"), System.Drawing.Image)
        Me.btnChangeBackground.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnChangeBackground.Name = "btnChangeBackground"
        Me.btnChangeBackground.Size = New System.Drawing.Size(224, 22)
        Me.btnChangeBackground.Text = "Change Project Background"
        '
        'mnuEdit_03
        '
        Me.mnuEdit_03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuEdit_03.Name = "mnuEdit_03"
        Me.mnuEdit_03.Size = New System.Drawing.Size(221, 6)
        '
        'btnOptions
        '
        Me.btnOptions.Image = CType(resources.GetObject("btnOptions.Image"), System.Drawing.Image)
        Me.btnOptions.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.Size = New System.Drawing.Size(224, 22)
        Me.btnOptions.Text = "Options"
        '
        'mnuView
        '
        Me.mnuView.AutoSize = False
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnZoomIn, Me.btnZoomOut, Me.btnZoom100, Me.btnZoomFit, Me.Zoom100ToolStripMenuItem, Me.ZoomFirToolStripMenuItem})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(65, 26)
        Me.mnuView.Text = "View"
        '
        'btnZoomIn
        '
        Me.btnZoomIn.Image = CType(resources.GetObject("btnZoomIn.Image"), System.Drawing.Image)
        Me.btnZoomIn.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.ShortcutKeyDisplayString = "Ctrl++"
        Me.btnZoomIn.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Oemplus), System.Windows.Forms.Keys)
        Me.btnZoomIn.Size = New System.Drawing.Size(214, 22)
        Me.btnZoomIn.Text = "Zoom in"
        '
        'btnZoomOut
        '
        Me.btnZoomOut.Image = CType(resources.GetObject("btnZoomOut.Image"), System.Drawing.Image)
        Me.btnZoomOut.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.ShortcutKeyDisplayString = "Ctrl+-"
        Me.btnZoomOut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.OemMinus), System.Windows.Forms.Keys)
        Me.btnZoomOut.Size = New System.Drawing.Size(214, 22)
        Me.btnZoomOut.Text = "Zoom out"
        '
        'btnZoom100
        '
        Me.btnZoom100.Image = CType(resources.GetObject("btnZoom100.Image"), System.Drawing.Image)
        Me.btnZoom100.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnZoom100.Name = "btnZoom100"
        Me.btnZoom100.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.btnZoom100.Size = New System.Drawing.Size(214, 22)
        Me.btnZoom100.Text = "Zoom 100%"
        '
        'btnZoomFit
        '
        Me.btnZoomFit.Image = CType(resources.GetObject("btnZoomFit.Image"), System.Drawing.Image)
        Me.btnZoomFit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnZoomFit.Name = "btnZoomFit"
        Me.btnZoomFit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D0), System.Windows.Forms.Keys)
        Me.btnZoomFit.Size = New System.Drawing.Size(214, 22)
        Me.btnZoomFit.Text = "Zoom Fit"
        '
        'Zoom100ToolStripMenuItem
        '
        Me.Zoom100ToolStripMenuItem.Name = "Zoom100ToolStripMenuItem"
        Me.Zoom100ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.NumPad1), System.Windows.Forms.Keys)
        Me.Zoom100ToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.Zoom100ToolStripMenuItem.Text = "Zoom 100"
        Me.Zoom100ToolStripMenuItem.Visible = False
        '
        'ZoomFirToolStripMenuItem
        '
        Me.ZoomFirToolStripMenuItem.Name = "ZoomFirToolStripMenuItem"
        Me.ZoomFirToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.NumPad0), System.Windows.Forms.Keys)
        Me.ZoomFirToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.ZoomFirToolStripMenuItem.Text = "Zoom Fit"
        Me.ZoomFirToolStripMenuItem.Visible = False
        '
        'mnuLayers
        '
        Me.mnuLayers.AutoSize = False
        Me.mnuLayers.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRenameLayer, Me.mnuDuplicateLayer, Me.mnuRasterize, Me.mnuMerge, Me.mnuDelete, Me.RestoreOriginalSizeToolStripMenuItem, Me.mnuLayers_00, Me.mnuAlignment, Me.mnuAlignToProject, Me.mnuArrangeLayers, Me.mnuLayers_01, Me.mnuAlignToCurrent, Me.btnWidthSame, Me.btnHeightSame, Me.btnSizeSame, Me.mnuLayers_02, Me.btnHorSpacing, Me.btnVerSpacing, Me.btnHorSpacingRem, Me.btnVerSpacingRem})
        Me.mnuLayers.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuLayers.Name = "mnuLayers"
        Me.mnuLayers.Size = New System.Drawing.Size(60, 26)
        Me.mnuLayers.Text = "Layers"
        '
        'mnuRenameLayer
        '
        Me.mnuRenameLayer.Image = CType(resources.GetObject("mnuRenameLayer.Image"), System.Drawing.Image)
        Me.mnuRenameLayer.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuRenameLayer.Name = "mnuRenameLayer"
        Me.mnuRenameLayer.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuRenameLayer.Size = New System.Drawing.Size(227, 22)
        Me.mnuRenameLayer.Text = "Rename Layer"
        '
        'mnuDuplicateLayer
        '
        Me.mnuDuplicateLayer.Image = CType(resources.GetObject("mnuDuplicateLayer.Image"), System.Drawing.Image)
        Me.mnuDuplicateLayer.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuDuplicateLayer.Name = "mnuDuplicateLayer"
        Me.mnuDuplicateLayer.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.mnuDuplicateLayer.Size = New System.Drawing.Size(227, 22)
        Me.mnuDuplicateLayer.Text = "Duplicate Layer"
        '
        'mnuRasterize
        '
        Me.mnuRasterize.Image = CType(resources.GetObject("mnuRasterize.Image"), System.Drawing.Image)
        Me.mnuRasterize.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuRasterize.Name = "mnuRasterize"
        Me.mnuRasterize.Size = New System.Drawing.Size(227, 22)
        Me.mnuRasterize.Text = "Rasterize Current Layer"
        '
        'mnuMerge
        '
        Me.mnuMerge.Image = CType(resources.GetObject("mnuMerge.Image"), System.Drawing.Image)
        Me.mnuMerge.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuMerge.Name = "mnuMerge"
        Me.mnuMerge.Size = New System.Drawing.Size(227, 22)
        Me.mnuMerge.Text = "Merge Selected Layers"
        '
        'mnuDelete
        '
        Me.mnuDelete.Image = CType(resources.GetObject("mnuDelete.Image"), System.Drawing.Image)
        Me.mnuDelete.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.ShortcutKeyDisplayString = "Del"
        Me.mnuDelete.Size = New System.Drawing.Size(227, 22)
        Me.mnuDelete.Text = "Delete Selected Layer(s)"
        '
        'RestoreOriginalSizeToolStripMenuItem
        '
        Me.RestoreOriginalSizeToolStripMenuItem.Image = CType(resources.GetObject("RestoreOriginalSizeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RestoreOriginalSizeToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RestoreOriginalSizeToolStripMenuItem.Name = "RestoreOriginalSizeToolStripMenuItem"
        Me.RestoreOriginalSizeToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.RestoreOriginalSizeToolStripMenuItem.Text = "Restore Original Size"
        '
        'mnuLayers_00
        '
        Me.mnuLayers_00.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuLayers_00.Name = "mnuLayers_00"
        Me.mnuLayers_00.Size = New System.Drawing.Size(224, 6)
        '
        'mnuAlignment
        '
        Me.mnuAlignment.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTop, Me.btnMiddle, Me.btnBottom, Me.btnLeft, Me.btnCenter, Me.btnRight})
        Me.mnuAlignment.Image = CType(resources.GetObject("mnuAlignment.Image"), System.Drawing.Image)
        Me.mnuAlignment.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuAlignment.Name = "mnuAlignment"
        Me.mnuAlignment.Size = New System.Drawing.Size(227, 22)
        Me.mnuAlignment.Text = "Alignment"
        '
        'btnTop
        '
        Me.btnTop.Image = CType(resources.GetObject("btnTop.Image"), System.Drawing.Image)
        Me.btnTop.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnTop.Name = "btnTop"
        Me.btnTop.Size = New System.Drawing.Size(114, 22)
        Me.btnTop.Text = "Top"
        '
        'btnMiddle
        '
        Me.btnMiddle.Image = CType(resources.GetObject("btnMiddle.Image"), System.Drawing.Image)
        Me.btnMiddle.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnMiddle.Name = "btnMiddle"
        Me.btnMiddle.Size = New System.Drawing.Size(114, 22)
        Me.btnMiddle.Text = "Middle"
        '
        'btnBottom
        '
        Me.btnBottom.Image = CType(resources.GetObject("btnBottom.Image"), System.Drawing.Image)
        Me.btnBottom.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnBottom.Name = "btnBottom"
        Me.btnBottom.Size = New System.Drawing.Size(114, 22)
        Me.btnBottom.Text = "Bottom"
        '
        'btnLeft
        '
        Me.btnLeft.Image = CType(resources.GetObject("btnLeft.Image"), System.Drawing.Image)
        Me.btnLeft.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(114, 22)
        Me.btnLeft.Text = "Left"
        '
        'btnCenter
        '
        Me.btnCenter.Image = CType(resources.GetObject("btnCenter.Image"), System.Drawing.Image)
        Me.btnCenter.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnCenter.Name = "btnCenter"
        Me.btnCenter.Size = New System.Drawing.Size(114, 22)
        Me.btnCenter.Text = "Center"
        '
        'btnRight
        '
        Me.btnRight.Image = CType(resources.GetObject("btnRight.Image"), System.Drawing.Image)
        Me.btnRight.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnRight.Name = "btnRight"
        Me.btnRight.Size = New System.Drawing.Size(114, 22)
        Me.btnRight.Text = "Right"
        '
        'mnuAlignToProject
        '
        Me.mnuAlignToProject.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTopLeft, Me.btnTopCenter, Me.btnTopRight, Me.btnMiddleLeft, Me.btnMiddleCenter, Me.btnMiddleRight, Me.btnBotomLeft, Me.btnBottomCenter, Me.btnBottomRight})
        Me.mnuAlignToProject.Image = CType(resources.GetObject("mnuAlignToProject.Image"), System.Drawing.Image)
        Me.mnuAlignToProject.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuAlignToProject.Name = "mnuAlignToProject"
        Me.mnuAlignToProject.Size = New System.Drawing.Size(227, 22)
        Me.mnuAlignToProject.Text = "Alignment"
        '
        'btnTopLeft
        '
        Me.btnTopLeft.Image = CType(resources.GetObject("btnTopLeft.Image"), System.Drawing.Image)
        Me.btnTopLeft.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnTopLeft.Name = "btnTopLeft"
        Me.btnTopLeft.Size = New System.Drawing.Size(152, 22)
        Me.btnTopLeft.Text = "Top Left"
        '
        'btnTopCenter
        '
        Me.btnTopCenter.Image = CType(resources.GetObject("btnTopCenter.Image"), System.Drawing.Image)
        Me.btnTopCenter.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnTopCenter.Name = "btnTopCenter"
        Me.btnTopCenter.Size = New System.Drawing.Size(152, 22)
        Me.btnTopCenter.Text = "Top Center"
        '
        'btnTopRight
        '
        Me.btnTopRight.Image = CType(resources.GetObject("btnTopRight.Image"), System.Drawing.Image)
        Me.btnTopRight.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnTopRight.Name = "btnTopRight"
        Me.btnTopRight.Size = New System.Drawing.Size(152, 22)
        Me.btnTopRight.Text = "Top Right"
        '
        'btnMiddleLeft
        '
        Me.btnMiddleLeft.Image = CType(resources.GetObject("btnMiddleLeft.Image"), System.Drawing.Image)
        Me.btnMiddleLeft.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnMiddleLeft.Name = "btnMiddleLeft"
        Me.btnMiddleLeft.Size = New System.Drawing.Size(152, 22)
        Me.btnMiddleLeft.Text = "Middle Left"
        '
        'btnMiddleCenter
        '
        Me.btnMiddleCenter.Image = CType(resources.GetObject("btnMiddleCenter.Image"), System.Drawing.Image)
        Me.btnMiddleCenter.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnMiddleCenter.Name = "btnMiddleCenter"
        Me.btnMiddleCenter.Size = New System.Drawing.Size(152, 22)
        Me.btnMiddleCenter.Text = "Middle Center"
        '
        'btnMiddleRight
        '
        Me.btnMiddleRight.Image = CType(resources.GetObject("btnMiddleRight.Image"), System.Drawing.Image)
        Me.btnMiddleRight.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnMiddleRight.Name = "btnMiddleRight"
        Me.btnMiddleRight.Size = New System.Drawing.Size(152, 22)
        Me.btnMiddleRight.Text = "Middle Right"
        '
        'btnBotomLeft
        '
        Me.btnBotomLeft.Image = CType(resources.GetObject("btnBotomLeft.Image"), System.Drawing.Image)
        Me.btnBotomLeft.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnBotomLeft.Name = "btnBotomLeft"
        Me.btnBotomLeft.Size = New System.Drawing.Size(152, 22)
        Me.btnBotomLeft.Text = "Bottom Left"
        '
        'btnBottomCenter
        '
        Me.btnBottomCenter.Image = CType(resources.GetObject("btnBottomCenter.Image"), System.Drawing.Image)
        Me.btnBottomCenter.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnBottomCenter.Name = "btnBottomCenter"
        Me.btnBottomCenter.Size = New System.Drawing.Size(152, 22)
        Me.btnBottomCenter.Text = "Bottom Center"
        '
        'btnBottomRight
        '
        Me.btnBottomRight.Image = CType(resources.GetObject("btnBottomRight.Image"), System.Drawing.Image)
        Me.btnBottomRight.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnBottomRight.Name = "btnBottomRight"
        Me.btnBottomRight.Size = New System.Drawing.Size(152, 22)
        Me.btnBottomRight.Text = "Bottom Right"
        '
        'mnuArrangeLayers
        '
        Me.mnuArrangeLayers.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSendToBack, Me.btnSendBackward, Me.btnBringForeward, Me.btnBringToFront})
        Me.mnuArrangeLayers.Image = CType(resources.GetObject("mnuArrangeLayers.Image"), System.Drawing.Image)
        Me.mnuArrangeLayers.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuArrangeLayers.Name = "mnuArrangeLayers"
        Me.mnuArrangeLayers.Size = New System.Drawing.Size(227, 22)
        Me.mnuArrangeLayers.Text = "Arrange Layers"
        '
        'btnSendToBack
        '
        Me.btnSendToBack.Image = CType(resources.GetObject("btnSendToBack.Image"), System.Drawing.Image)
        Me.btnSendToBack.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSendToBack.Name = "btnSendToBack"
        Me.btnSendToBack.Size = New System.Drawing.Size(192, 22)
        Me.btnSendToBack.Text = "Bring to Back"
        '
        'btnSendBackward
        '
        Me.btnSendBackward.Image = CType(resources.GetObject("btnSendBackward.Image"), System.Drawing.Image)
        Me.btnSendBackward.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSendBackward.Name = "btnSendBackward"
        Me.btnSendBackward.ShortcutKeyDisplayString = "Ctrl+["
        Me.btnSendBackward.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.OemOpenBrackets), System.Windows.Forms.Keys)
        Me.btnSendBackward.Size = New System.Drawing.Size(192, 22)
        Me.btnSendBackward.Text = "Send Backward"
        '
        'btnBringForeward
        '
        Me.btnBringForeward.Image = CType(resources.GetObject("btnBringForeward.Image"), System.Drawing.Image)
        Me.btnBringForeward.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnBringForeward.Name = "btnBringForeward"
        Me.btnBringForeward.ShortcutKeyDisplayString = "Ctrl+]"
        Me.btnBringForeward.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.OemCloseBrackets), System.Windows.Forms.Keys)
        Me.btnBringForeward.Size = New System.Drawing.Size(192, 22)
        Me.btnBringForeward.Text = "Bring Foreward"
        '
        'btnBringToFront
        '
        Me.btnBringToFront.Image = CType(resources.GetObject("btnBringToFront.Image"), System.Drawing.Image)
        Me.btnBringToFront.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnBringToFront.Name = "btnBringToFront"
        Me.btnBringToFront.Size = New System.Drawing.Size(192, 22)
        Me.btnBringToFront.Text = "Bring to Front"
        '
        'mnuLayers_01
        '
        Me.mnuLayers_01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuLayers_01.Name = "mnuLayers_01"
        Me.mnuLayers_01.Size = New System.Drawing.Size(224, 6)
        '
        'mnuAlignToCurrent
        '
        Me.mnuAlignToCurrent.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAlign2ObjectLeft, Me.btnAlign2ObjectCenter, Me.btnAlign2ObjectRight, Me.btnAlign2ObjectTop, Me.btnAlign2ObjectMiddle, Me.btnAlign2ObjectBottom, Me.ToolStripSeparator2, Me.btnAlign2ObjectMidCent})
        Me.mnuAlignToCurrent.Image = CType(resources.GetObject("mnuAlignToCurrent.Image"), System.Drawing.Image)
        Me.mnuAlignToCurrent.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuAlignToCurrent.Name = "mnuAlignToCurrent"
        Me.mnuAlignToCurrent.Size = New System.Drawing.Size(227, 22)
        Me.mnuAlignToCurrent.Text = "Align to Curren Layer"
        '
        'btnAlign2ObjectLeft
        '
        Me.btnAlign2ObjectLeft.Image = CType(resources.GetObject("btnAlign2ObjectLeft.Image"), System.Drawing.Image)
        Me.btnAlign2ObjectLeft.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAlign2ObjectLeft.Name = "btnAlign2ObjectLeft"
        Me.btnAlign2ObjectLeft.Size = New System.Drawing.Size(180, 22)
        Me.btnAlign2ObjectLeft.Text = "Align to Left"
        '
        'btnAlign2ObjectCenter
        '
        Me.btnAlign2ObjectCenter.Image = CType(resources.GetObject("btnAlign2ObjectCenter.Image"), System.Drawing.Image)
        Me.btnAlign2ObjectCenter.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAlign2ObjectCenter.Name = "btnAlign2ObjectCenter"
        Me.btnAlign2ObjectCenter.Size = New System.Drawing.Size(180, 22)
        Me.btnAlign2ObjectCenter.Text = "Align to Center"
        '
        'btnAlign2ObjectRight
        '
        Me.btnAlign2ObjectRight.Image = CType(resources.GetObject("btnAlign2ObjectRight.Image"), System.Drawing.Image)
        Me.btnAlign2ObjectRight.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAlign2ObjectRight.Name = "btnAlign2ObjectRight"
        Me.btnAlign2ObjectRight.Size = New System.Drawing.Size(180, 22)
        Me.btnAlign2ObjectRight.Text = "Align to Right"
        '
        'btnAlign2ObjectTop
        '
        Me.btnAlign2ObjectTop.Image = CType(resources.GetObject("btnAlign2ObjectTop.Image"), System.Drawing.Image)
        Me.btnAlign2ObjectTop.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAlign2ObjectTop.Name = "btnAlign2ObjectTop"
        Me.btnAlign2ObjectTop.Size = New System.Drawing.Size(180, 22)
        Me.btnAlign2ObjectTop.Text = "Align to Top"
        '
        'btnAlign2ObjectMiddle
        '
        Me.btnAlign2ObjectMiddle.Image = CType(resources.GetObject("btnAlign2ObjectMiddle.Image"), System.Drawing.Image)
        Me.btnAlign2ObjectMiddle.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAlign2ObjectMiddle.Name = "btnAlign2ObjectMiddle"
        Me.btnAlign2ObjectMiddle.Size = New System.Drawing.Size(180, 22)
        Me.btnAlign2ObjectMiddle.Text = "Align to Middle"
        '
        'btnAlign2ObjectBottom
        '
        Me.btnAlign2ObjectBottom.Image = CType(resources.GetObject("btnAlign2ObjectBottom.Image"), System.Drawing.Image)
        Me.btnAlign2ObjectBottom.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAlign2ObjectBottom.Name = "btnAlign2ObjectBottom"
        Me.btnAlign2ObjectBottom.Size = New System.Drawing.Size(180, 22)
        Me.btnAlign2ObjectBottom.Text = "Align to Bottom"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(177, 6)
        '
        'btnAlign2ObjectMidCent
        '
        Me.btnAlign2ObjectMidCent.Image = CType(resources.GetObject("btnAlign2ObjectMidCent.Image"), System.Drawing.Image)
        Me.btnAlign2ObjectMidCent.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAlign2ObjectMidCent.Name = "btnAlign2ObjectMidCent"
        Me.btnAlign2ObjectMidCent.Size = New System.Drawing.Size(180, 22)
        Me.btnAlign2ObjectMidCent.Text = "Align Middle Center"
        '
        'btnWidthSame
        '
        Me.btnWidthSame.Image = CType(resources.GetObject("btnWidthSame.Image"), System.Drawing.Image)
        Me.btnWidthSame.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnWidthSame.Name = "btnWidthSame"
        Me.btnWidthSame.Size = New System.Drawing.Size(227, 22)
        Me.btnWidthSame.Text = "Make Same Width"
        '
        'btnHeightSame
        '
        Me.btnHeightSame.Image = CType(resources.GetObject("btnHeightSame.Image"), System.Drawing.Image)
        Me.btnHeightSame.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnHeightSame.Name = "btnHeightSame"
        Me.btnHeightSame.Size = New System.Drawing.Size(227, 22)
        Me.btnHeightSame.Text = "Make Same Height"
        '
        'btnSizeSame
        '
        Me.btnSizeSame.Image = CType(resources.GetObject("btnSizeSame.Image"), System.Drawing.Image)
        Me.btnSizeSame.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSizeSame.Name = "btnSizeSame"
        Me.btnSizeSame.Size = New System.Drawing.Size(227, 22)
        Me.btnSizeSame.Text = "Make Same Size"
        '
        'mnuLayers_02
        '
        Me.mnuLayers_02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuLayers_02.Name = "mnuLayers_02"
        Me.mnuLayers_02.Size = New System.Drawing.Size(224, 6)
        '
        'btnHorSpacing
        '
        Me.btnHorSpacing.Image = CType(resources.GetObject("btnHorSpacing.Image"), System.Drawing.Image)
        Me.btnHorSpacing.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnHorSpacing.Name = "btnHorSpacing"
        Me.btnHorSpacing.Size = New System.Drawing.Size(227, 22)
        Me.btnHorSpacing.Text = "Make Horizontal Space Equal"
        '
        'btnVerSpacing
        '
        Me.btnVerSpacing.Image = CType(resources.GetObject("btnVerSpacing.Image"), System.Drawing.Image)
        Me.btnVerSpacing.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnVerSpacing.Name = "btnVerSpacing"
        Me.btnVerSpacing.Size = New System.Drawing.Size(227, 22)
        Me.btnVerSpacing.Text = "Make Vertical Space Equal"
        '
        'btnHorSpacingRem
        '
        Me.btnHorSpacingRem.Image = CType(resources.GetObject("btnHorSpacingRem.Image"), System.Drawing.Image)
        Me.btnHorSpacingRem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnHorSpacingRem.Name = "btnHorSpacingRem"
        Me.btnHorSpacingRem.Size = New System.Drawing.Size(227, 22)
        Me.btnHorSpacingRem.Text = "Remove Horizontal Space"
        '
        'btnVerSpacingRem
        '
        Me.btnVerSpacingRem.Image = CType(resources.GetObject("btnVerSpacingRem.Image"), System.Drawing.Image)
        Me.btnVerSpacingRem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnVerSpacingRem.Name = "btnVerSpacingRem"
        Me.btnVerSpacingRem.Size = New System.Drawing.Size(227, 22)
        Me.btnVerSpacingRem.Text = "Remove Vertical Space"
        '
        'mnuDraw
        '
        Me.mnuDraw.AutoSize = False
        Me.mnuDraw.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNormalText, Me.mnuRichText, Me.ToolStripMenuItem1, Me.mnuAddImage, Me.mnuAddQrCode, Me.ToolStripMenuItem2, Me.mnuLine, Me.mnuPolyline, Me.mnuCurve, Me.mnuFreeHand, Me.ToolStripMenuItem3, Me.mnuTriangle, Me.mnuRect, Me.mnuTrapezoid, Me.mnuDiamond, Me.mnuParallelogram, Me.mnuPentagon, Me.mnuHexagon, Me.ToolStripMenuItem4, Me.mnuCircle, Me.mnuEllipse, Me.ToolStripMenuItem5, Me.RatingProgressToolStripMenuItem, Me.mnuArrow, Me.mnuPoint, Me.mnuStar, Me.mnuSpeechBubble, Me.mnuBanner})
        Me.mnuDraw.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuDraw.Name = "mnuDraw"
        Me.mnuDraw.Size = New System.Drawing.Size(70, 26)
        Me.mnuDraw.Text = "Draw"
        '
        'mnuNormalText
        '
        Me.mnuNormalText.Image = CType(resources.GetObject("mnuNormalText.Image"), System.Drawing.Image)
        Me.mnuNormalText.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuNormalText.Name = "mnuNormalText"
        Me.mnuNormalText.Size = New System.Drawing.Size(184, 22)
        Me.mnuNormalText.Text = "Normal && Fitted Text"
        '
        'mnuRichText
        '
        Me.mnuRichText.Image = CType(resources.GetObject("mnuRichText.Image"), System.Drawing.Image)
        Me.mnuRichText.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuRichText.Name = "mnuRichText"
        Me.mnuRichText.Size = New System.Drawing.Size(184, 22)
        Me.mnuRichText.Text = "Rich Text"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(181, 6)
        '
        'mnuAddImage
        '
        Me.mnuAddImage.Image = CType(resources.GetObject("mnuAddImage.Image"), System.Drawing.Image)
        Me.mnuAddImage.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuAddImage.Name = "mnuAddImage"
        Me.mnuAddImage.Size = New System.Drawing.Size(184, 22)
        Me.mnuAddImage.Text = "Add Image"
        '
        'mnuAddQrCode
        '
        Me.mnuAddQrCode.Image = CType(resources.GetObject("mnuAddQrCode.Image"), System.Drawing.Image)
        Me.mnuAddQrCode.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuAddQrCode.Name = "mnuAddQrCode"
        Me.mnuAddQrCode.Size = New System.Drawing.Size(184, 22)
        Me.mnuAddQrCode.Text = "Add QR Code"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(181, 6)
        '
        'mnuLine
        '
        Me.mnuLine.Image = CType(resources.GetObject("mnuLine.Image"), System.Drawing.Image)
        Me.mnuLine.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuLine.Name = "mnuLine"
        Me.mnuLine.Size = New System.Drawing.Size(184, 22)
        Me.mnuLine.Text = "Line"
        '
        'mnuPolyline
        '
        Me.mnuPolyline.Image = CType(resources.GetObject("mnuPolyline.Image"), System.Drawing.Image)
        Me.mnuPolyline.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuPolyline.Name = "mnuPolyline"
        Me.mnuPolyline.Size = New System.Drawing.Size(184, 22)
        Me.mnuPolyline.Text = "Polyline"
        '
        'mnuCurve
        '
        Me.mnuCurve.Image = CType(resources.GetObject("mnuCurve.Image"), System.Drawing.Image)
        Me.mnuCurve.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuCurve.Name = "mnuCurve"
        Me.mnuCurve.Size = New System.Drawing.Size(184, 22)
        Me.mnuCurve.Text = "Curve Line"
        '
        'mnuFreeHand
        '
        Me.mnuFreeHand.Image = CType(resources.GetObject("mnuFreeHand.Image"), System.Drawing.Image)
        Me.mnuFreeHand.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuFreeHand.Name = "mnuFreeHand"
        Me.mnuFreeHand.Size = New System.Drawing.Size(184, 22)
        Me.mnuFreeHand.Text = "Free Hand"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(181, 6)
        '
        'mnuTriangle
        '
        Me.mnuTriangle.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNormalTriangle, Me.mnuLeftTriangle, Me.mnuRightTriangle})
        Me.mnuTriangle.Image = CType(resources.GetObject("mnuTriangle.Image"), System.Drawing.Image)
        Me.mnuTriangle.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuTriangle.Name = "mnuTriangle"
        Me.mnuTriangle.Size = New System.Drawing.Size(184, 22)
        Me.mnuTriangle.Text = "Triangle"
        '
        'mnuNormalTriangle
        '
        Me.mnuNormalTriangle.Image = CType(resources.GetObject("mnuNormalTriangle.Image"), System.Drawing.Image)
        Me.mnuNormalTriangle.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuNormalTriangle.Name = "mnuNormalTriangle"
        Me.mnuNormalTriangle.Size = New System.Drawing.Size(210, 22)
        Me.mnuNormalTriangle.Text = "Normal Triangle"
        '
        'mnuLeftTriangle
        '
        Me.mnuLeftTriangle.Image = CType(resources.GetObject("mnuLeftTriangle.Image"), System.Drawing.Image)
        Me.mnuLeftTriangle.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuLeftTriangle.Name = "mnuLeftTriangle"
        Me.mnuLeftTriangle.Size = New System.Drawing.Size(210, 22)
        Me.mnuLeftTriangle.Text = "Right Triangle (Left Side)"
        '
        'mnuRightTriangle
        '
        Me.mnuRightTriangle.Image = CType(resources.GetObject("mnuRightTriangle.Image"), System.Drawing.Image)
        Me.mnuRightTriangle.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuRightTriangle.Name = "mnuRightTriangle"
        Me.mnuRightTriangle.Size = New System.Drawing.Size(210, 22)
        Me.mnuRightTriangle.Text = "Right Triangle (Right Side)"
        '
        'mnuRect
        '
        Me.mnuRect.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSquare, Me.mnuRectangle})
        Me.mnuRect.Image = CType(resources.GetObject("mnuRect.Image"), System.Drawing.Image)
        Me.mnuRect.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuRect.Name = "mnuRect"
        Me.mnuRect.Size = New System.Drawing.Size(184, 22)
        Me.mnuRect.Text = "Rectangle"
        '
        'mnuSquare
        '
        Me.mnuSquare.Image = CType(resources.GetObject("mnuSquare.Image"), System.Drawing.Image)
        Me.mnuSquare.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuSquare.Name = "mnuSquare"
        Me.mnuSquare.Size = New System.Drawing.Size(126, 22)
        Me.mnuSquare.Text = "Square"
        '
        'mnuRectangle
        '
        Me.mnuRectangle.Image = CType(resources.GetObject("mnuRectangle.Image"), System.Drawing.Image)
        Me.mnuRectangle.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuRectangle.Name = "mnuRectangle"
        Me.mnuRectangle.Size = New System.Drawing.Size(126, 22)
        Me.mnuRectangle.Text = "Rectangle"
        '
        'mnuTrapezoid
        '
        Me.mnuTrapezoid.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNormalTrapezoid, Me.mnuLeftTrapezoid, Me.mnuRightTrapezoid})
        Me.mnuTrapezoid.Image = CType(resources.GetObject("mnuTrapezoid.Image"), System.Drawing.Image)
        Me.mnuTrapezoid.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuTrapezoid.Name = "mnuTrapezoid"
        Me.mnuTrapezoid.Size = New System.Drawing.Size(184, 22)
        Me.mnuTrapezoid.Text = "Trapezoid"
        '
        'mnuNormalTrapezoid
        '
        Me.mnuNormalTrapezoid.Image = CType(resources.GetObject("mnuNormalTrapezoid.Image"), System.Drawing.Image)
        Me.mnuNormalTrapezoid.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuNormalTrapezoid.Name = "mnuNormalTrapezoid"
        Me.mnuNormalTrapezoid.Size = New System.Drawing.Size(215, 22)
        Me.mnuNormalTrapezoid.Text = "Normal Trapezoid"
        '
        'mnuLeftTrapezoid
        '
        Me.mnuLeftTrapezoid.Image = CType(resources.GetObject("mnuLeftTrapezoid.Image"), System.Drawing.Image)
        Me.mnuLeftTrapezoid.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuLeftTrapezoid.Name = "mnuLeftTrapezoid"
        Me.mnuLeftTrapezoid.Size = New System.Drawing.Size(215, 22)
        Me.mnuLeftTrapezoid.Text = "Right Trapezoid (left side)"
        '
        'mnuRightTrapezoid
        '
        Me.mnuRightTrapezoid.Image = CType(resources.GetObject("mnuRightTrapezoid.Image"), System.Drawing.Image)
        Me.mnuRightTrapezoid.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuRightTrapezoid.Name = "mnuRightTrapezoid"
        Me.mnuRightTrapezoid.Size = New System.Drawing.Size(215, 22)
        Me.mnuRightTrapezoid.Text = "Right Trapezoid (right side)"
        '
        'mnuDiamond
        '
        Me.mnuDiamond.Image = CType(resources.GetObject("mnuDiamond.Image"), System.Drawing.Image)
        Me.mnuDiamond.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuDiamond.Name = "mnuDiamond"
        Me.mnuDiamond.Size = New System.Drawing.Size(184, 22)
        Me.mnuDiamond.Text = "Diamond"
        '
        'mnuParallelogram
        '
        Me.mnuParallelogram.Image = CType(resources.GetObject("mnuParallelogram.Image"), System.Drawing.Image)
        Me.mnuParallelogram.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuParallelogram.Name = "mnuParallelogram"
        Me.mnuParallelogram.Size = New System.Drawing.Size(184, 22)
        Me.mnuParallelogram.Text = "Parallelogram"
        '
        'mnuPentagon
        '
        Me.mnuPentagon.Image = CType(resources.GetObject("mnuPentagon.Image"), System.Drawing.Image)
        Me.mnuPentagon.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuPentagon.Name = "mnuPentagon"
        Me.mnuPentagon.Size = New System.Drawing.Size(184, 22)
        Me.mnuPentagon.Text = "Pentagon"
        '
        'mnuHexagon
        '
        Me.mnuHexagon.Image = CType(resources.GetObject("mnuHexagon.Image"), System.Drawing.Image)
        Me.mnuHexagon.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuHexagon.Name = "mnuHexagon"
        Me.mnuHexagon.Size = New System.Drawing.Size(184, 22)
        Me.mnuHexagon.Text = "Hexagon"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(181, 6)
        '
        'mnuCircle
        '
        Me.mnuCircle.Image = CType(resources.GetObject("mnuCircle.Image"), System.Drawing.Image)
        Me.mnuCircle.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuCircle.Name = "mnuCircle"
        Me.mnuCircle.Size = New System.Drawing.Size(184, 22)
        Me.mnuCircle.Text = "Circle"
        '
        'mnuEllipse
        '
        Me.mnuEllipse.Image = CType(resources.GetObject("mnuEllipse.Image"), System.Drawing.Image)
        Me.mnuEllipse.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuEllipse.Name = "mnuEllipse"
        Me.mnuEllipse.Size = New System.Drawing.Size(184, 22)
        Me.mnuEllipse.Text = "Ellipse"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(181, 6)
        '
        'RatingProgressToolStripMenuItem
        '
        Me.RatingProgressToolStripMenuItem.Image = CType(resources.GetObject("RatingProgressToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RatingProgressToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RatingProgressToolStripMenuItem.Name = "RatingProgressToolStripMenuItem"
        Me.RatingProgressToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.RatingProgressToolStripMenuItem.Text = "Rating / Progress"
        '
        'mnuArrow
        '
        Me.mnuArrow.Image = CType(resources.GetObject("mnuArrow.Image"), System.Drawing.Image)
        Me.mnuArrow.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuArrow.Name = "mnuArrow"
        Me.mnuArrow.Size = New System.Drawing.Size(184, 22)
        Me.mnuArrow.Text = "Arrow"
        '
        'mnuPoint
        '
        Me.mnuPoint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPoint_1, Me.mnuPoint_2, Me.mnuPoint_3, Me.mnuPoint_4, Me.mnuPoint_5, Me.mnuPoint_6})
        Me.mnuPoint.Name = "mnuPoint"
        Me.mnuPoint.Size = New System.Drawing.Size(184, 22)
        Me.mnuPoint.Text = "Point"
        '
        'mnuPoint_1
        '
        Me.mnuPoint_1.Image = CType(resources.GetObject("mnuPoint_1.Image"), System.Drawing.Image)
        Me.mnuPoint_1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuPoint_1.Name = "mnuPoint_1"
        Me.mnuPoint_1.Size = New System.Drawing.Size(142, 26)
        Me.mnuPoint_1.Text = "Point Type 1"
        '
        'mnuPoint_2
        '
        Me.mnuPoint_2.Image = CType(resources.GetObject("mnuPoint_2.Image"), System.Drawing.Image)
        Me.mnuPoint_2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuPoint_2.Name = "mnuPoint_2"
        Me.mnuPoint_2.Size = New System.Drawing.Size(142, 26)
        Me.mnuPoint_2.Text = "Point Type 2"
        '
        'mnuPoint_3
        '
        Me.mnuPoint_3.Image = CType(resources.GetObject("mnuPoint_3.Image"), System.Drawing.Image)
        Me.mnuPoint_3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuPoint_3.Name = "mnuPoint_3"
        Me.mnuPoint_3.Size = New System.Drawing.Size(142, 26)
        Me.mnuPoint_3.Text = "Point Type 3"
        '
        'mnuPoint_4
        '
        Me.mnuPoint_4.Image = CType(resources.GetObject("mnuPoint_4.Image"), System.Drawing.Image)
        Me.mnuPoint_4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuPoint_4.Name = "mnuPoint_4"
        Me.mnuPoint_4.Size = New System.Drawing.Size(142, 26)
        Me.mnuPoint_4.Text = "Point Type 4"
        '
        'mnuPoint_5
        '
        Me.mnuPoint_5.Image = CType(resources.GetObject("mnuPoint_5.Image"), System.Drawing.Image)
        Me.mnuPoint_5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuPoint_5.Name = "mnuPoint_5"
        Me.mnuPoint_5.Size = New System.Drawing.Size(142, 26)
        Me.mnuPoint_5.Text = "Point Type 5"
        '
        'mnuPoint_6
        '
        Me.mnuPoint_6.Image = CType(resources.GetObject("mnuPoint_6.Image"), System.Drawing.Image)
        Me.mnuPoint_6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuPoint_6.Name = "mnuPoint_6"
        Me.mnuPoint_6.Size = New System.Drawing.Size(142, 26)
        Me.mnuPoint_6.Text = "Point Type 6"
        '
        'mnuStar
        '
        Me.mnuStar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu4CorStar, Me.mnu5CorStar_1, Me.mnu5CorStar_2, Me.mnu6CorStar, Me.ToolStripSeparator20, Me.mnuCustomStar})
        Me.mnuStar.Image = CType(resources.GetObject("mnuStar.Image"), System.Drawing.Image)
        Me.mnuStar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuStar.Name = "mnuStar"
        Me.mnuStar.Size = New System.Drawing.Size(184, 22)
        Me.mnuStar.Text = "Star"
        '
        'mnu4CorStar
        '
        Me.mnu4CorStar.Image = CType(resources.GetObject("mnu4CorStar.Image"), System.Drawing.Image)
        Me.mnu4CorStar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnu4CorStar.Name = "mnu4CorStar"
        Me.mnu4CorStar.Size = New System.Drawing.Size(159, 22)
        Me.mnu4CorStar.Text = "4 Corner Star"
        '
        'mnu5CorStar_1
        '
        Me.mnu5CorStar_1.Image = CType(resources.GetObject("mnu5CorStar_1.Image"), System.Drawing.Image)
        Me.mnu5CorStar_1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnu5CorStar_1.Name = "mnu5CorStar_1"
        Me.mnu5CorStar_1.Size = New System.Drawing.Size(159, 22)
        Me.mnu5CorStar_1.Text = "5 Corner Star - 1"
        '
        'mnu5CorStar_2
        '
        Me.mnu5CorStar_2.Image = CType(resources.GetObject("mnu5CorStar_2.Image"), System.Drawing.Image)
        Me.mnu5CorStar_2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnu5CorStar_2.Name = "mnu5CorStar_2"
        Me.mnu5CorStar_2.Size = New System.Drawing.Size(159, 22)
        Me.mnu5CorStar_2.Text = "5 Corner Star - 2"
        '
        'mnu6CorStar
        '
        Me.mnu6CorStar.Image = CType(resources.GetObject("mnu6CorStar.Image"), System.Drawing.Image)
        Me.mnu6CorStar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnu6CorStar.Name = "mnu6CorStar"
        Me.mnu6CorStar.Size = New System.Drawing.Size(159, 22)
        Me.mnu6CorStar.Text = "6 Corner Star"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(156, 6)
        '
        'mnuCustomStar
        '
        Me.mnuCustomStar.Image = CType(resources.GetObject("mnuCustomStar.Image"), System.Drawing.Image)
        Me.mnuCustomStar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuCustomStar.Name = "mnuCustomStar"
        Me.mnuCustomStar.Size = New System.Drawing.Size(159, 22)
        Me.mnuCustomStar.Text = "Custom Star"
        '
        'mnuSpeechBubble
        '
        Me.mnuSpeechBubble.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSpeechRect, Me.mnuSpeechEllipse, Me.ToolStripSeparator19, Me.mnuSpeechBalloon})
        Me.mnuSpeechBubble.Image = CType(resources.GetObject("mnuSpeechBubble.Image"), System.Drawing.Image)
        Me.mnuSpeechBubble.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuSpeechBubble.Name = "mnuSpeechBubble"
        Me.mnuSpeechBubble.Size = New System.Drawing.Size(184, 22)
        Me.mnuSpeechBubble.Text = "Speech Bubble"
        '
        'mnuSpeechRect
        '
        Me.mnuSpeechRect.Image = CType(resources.GetObject("mnuSpeechRect.Image"), System.Drawing.Image)
        Me.mnuSpeechRect.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuSpeechRect.Name = "mnuSpeechRect"
        Me.mnuSpeechRect.Size = New System.Drawing.Size(173, 26)
        Me.mnuSpeechRect.Text = "Rectangle Balloon"
        '
        'mnuSpeechEllipse
        '
        Me.mnuSpeechEllipse.Image = CType(resources.GetObject("mnuSpeechEllipse.Image"), System.Drawing.Image)
        Me.mnuSpeechEllipse.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuSpeechEllipse.Name = "mnuSpeechEllipse"
        Me.mnuSpeechEllipse.Size = New System.Drawing.Size(173, 26)
        Me.mnuSpeechEllipse.Text = "Ellipse Balloon"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(170, 6)
        '
        'mnuSpeechBalloon
        '
        Me.mnuSpeechBalloon.Image = CType(resources.GetObject("mnuSpeechBalloon.Image"), System.Drawing.Image)
        Me.mnuSpeechBalloon.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuSpeechBalloon.Name = "mnuSpeechBalloon"
        Me.mnuSpeechBalloon.Size = New System.Drawing.Size(173, 26)
        Me.mnuSpeechBalloon.Text = "Cloud Balloon"
        '
        'mnuBanner
        '
        Me.mnuBanner.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBannerType_1, Me.mnuBannerType_2})
        Me.mnuBanner.Name = "mnuBanner"
        Me.mnuBanner.Size = New System.Drawing.Size(184, 22)
        Me.mnuBanner.Text = "Banner"
        '
        'mnuBannerType_1
        '
        Me.mnuBannerType_1.Image = CType(resources.GetObject("mnuBannerType_1.Image"), System.Drawing.Image)
        Me.mnuBannerType_1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuBannerType_1.Name = "mnuBannerType_1"
        Me.mnuBannerType_1.Size = New System.Drawing.Size(151, 26)
        Me.mnuBannerType_1.Text = "Banner Type 1"
        '
        'mnuBannerType_2
        '
        Me.mnuBannerType_2.Image = CType(resources.GetObject("mnuBannerType_2.Image"), System.Drawing.Image)
        Me.mnuBannerType_2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuBannerType_2.Name = "mnuBannerType_2"
        Me.mnuBannerType_2.Size = New System.Drawing.Size(151, 26)
        Me.mnuBannerType_2.Text = "Banner Type 2"
        '
        'mnuSvgImage
        '
        Me.mnuSvgImage.AutoSize = False
        Me.mnuSvgImage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImportSvg, Me.mnuModifySvg, Me.mnuExportSvg})
        Me.mnuSvgImage.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuSvgImage.Name = "mnuSvgImage"
        Me.mnuSvgImage.Size = New System.Drawing.Size(90, 26)
        Me.mnuSvgImage.Text = "SVG Image"
        '
        'mnuImportSvg
        '
        Me.mnuImportSvg.Image = CType(resources.GetObject("mnuImportSvg.Image"), System.Drawing.Image)
        Me.mnuImportSvg.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuImportSvg.Name = "mnuImportSvg"
        Me.mnuImportSvg.Size = New System.Drawing.Size(136, 22)
        Me.mnuImportSvg.Text = "Import SVG"
        '
        'mnuModifySvg
        '
        Me.mnuModifySvg.Image = CType(resources.GetObject("mnuModifySvg.Image"), System.Drawing.Image)
        Me.mnuModifySvg.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuModifySvg.Name = "mnuModifySvg"
        Me.mnuModifySvg.Size = New System.Drawing.Size(136, 22)
        Me.mnuModifySvg.Text = "Modify SVG"
        Me.mnuModifySvg.Visible = False
        '
        'mnuExportSvg
        '
        Me.mnuExportSvg.Image = CType(resources.GetObject("mnuExportSvg.Image"), System.Drawing.Image)
        Me.mnuExportSvg.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuExportSvg.Name = "mnuExportSvg"
        Me.mnuExportSvg.Size = New System.Drawing.Size(136, 22)
        Me.mnuExportSvg.Text = "Export SVG"
        '
        'mnuQuotes
        '
        Me.mnuQuotes.AutoSize = False
        Me.mnuQuotes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAddQuotes, Me.btnAddDarkCover, Me.btnFitToProject, Me.mnuQuotes_00, Me.btnInsertLeftQ, Me.btnInsertRightQ})
        Me.mnuQuotes.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuQuotes.Name = "mnuQuotes"
        Me.mnuQuotes.Size = New System.Drawing.Size(70, 26)
        Me.mnuQuotes.Text = "Quotes"
        '
        'btnAddQuotes
        '
        Me.btnAddQuotes.Image = CType(resources.GetObject("btnAddQuotes.Image"), System.Drawing.Image)
        Me.btnAddQuotes.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAddQuotes.Name = "btnAddQuotes"
        Me.btnAddQuotes.Size = New System.Drawing.Size(202, 22)
        Me.btnAddQuotes.Text = "Add Quotes"
        '
        'btnAddDarkCover
        '
        Me.btnAddDarkCover.Image = CType(resources.GetObject("btnAddDarkCover.Image"), System.Drawing.Image)
        Me.btnAddDarkCover.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAddDarkCover.Name = "btnAddDarkCover"
        Me.btnAddDarkCover.Size = New System.Drawing.Size(202, 22)
        Me.btnAddDarkCover.Text = "Add Dark Cover"
        '
        'btnFitToProject
        '
        Me.btnFitToProject.Image = CType(resources.GetObject("btnFitToProject.Image"), System.Drawing.Image)
        Me.btnFitToProject.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnFitToProject.Name = "btnFitToProject"
        Me.btnFitToProject.Size = New System.Drawing.Size(202, 22)
        Me.btnFitToProject.Text = "Fit to Project"
        '
        'mnuQuotes_00
        '
        Me.mnuQuotes_00.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuQuotes_00.Name = "mnuQuotes_00"
        Me.mnuQuotes_00.Size = New System.Drawing.Size(199, 6)
        '
        'btnInsertLeftQ
        '
        Me.btnInsertLeftQ.Image = CType(resources.GetObject("btnInsertLeftQ.Image"), System.Drawing.Image)
        Me.btnInsertLeftQ.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnInsertLeftQ.Name = "btnInsertLeftQ"
        Me.btnInsertLeftQ.Size = New System.Drawing.Size(202, 22)
        Me.btnInsertLeftQ.Text = "Quotation Marks - Left"
        '
        'btnInsertRightQ
        '
        Me.btnInsertRightQ.Image = CType(resources.GetObject("btnInsertRightQ.Image"), System.Drawing.Image)
        Me.btnInsertRightQ.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnInsertRightQ.Name = "btnInsertRightQ"
        Me.btnInsertRightQ.Size = New System.Drawing.Size(202, 22)
        Me.btnInsertRightQ.Text = "Quotation Marks - Right"
        '
        'mnuHelp
        '
        Me.mnuHelp.AutoSize = False
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnActivate, Me.btnDetails, Me.mnuHelp_00, Me.btnTelvaLin, Me.btnMSTech, Me.btnGraphicDesigner, Me.btnTemplateCenter, Me.mnuHelp_01, Me.btnHelpContent, Me.btnVideoTuts, Me.btnCheckForUpdate, Me.mnuHelp_02, Me.btnAbout})
        Me.mnuHelp.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(65, 26)
        Me.mnuHelp.Text = "Help"
        '
        'btnActivate
        '
        Me.btnActivate.Image = CType(resources.GetObject("btnActivate.Image"), System.Drawing.Image)
        Me.btnActivate.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(245, 22)
        Me.btnActivate.Text = "Activate Software"
        '
        'btnDetails
        '
        Me.btnDetails.Image = CType(resources.GetObject("btnDetails.Image"), System.Drawing.Image)
        Me.btnDetails.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.Size = New System.Drawing.Size(245, 22)
        Me.btnDetails.Text = "License Details"
        '
        'mnuHelp_00
        '
        Me.mnuHelp_00.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuHelp_00.Name = "mnuHelp_00"
        Me.mnuHelp_00.Size = New System.Drawing.Size(242, 6)
        '
        'btnTelvaLin
        '
        Me.btnTelvaLin.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnTelvaLin.Name = "btnTelvaLin"
        Me.btnTelvaLin.Size = New System.Drawing.Size(245, 22)
        Me.btnTelvaLin.Text = "TelvaLin Home Page"
        '
        'btnMSTech
        '
        Me.btnMSTech.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnMSTech.Name = "btnMSTech"
        Me.btnMSTech.Size = New System.Drawing.Size(245, 22)
        Me.btnMSTech.Text = "MSTech Home Page"
        '
        'btnGraphicDesigner
        '
        Me.btnGraphicDesigner.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnGraphicDesigner.Name = "btnGraphicDesigner"
        Me.btnGraphicDesigner.Size = New System.Drawing.Size(245, 22)
        Me.btnGraphicDesigner.Text = "EZ Graphic Designer Home Page"
        '
        'btnTemplateCenter
        '
        Me.btnTemplateCenter.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnTemplateCenter.Name = "btnTemplateCenter"
        Me.btnTemplateCenter.Size = New System.Drawing.Size(245, 22)
        Me.btnTemplateCenter.Text = "Templates Center"
        '
        'mnuHelp_01
        '
        Me.mnuHelp_01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuHelp_01.Name = "mnuHelp_01"
        Me.mnuHelp_01.Size = New System.Drawing.Size(242, 6)
        '
        'btnHelpContent
        '
        Me.btnHelpContent.Image = CType(resources.GetObject("btnHelpContent.Image"), System.Drawing.Image)
        Me.btnHelpContent.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnHelpContent.Name = "btnHelpContent"
        Me.btnHelpContent.Size = New System.Drawing.Size(245, 22)
        Me.btnHelpContent.Text = "Help Content"
        '
        'btnVideoTuts
        '
        Me.btnVideoTuts.Image = CType(resources.GetObject("btnVideoTuts.Image"), System.Drawing.Image)
        Me.btnVideoTuts.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnVideoTuts.Name = "btnVideoTuts"
        Me.btnVideoTuts.Size = New System.Drawing.Size(245, 22)
        Me.btnVideoTuts.Text = "Video Tutorials"
        '
        'btnCheckForUpdate
        '
        Me.btnCheckForUpdate.Image = CType(resources.GetObject("btnCheckForUpdate.Image"), System.Drawing.Image)
        Me.btnCheckForUpdate.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnCheckForUpdate.Name = "btnCheckForUpdate"
        Me.btnCheckForUpdate.Size = New System.Drawing.Size(245, 22)
        Me.btnCheckForUpdate.Text = "Check for Update"
        '
        'mnuHelp_02
        '
        Me.mnuHelp_02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuHelp_02.Name = "mnuHelp_02"
        Me.mnuHelp_02.Size = New System.Drawing.Size(242, 6)
        '
        'btnAbout
        '
        Me.btnAbout.Image = CType(resources.GetObject("btnAbout.Image"), System.Drawing.Image)
        Me.btnAbout.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(245, 22)
        Me.btnAbout.Text = "About"
        '
        'mnuFolderIcon
        '
        Me.mnuFolderIcon.AutoSize = False
        Me.mnuFolderIcon.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FlatContextMenuItem2, Me.FlatContextMenuItem3, Me.ToolStripSeparator1, Me.FlatContextMenuItem4, Me.FlatContextMenuItem5})
        Me.mnuFolderIcon.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuFolderIcon.Name = "mnuFolderIcon"
        Me.mnuFolderIcon.Size = New System.Drawing.Size(90, 26)
        Me.mnuFolderIcon.Text = "Folder Icon"
        '
        'FlatContextMenuItem2
        '
        Me.FlatContextMenuItem2.Image = CType(resources.GetObject("FlatContextMenuItem2.Image"), System.Drawing.Image)
        Me.FlatContextMenuItem2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FlatContextMenuItem2.Name = "FlatContextMenuItem2"
        Me.FlatContextMenuItem2.Size = New System.Drawing.Size(274, 26)
        Me.FlatContextMenuItem2.Text = "Install New Template"
        '
        'FlatContextMenuItem3
        '
        Me.FlatContextMenuItem3.Image = CType(resources.GetObject("FlatContextMenuItem3.Image"), System.Drawing.Image)
        Me.FlatContextMenuItem3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FlatContextMenuItem3.Name = "FlatContextMenuItem3"
        Me.FlatContextMenuItem3.Size = New System.Drawing.Size(274, 26)
        Me.FlatContextMenuItem3.Text = "Installed Template"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(271, 6)
        '
        'FlatContextMenuItem4
        '
        Me.FlatContextMenuItem4.Image = CType(resources.GetObject("FlatContextMenuItem4.Image"), System.Drawing.Image)
        Me.FlatContextMenuItem4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FlatContextMenuItem4.Name = "FlatContextMenuItem4"
        Me.FlatContextMenuItem4.Size = New System.Drawing.Size(274, 26)
        Me.FlatContextMenuItem4.Text = "Load External Folder Templates"
        '
        'FlatContextMenuItem5
        '
        Me.FlatContextMenuItem5.Image = CType(resources.GetObject("FlatContextMenuItem5.Image"), System.Drawing.Image)
        Me.FlatContextMenuItem5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FlatContextMenuItem5.Name = "FlatContextMenuItem5"
        Me.FlatContextMenuItem5.Size = New System.Drawing.Size(274, 26)
        Me.FlatContextMenuItem5.Text = "Publish Template on TelvaLin Website"
        '
        'mnuDraw_00
        '
        Me.mnuDraw_00.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuDraw_00.Name = "mnuDraw_00"
        Me.mnuDraw_00.Size = New System.Drawing.Size(181, 6)
        '
        'mnuDraw_01
        '
        Me.mnuDraw_01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuDraw_01.Name = "mnuDraw_01"
        Me.mnuDraw_01.Size = New System.Drawing.Size(181, 6)
        '
        'mnuDraw_02
        '
        Me.mnuDraw_02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuDraw_02.Name = "mnuDraw_02"
        Me.mnuDraw_02.Size = New System.Drawing.Size(181, 6)
        '
        'mnuDraw_03
        '
        Me.mnuDraw_03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuDraw_03.Name = "mnuDraw_03"
        Me.mnuDraw_03.Size = New System.Drawing.Size(181, 6)
        '
        'mnuDraw_04
        '
        Me.mnuDraw_04.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuDraw_04.Name = "mnuDraw_04"
        Me.mnuDraw_04.Size = New System.Drawing.Size(181, 6)
        '
        'CanvasMenuBar
        '
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.mnuMain)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "CanvasMenuBar"
        Me.Size = New System.Drawing.Size(1389, 32)
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
