<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class CanvasFullDesigner
    Inherits DevExpress.XtraEditors.XtraUserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lstLayers As CanvasLayerManager
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents tblSelectedProjects As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ExtendedRichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents pnlCanvasContainer As System.Windows.Forms.Panel
    Friend WithEvents lblTopLeftMargin As System.Windows.Forms.Label
    Friend WithEvents tbMainMenu As CanvasMenuBar
    Friend WithEvents tbDrawBar As CanvasDrawBar
    Friend WithEvents ceBackColor As DevExpress.XtraEditors.ColorPickEdit
    Friend WithEvents ceFolderColor As DevExpress.XtraEditors.ColorPickEdit
    Friend WithEvents FlatLabelControl1 As System.Windows.Forms.Label
    Friend WithEvents chkCustomBackColor As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkLockTemplate As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTemplate As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents acBalloon As DevExpress.XtraBars.Alerter.AlertControl
    Friend WithEvents ssmSplash As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gcFolderIcon As DevExpress.XtraGrid.GridControl
    Friend WithEvents dgv00 As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView
    Friend WithEvents clmLogo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents clmPackName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents tmrControls As System.Windows.Forms.Timer
    Friend WithEvents cpColorB As FENTEDOR.BaseTools.ColorPicker
    Friend WithEvents cpColorF As FENTEDOR.BaseTools.ColorPicker
    Friend WithEvents SearchControl1 As DevExpress.XtraEditors.SearchControl
    Friend WithEvents SimpleSeparator1 As DevExpress.XtraLayout.SimpleSeparator
    Friend WithEvents SimpleSeparator2 As DevExpress.XtraLayout.SimpleSeparator
    Friend WithEvents popOptions As FENTEDOR.BaseTools.Popup
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents btnPopup As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblDetails As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ucProgress As ucProgressEditor
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents acSidebar As DevExpress.XtraBars.Navigation.AccordionControl
    Friend WithEvents AccordionContentContainer1 As DevExpress.XtraBars.Navigation.AccordionContentContainer
    Friend WithEvents AccordionContentContainer2 As DevExpress.XtraBars.Navigation.AccordionContentContainer
    Friend WithEvents gbGeneral As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents gbImage As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionContentContainer3 As DevExpress.XtraBars.Navigation.AccordionContentContainer
    Friend WithEvents AccordionContentContainer4 As DevExpress.XtraBars.Navigation.AccordionContentContainer
    Friend WithEvents AccordionContentContainer5 As DevExpress.XtraBars.Navigation.AccordionContentContainer
    Friend WithEvents gbQR As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents gbLine As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents gbPolyLine As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents gbPolygon As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents gbText As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents gbRTF As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents gbFilters As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionContentContainer6 As DevExpress.XtraBars.Navigation.AccordionContentContainer
    Friend WithEvents AccordionContentContainer7 As DevExpress.XtraBars.Navigation.AccordionContentContainer
    Friend WithEvents AccordionContentContainer8 As DevExpress.XtraBars.Navigation.AccordionContentContainer
    Friend WithEvents AccordionContentContainer9 As DevExpress.XtraBars.Navigation.AccordionContentContainer
    Friend WithEvents AccordionContentContainer10 As DevExpress.XtraBars.Navigation.AccordionContentContainer
    Friend WithEvents gbProgress As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gbSvgElement As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionContentContainer11 As DevExpress.XtraBars.Navigation.AccordionContentContainer
    Friend WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents bmMain As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents mnuFile As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuEdit As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuView As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuLayer As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuDraw As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuVector As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuQuotes As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuHelp As DevExpress.XtraBars.BarSubItem
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents btnNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSaveAs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnClose As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnExit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUndo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRedo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCopyText As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPasteText As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPasteImageFromClipboard As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSaveLayer As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSelectAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnClearSelection As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnResizeProject As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnChangeBackground As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOptions As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomIn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomOut As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoom100pc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomdFit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRename As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDuplicate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRasterize As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMerge As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDeleteLayers As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRestoreOriginalImage As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuLignAlignmnen As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuAlignment As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuOrder As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuAlignToCurrent As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuAdjustSize As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnSameWidth As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSameHeight As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSameSize As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiEqualH As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiEqualV As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRemHS As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRemVS As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddText As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRtf As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddImage As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddQrCode As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddLine As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddPolyLine As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnArrCurve As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFreeHand As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDiamond As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnParallelopgram As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPentagram As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHexagon As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCircle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEllipse As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRating As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnArrow As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTriangle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRectangle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTrapezoid As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPoint1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddSvg As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEditSVG As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnExportSVG As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddQuote As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddCover As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFitToProject As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnQuoteLeft As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnQuoteRight As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnActivate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDeactivate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTELVALIN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnGraphicDesigner As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTemplates As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnManual As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnVideoTutorial As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUpdate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAbout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtX As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents txtY As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemSpinEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents txtAngle As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemSpinEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents txtW As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemSpinEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents txtH As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemSpinEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents chkRatio As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents RepositoryItemSpinEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents brDraw As DevExpress.XtraBars.Bar
    Friend WithEvents btnStar51 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnBalloonRec As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnBanner1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem15 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem16 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnTopLeft As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTopCenter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTopRight As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMiddleLeft As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMiddleCenter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDockTop As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDockMiddle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDockBottom As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDockLeft As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDockCenter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDockRight As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMiddleRight As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnBottomLeft As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnBottomCenter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnBottomRight As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bsiAlign As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bsiDock As DevExpress.XtraBars.BarSubItem
    Friend WithEvents AccordionContentContainer12 As DevExpress.XtraBars.Navigation.AccordionContentContainer
    Friend WithEvents btnFolderTemplates As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnShapes As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionContentContainer13 As DevExpress.XtraBars.Navigation.AccordionContentContainer
    Friend WithEvents bsiOrder As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnSendToBack As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSendBackward As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnBringForward As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnBringToFront As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents subAlignToObject As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnAlignToLeft As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents AlignToCenter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAlignToRight As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAlignToTop As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAlignToMiddle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAlignToBottom As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAlignToCenter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSquare As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTrapezoid As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuTriangle As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnRightTriangleL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTrapezoid_RL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTrapezoid_RR As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRightTriangleRight As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents subRect As DevExpress.XtraBars.BarSubItem
    Friend WithEvents subTriangle As DevExpress.XtraBars.BarSubItem
    Friend WithEvents subTrapezoid As DevExpress.XtraBars.BarSubItem
    Friend WithEvents subStars As DevExpress.XtraBars.BarSubItem
    Friend WithEvents subPoint As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnStar4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStar52 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStar6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStarCustom As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents subCircle As DevExpress.XtraBars.BarSubItem
    Friend WithEvents subText As DevExpress.XtraBars.BarSubItem
    Friend WithEvents subLine As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnPoint2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPoint3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPoint4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPoint5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPoint6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents subBalloon As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnBalloonEllipse As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnBalloonCloud As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnBanner2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents subCircles2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem4 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem3 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents subBanners As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem5 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnLicenseDetails As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnProjcet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbZoomDev As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemZoomTrackBar1 As DevExpress.XtraEditors.Repository.RepositoryItemZoomTrackBar
    Friend WithEvents btnZoomM10 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomM5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomP5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoom100C As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomP10 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem6 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnZoom25P As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoom50P As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoom75P As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoom125P As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoom150P As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoom175P As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomFitS As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblMousePosition As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents lblPrjSize As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents prgExport As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemProgressBar1 As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents RepositoryItemTrackBar1 As DevExpress.XtraEditors.Repository.RepositoryItemTrackBar
    Friend WithEvents btnExportPng As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuExport As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnExportTIFF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnExportBitmap As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnExportJPG As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnExportJPG_CMYK As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnExportPDF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents chkFHFolderIcon As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkFVFolderIcon As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnRestoreSize As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSelectTemplate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bbiAlignType As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemImageComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox

    ''' <summary>
    ''' Open document event
    ''' </summary>
    ''' <remarks>Spec. Canvas tools</remarks>
    Public Event OpenDocument As OpenDocumentEventHandler
    ''' <summary>
    ''' Save document
    ''' </summary>
    ''' <remarks>Spec. Canvas tools</remarks>
    Public Event SaveMyDocument As SaveMyDocumentEventHandler
    ''' <summary>
    ''' Run activation event
    ''' </summary>
    ''' <remarks>Spec. Canvas tools</remarks>
    Public Event RunAct As CanvasMenuBar.ActivateEventHandler
    ''' <summary>
    ''' Share additional details to the caller
    ''' </summary>
    ''' <remarks>Spec. Canvas tools</remarks>
    Public Event Details As CanvasMenuBar.DetailsEventHandler
    ''' <summary>
    ''' Run update event
    ''' </summary>
    ''' <remarks>Spec. Canvas tools</remarks>
    Public Event RunUpdate As CanvasMenuBar.RunUpdateEventHandler
    ''' <summary>
    ''' Display about information event
    ''' </summary>
    ''' <remarks>Spec. Canvas tools</remarks>
    Public Event AboutMe As CanvasMenuBar.AboutMeEventHandler
    ''' <summary>
    ''' Add shape event
    ''' </summary>
    ''' <remarks>Spec. Canvas tools</remarks>
    Public Event AddShape As CanvasMenuBar.AddShapeEventHandler
    ''' <summary>
    ''' Call setings panel
    ''' </summary>
    ''' <remarks>Spec. Canvas tools</remarks>
    Public Event CallOptions As CanvasMenuBar.CallOptionsEventHandler
    ''' <summary>
    ''' Close application event
    ''' </summary>
    ''' <remarks>Spec. Canvas tools</remarks>
    Public Event CloseApplication As CanvasMenuBar.CloseApplicationEventHandler

#Region "Properties"

    Private _ShapesPath As String
    Private _DocumentDefaultSize As Size
    Private _DefaultProjectBackColor As Color
    Private _CanvasBackColor As Color
    Private _CanvasAreaColor As Color
    Private _CanvasTransparent As Boolean

    Private _ViewMode As Enums.ViewModes
    Private _DocumentPath As String

    Private _ProjectTitle As String

    Private _InitialPath As String
    Private _LockObj As Object
    Private _oldObject As Annotater
    Private _SelectedPack As GetSvgDetails
    Private _IsOpen As Boolean
    Private _Obj As Annotater
    Private _IsLoading As Boolean

#End Region

End Class
