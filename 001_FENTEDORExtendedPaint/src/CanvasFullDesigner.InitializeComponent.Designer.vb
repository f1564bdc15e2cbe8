Partial Class CanvasFullDesigner
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(CanvasFullDesigner))
        Dim GraphicsPath1 As Drawing2D.GraphicsPath = New Drawing2D.GraphicsPath()
        acBalloon = New DevExpress.XtraBars.Alerter.AlertControl(components)
        ssmSplash = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm1), True, True, GetType(UserControl))
        lstLayers = New CanvasLayerManager()
        cvPaint = New CanvasBase()
        pnlCanvasContainer = New Panel()
        lblTopLeftMargin = New Label()
        DataSet1 = New DataSet()
        tblSelectedProjects = New DataTable()
        DataColumn1 = New DataColumn()
        DataColumn2 = New DataColumn()
        TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        ceBackColor = New DevExpress.XtraEditors.ColorPickEdit()
        SearchControl1 = New DevExpress.XtraEditors.SearchControl()
        gcFolderIcon = New DevExpress.XtraGrid.GridControl()
        dgv00 = New DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView()
        clmLogo = New DevExpress.XtraGrid.Columns.GridColumn()
        clmPackName = New DevExpress.XtraGrid.Columns.GridColumn()
        cpColorB = New BaseTools.ColorPicker()
        cpColorF = New BaseTools.ColorPicker()
        chkLockTemplate = New DevExpress.XtraEditors.CheckEdit()
        chkCustomBackColor = New DevExpress.XtraEditors.CheckEdit()
        ceFolderColor = New DevExpress.XtraEditors.ColorPickEdit()
        FlatLabelControl1 = New Label()
        chkTemplate = New DevExpress.XtraEditors.CheckEdit()
        tbDrawBar = New CanvasDrawBar()
        ExtendedRichTextBox1 = New RichTextBox()
        tbMainMenu = New CanvasMenuBar()
        LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        acSidebar = New DevExpress.XtraBars.Navigation.AccordionControl()
        AccordionContentContainer12 = New DevExpress.XtraBars.Navigation.AccordionContentContainer()
        TableLayoutPanel2 = New TableLayoutPanel()
        TableLayoutPanel3 = New TableLayoutPanel()
        LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        chkFHFolderIcon = New DevExpress.XtraEditors.CheckEdit()
        chkFVFolderIcon = New DevExpress.XtraEditors.CheckEdit()
        btnRestoreSize = New DevExpress.XtraEditors.SimpleButton()
        btnSelectTemplate = New DevExpress.XtraEditors.SimpleButton()
        AccordionContentContainer2 = New DevExpress.XtraBars.Navigation.AccordionContentContainer()
        UcImageProperties1 = New ucImageProperties()
        AccordionContentContainer11 = New DevExpress.XtraBars.Navigation.AccordionContentContainer()
        ucSvgColorEdit = New CanvasSvgEditor()
        AccordionContentContainer7 = New DevExpress.XtraBars.Navigation.AccordionContentContainer()
        UcSimpleText1 = New ucSimpleText()
        AccordionContentContainer3 = New DevExpress.XtraBars.Navigation.AccordionContentContainer()
        UcBarcodeProperties1 = New ucBarcodeProperties()
        AccordionContentContainer4 = New DevExpress.XtraBars.Navigation.AccordionContentContainer()
        UcLineProperties1 = New ucLineProperties()
        AccordionContentContainer5 = New DevExpress.XtraBars.Navigation.AccordionContentContainer()
        UcPolylineProperties1 = New ucPolylineProperties()
        AccordionContentContainer6 = New DevExpress.XtraBars.Navigation.AccordionContentContainer()
        UcPolygonProperties1 = New ucPolygonProperties()
        AccordionContentContainer9 = New DevExpress.XtraBars.Navigation.AccordionContentContainer()
        UcFiltersProperties1 = New ucFiltersProperties()
        AccordionContentContainer10 = New DevExpress.XtraBars.Navigation.AccordionContentContainer()
        ucProgress = New ucProgressEditor()
        AccordionContentContainer8 = New DevExpress.XtraBars.Navigation.AccordionContentContainer()
        UcRichTextProperties1 = New ucRichTextProperties()
        AccordionContentContainer1 = New DevExpress.XtraBars.Navigation.AccordionContentContainer()
        UcBorderProperties1 = New ucBorderProperties()
        UcBackgroundProperties1 = New ucBackgroundProperties()
        AccordionContentContainer13 = New DevExpress.XtraBars.Navigation.AccordionContentContainer()
        CanvasShapes1 = New CanvasShapes()
        btnFolderTemplates = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        btnShapes = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        gbGeneral = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        gbImage = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        gbSvgElement = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        gbText = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        gbRTF = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        gbQR = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        gbLine = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        gbPolyLine = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        gbPolygon = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        gbProgress = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        gbFilters = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        lblDetails = New DevExpress.XtraEditors.LabelControl()
        LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Root = New DevExpress.XtraLayout.LayoutControlGroup()
        LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        SimpleSeparator1 = New DevExpress.XtraLayout.SimpleSeparator()
        SimpleSeparator2 = New DevExpress.XtraLayout.SimpleSeparator()
        LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        tmrControls = New Timer(components)
        popOptions = New BaseTools.Popup()
        BarManager1 = New DevExpress.XtraBars.BarManager(components)
        barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        btnPopup = New DevExpress.XtraEditors.SimpleButton()
        bmMain = New DevExpress.XtraBars.BarManager(components)
        Bar1 = New DevExpress.XtraBars.Bar()
        btnNew = New DevExpress.XtraBars.BarButtonItem()
        btnOpen = New DevExpress.XtraBars.BarButtonItem()
        btnSave = New DevExpress.XtraBars.BarButtonItem()
        btnClose = New DevExpress.XtraBars.BarButtonItem()
        btnUndo = New DevExpress.XtraBars.BarButtonItem()
        btnRedo = New DevExpress.XtraBars.BarButtonItem()
        txtX = New DevExpress.XtraBars.BarEditItem()
        RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        txtY = New DevExpress.XtraBars.BarEditItem()
        RepositoryItemSpinEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        txtAngle = New DevExpress.XtraBars.BarEditItem()
        RepositoryItemSpinEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        txtW = New DevExpress.XtraBars.BarEditItem()
        RepositoryItemSpinEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        txtH = New DevExpress.XtraBars.BarEditItem()
        RepositoryItemSpinEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        chkRatio = New DevExpress.XtraBars.BarCheckItem()
        bsiAlign = New DevExpress.XtraBars.BarSubItem()
        btnTopLeft = New DevExpress.XtraBars.BarButtonItem()
        btnTopCenter = New DevExpress.XtraBars.BarButtonItem()
        btnTopRight = New DevExpress.XtraBars.BarButtonItem()
        btnMiddleLeft = New DevExpress.XtraBars.BarButtonItem()
        btnMiddleCenter = New DevExpress.XtraBars.BarButtonItem()
        btnMiddleRight = New DevExpress.XtraBars.BarButtonItem()
        btnBottomLeft = New DevExpress.XtraBars.BarButtonItem()
        btnBottomCenter = New DevExpress.XtraBars.BarButtonItem()
        btnBottomRight = New DevExpress.XtraBars.BarButtonItem()
        bsiDock = New DevExpress.XtraBars.BarSubItem()
        btnDockLeft = New DevExpress.XtraBars.BarButtonItem()
        btnDockCenter = New DevExpress.XtraBars.BarButtonItem()
        btnDockRight = New DevExpress.XtraBars.BarButtonItem()
        btnDockTop = New DevExpress.XtraBars.BarButtonItem()
        btnDockMiddle = New DevExpress.XtraBars.BarButtonItem()
        btnDockBottom = New DevExpress.XtraBars.BarButtonItem()
        bsiOrder = New DevExpress.XtraBars.BarSubItem()
        btnBringToFront = New DevExpress.XtraBars.BarButtonItem()
        btnBringForward = New DevExpress.XtraBars.BarButtonItem()
        btnSendBackward = New DevExpress.XtraBars.BarButtonItem()
        btnSendToBack = New DevExpress.XtraBars.BarButtonItem()
        btnRename = New DevExpress.XtraBars.BarButtonItem()
        btnDuplicate = New DevExpress.XtraBars.BarButtonItem()
        btnMerge = New DevExpress.XtraBars.BarButtonItem()
        btnDeleteLayers = New DevExpress.XtraBars.BarButtonItem()
        bbiAlignType = New DevExpress.XtraBars.BarEditItem()
        RepositoryItemImageComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
        subAlignToObject = New DevExpress.XtraBars.BarSubItem()
        btnAlignToLeft = New DevExpress.XtraBars.BarButtonItem()
        AlignToCenter = New DevExpress.XtraBars.BarButtonItem()
        btnAlignToRight = New DevExpress.XtraBars.BarButtonItem()
        btnAlignToTop = New DevExpress.XtraBars.BarButtonItem()
        btnAlignToMiddle = New DevExpress.XtraBars.BarButtonItem()
        btnAlignToBottom = New DevExpress.XtraBars.BarButtonItem()
        btnAlignToCenter = New DevExpress.XtraBars.BarButtonItem()
        btnSameWidth = New DevExpress.XtraBars.BarButtonItem()
        btnSameHeight = New DevExpress.XtraBars.BarButtonItem()
        btnSameSize = New DevExpress.XtraBars.BarButtonItem()
        bbiEqualH = New DevExpress.XtraBars.BarButtonItem()
        bbiEqualV = New DevExpress.XtraBars.BarButtonItem()
        btnRemHS = New DevExpress.XtraBars.BarButtonItem()
        btnRemVS = New DevExpress.XtraBars.BarButtonItem()
        btnCopyText = New DevExpress.XtraBars.BarButtonItem()
        btnPasteText = New DevExpress.XtraBars.BarButtonItem()
        Bar2 = New DevExpress.XtraBars.Bar()
        mnuFile = New DevExpress.XtraBars.BarSubItem()
        btnSaveAs = New DevExpress.XtraBars.BarButtonItem()
        btnExportPng = New DevExpress.XtraBars.BarButtonItem()
        mnuExport = New DevExpress.XtraBars.BarSubItem()
        btnExportTIFF = New DevExpress.XtraBars.BarButtonItem()
        btnExportBitmap = New DevExpress.XtraBars.BarButtonItem()
        btnExportJPG = New DevExpress.XtraBars.BarButtonItem()
        btnExportJPG_CMYK = New DevExpress.XtraBars.BarButtonItem()
        btnExportPDF = New DevExpress.XtraBars.BarButtonItem()
        btnExit = New DevExpress.XtraBars.BarButtonItem()
        mnuEdit = New DevExpress.XtraBars.BarSubItem()
        btnPasteImageFromClipboard = New DevExpress.XtraBars.BarButtonItem()
        btnSaveLayer = New DevExpress.XtraBars.BarButtonItem()
        btnSelectAll = New DevExpress.XtraBars.BarButtonItem()
        btnClearSelection = New DevExpress.XtraBars.BarButtonItem()
        btnResizeProject = New DevExpress.XtraBars.BarButtonItem()
        btnChangeBackground = New DevExpress.XtraBars.BarButtonItem()
        btnOptions = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        mnuView = New DevExpress.XtraBars.BarSubItem()
        btnZoomIn = New DevExpress.XtraBars.BarButtonItem()
        btnZoomOut = New DevExpress.XtraBars.BarButtonItem()
        btnZoom100pc = New DevExpress.XtraBars.BarButtonItem()
        btnZoomdFit = New DevExpress.XtraBars.BarButtonItem()
        mnuLayer = New DevExpress.XtraBars.BarSubItem()
        btnRasterize = New DevExpress.XtraBars.BarButtonItem()
        btnRestoreOriginalImage = New DevExpress.XtraBars.BarButtonItem()
        mnuLignAlignmnen = New DevExpress.XtraBars.BarSubItem()
        mnuAlignment = New DevExpress.XtraBars.BarSubItem()
        mnuOrder = New DevExpress.XtraBars.BarSubItem()
        mnuAlignToCurrent = New DevExpress.XtraBars.BarSubItem()
        mnuAdjustSize = New DevExpress.XtraBars.BarSubItem()
        mnuDraw = New DevExpress.XtraBars.BarSubItem()
        btnAddText = New DevExpress.XtraBars.BarButtonItem()
        btnRtf = New DevExpress.XtraBars.BarButtonItem()
        btnAddImage = New DevExpress.XtraBars.BarButtonItem()
        btnAddQrCode = New DevExpress.XtraBars.BarButtonItem()
        BarSubItem15 = New DevExpress.XtraBars.BarSubItem()
        btnAddLine = New DevExpress.XtraBars.BarButtonItem()
        btnAddPolyLine = New DevExpress.XtraBars.BarButtonItem()
        btnArrCurve = New DevExpress.XtraBars.BarButtonItem()
        btnFreeHand = New DevExpress.XtraBars.BarButtonItem()
        mnuTriangle = New DevExpress.XtraBars.BarSubItem()
        btnTriangle = New DevExpress.XtraBars.BarButtonItem()
        btnRightTriangleL = New DevExpress.XtraBars.BarButtonItem()
        btnRightTriangleRight = New DevExpress.XtraBars.BarButtonItem()
        BarSubItem16 = New DevExpress.XtraBars.BarSubItem()
        btnSquare = New DevExpress.XtraBars.BarButtonItem()
        btnRectangle = New DevExpress.XtraBars.BarButtonItem()
        btnDiamond = New DevExpress.XtraBars.BarButtonItem()
        btnParallelopgram = New DevExpress.XtraBars.BarButtonItem()
        btnPentagram = New DevExpress.XtraBars.BarButtonItem()
        btnHexagon = New DevExpress.XtraBars.BarButtonItem()
        mnuTrapezoid = New DevExpress.XtraBars.BarSubItem()
        btnTrapezoid = New DevExpress.XtraBars.BarButtonItem()
        btnTrapezoid_RL = New DevExpress.XtraBars.BarButtonItem()
        btnTrapezoid_RR = New DevExpress.XtraBars.BarButtonItem()
        subCircles2 = New DevExpress.XtraBars.BarSubItem()
        btnCircle = New DevExpress.XtraBars.BarButtonItem()
        btnEllipse = New DevExpress.XtraBars.BarButtonItem()
        BarSubItem4 = New DevExpress.XtraBars.BarSubItem()
        btnStar4 = New DevExpress.XtraBars.BarButtonItem()
        btnStar51 = New DevExpress.XtraBars.BarButtonItem()
        btnStar52 = New DevExpress.XtraBars.BarButtonItem()
        btnStar6 = New DevExpress.XtraBars.BarButtonItem()
        btnStarCustom = New DevExpress.XtraBars.BarButtonItem()
        btnRating = New DevExpress.XtraBars.BarButtonItem()
        btnArrow = New DevExpress.XtraBars.BarButtonItem()
        BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        btnPoint1 = New DevExpress.XtraBars.BarButtonItem()
        btnPoint2 = New DevExpress.XtraBars.BarButtonItem()
        btnPoint3 = New DevExpress.XtraBars.BarButtonItem()
        btnPoint4 = New DevExpress.XtraBars.BarButtonItem()
        btnPoint5 = New DevExpress.XtraBars.BarButtonItem()
        btnPoint6 = New DevExpress.XtraBars.BarButtonItem()
        BarSubItem2 = New DevExpress.XtraBars.BarSubItem()
        btnBalloonRec = New DevExpress.XtraBars.BarButtonItem()
        btnBalloonEllipse = New DevExpress.XtraBars.BarButtonItem()
        btnBalloonCloud = New DevExpress.XtraBars.BarButtonItem()
        BarSubItem3 = New DevExpress.XtraBars.BarSubItem()
        btnBanner1 = New DevExpress.XtraBars.BarButtonItem()
        btnBanner2 = New DevExpress.XtraBars.BarButtonItem()
        mnuVector = New DevExpress.XtraBars.BarSubItem()
        btnAddSvg = New DevExpress.XtraBars.BarButtonItem()
        btnEditSVG = New DevExpress.XtraBars.BarButtonItem()
        btnExportSVG = New DevExpress.XtraBars.BarButtonItem()
        mnuQuotes = New DevExpress.XtraBars.BarSubItem()
        btnAddQuote = New DevExpress.XtraBars.BarButtonItem()
        btnAddCover = New DevExpress.XtraBars.BarButtonItem()
        btnFitToProject = New DevExpress.XtraBars.BarButtonItem()
        btnQuoteLeft = New DevExpress.XtraBars.BarButtonItem()
        btnQuoteRight = New DevExpress.XtraBars.BarButtonItem()
        mnuHelp = New DevExpress.XtraBars.BarSubItem()
        btnActivate = New DevExpress.XtraBars.BarButtonItem()
        btnDeactivate = New DevExpress.XtraBars.BarButtonItem()
        btnLicenseDetails = New DevExpress.XtraBars.BarButtonItem()
        btnTELVALIN = New DevExpress.XtraBars.BarButtonItem()
        btnGraphicDesigner = New DevExpress.XtraBars.BarButtonItem()
        btnTemplates = New DevExpress.XtraBars.BarButtonItem()
        btnManual = New DevExpress.XtraBars.BarButtonItem()
        btnVideoTutorial = New DevExpress.XtraBars.BarButtonItem()
        btnUpdate = New DevExpress.XtraBars.BarButtonItem()
        btnAbout = New DevExpress.XtraBars.BarButtonItem()
        Bar3 = New DevExpress.XtraBars.Bar()
        btnProjcet = New DevExpress.XtraBars.BarButtonItem()
        tbZoomDev = New DevExpress.XtraBars.BarEditItem()
        RepositoryItemZoomTrackBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemZoomTrackBar()
        btnZoomM10 = New DevExpress.XtraBars.BarButtonItem()
        btnZoomM5 = New DevExpress.XtraBars.BarButtonItem()
        btnZoom100C = New DevExpress.XtraBars.BarButtonItem()
        btnZoomP5 = New DevExpress.XtraBars.BarButtonItem()
        btnZoomP10 = New DevExpress.XtraBars.BarButtonItem()
        BarSubItem6 = New DevExpress.XtraBars.BarSubItem()
        btnZoom25P = New DevExpress.XtraBars.BarButtonItem()
        btnZoom50P = New DevExpress.XtraBars.BarButtonItem()
        btnZoom75P = New DevExpress.XtraBars.BarButtonItem()
        btnZoom125P = New DevExpress.XtraBars.BarButtonItem()
        btnZoom150P = New DevExpress.XtraBars.BarButtonItem()
        btnZoom175P = New DevExpress.XtraBars.BarButtonItem()
        btnZoomFitS = New DevExpress.XtraBars.BarButtonItem()
        lblMousePosition = New DevExpress.XtraBars.BarStaticItem()
        lblPrjSize = New DevExpress.XtraBars.BarButtonItem()
        prgExport = New DevExpress.XtraBars.BarEditItem()
        RepositoryItemProgressBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        brDraw = New DevExpress.XtraBars.Bar()
        subText = New DevExpress.XtraBars.BarSubItem()
        subLine = New DevExpress.XtraBars.BarSubItem()
        subTriangle = New DevExpress.XtraBars.BarSubItem()
        subRect = New DevExpress.XtraBars.BarSubItem()
        subCircle = New DevExpress.XtraBars.BarSubItem()
        subTrapezoid = New DevExpress.XtraBars.BarSubItem()
        subStars = New DevExpress.XtraBars.BarSubItem()
        subPoint = New DevExpress.XtraBars.BarSubItem()
        subBalloon = New DevExpress.XtraBars.BarSubItem()
        subBanners = New DevExpress.XtraBars.BarSubItem()
        BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
        BarDockControl3 = New DevExpress.XtraBars.BarDockControl()
        BarDockControl4 = New DevExpress.XtraBars.BarDockControl()
        BarSubItem5 = New DevExpress.XtraBars.BarSubItem()
        RepositoryItemSpinEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        RepositoryItemTrackBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemTrackBar()
        pnlCanvasContainer.SuspendLayout()
        CType(DataSet1, ComponentModel.ISupportInitialize).BeginInit()
        CType(tblSelectedProjects, ComponentModel.ISupportInitialize).BeginInit()
        CType(TextEdit1.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(ceBackColor.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(SearchControl1.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(gcFolderIcon, ComponentModel.ISupportInitialize).BeginInit()
        CType(dgv00, ComponentModel.ISupportInitialize).BeginInit()
        CType(chkLockTemplate.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(chkCustomBackColor.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(ceFolderColor.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(chkTemplate.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControl1, ComponentModel.ISupportInitialize).BeginInit()
        LayoutControl1.SuspendLayout()
        CType(PanelControl1, ComponentModel.ISupportInitialize).BeginInit()
        PanelControl1.SuspendLayout()
        CType(acSidebar, ComponentModel.ISupportInitialize).BeginInit()
        acSidebar.SuspendLayout()
        AccordionContentContainer12.SuspendLayout()
        TableLayoutPanel2.SuspendLayout()
        TableLayoutPanel3.SuspendLayout()
        CType(chkFHFolderIcon.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(chkFVFolderIcon.Properties, ComponentModel.ISupportInitialize).BeginInit()
        AccordionContentContainer2.SuspendLayout()
        AccordionContentContainer11.SuspendLayout()
        AccordionContentContainer7.SuspendLayout()
        AccordionContentContainer3.SuspendLayout()
        AccordionContentContainer4.SuspendLayout()
        AccordionContentContainer5.SuspendLayout()
        AccordionContentContainer6.SuspendLayout()
        AccordionContentContainer9.SuspendLayout()
        AccordionContentContainer10.SuspendLayout()
        AccordionContentContainer8.SuspendLayout()
        AccordionContentContainer1.SuspendLayout()
        AccordionContentContainer13.SuspendLayout()
        CType(XtraTabControl1, ComponentModel.ISupportInitialize).BeginInit()
        XtraTabControl1.SuspendLayout()
        XtraTabPage1.SuspendLayout()
        CType(LayoutControlItem3, ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem1, ComponentModel.ISupportInitialize).BeginInit()
        CType(Root, ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem5, ComponentModel.ISupportInitialize).BeginInit()
        CType(SimpleSeparator1, ComponentModel.ISupportInitialize).BeginInit()
        CType(SimpleSeparator2, ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem7, ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem9, ComponentModel.ISupportInitialize).BeginInit()
        CType(EmptySpaceItem1, ComponentModel.ISupportInitialize).BeginInit()
        CType(EmptySpaceItem2, ComponentModel.ISupportInitialize).BeginInit()
        CType(BarManager1, ComponentModel.ISupportInitialize).BeginInit()
        CType(bmMain, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemSpinEdit1, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemSpinEdit2, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemSpinEdit4, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemSpinEdit5, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemSpinEdit6, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemImageComboBox1, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemZoomTrackBar1, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemProgressBar1, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemSpinEdit3, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemTrackBar1, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' lstLayers
        ' 
        lstLayers.Appearance.Font = New Font("Segoe UI", 7.75F)
        lstLayers.Appearance.ForeColor = Color.Black
        lstLayers.Appearance.Options.UseFont = True
        lstLayers.Appearance.Options.UseForeColor = True
        lstLayers.BaseCanvas = cvPaint
        lstLayers.Dock = DockStyle.Fill
        lstLayers.GridColor = Color.White
        lstLayers.GridFontColor = Color.Black
        lstLayers.IsFolderIcon = False
        lstLayers.Location = New Point(0, 0)
        lstLayers.Margin = New Padding(4, 5, 4, 5)
        lstLayers.MinimumSize = New Size(250, 0)
        lstLayers.Name = "lstLayers"
        lstLayers.Size = New Size(298, 198)
        lstLayers.TabIndex = 5
        ' 
        ' cvPaint
        ' 
        cvPaint.AllowAddElements = True
        cvPaint.AllowClearSelection = True
        cvPaint.AllowDelete = True
        cvPaint.AllowDrop = True
        cvPaint.AllowOrder = True
        cvPaint.AnnotatedImage = Nothing
        cvPaint.BackColor = Color.WhiteSmoke
        cvPaint.BaseColor = "#FFFFFF"
        cvPaint.CanvasDrawMode = CanvasBase.DrawModes.None
        cvPaint.CurrentAnnotator = Nothing
        cvPaint.CustomBackColor = "#FFFFFF"
        cvPaint.CustomColor = False
        cvPaint.DeletedList = CType(resources.GetObject("cvPaint.DeletedList"), List(Of String))
        cvPaint.DocumentDefaultSize = New Size(0, 0)
        GraphicsPath1.FillMode = Drawing2D.FillMode.Alternate
        cvPaint.gPath = GraphicsPath1
        cvPaint.HistoryList = CType(resources.GetObject("cvPaint.HistoryList"), List(Of String))
        cvPaint.Image = Nothing
        cvPaint.IsDocSaved = False
        cvPaint.IsInitialized = False
        cvPaint.Location = New Point(18, 19)
        cvPaint.MakingChange = False
        cvPaint.Margin = New Padding(4)
        cvPaint.Name = "cvPaint"
        cvPaint.OntimeDrawImage = Nothing
        cvPaint.Points = CType(resources.GetObject("cvPaint.Points"), List(Of PointF))
        cvPaint.ProjectMode = Enums.ProjectModes.Template
        cvPaint.ProjectUnit = "px"
        cvPaint.Selectable = True
        cvPaint.ShowMenu = True
        cvPaint.Size = New Size(357, 256)
        cvPaint.SkipHistory = False
        cvPaint.TabIndex = 4
        cvPaint.Template = ""
        cvPaint.Zoom = 100.0F
        cvPaint.ZoomFactor = 1.0R
        ' 
        ' pnlCanvasContainer
        ' 
        pnlCanvasContainer.AutoScroll = True
        pnlCanvasContainer.BackColor = Color.Gray
        pnlCanvasContainer.Controls.Add(cvPaint)
        pnlCanvasContainer.Controls.Add(lblTopLeftMargin)
        pnlCanvasContainer.Location = New Point(12, 30)
        pnlCanvasContainer.Margin = New Padding(0)
        pnlCanvasContainer.Name = "pnlCanvasContainer"
        pnlCanvasContainer.Size = New Size(1238, 692)
        pnlCanvasContainer.TabIndex = 0
        ' 
        ' lblTopLeftMargin
        ' 
        lblTopLeftMargin.Location = New Point(0, 0)
        lblTopLeftMargin.Margin = New Padding(0)
        lblTopLeftMargin.MaximumSize = New Size(15, 15)
        lblTopLeftMargin.MinimumSize = New Size(15, 15)
        lblTopLeftMargin.Name = "lblTopLeftMargin"
        lblTopLeftMargin.Size = New Size(15, 15)
        lblTopLeftMargin.TabIndex = 5
        ' 
        ' DataSet1
        ' 
        DataSet1.DataSetName = "NewDataSet"
        DataSet1.Tables.AddRange(New DataTable() {tblSelectedProjects})
        ' 
        ' tblSelectedProjects
        ' 
        tblSelectedProjects.Columns.AddRange(New DataColumn() {DataColumn1, DataColumn2})
        tblSelectedProjects.TableName = "tblSelectedProjects"
        ' 
        ' DataColumn1
        ' 
        DataColumn1.ColumnName = "clmTitle"
        ' 
        ' DataColumn2
        ' 
        DataColumn2.ColumnName = "clmImage"
        DataColumn2.DataType = GetType(Byte())
        ' 
        ' TextEdit1
        ' 
        TextEdit1.Location = New Point(140, 211)
        TextEdit1.Margin = New Padding(4)
        TextEdit1.MinimumSize = New Size(10, 25)
        TextEdit1.Name = "TextEdit1"
        TextEdit1.Properties.Appearance.BackColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        TextEdit1.Properties.Appearance.Font = New Font("Tahoma", 9.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextEdit1.Properties.Appearance.ForeColor = Color.White
        TextEdit1.Properties.Appearance.Options.UseBackColor = True
        TextEdit1.Properties.Appearance.Options.UseFont = True
        TextEdit1.Properties.Appearance.Options.UseForeColor = True
        TextEdit1.Size = New Size(100, 25)
        TextEdit1.TabIndex = 3
        TextEdit1.Visible = False
        ' 
        ' ceBackColor
        ' 
        ceBackColor.Dock = DockStyle.Fill
        ceBackColor.EditValue = Color.Transparent
        ceBackColor.Enabled = False
        ceBackColor.Location = New Point(142, 90)
        ceBackColor.Margin = New Padding(4)
        ceBackColor.MinimumSize = New Size(10, 22)
        ceBackColor.Name = "ceBackColor"
        ceBackColor.Properties.Appearance.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        ceBackColor.Properties.Appearance.Options.UseFont = True
        ceBackColor.Properties.AutomaticColor = Color.Black
        ceBackColor.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        ceBackColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        ceBackColor.Size = New Size(90, 22)
        ceBackColor.TabIndex = 2
        ' 
        ' SearchControl1
        ' 
        SearchControl1.Client = gcFolderIcon
        SearchControl1.Location = New Point(100, 40)
        SearchControl1.Margin = New Padding(2)
        SearchControl1.Name = "SearchControl1"
        SearchControl1.Properties.AutoHeight = False
        SearchControl1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Repository.ClearButton(), New DevExpress.XtraEditors.Repository.SearchButton()})
        SearchControl1.Properties.Client = gcFolderIcon
        SearchControl1.Size = New Size(36, 1)
        SearchControl1.TabIndex = 14
        SearchControl1.Visible = False
        ' 
        ' gcFolderIcon
        ' 
        gcFolderIcon.Dock = DockStyle.Fill
        gcFolderIcon.Location = New Point(3, 41)
        gcFolderIcon.MainView = dgv00
        gcFolderIcon.Name = "gcFolderIcon"
        gcFolderIcon.Size = New Size(92, 1)
        gcFolderIcon.TabIndex = 7
        gcFolderIcon.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {dgv00})
        gcFolderIcon.Visible = False
        ' 
        ' dgv00
        ' 
        dgv00.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {clmLogo, clmPackName})
        dgv00.ColumnSet.ExtraLargeImageColumn = clmLogo
        dgv00.ColumnSet.LargeImageColumn = clmLogo
        dgv00.ColumnSet.MediumImageColumn = clmLogo
        dgv00.ColumnSet.SmallImageColumn = clmLogo
        dgv00.ColumnSet.TextColumn = clmPackName
        dgv00.GridControl = gcFolderIcon
        dgv00.Name = "dgv00"
        dgv00.OptionsBehavior.Editable = False
        dgv00.OptionsView.Style = DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewStyle.List
        dgv00.OptionsViewStyles.Content.ItemWidth = 382
        dgv00.OptionsViewStyles.List.ImageSize = New Size(30, 30)
        dgv00.OptionsViewStyles.List.ImageToTextIndent = 5
        ' 
        ' clmLogo
        ' 
        clmLogo.Caption = "Logo"
        clmLogo.FieldName = "clmLogo"
        clmLogo.Name = "clmLogo"
        clmLogo.Visible = True
        clmLogo.VisibleIndex = 0
        ' 
        ' clmPackName
        ' 
        clmPackName.Caption = "Pack Name"
        clmPackName.FieldName = "clmPackName"
        clmPackName.Name = "clmPackName"
        clmPackName.Visible = True
        clmPackName.VisibleIndex = 1
        ' 
        ' cpColorB
        ' 
        cpColorB.AllowDraw = False
        cpColorB.Appearance.Options.UseBackColor = True
        cpColorB.Dock = DockStyle.Fill
        cpColorB.Location = New Point(239, 89)
        cpColorB.Name = "cpColorB"
        cpColorB.SelectedColor = Color.Empty
        cpColorB.Size = New Size(35, 22)
        cpColorB.TabIndex = 13
        cpColorB.Zoom = 4
        ' 
        ' cpColorF
        ' 
        cpColorF.AllowDraw = False
        cpColorF.Appearance.Options.UseBackColor = True
        cpColorF.Dock = DockStyle.Fill
        cpColorF.Location = New Point(101, 89)
        cpColorF.Name = "cpColorF"
        cpColorF.SelectedColor = Color.Empty
        cpColorF.Size = New Size(34, 22)
        cpColorF.TabIndex = 12
        cpColorF.Zoom = 4
        ' 
        ' chkLockTemplate
        ' 
        chkLockTemplate.Location = New Point(239, 69)
        chkLockTemplate.Name = "chkLockTemplate"
        chkLockTemplate.Properties.Caption = "Lock Folder Template Layers"
        chkLockTemplate.Size = New Size(35, 20)
        chkLockTemplate.TabIndex = 5
        chkLockTemplate.Visible = False
        ' 
        ' chkCustomBackColor
        ' 
        TableLayoutPanel3.SetColumnSpan(chkCustomBackColor, 2)
        chkCustomBackColor.Dock = DockStyle.Fill
        chkCustomBackColor.Location = New Point(141, 41)
        chkCustomBackColor.Name = "chkCustomBackColor"
        chkCustomBackColor.Properties.Caption = "Custom Back Color"
        chkCustomBackColor.Size = New Size(133, 22)
        chkCustomBackColor.TabIndex = 4
        ' 
        ' ceFolderColor
        ' 
        ceFolderColor.Dock = DockStyle.Fill
        ceFolderColor.EditValue = Color.Transparent
        ceFolderColor.Location = New Point(4, 90)
        ceFolderColor.Margin = New Padding(4)
        ceFolderColor.MinimumSize = New Size(10, 22)
        ceFolderColor.Name = "ceFolderColor"
        ceFolderColor.Properties.Appearance.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        ceFolderColor.Properties.Appearance.Options.UseFont = True
        ceFolderColor.Properties.AutomaticColor = Color.Black
        ceFolderColor.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        ceFolderColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        ceFolderColor.Size = New Size(90, 22)
        ceFolderColor.TabIndex = 1
        ' 
        ' FlatLabelControl1
        ' 
        TableLayoutPanel3.SetColumnSpan(FlatLabelControl1, 2)
        FlatLabelControl1.Dock = DockStyle.Fill
        FlatLabelControl1.Location = New Point(3, 41)
        FlatLabelControl1.Margin = New Padding(3)
        FlatLabelControl1.Name = "FlatLabelControl1"
        FlatLabelControl1.Size = New Size(132, 22)
        FlatLabelControl1.TabIndex = 3
        FlatLabelControl1.Text = "Folder Color:"
        FlatLabelControl1.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' chkTemplate
        ' 
        TableLayoutPanel3.SetColumnSpan(chkTemplate, 2)
        chkTemplate.Dock = DockStyle.Fill
        chkTemplate.EditValue = True
        chkTemplate.Location = New Point(3, 3)
        chkTemplate.Name = "chkTemplate"
        chkTemplate.Properties.Caption = "Use FENTEDOR Templates"
        chkTemplate.Size = New Size(132, 22)
        chkTemplate.TabIndex = 6
        ' 
        ' tbDrawBar
        ' 
        tbDrawBar.Appearance.ForeColor = Color.FromArgb(CByte(255), CByte(255), CByte(255))
        tbDrawBar.Appearance.Options.UseForeColor = True
        tbDrawBar.cvCanvas = Nothing
        tbDrawBar.Location = New Point(2, 75)
        tbDrawBar.Margin = New Padding(0)
        tbDrawBar.Name = "tbDrawBar"
        tbDrawBar.Size = New Size(62, 868)
        tbDrawBar.TabIndex = 6
        tbDrawBar.ViewMode = Enums.ViewModes.EGD
        ' 
        ' ExtendedRichTextBox1
        ' 
        ExtendedRichTextBox1.Location = New Point(140, 233)
        ExtendedRichTextBox1.Name = "ExtendedRichTextBox1"
        ExtendedRichTextBox1.Size = New Size(100, 96)
        ExtendedRichTextBox1.TabIndex = 6
        ExtendedRichTextBox1.Text = ""
        ExtendedRichTextBox1.Visible = False
        ' 
        ' tbMainMenu
        ' 
        tbMainMenu.Appearance.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        tbMainMenu.Appearance.ForeColor = Color.FromArgb(CByte(255), CByte(255), CByte(255))
        tbMainMenu.Appearance.Options.UseFont = True
        tbMainMenu.Appearance.Options.UseForeColor = True
        tbMainMenu.cvCanvas = Nothing
        tbMainMenu.Location = New Point(2, 2)
        tbMainMenu.Margin = New Padding(0)
        tbMainMenu.Name = "tbMainMenu"
        tbMainMenu.Size = New Size(1568, 32)
        tbMainMenu.TabIndex = 9
        tbMainMenu.ViewMode = Enums.ViewModes.EGD
        ' 
        ' LayoutControl1
        ' 
        LayoutControl1.AllowCustomization = False
        LayoutControl1.AutoScroll = False
        LayoutControl1.Controls.Add(PanelControl1)
        LayoutControl1.Controls.Add(lblDetails)
        LayoutControl1.Controls.Add(tbMainMenu)
        LayoutControl1.Controls.Add(pnlCanvasContainer)
        LayoutControl1.Controls.Add(tbDrawBar)
        LayoutControl1.Dock = DockStyle.Fill
        LayoutControl1.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem3, LayoutControlItem1})
        LayoutControl1.Location = New Point(36, 57)
        LayoutControl1.Name = "LayoutControl1"
        LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New Rectangle(1425, 602, 650, 400)
        LayoutControl1.Root = Root
        LayoutControl1.Size = New Size(1560, 725)
        LayoutControl1.TabIndex = 11
        LayoutControl1.Text = "LayoutControl1"
        ' 
        ' PanelControl1
        ' 
        PanelControl1.AllowTouchScroll = True
        PanelControl1.Controls.Add(acSidebar)
        PanelControl1.Controls.Add(LabelControl2)
        PanelControl1.Controls.Add(XtraTabControl1)
        PanelControl1.FireScrollEventOnMouseWheel = True
        PanelControl1.Location = New Point(1254, 13)
        PanelControl1.MinimumSize = New Size(270, 0)
        PanelControl1.Name = "PanelControl1"
        PanelControl1.Size = New Size(304, 709)
        PanelControl1.TabIndex = 67
        ' 
        ' acSidebar
        ' 
        acSidebar.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.True
        acSidebar.Appearance.Item.Normal.BackColor = Color.FromArgb(CByte(224), CByte(224), CByte(224))
        acSidebar.Appearance.Item.Normal.Options.UseBackColor = True
        acSidebar.ContextButtonsOptions.AllowGlyphSkinning = True
        acSidebar.Controls.Add(AccordionContentContainer12)
        acSidebar.Controls.Add(AccordionContentContainer2)
        acSidebar.Controls.Add(AccordionContentContainer11)
        acSidebar.Controls.Add(AccordionContentContainer7)
        acSidebar.Controls.Add(AccordionContentContainer3)
        acSidebar.Controls.Add(AccordionContentContainer4)
        acSidebar.Controls.Add(AccordionContentContainer5)
        acSidebar.Controls.Add(AccordionContentContainer6)
        acSidebar.Controls.Add(AccordionContentContainer9)
        acSidebar.Controls.Add(AccordionContentContainer10)
        acSidebar.Controls.Add(AccordionContentContainer8)
        acSidebar.Controls.Add(AccordionContentContainer1)
        acSidebar.Controls.Add(AccordionContentContainer13)
        acSidebar.Dock = DockStyle.Fill
        acSidebar.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {btnFolderTemplates, btnShapes, gbGeneral, gbImage, gbSvgElement, gbText, gbRTF, gbQR, gbLine, gbPolyLine, gbPolygon, gbProgress, gbFilters})
        acSidebar.HtmlTemplates.Item.Styles = resources.GetString("acSidebar.HtmlTemplates.Item.Styles")
        acSidebar.HtmlTemplates.Item.Template = "<div class=""item"">" & vbCrLf & vbTab & "<img src=""${Image}"">" & vbCrLf & vbTab & "<div class=""text"">${Text}</div>" & vbCrLf & "</div>"
        acSidebar.Location = New Point(2, 242)
        acSidebar.Name = "acSidebar"
        acSidebar.ScrollBarMode = DevExpress.XtraBars.Navigation.ScrollBarMode.Fixed
        acSidebar.Size = New Size(300, 465)
        acSidebar.TabIndex = 66
        ' 
        ' AccordionContentContainer12
        ' 
        AccordionContentContainer12.Controls.Add(TableLayoutPanel2)
        AccordionContentContainer12.Name = "AccordionContentContainer12"
        AccordionContentContainer12.Size = New Size(283, 200)
        AccordionContentContainer12.TabIndex = 14
        ' 
        ' TableLayoutPanel2
        ' 
        TableLayoutPanel2.ColumnCount = 2
        TableLayoutPanel2.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0F))
        TableLayoutPanel2.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 30.0F))
        TableLayoutPanel2.Controls.Add(TableLayoutPanel3, 0, 0)
        TableLayoutPanel2.Dock = DockStyle.Fill
        TableLayoutPanel2.Location = New Point(0, 0)
        TableLayoutPanel2.Name = "TableLayoutPanel2"
        TableLayoutPanel2.RowCount = 1
        TableLayoutPanel2.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0F))
        TableLayoutPanel2.Size = New Size(283, 200)
        TableLayoutPanel2.TabIndex = 6
        ' 
        ' TableLayoutPanel3
        ' 
        TableLayoutPanel3.ColumnCount = 4
        TableLayoutPanel2.SetColumnSpan(TableLayoutPanel3, 2)
        TableLayoutPanel3.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50.0F))
        TableLayoutPanel3.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 40.0F))
        TableLayoutPanel3.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50.0F))
        TableLayoutPanel3.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 40.0F))
        TableLayoutPanel3.Controls.Add(chkTemplate, 0, 0)
        TableLayoutPanel3.Controls.Add(gcFolderIcon, 0, 2)
        TableLayoutPanel3.Controls.Add(FlatLabelControl1, 0, 3)
        TableLayoutPanel3.Controls.Add(cpColorB, 3, 5)
        TableLayoutPanel3.Controls.Add(chkCustomBackColor, 2, 3)
        TableLayoutPanel3.Controls.Add(cpColorF, 1, 5)
        TableLayoutPanel3.Controls.Add(ceFolderColor, 0, 5)
        TableLayoutPanel3.Controls.Add(ceBackColor, 2, 5)
        TableLayoutPanel3.Controls.Add(LabelControl1, 0, 4)
        TableLayoutPanel3.Controls.Add(LabelControl4, 2, 4)
        TableLayoutPanel3.Controls.Add(chkLockTemplate, 3, 4)
        TableLayoutPanel3.Controls.Add(chkFHFolderIcon, 0, 7)
        TableLayoutPanel3.Controls.Add(chkFVFolderIcon, 2, 7)
        TableLayoutPanel3.Controls.Add(btnRestoreSize, 0, 9)
        TableLayoutPanel3.Controls.Add(SearchControl1, 1, 2)
        TableLayoutPanel3.Controls.Add(btnSelectTemplate, 2, 0)
        TableLayoutPanel3.Dock = DockStyle.Fill
        TableLayoutPanel3.Location = New Point(3, 3)
        TableLayoutPanel3.Name = "TableLayoutPanel3"
        TableLayoutPanel3.RowCount = 10
        TableLayoutPanel3.RowStyles.Add(New RowStyle(SizeType.Absolute, 28.0F))
        TableLayoutPanel3.RowStyles.Add(New RowStyle(SizeType.Absolute, 10.0F))
        TableLayoutPanel3.RowStyles.Add(New RowStyle(SizeType.Absolute, 0.0F))
        TableLayoutPanel3.RowStyles.Add(New RowStyle(SizeType.Absolute, 28.0F))
        TableLayoutPanel3.RowStyles.Add(New RowStyle(SizeType.Absolute, 20.0F))
        TableLayoutPanel3.RowStyles.Add(New RowStyle(SizeType.Absolute, 28.0F))
        TableLayoutPanel3.RowStyles.Add(New RowStyle(SizeType.Absolute, 10.0F))
        TableLayoutPanel3.RowStyles.Add(New RowStyle(SizeType.Absolute, 28.0F))
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
