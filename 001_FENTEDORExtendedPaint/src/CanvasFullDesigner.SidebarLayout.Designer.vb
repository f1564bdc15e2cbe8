Imports System.ComponentModel
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars.Navigation
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraTab
Imports FENTEDOR.BaseTools
Imports FENTEDOR.BaseTools.Popup
Imports System.Drawing.Imaging
Imports FENTEDOR.BaseTools.Sliders
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraLayout
Partial Class CanvasFullDesigner
    Inherits DevExpress.XtraEditors.XtraUserControl


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CanvasFullDesigner))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(277, 194)
        Me.TableLayoutPanel3.TabIndex = 8
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl1.Location = New System.Drawing.Point(3, 69)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(92, 14)
        Me.LabelControl1.TabIndex = 15
        Me.LabelControl1.Text = "Fore Color:"
        Me.LabelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl4.Location = New System.Drawing.Point(141, 69)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(92, 14)
        Me.LabelControl4.TabIndex = 15
        Me.LabelControl4.Text = "Back Color:"
        Me.TableLayoutPanel3.SetColumnSpan(Me.chkFHFolderIcon, 2)
        Me.chkFHFolderIcon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkFHFolderIcon.Location = New System.Drawing.Point(3, 127)
        Me.chkFHFolderIcon.Name = "chkFHFolderIcon"
        Me.chkFHFolderIcon.Properties.Caption = "Flip Horizontally"
        Me.chkFHFolderIcon.Size = New System.Drawing.Size(132, 22)
        Me.chkFHFolderIcon.TabIndex = 5
        Me.TableLayoutPanel3.SetColumnSpan(Me.chkFVFolderIcon, 2)
        Me.chkFVFolderIcon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkFVFolderIcon.Location = New System.Drawing.Point(141, 127)
        Me.chkFVFolderIcon.Name = "chkFVFolderIcon"
        Me.chkFVFolderIcon.Properties.Caption = "Flip Vertically"
        Me.chkFVFolderIcon.Size = New System.Drawing.Size(133, 22)
        Me.chkFVFolderIcon.TabIndex = 5
        Me.TableLayoutPanel3.SetColumnSpan(Me.btnRestoreSize, 2)
        Me.btnRestoreSize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRestoreSize.Location = New System.Drawing.Point(1, 163)
        Me.btnRestoreSize.Margin = New System.Windows.Forms.Padding(1)
        Me.btnRestoreSize.Name = "btnRestoreSize"
        Me.btnRestoreSize.Size = New System.Drawing.Size(136, 30)
        Me.btnRestoreSize.TabIndex = 16
        Me.btnRestoreSize.Text = "Restore Size && Location"
        Me.TableLayoutPanel3.SetColumnSpan(Me.btnSelectTemplate, 2)
        Me.btnSelectTemplate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSelectTemplate.Location = New System.Drawing.Point(139, 1)
        Me.btnSelectTemplate.Margin = New System.Windows.Forms.Padding(1)
        Me.btnSelectTemplate.Name = "btnSelectTemplate"
        Me.btnSelectTemplate.Size = New System.Drawing.Size(137, 26)
        Me.btnSelectTemplate.TabIndex = 17
        Me.btnSelectTemplate.Text = "Select Folder Template"
        Me.AccordionContentContainer2.Controls.Add(Me.UcImageProperties1)
        Me.AccordionContentContainer2.Name = "AccordionContentContainer2"
        Me.AccordionContentContainer2.Size = New System.Drawing.Size(283, 217)
        Me.AccordionContentContainer2.TabIndex = 2
        Me.UcImageProperties1.ActiveCanvas = Nothing
        Me.UcImageProperties1.AutoSize = True
        Me.UcImageProperties1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.UcImageProperties1.CanvasControl = Nothing
        Me.UcImageProperties1.CurrentShape = Nothing
        Me.UcImageProperties1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UcImageProperties1.Location = New System.Drawing.Point(0, 0)
        Me.UcImageProperties1.MinimumSize = New System.Drawing.Size(250, 150)
        Me.UcImageProperties1.Name = "UcImageProperties1"
        Me.UcImageProperties1.Size = New System.Drawing.Size(283, 198)
        Me.UcImageProperties1.TabIndex = 0
        Me.AccordionContentContainer11.Controls.Add(Me.ucSvgColorEdit)
        Me.AccordionContentContainer11.Name = "AccordionContentContainer11"
        Me.AccordionContentContainer11.Size = New System.Drawing.Size(283, 316)
        Me.AccordionContentContainer11.TabIndex = 12
        Me.ucSvgColorEdit.BaseCanvas = Nothing
        Me.ucSvgColorEdit.Dock = System.Windows.Forms.DockStyle.Top
        Me.ucSvgColorEdit.IsCollapsable = False
        Me.ucSvgColorEdit.Location = New System.Drawing.Point(0, 0)
        Me.ucSvgColorEdit.Margin = New System.Windows.Forms.Padding(5)
        Me.ucSvgColorEdit.Name = "ucSvgColorEdit"
        Me.ucSvgColorEdit.Obj = Nothing
        Me.ucSvgColorEdit.Size = New System.Drawing.Size(283, 300)
        Me.ucSvgColorEdit.TabIndex = 0
        Me.AccordionContentContainer7.Controls.Add(Me.UcSimpleText1)
        Me.AccordionContentContainer7.Name = "AccordionContentContainer7"
        Me.AccordionContentContainer7.Size = New System.Drawing.Size(283, 547)
        Me.AccordionContentContainer7.TabIndex = 7
        Me.UcSimpleText1.ActiveCanvas = Nothing
        Me.UcSimpleText1.AutoSize = True
        Me.UcSimpleText1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.UcSimpleText1.CanvasControl = Nothing
        Me.UcSimpleText1.CurrentShape = Nothing
        Me.UcSimpleText1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UcSimpleText1.Location = New System.Drawing.Point(0, 0)
        Me.UcSimpleText1.MinimumSize = New System.Drawing.Size(250, 300)
        Me.UcSimpleText1.Name = "UcSimpleText1"
        Me.UcSimpleText1.Size = New System.Drawing.Size(283, 524)
        Me.UcSimpleText1.TabIndex = 2
        Me.AccordionContentContainer3.Controls.Add(Me.UcBarcodeProperties1)
        Me.AccordionContentContainer3.Name = "AccordionContentContainer3"
        Me.AccordionContentContainer3.Size = New System.Drawing.Size(283, 201)
        Me.AccordionContentContainer3.TabIndex = 3
        Me.UcBarcodeProperties1.ActiveCanvas = Nothing
        Me.UcBarcodeProperties1.AutoSize = True
        Me.UcBarcodeProperties1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.UcBarcodeProperties1.CanvasControl = Nothing
        Me.UcBarcodeProperties1.CurrentShape = Nothing
        Me.UcBarcodeProperties1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UcBarcodeProperties1.Location = New System.Drawing.Point(0, 0)
        Me.UcBarcodeProperties1.MinimumSize = New System.Drawing.Size(250, 150)
        Me.UcBarcodeProperties1.Name = "UcBarcodeProperties1"
        Me.UcBarcodeProperties1.Size = New System.Drawing.Size(283, 180)
        Me.UcBarcodeProperties1.TabIndex = 7
        Me.AccordionContentContainer4.Controls.Add(Me.UcLineProperties1)
        Me.AccordionContentContainer4.Name = "AccordionContentContainer4"
        Me.AccordionContentContainer4.Size = New System.Drawing.Size(283, 186)
        Me.AccordionContentContainer4.TabIndex = 4
        Me.UcLineProperties1.ActiveCanvas = Nothing
        Me.UcLineProperties1.AutoSize = True
        Me.UcLineProperties1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.UcLineProperties1.CanvasControl = Nothing
        Me.UcLineProperties1.CurrentShape = Nothing
        Me.UcLineProperties1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UcLineProperties1.Location = New System.Drawing.Point(0, 0)
        Me.UcLineProperties1.MinimumSize = New System.Drawing.Size(250, 150)
        Me.UcLineProperties1.Name = "UcLineProperties1"
        Me.UcLineProperties1.Size = New System.Drawing.Size(283, 166)
        Me.UcLineProperties1.TabIndex = 6
        Me.AccordionContentContainer5.Controls.Add(Me.UcPolylineProperties1)
        Me.AccordionContentContainer5.Name = "AccordionContentContainer5"
        Me.AccordionContentContainer5.Size = New System.Drawing.Size(283, 299)
        Me.AccordionContentContainer5.TabIndex = 5
        Me.UcPolylineProperties1.ActiveCanvas = Nothing
        Me.UcPolylineProperties1.AutoSize = True
        Me.UcPolylineProperties1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.UcPolylineProperties1.CanvasControl = Nothing
        Me.UcPolylineProperties1.CurrentShape = Nothing
        Me.UcPolylineProperties1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UcPolylineProperties1.Location = New System.Drawing.Point(0, 0)
        Me.UcPolylineProperties1.MinimumSize = New System.Drawing.Size(250, 100)
        Me.UcPolylineProperties1.Name = "UcPolylineProperties1"
        Me.UcPolylineProperties1.Size = New System.Drawing.Size(283, 278)
        Me.UcPolylineProperties1.TabIndex = 4
        Me.AccordionContentContainer6.Controls.Add(Me.UcPolygonProperties1)
        Me.AccordionContentContainer6.Name = "AccordionContentContainer6"
        Me.AccordionContentContainer6.Size = New System.Drawing.Size(283, 226)
        Me.AccordionContentContainer6.TabIndex = 6
        Me.UcPolygonProperties1.ActiveCanvas = Nothing
        Me.UcPolygonProperties1.AutoSize = True
        Me.UcPolygonProperties1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.UcPolygonProperties1.CanvasControl = Nothing
        Me.UcPolygonProperties1.CurrentShape = Nothing
        Me.UcPolygonProperties1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UcPolygonProperties1.Location = New System.Drawing.Point(0, 0)
        Me.UcPolygonProperties1.MinimumSize = New System.Drawing.Size(250, 100)
        Me.UcPolygonProperties1.Name = "UcPolygonProperties1"
        Me.UcPolygonProperties1.Size = New System.Drawing.Size(283, 206)
        Me.UcPolygonProperties1.TabIndex = 5
        Me.AccordionContentContainer9.Controls.Add(Me.UcFiltersProperties1)
        Me.AccordionContentContainer9.Name = "AccordionContentContainer9"
        Me.AccordionContentContainer9.Size = New System.Drawing.Size(283, 177)
        Me.AccordionContentContainer9.TabIndex = 9
        Me.UcFiltersProperties1.ActiveCanvas = Nothing
        Me.UcFiltersProperties1.AutoSize = True
        Me.UcFiltersProperties1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.UcFiltersProperties1.CanvasControl = Nothing
        Me.UcFiltersProperties1.CurrentShape = Nothing
        Me.UcFiltersProperties1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UcFiltersProperties1.Location = New System.Drawing.Point(0, 0)
        Me.UcFiltersProperties1.MinimumSize = New System.Drawing.Size(250, 150)
        Me.UcFiltersProperties1.Name = "UcFiltersProperties1"
        Me.UcFiltersProperties1.Size = New System.Drawing.Size(283, 191)
        Me.UcFiltersProperties1.TabIndex = 1
        Me.AccordionContentContainer10.Controls.Add(Me.ucProgress)
        Me.AccordionContentContainer10.Name = "AccordionContentContainer10"
        Me.AccordionContentContainer10.Size = New System.Drawing.Size(283, 146)
        Me.AccordionContentContainer10.TabIndex = 10
        Me.ucProgress.ActiveCanvas = Nothing
        Me.ucProgress.AutoSize = True
        Me.ucProgress.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ucProgress.CanvasControl = Nothing
        Me.ucProgress.CurrentShape = Nothing
        Me.ucProgress.Dock = System.Windows.Forms.DockStyle.Top
        Me.ucProgress.Location = New System.Drawing.Point(0, 0)
        Me.ucProgress.MinimumSize = New System.Drawing.Size(250, 110)
        Me.ucProgress.Name = "ucProgress"
        Me.ucProgress.Size = New System.Drawing.Size(283, 121)
        Me.ucProgress.TabIndex = 8
        Me.AccordionContentContainer8.Controls.Add(Me.UcRichTextProperties1)
        Me.AccordionContentContainer8.Name = "AccordionContentContainer8"
        Me.AccordionContentContainer8.Size = New System.Drawing.Size(283, 320)
        Me.AccordionContentContainer8.TabIndex = 8
        Me.UcRichTextProperties1.ActiveCanvas = Nothing
        Me.UcRichTextProperties1.AutoSize = True
        Me.UcRichTextProperties1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.UcRichTextProperties1.CanvasControl = Nothing
        Me.UcRichTextProperties1.CurrentShape = Nothing
        Me.UcRichTextProperties1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UcRichTextProperties1.Location = New System.Drawing.Point(0, 0)
        Me.UcRichTextProperties1.MinimumSize = New System.Drawing.Size(250, 200)
        Me.UcRichTextProperties1.Name = "UcRichTextProperties1"
        Me.UcRichTextProperties1.Size = New System.Drawing.Size(283, 300)
        Me.UcRichTextProperties1.TabIndex = 3
        Me.AccordionContentContainer1.Controls.Add(Me.UcBorderProperties1)
        Me.AccordionContentContainer1.Controls.Add(Me.UcBackgroundProperties1)
        Me.AccordionContentContainer1.Name = "AccordionContentContainer1"
        Me.AccordionContentContainer1.Size = New System.Drawing.Size(283, 341)
        Me.AccordionContentContainer1.TabIndex = 1
        Me.UcBorderProperties1.ActiveCanvas = Nothing
        Me.UcBorderProperties1.AutoSize = True
        Me.UcBorderProperties1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.UcBorderProperties1.CanvasControl = Nothing
        Me.UcBorderProperties1.CurrentShape = Nothing
        Me.UcBorderProperties1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UcBorderProperties1.Location = New System.Drawing.Point(0, 88)
        Me.UcBorderProperties1.MinimumSize = New System.Drawing.Size(250, 225)
        Me.UcBorderProperties1.Name = "UcBorderProperties1"
        Me.UcBorderProperties1.Size = New System.Drawing.Size(283, 230)
        Me.UcBorderProperties1.TabIndex = 8
        Me.UcBackgroundProperties1.ActiveCanvas = Nothing
        Me.UcBackgroundProperties1.AutoSize = True
        Me.UcBackgroundProperties1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.UcBackgroundProperties1.CanvasControl = Nothing
        Me.UcBackgroundProperties1.CurrentShape = Nothing
        Me.UcBackgroundProperties1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UcBackgroundProperties1.Location = New System.Drawing.Point(0, 0)
        Me.UcBackgroundProperties1.Margin = New System.Windows.Forms.Padding(0)
        Me.UcBackgroundProperties1.MinimumSize = New System.Drawing.Size(250, 40)
        Me.UcBackgroundProperties1.Name = "UcBackgroundProperties1"
        Me.UcBackgroundProperties1.Size = New System.Drawing.Size(283, 88)
        Me.UcBackgroundProperties1.TabIndex = 9
        Me.AccordionContentContainer13.Controls.Add(Me.CanvasShapes1)
        Me.AccordionContentContainer13.Name = "AccordionContentContainer13"
        Me.AccordionContentContainer13.Size = New System.Drawing.Size(283, 299)
        Me.AccordionContentContainer13.TabIndex = 16
        Me.CanvasShapes1.BaseCanvas = Nothing
        Me.CanvasShapes1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CanvasShapes1.Location = New System.Drawing.Point(0, 0)
        Me.CanvasShapes1.Margin = New System.Windows.Forms.Padding(5)
        Me.CanvasShapes1.Name = "CanvasShapes1"
        Me.CanvasShapes1.Obj = Nothing
        Me.CanvasShapes1.Size = New System.Drawing.Size(283, 299)
        Me.CanvasShapes1.TabIndex = 0
        Me.btnFolderTemplates.ContentContainer = Me.AccordionContentContainer12
        Me.btnFolderTemplates.ImageOptions.SvgImage = CType(resources.GetObject("btnFolderTemplates.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnFolderTemplates.Name = "btnFolderTemplates"
        Me.btnFolderTemplates.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnFolderTemplates.Text = "Folder Icon Template"
        Me.btnShapes.ContentContainer = Me.AccordionContentContainer13
        Me.btnShapes.ImageOptions.SvgImage = CType(resources.GetObject("btnShapes.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnShapes.Name = "btnShapes"
        Me.btnShapes.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnShapes.Text = "Shapes"
        Me.gbGeneral.ContentContainer = Me.AccordionContentContainer1
        Me.gbGeneral.ImageOptions.SvgImage = CType(resources.GetObject("gbGeneral.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.gbGeneral.Name = "gbGeneral"
        Me.gbGeneral.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.gbGeneral.Text = "General Options"
        Me.gbImage.ContentContainer = Me.AccordionContentContainer2
        Me.gbImage.ImageOptions.SvgImage = CType(resources.GetObject("gbImage.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.gbImage.Name = "gbImage"
        Me.gbImage.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.gbImage.Text = "Image Options"
        Me.gbSvgElement.ContentContainer = Me.AccordionContentContainer11
        Me.gbSvgElement.ImageOptions.SvgImage = CType(resources.GetObject("gbSvgElement.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.gbSvgElement.Name = "gbSvgElement"
        Me.gbSvgElement.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.gbSvgElement.Text = "Edit SVG Object"
        Me.gbText.ContentContainer = Me.AccordionContentContainer7
        Me.gbText.ImageOptions.SvgImage = CType(resources.GetObject("gbText.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.gbText.Name = "gbText"
        Me.gbText.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.gbText.Text = "Text Options"
        Me.gbRTF.ContentContainer = Me.AccordionContentContainer8
        Me.gbRTF.ImageOptions.SvgImage = CType(resources.GetObject("gbRTF.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.gbRTF.Name = "gbRTF"
        Me.gbRTF.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.gbRTF.Text = "RichText Options"
        Me.gbQR.ContentContainer = Me.AccordionContentContainer3
        Me.gbQR.ImageOptions.SvgImage = CType(resources.GetObject("gbQR.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.gbQR.Name = "gbQR"
        Me.gbQR.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.gbQR.Text = "QR Code Options"
        Me.gbLine.ContentContainer = Me.AccordionContentContainer4
        Me.gbLine.ImageOptions.SvgImage = CType(resources.GetObject("gbLine.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.gbLine.Name = "gbLine"
        Me.gbLine.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.gbLine.Text = "Line Options"
        Me.gbPolyLine.ContentContainer = Me.AccordionContentContainer5
        Me.gbPolyLine.ImageOptions.SvgImage = CType(resources.GetObject("gbPolyLine.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.gbPolyLine.Name = "gbPolyLine"
        Me.gbPolyLine.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.gbPolyLine.Text = "Polyline Options"
        Me.gbPolygon.ContentContainer = Me.AccordionContentContainer6
        Me.gbPolygon.ImageOptions.SvgImage = CType(resources.GetObject("gbPolygon.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.gbPolygon.Name = "gbPolygon"
        Me.gbPolygon.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.gbPolygon.Text = "Polygon Options"
        Me.gbProgress.ContentContainer = Me.AccordionContentContainer10
        Me.gbProgress.ImageOptions.SvgImage = CType(resources.GetObject("gbProgress.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.gbProgress.Name = "gbProgress"
        Me.gbProgress.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.gbProgress.Text = "Progress / Rating Options"
        Me.gbFilters.ContentContainer = Me.AccordionContentContainer9
        Me.gbFilters.ImageOptions.SvgImage = CType(resources.GetObject("gbFilters.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.gbFilters.Name = "gbFilters"
        Me.gbFilters.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.gbFilters.Text = "Filters"
        Me.gbFilters.Visible = False
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl2.Location = New System.Drawing.Point(2, 229)
        Me.LabelControl2.MinimumSize = New System.Drawing.Size(0, 13)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(300, 13)
        Me.LabelControl2.TabIndex = 67
        Me.LabelControl2.Text = "  "
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.XtraTabControl1.Location = New System.Drawing.Point(2, 2)
        Me.XtraTabControl1.MinimumSize = New System.Drawing.Size(300, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(300, 227)
        Me.XtraTabControl1.TabIndex = 6
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1})
        Me.XtraTabPage1.Controls.Add(Me.lstLayers)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(298, 198)
        Me.XtraTabPage1.Text = "Layers"
        Me.lblDetails.AllowHtmlString = True
        Me.lblDetails.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDetails.Location = New System.Drawing.Point(12, 13)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(1238, 13)
        Me.lblDetails.StyleController = Me.LayoutControl1
        Me.lblDetails.TabIndex = 24
        Me.lblDetails.Text = "  "
        Me.LayoutControlItem3.Control = Me.tbDrawBar
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 73)
        Me.LayoutControlItem3.MaxSize = New System.Drawing.Size(66, 0)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(66, 7)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(66, 872)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        Me.LayoutControlItem1.Control = Me.tbMainMenu
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.MaxSize = New System.Drawing.Size(0, 36)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(7, 36)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(1572, 36)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5, Me.SimpleSeparator1, Me.SimpleSeparator2, Me.LayoutControlItem7, Me.LayoutControlItem9, Me.EmptySpaceItem1, Me.EmptySpaceItem2})
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.Root.Size = New System.Drawing.Size(1560, 725)
        Me.Root.TextVisible = False
        Me.LayoutControlItem5.Control = Me.pnlCanvasContainer
        Me.LayoutControlItem5.Location = New System.Drawing.Point(10, 28)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(1242, 696)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        Me.SimpleSeparator1.AllowHotTrack = False
        Me.SimpleSeparator1.Location = New System.Drawing.Point(10, 0)
        Me.SimpleSeparator1.Name = "SimpleSeparator1"
        Me.SimpleSeparator1.Size = New System.Drawing.Size(1550, 1)
        Me.SimpleSeparator2.AllowHotTrack = False
        Me.SimpleSeparator2.Location = New System.Drawing.Point(0, 724)
        Me.SimpleSeparator2.Name = "SimpleSeparator2"
        Me.SimpleSeparator2.Size = New System.Drawing.Size(1560, 1)
        Me.LayoutControlItem7.Control = Me.lblDetails
        Me.LayoutControlItem7.Location = New System.Drawing.Point(10, 11)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(1242, 17)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        Me.LayoutControlItem9.Control = Me.PanelControl1
        Me.LayoutControlItem9.Location = New System.Drawing.Point(1252, 11)
        Me.LayoutControlItem9.MaxSize = New System.Drawing.Size(308, 0)
        Me.LayoutControlItem9.MinSize = New System.Drawing.Size(308, 5)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(308, 713)
        Me.LayoutControlItem9.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(10, 1)
        Me.EmptySpaceItem1.MaxSize = New System.Drawing.Size(0, 10)
        Me.EmptySpaceItem1.MinSize = New System.Drawing.Size(10, 10)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(1550, 10)
        Me.EmptySpaceItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem2.MaxSize = New System.Drawing.Size(10, 0)
        Me.EmptySpaceItem2.MinSize = New System.Drawing.Size(10, 10)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(10, 724)
        Me.EmptySpaceItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.tmrControls.Interval = 2000
        Me.popOptions.AnimationSpeed = 0
        Me.popOptions.AutoClose = False
        Me.popOptions.HorizontalPlacement = FENTEDOR.BaseTools.Popup.ePlacement.Center
        Me.popOptions.IsVisible = False
        Me.popOptions.MinWidth = -1
        Me.popOptions.Parent = Nothing
        Me.popOptions.UserControl = Nothing
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(36, 57)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1560, 0)
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(36, 782)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1560, 0)
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(36, 57)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 725)
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1596, 57)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 725)
        Me.btnPopup.Location = New System.Drawing.Point(200, 115)
        Me.btnPopup.Name = "btnPopup"
        Me.btnPopup.Size = New System.Drawing.Size(400, 22)
        Me.btnPopup.StyleController = Me.LayoutControl1
        Me.btnPopup.TabIndex = 35
        Me.btnPopup.Text = "SimpleButton14"
        Me.bmMain.AllowGlyphSkinning = True
        Me.bmMain.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2, Me.Bar3, Me.brDraw})
        Me.bmMain.DockControls.Add(Me.BarDockControl1)
        Me.bmMain.DockControls.Add(Me.BarDockControl2)
        Me.bmMain.DockControls.Add(Me.BarDockControl3)
        Me.bmMain.DockControls.Add(Me.BarDockControl4)
        Me.bmMain.Form = Me
        Me.bmMain.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.mnuFile, Me.mnuEdit, Me.mnuView, Me.mnuLayer, Me.mnuDraw, Me.mnuVector, Me.mnuQuotes, Me.mnuHelp, Me.btnNew, Me.btnOpen, Me.btnSave, Me.btnSaveAs, Me.btnClose, Me.btnExit, Me.btnUndo, Me.btnRedo, Me.btnCopyText, Me.btnPasteText, Me.btnPasteImageFromClipboard, Me.btnSaveLayer, Me.btnSelectAll, Me.btnClearSelection, Me.btnResizeProject, Me.btnChangeBackground, Me.btnOptions, Me.BarButtonItem2, Me.BarButtonItem3, Me.btnZoomIn, Me.btnZoomOut, Me.btnZoom100pc, Me.btnZoomdFit, Me.btnRename, Me.btnDuplicate, Me.btnRasterize, Me.btnMerge, Me.btnDeleteLayers, Me.btnRestoreOriginalImage, Me.mnuLignAlignmnen, Me.mnuAlignment, Me.mnuOrder, Me.mnuAlignToCurrent, Me.mnuAdjustSize, Me.btnSameWidth, Me.btnSameHeight, Me.btnSameSize, Me.bbiEqualH, Me.bbiEqualV, Me.btnRemHS, Me.btnRemVS, Me.btnAddText, Me.btnRtf, Me.btnAddImage, Me.btnAddQrCode, Me.btnAddLine, Me.btnAddPolyLine, Me.btnArrCurve, Me.btnFreeHand, Me.btnDiamond, Me.btnParallelopgram, Me.btnPentagram, Me.btnHexagon, Me.btnCircle, Me.btnEllipse, Me.btnRating, Me.btnArrow, Me.btnTriangle, Me.btnRectangle, Me.btnTrapezoid, Me.btnPoint1, Me.btnAddSvg, Me.btnEditSVG, Me.btnExportSVG, Me.btnAddQuote, Me.btnAddCover, Me.btnFitToProject, Me.btnQuoteLeft, Me.btnQuoteRight, Me.btnActivate, Me.btnDeactivate, Me.btnMSTECH, Me.btnGraphicDesigner, Me.btnTemplates, Me.btnManual, Me.btnVideoTutorial, Me.btnUpdate, Me.btnAbout, Me.txtX, Me.txtY, Me.txtAngle, Me.txtW, Me.txtH, Me.chkRatio, Me.btnStar51, Me.btnBalloonRec, Me.btnBanner1, Me.BarSubItem15, Me.BarSubItem16, Me.btnDockTop, Me.btnDockMiddle, Me.btnDockBottom, Me.btnDockLeft, Me.btnDockCenter, Me.btnDockRight, Me.btnTopLeft, Me.btnTopCenter, Me.btnTopRight, Me.btnMiddleLeft, Me.btnMiddleCenter, Me.btnMiddleRight, Me.btnBottomLeft, Me.btnBottomCenter, Me.btnBottomRight, Me.bsiAlign, Me.bsiDock, Me.bsiOrder, Me.btnSendToBack, Me.btnSendBackward, Me.btnBringForward, Me.btnBringToFront, Me.subAlignToObject, Me.btnAlignToLeft, Me.AlignToCenter, Me.btnAlignToRight, Me.btnAlignToTop, Me.btnAlignToMiddle, Me.btnAlignToBottom, Me.btnAlignToCenter, Me.btnSquare, Me.mnuTrapezoid, Me.btnTrapezoid_RL, Me.btnTrapezoid_RR, Me.mnuTriangle, Me.btnRightTriangleL, Me.btnRightTriangleRight, Me.subRect, Me.subTriangle, Me.subTrapezoid, Me.subStars, Me.subPoint, Me.btnStar4, Me.btnStar52, Me.btnStar6, Me.btnStarCustom, Me.subCircle, Me.subText, Me.subLine, Me.btnPoint2, Me.btnPoint3, Me.btnPoint4, Me.btnPoint5, Me.btnPoint6, Me.subBalloon, Me.btnBalloonEllipse, Me.btnBalloonCloud, Me.btnBanner2, Me.BarSubItem1, Me.BarSubItem2, Me.BarSubItem3, Me.BarSubItem4, Me.BarSubItem5, Me.subBanners, Me.subCircles2, Me.btnLicenseDetails, Me.btnProjcet, Me.tbZoomDev, Me.btnZoomM10, Me.btnZoomM5, Me.btnZoomP5, Me.btnZoomP10, Me.BarSubItem6, Me.btnZoom25P, Me.btnZoom50P, Me.btnZoom75P, Me.btnZoom125P, Me.btnZoom150P, Me.btnZoom175P, Me.btnZoom100C, Me.btnZoomFitS, Me.prgExport, Me.lblPrjSize, Me.lblMousePosition, Me.btnExportPng, Me.mnuExport, Me.btnExportTIFF, Me.btnExportBitmap, Me.btnExportJPG, Me.btnExportJPG_CMYK, Me.btnExportPDF, Me.bbiAlignType})
        Me.bmMain.MainMenu = Me.Bar2
        Me.bmMain.MaxItemId = 215
        Me.bmMain.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemSpinEdit1, Me.RepositoryItemSpinEdit2, Me.RepositoryItemSpinEdit3, Me.RepositoryItemSpinEdit4, Me.RepositoryItemSpinEdit5, Me.RepositoryItemSpinEdit6, Me.RepositoryItemZoomTrackBar1, Me.RepositoryItemProgressBar1, Me.RepositoryItemTrackBar1, Me.RepositoryItemImageComboBox1})
        Me.bmMain.StatusBar = Me.Bar3
        Me.Bar1.BarName = "Tools"
        Me.Bar1.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 1
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnNew), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOpen), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSave), New DevExpress.XtraBars.LinkPersistInfo(Me.btnClose), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUndo, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRedo), New DevExpress.XtraBars.LinkPersistInfo(Me.txtX, True), New DevExpress.XtraBars.LinkPersistInfo(Me.txtY), New DevExpress.XtraBars.LinkPersistInfo(Me.txtAngle), New DevExpress.XtraBars.LinkPersistInfo(Me.txtW), New DevExpress.XtraBars.LinkPersistInfo(Me.txtH), New DevExpress.XtraBars.LinkPersistInfo(Me.chkRatio), New DevExpress.XtraBars.LinkPersistInfo(Me.bsiAlign, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bsiDock), New DevExpress.XtraBars.LinkPersistInfo(Me.bsiOrder), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRename), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDuplicate), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMerge, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDeleteLayers), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiAlignType, True), New DevExpress.XtraBars.LinkPersistInfo(Me.subAlignToObject), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSameWidth, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSameHeight), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSameSize), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiEqualH, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiEqualV), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRemHS), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRemVS), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCopyText, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPasteText)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        Me.btnNew.Caption = "New Project"
        Me.btnNew.Id = 8
        Me.btnNew.ImageOptions.SvgImage = CType(resources.GetObject("btnNew.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnNew.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnNew.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Tag = "General"
        Me.btnOpen.Caption = "Open Project"
        Me.btnOpen.Id = 9
        Me.btnOpen.ImageOptions.SvgImage = CType(resources.GetObject("btnOpen.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnOpen.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnOpen.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Tag = "General"
        Me.btnSave.Caption = "Save Project"
        Me.btnSave.Id = 10
        Me.btnSave.ImageOptions.SvgImage = CType(resources.GetObject("btnSave.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnSave.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnSave.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Tag = "General"
        Me.btnClose.Caption = "Close Project"
        Me.btnClose.Id = 14
        Me.btnClose.ImageOptions.SvgImage = CType(resources.GetObject("btnClose.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnClose.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Tag = "General"
        Me.btnUndo.Caption = "Undo"
        Me.btnUndo.Id = 16
        Me.btnUndo.ImageOptions.SvgImage = CType(resources.GetObject("btnUndo.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnUndo.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z)
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.Tag = "General"
        Me.btnRedo.Caption = "Redo"
        Me.btnRedo.Id = 17
        Me.btnRedo.ImageOptions.SvgImage = CType(resources.GetObject("btnRedo.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnRedo.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y)
        Me.btnRedo.Name = "btnRedo"
        Me.btnRedo.Tag = "General"
        Me.txtX.Caption = "X:"
        Me.txtX.Edit = Me.RepositoryItemSpinEdit1
        Me.txtX.Id = 102
        Me.txtX.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.txtX.Name = "txtX"
        Me.txtX.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.txtX.Tag = "Single Object"
        Me.RepositoryItemSpinEdit1.AutoHeight = False
        Me.RepositoryItemSpinEdit1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit1.IsFloatValue = False
        Me.RepositoryItemSpinEdit1.MaskSettings.Set("mask", "N00")
        Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        Me.RepositoryItemSpinEdit1.UseMaskAsDisplayFormat = True
        Me.txtY.Caption = "Y:"
        Me.txtY.Edit = Me.RepositoryItemSpinEdit2
        Me.txtY.Id = 103
        Me.txtY.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.txtY.Name = "txtY"
        Me.txtY.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.txtY.Tag = "Single Object"
        Me.RepositoryItemSpinEdit2.AutoHeight = False
        Me.RepositoryItemSpinEdit2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemSpinEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit2.IsFloatValue = False
        Me.RepositoryItemSpinEdit2.MaskSettings.Set("mask", "N00")
        Me.RepositoryItemSpinEdit2.Name = "RepositoryItemSpinEdit2"
        Me.RepositoryItemSpinEdit2.UseMaskAsDisplayFormat = True
        Me.txtAngle.Caption = "Angle:"
        Me.txtAngle.Edit = Me.RepositoryItemSpinEdit4
        Me.txtAngle.Id = 105
        Me.txtAngle.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.txtAngle.Name = "txtAngle"
        Me.txtAngle.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.txtAngle.Tag = "Single Object"
        Me.RepositoryItemSpinEdit4.AutoHeight = False
        Me.RepositoryItemSpinEdit4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    End Sub


End Class
