<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CanvasDrawBar
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CanvasDrawBar))
        Me.tsDrawBar = New System.Windows.Forms.ToolStrip()
        Me.btnNormalText = New System.Windows.Forms.ToolStripButton()
        Me.tsbAddText = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsbNormalText = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbRichText = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbAddImage = New System.Windows.Forms.ToolStripButton()
        Me.tsbImportSVG = New System.Windows.Forms.ToolStripButton()
        Me.tsbBarcode = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbLine = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsbSimpleLine = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbPolyline = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbCurve = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbFreeHand = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbTriangle = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsbNormalTriangle = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbRightTriangleL = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbRightTriangleR = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbRectangle = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsbSquare = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbRect = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbPolygon = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsbDiamond = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbParallelogram = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbPentagon = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbHexagon = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbTrapezoid = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsbNormalTrapezoid = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbRightTrapezoidL = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbRightTrapezoidR = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbArrow = New System.Windows.Forms.ToolStripButton()
        Me.tsbBalloon = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsbBalloonRect = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbBalloonEllipse = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbBalloonCloude = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbBanner = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsbBanner_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbBanner_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbCircle = New System.Windows.Forms.ToolStripButton()
        Me.tsbEllipse = New System.Windows.Forms.ToolStripButton()
        Me.tsbPoint = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsbPoint_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbPoint_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbPoint_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbPoint_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbPoint_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbPoint_6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbStar = New System.Windows.Forms.ToolStripSplitButton()
        Me.CornerStarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbStar5C1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbStar5C2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbStar6C = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbStarC = New System.Windows.Forms.ToolStripMenuItem()
        Me.prgProgress = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsDrawBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsDrawBar
        '
        Me.tsDrawBar.AutoSize = False
        Me.tsDrawBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tsDrawBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tsDrawBar.GripMargin = New System.Windows.Forms.Padding(0)
        Me.tsDrawBar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsDrawBar.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsDrawBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNormalText, Me.tsbAddText, Me.tsbAddImage, Me.tsbImportSVG, Me.tsbBarcode, Me.ToolStripSeparator4, Me.tsbLine, Me.tsbTriangle, Me.tsbRectangle, Me.tsbTrapezoid, Me.tsbPolygon, Me.ToolStripSeparator5, Me.tsbCircle, Me.tsbEllipse, Me.ToolStripSeparator6, Me.prgProgress, Me.tsbArrow, Me.tsbPoint, Me.tsbStar, Me.tsbBalloon, Me.tsbBanner})
        Me.tsDrawBar.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.tsDrawBar.Location = New System.Drawing.Point(0, 0)
        Me.tsDrawBar.MinimumSize = New System.Drawing.Size(64, 62)
        Me.tsDrawBar.Name = "tsDrawBar"
        Me.tsDrawBar.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.tsDrawBar.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsDrawBar.Size = New System.Drawing.Size(72, 708)
        Me.tsDrawBar.TabIndex = 2
        '
        'btnNormalText
        '
        Me.btnNormalText.AutoSize = False
        Me.btnNormalText.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNormalText.Image = CType(resources.GetObject("btnNormalText.Image"), System.Drawing.Image)
        Me.btnNormalText.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNormalText.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnNormalText.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNormalText.Name = "btnNormalText"
        Me.btnNormalText.Padding = New System.Windows.Forms.Padding(2)
        Me.btnNormalText.Size = New System.Drawing.Size(50, 24)
        Me.btnNormalText.Text = "Add Text"
        '
        'tsbAddText
        '
        Me.tsbAddText.AutoSize = False
        Me.tsbAddText.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAddText.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNormalText, Me.tsbRichText})
        Me.tsbAddText.Image = CType(resources.GetObject("tsbAddText.Image"), System.Drawing.Image)
        Me.tsbAddText.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbAddText.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAddText.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAddText.Name = "tsbAddText"
        Me.tsbAddText.Size = New System.Drawing.Size(50, 24)
        Me.tsbAddText.Tag = "0"
        Me.tsbAddText.Text = "Add Text"
        '
        'tsbNormalText
        '
        Me.tsbNormalText.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbNormalText.Image = CType(resources.GetObject("tsbNormalText.Image"), System.Drawing.Image)
        Me.tsbNormalText.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbNormalText.Name = "tsbNormalText"
        Me.tsbNormalText.Size = New System.Drawing.Size(138, 22)
        Me.tsbNormalText.Text = "Normal Text"
        '
        'tsbRichText
        '
        Me.tsbRichText.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbRichText.Image = CType(resources.GetObject("tsbRichText.Image"), System.Drawing.Image)
        Me.tsbRichText.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbRichText.Name = "tsbRichText"
        Me.tsbRichText.Size = New System.Drawing.Size(138, 22)
        Me.tsbRichText.Text = "Rich Text"
        '
        'tsbAddImage
        '
        Me.tsbAddImage.AutoSize = False
        Me.tsbAddImage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAddImage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tsbAddImage.Image = CType(resources.GetObject("tsbAddImage.Image"), System.Drawing.Image)
        Me.tsbAddImage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbAddImage.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAddImage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAddImage.Name = "tsbAddImage"
        Me.tsbAddImage.Padding = New System.Windows.Forms.Padding(2)
        Me.tsbAddImage.Size = New System.Drawing.Size(50, 24)
        Me.tsbAddImage.Text = "Add Image"
        '
        'tsbImportSVG
        '
        Me.tsbImportSVG.AutoSize = False
        Me.tsbImportSVG.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbImportSVG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tsbImportSVG.Image = CType(resources.GetObject("tsbImportSVG.Image"), System.Drawing.Image)
        Me.tsbImportSVG.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbImportSVG.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbImportSVG.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbImportSVG.Name = "tsbImportSVG"
        Me.tsbImportSVG.Padding = New System.Windows.Forms.Padding(2)
        Me.tsbImportSVG.Size = New System.Drawing.Size(50, 24)
        Me.tsbImportSVG.Text = "Import SVG"
        '
        'tsbBarcode
        '
        Me.tsbBarcode.AutoSize = False
        Me.tsbBarcode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBarcode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tsbBarcode.Image = CType(resources.GetObject("tsbBarcode.Image"), System.Drawing.Image)
        Me.tsbBarcode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbBarcode.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbBarcode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBarcode.Name = "tsbBarcode"
        Me.tsbBarcode.Size = New System.Drawing.Size(50, 24)
        Me.tsbBarcode.Text = "Insert QR Code"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(71, 6)
        '
        'tsbLine
        '
        Me.tsbLine.AutoSize = False
        Me.tsbLine.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLine.DropDownButtonWidth = 15
        Me.tsbLine.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSimpleLine, Me.tsbPolyline, Me.tsbCurve, Me.tsbFreeHand})
        Me.tsbLine.Image = CType(resources.GetObject("tsbLine.Image"), System.Drawing.Image)
        Me.tsbLine.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbLine.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbLine.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLine.Name = "tsbLine"
        Me.tsbLine.Padding = New System.Windows.Forms.Padding(2)
        Me.tsbLine.Size = New System.Drawing.Size(50, 24)
        Me.tsbLine.Tag = "0"
        Me.tsbLine.Text = "Line"
        '
        'tsbSimpleLine
        '
        Me.tsbSimpleLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbSimpleLine.Image = CType(resources.GetObject("tsbSimpleLine.Image"), System.Drawing.Image)
        Me.tsbSimpleLine.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSimpleLine.Name = "tsbSimpleLine"
        Me.tsbSimpleLine.Size = New System.Drawing.Size(130, 22)
        Me.tsbSimpleLine.Text = "Line"
        '
        'tsbPolyline
        '
        Me.tsbPolyline.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbPolyline.Image = CType(resources.GetObject("tsbPolyline.Image"), System.Drawing.Image)
        Me.tsbPolyline.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPolyline.Name = "tsbPolyline"
        Me.tsbPolyline.Size = New System.Drawing.Size(130, 22)
        Me.tsbPolyline.Text = "Polyline"
        '
        'tsbCurve
        '
        Me.tsbCurve.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbCurve.Image = CType(resources.GetObject("tsbCurve.Image"), System.Drawing.Image)
        Me.tsbCurve.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCurve.Name = "tsbCurve"
        Me.tsbCurve.Size = New System.Drawing.Size(130, 22)
        Me.tsbCurve.Text = "Curve Line"
        '
        'tsbFreeHand
        '
        Me.tsbFreeHand.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbFreeHand.Image = CType(resources.GetObject("tsbFreeHand.Image"), System.Drawing.Image)
        Me.tsbFreeHand.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbFreeHand.Name = "tsbFreeHand"
        Me.tsbFreeHand.Size = New System.Drawing.Size(130, 22)
        Me.tsbFreeHand.Text = "Free Hand"
        '
        'tsbTriangle
        '
        Me.tsbTriangle.AutoSize = False
        Me.tsbTriangle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTriangle.DropDownButtonWidth = 15
        Me.tsbTriangle.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNormalTriangle, Me.tsbRightTriangleL, Me.tsbRightTriangleR})
        Me.tsbTriangle.Image = CType(resources.GetObject("tsbTriangle.Image"), System.Drawing.Image)
        Me.tsbTriangle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbTriangle.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbTriangle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTriangle.Name = "tsbTriangle"
        Me.tsbTriangle.Padding = New System.Windows.Forms.Padding(2)
        Me.tsbTriangle.Size = New System.Drawing.Size(50, 24)
        Me.tsbTriangle.Tag = "0"
        Me.tsbTriangle.Text = "Triangle"
        '
        'tsbNormalTriangle
        '
        Me.tsbNormalTriangle.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbNormalTriangle.Image = CType(resources.GetObject("tsbNormalTriangle.Image"), System.Drawing.Image)
        Me.tsbNormalTriangle.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbNormalTriangle.Name = "tsbNormalTriangle"
        Me.tsbNormalTriangle.Size = New System.Drawing.Size(210, 22)
        Me.tsbNormalTriangle.Text = "Normal Triangle"
        '
        'tsbRightTriangleL
        '
        Me.tsbRightTriangleL.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbRightTriangleL.Image = CType(resources.GetObject("tsbRightTriangleL.Image"), System.Drawing.Image)
        Me.tsbRightTriangleL.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbRightTriangleL.Name = "tsbRightTriangleL"
        Me.tsbRightTriangleL.Size = New System.Drawing.Size(210, 22)
        Me.tsbRightTriangleL.Text = "Right Triangle (Left Side)"
        '
        'tsbRightTriangleR
        '
        Me.tsbRightTriangleR.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbRightTriangleR.Image = CType(resources.GetObject("tsbRightTriangleR.Image"), System.Drawing.Image)
        Me.tsbRightTriangleR.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbRightTriangleR.Name = "tsbRightTriangleR"
        Me.tsbRightTriangleR.Size = New System.Drawing.Size(210, 22)
        Me.tsbRightTriangleR.Text = "Right Triangle (Right Side)"
        '
        'tsbRectangle
        '
        Me.tsbRectangle.AutoSize = False
        Me.tsbRectangle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRectangle.DropDownButtonWidth = 15
        Me.tsbRectangle.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSquare, Me.tsbRect})
        Me.tsbRectangle.Image = CType(resources.GetObject("tsbRectangle.Image"), System.Drawing.Image)
        Me.tsbRectangle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbRectangle.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbRectangle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRectangle.Name = "tsbRectangle"
        Me.tsbRectangle.Padding = New System.Windows.Forms.Padding(2)
        Me.tsbRectangle.Size = New System.Drawing.Size(50, 24)
        Me.tsbRectangle.Tag = "1"
        Me.tsbRectangle.Text = "Rectangle"
        '
        'tsbSquare
        '
        Me.tsbSquare.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbSquare.Image = CType(resources.GetObject("tsbSquare.Image"), System.Drawing.Image)
        Me.tsbSquare.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSquare.Name = "tsbSquare"
        Me.tsbSquare.Size = New System.Drawing.Size(180, 22)
        Me.tsbSquare.Text = "Square"
        '
        'tsbRect
        '
        Me.tsbRect.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbRect.Image = CType(resources.GetObject("tsbRect.Image"), System.Drawing.Image)
        Me.tsbRect.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbRect.Name = "tsbRect"
        Me.tsbRect.Size = New System.Drawing.Size(180, 22)
        Me.tsbRect.Text = "Rectangle"
        '
        'tsbPolygon
        '
        Me.tsbPolygon.AutoSize = False
        Me.tsbPolygon.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPolygon.DropDownButtonWidth = 15
        Me.tsbPolygon.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbDiamond, Me.tsbParallelogram, Me.tsbPentagon, Me.tsbHexagon})
        Me.tsbPolygon.Image = CType(resources.GetObject("tsbPolygon.Image"), System.Drawing.Image)
        Me.tsbPolygon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbPolygon.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPolygon.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPolygon.Name = "tsbPolygon"
        Me.tsbPolygon.Padding = New System.Windows.Forms.Padding(2)
        Me.tsbPolygon.Size = New System.Drawing.Size(50, 24)
        Me.tsbPolygon.Tag = "0"
        Me.tsbPolygon.Text = "Other Polygons"
        '
        'tsbDiamond
        '
        Me.tsbDiamond.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbDiamond.Image = CType(resources.GetObject("tsbDiamond.Image"), System.Drawing.Image)
        Me.tsbDiamond.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbDiamond.Name = "tsbDiamond"
        Me.tsbDiamond.Size = New System.Drawing.Size(147, 22)
        Me.tsbDiamond.Text = "Diamond"
        '
        'tsbParallelogram
        '
        Me.tsbParallelogram.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbParallelogram.Image = CType(resources.GetObject("tsbParallelogram.Image"), System.Drawing.Image)
        Me.tsbParallelogram.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbParallelogram.Name = "tsbParallelogram"
        Me.tsbParallelogram.Size = New System.Drawing.Size(147, 22)
        Me.tsbParallelogram.Text = "Parallelogram"
        '
        'tsbPentagon
        '
        Me.tsbPentagon.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbPentagon.Image = CType(resources.GetObject("tsbPentagon.Image"), System.Drawing.Image)
        Me.tsbPentagon.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPentagon.Name = "tsbPentagon"
        Me.tsbPentagon.Size = New System.Drawing.Size(147, 22)
        Me.tsbPentagon.Text = "Pentagon"
        '
        'tsbHexagon
        '
        Me.tsbHexagon.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbHexagon.Image = CType(resources.GetObject("tsbHexagon.Image"), System.Drawing.Image)
        Me.tsbHexagon.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbHexagon.Name = "tsbHexagon"
        Me.tsbHexagon.Size = New System.Drawing.Size(147, 22)
        Me.tsbHexagon.Text = "Hexagon"
        '
        'tsbTrapezoid
        '
        Me.tsbTrapezoid.AutoSize = False
        Me.tsbTrapezoid.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTrapezoid.DropDownButtonWidth = 15
        Me.tsbTrapezoid.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNormalTrapezoid, Me.tsbRightTrapezoidL, Me.tsbRightTrapezoidR})
        Me.tsbTrapezoid.Image = CType(resources.GetObject("tsbTrapezoid.Image"), System.Drawing.Image)
        Me.tsbTrapezoid.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbTrapezoid.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbTrapezoid.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTrapezoid.Name = "tsbTrapezoid"
        Me.tsbTrapezoid.Padding = New System.Windows.Forms.Padding(2)
        Me.tsbTrapezoid.Size = New System.Drawing.Size(50, 24)
        Me.tsbTrapezoid.Tag = "0"
        Me.tsbTrapezoid.Text = "Trapezoid"
        '
        'tsbNormalTrapezoid
        '
        Me.tsbNormalTrapezoid.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbNormalTrapezoid.Image = CType(resources.GetObject("tsbNormalTrapezoid.Image"), System.Drawing.Image)
        Me.tsbNormalTrapezoid.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbNormalTrapezoid.Name = "tsbNormalTrapezoid"
        Me.tsbNormalTrapezoid.Size = New System.Drawing.Size(215, 22)
        Me.tsbNormalTrapezoid.Text = "Trapezoid"
        '
        'tsbRightTrapezoidL
        '
        Me.tsbRightTrapezoidL.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbRightTrapezoidL.Image = CType(resources.GetObject("tsbRightTrapezoidL.Image"), System.Drawing.Image)
        Me.tsbRightTrapezoidL.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbRightTrapezoidL.Name = "tsbRightTrapezoidL"
        Me.tsbRightTrapezoidL.Size = New System.Drawing.Size(215, 22)
        Me.tsbRightTrapezoidL.Text = "Right Trapezoid (left side)"
        '
        'tsbRightTrapezoidR
        '
        Me.tsbRightTrapezoidR.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbRightTrapezoidR.Image = CType(resources.GetObject("tsbRightTrapezoidR.Image"), System.Drawing.Image)
        Me.tsbRightTrapezoidR.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbRightTrapezoidR.Name = "tsbRightTrapezoidR"
        Me.tsbRightTrapezoidR.Size = New System.Drawing.Size(215, 22)
        Me.tsbRightTrapezoidR.Text = "Right Trapezoid (right side)"
        '
        'tsbArrow
        '
        Me.tsbArrow.AutoSize = False
        Me.tsbArrow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbArrow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tsbArrow.Image = CType(resources.GetObject("tsbArrow.Image"), System.Drawing.Image)
        Me.tsbArrow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbArrow.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbArrow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbArrow.Name = "tsbArrow"
        Me.tsbArrow.Padding = New System.Windows.Forms.Padding(2)
        Me.tsbArrow.Size = New System.Drawing.Size(50, 24)
        Me.tsbArrow.Text = "Arrow"
        '
        'tsbBalloon
        '
        Me.tsbBalloon.AutoSize = False
        Me.tsbBalloon.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBalloon.DropDownButtonWidth = 15
        Me.tsbBalloon.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbBalloonRect, Me.tsbBalloonEllipse, Me.ToolStripMenuItem2, Me.tsbBalloonCloude})
        Me.tsbBalloon.Image = CType(resources.GetObject("tsbBalloon.Image"), System.Drawing.Image)
        Me.tsbBalloon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbBalloon.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbBalloon.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBalloon.Name = "tsbBalloon"
        Me.tsbBalloon.Padding = New System.Windows.Forms.Padding(2)
        Me.tsbBalloon.Size = New System.Drawing.Size(50, 24)
        Me.tsbBalloon.Tag = "1"
        Me.tsbBalloon.Text = "Speech Bubble"
        '
        'tsbBalloonRect
        '
        Me.tsbBalloonRect.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbBalloonRect.Image = CType(resources.GetObject("tsbBalloonRect.Image"), System.Drawing.Image)
        Me.tsbBalloonRect.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbBalloonRect.Name = "tsbBalloonRect"
        Me.tsbBalloonRect.Size = New System.Drawing.Size(173, 26)
        Me.tsbBalloonRect.Text = "Rectangle Balloon"
        '
        'tsbBalloonEllipse
        '
        Me.tsbBalloonEllipse.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbBalloonEllipse.Image = CType(resources.GetObject("tsbBalloonEllipse.Image"), System.Drawing.Image)
        Me.tsbBalloonEllipse.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbBalloonEllipse.Name = "tsbBalloonEllipse"
        Me.tsbBalloonEllipse.Size = New System.Drawing.Size(173, 26)
        Me.tsbBalloonEllipse.Text = "Ellipse Balloon"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(170, 6)
        '
        'tsbBalloonCloude
        '
        Me.tsbBalloonCloude.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbBalloonCloude.Image = CType(resources.GetObject("tsbBalloonCloude.Image"), System.Drawing.Image)
        Me.tsbBalloonCloude.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbBalloonCloude.Name = "tsbBalloonCloude"
        Me.tsbBalloonCloude.Size = New System.Drawing.Size(173, 26)
        Me.tsbBalloonCloude.Text = "Cloud Balloon"
        '
        'tsbBanner
        '
        Me.tsbBanner.AutoSize = False
        Me.tsbBanner.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBanner.DropDownButtonWidth = 15
        Me.tsbBanner.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbBanner_1, Me.tsbBanner_2})
        Me.tsbBanner.Image = CType(resources.GetObject("tsbBanner.Image"), System.Drawing.Image)
        Me.tsbBanner.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbBanner.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbBanner.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBanner.Name = "tsbBanner"
        Me.tsbBanner.Padding = New System.Windows.Forms.Padding(2)
        Me.tsbBanner.Size = New System.Drawing.Size(50, 24)
        Me.tsbBanner.Tag = "1"
        Me.tsbBanner.Text = "Banners & Tags"
        '
        'tsbBanner_1
        '
        Me.tsbBanner_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbBanner_1.Image = CType(resources.GetObject("tsbBanner_1.Image"), System.Drawing.Image)
        Me.tsbBanner_1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbBanner_1.Name = "tsbBanner_1"
        Me.tsbBanner_1.Size = New System.Drawing.Size(151, 26)
        Me.tsbBanner_1.Text = "Banner Type 1"
        '
        'tsbBanner_2
        '
        Me.tsbBanner_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbBanner_2.Image = CType(resources.GetObject("tsbBanner_2.Image"), System.Drawing.Image)
        Me.tsbBanner_2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbBanner_2.Name = "tsbBanner_2"
        Me.tsbBanner_2.Size = New System.Drawing.Size(151, 26)
        Me.tsbBanner_2.Text = "Banner Type 2"
        '
        'tsbCircle
        '
        Me.tsbCircle.AutoSize = False
        Me.tsbCircle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCircle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tsbCircle.Image = CType(resources.GetObject("tsbCircle.Image"), System.Drawing.Image)
        Me.tsbCircle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbCircle.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCircle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCircle.Name = "tsbCircle"
        Me.tsbCircle.Padding = New System.Windows.Forms.Padding(2)
        Me.tsbCircle.Size = New System.Drawing.Size(50, 24)
        Me.tsbCircle.Text = "Circle"
        '
        'tsbEllipse
        '
        Me.tsbEllipse.AutoSize = False
        Me.tsbEllipse.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbEllipse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tsbEllipse.Image = CType(resources.GetObject("tsbEllipse.Image"), System.Drawing.Image)
        Me.tsbEllipse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbEllipse.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbEllipse.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEllipse.Name = "tsbEllipse"
        Me.tsbEllipse.Padding = New System.Windows.Forms.Padding(2)
        Me.tsbEllipse.Size = New System.Drawing.Size(50, 24)
        Me.tsbEllipse.Text = "Ellipse"
        '
        'tsbPoint
        '
        Me.tsbPoint.AutoSize = False
        Me.tsbPoint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPoint.DropDownButtonWidth = 15
        Me.tsbPoint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbPoint_1, Me.tsbPoint_2, Me.tsbPoint_3, Me.tsbPoint_4, Me.tsbPoint_5, Me.tsbPoint_6})
        Me.tsbPoint.Image = CType(resources.GetObject("tsbPoint.Image"), System.Drawing.Image)
        Me.tsbPoint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbPoint.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPoint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPoint.Name = "tsbPoint"
        Me.tsbPoint.Padding = New System.Windows.Forms.Padding(2)
        Me.tsbPoint.Size = New System.Drawing.Size(50, 24)
        Me.tsbPoint.Tag = "0"
        Me.tsbPoint.Text = "Points"
        '
        'tsbPoint_1
        '
        Me.tsbPoint_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbPoint_1.Image = CType(resources.GetObject("tsbPoint_1.Image"), System.Drawing.Image)
        Me.tsbPoint_1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPoint_1.Name = "tsbPoint_1"
        Me.tsbPoint_1.Size = New System.Drawing.Size(184, 26)
        Me.tsbPoint_1.Text = "Point Type 1"
        '
        'tsbPoint_2
        '
        Me.tsbPoint_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbPoint_2.Image = CType(resources.GetObject("tsbPoint_2.Image"), System.Drawing.Image)
        Me.tsbPoint_2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPoint_2.Name = "tsbPoint_2"
        Me.tsbPoint_2.Size = New System.Drawing.Size(184, 26)
        Me.tsbPoint_2.Text = "Point Type 2"
        '
        'tsbPoint_3
        '
        Me.tsbPoint_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbPoint_3.Image = CType(resources.GetObject("tsbPoint_3.Image"), System.Drawing.Image)
        Me.tsbPoint_3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPoint_3.Name = "tsbPoint_3"
        Me.tsbPoint_3.Size = New System.Drawing.Size(184, 26)
        Me.tsbPoint_3.Text = "Point Type 3"
        '
        'tsbPoint_4
        '
        Me.tsbPoint_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbPoint_4.Image = CType(resources.GetObject("tsbPoint_4.Image"), System.Drawing.Image)
        Me.tsbPoint_4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPoint_4.Name = "tsbPoint_4"
        Me.tsbPoint_4.Size = New System.Drawing.Size(184, 26)
        Me.tsbPoint_4.Text = "Point Type 4"
        '
        'tsbPoint_5
        '
        Me.tsbPoint_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbPoint_5.Image = CType(resources.GetObject("tsbPoint_5.Image"), System.Drawing.Image)
        Me.tsbPoint_5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPoint_5.Name = "tsbPoint_5"
        Me.tsbPoint_5.Size = New System.Drawing.Size(184, 26)
        Me.tsbPoint_5.Text = "Point Type 5"
        '
        'tsbPoint_6
        '
        Me.tsbPoint_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbPoint_6.Image = CType(resources.GetObject("tsbPoint_6.Image"), System.Drawing.Image)
        Me.tsbPoint_6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPoint_6.Name = "tsbPoint_6"
        Me.tsbPoint_6.Size = New System.Drawing.Size(184, 26)
        Me.tsbPoint_6.Text = "Point Type 6"
        '
        'tsbStar
        '
        Me.tsbStar.AutoSize = False
        Me.tsbStar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbStar.DropDownButtonWidth = 15
        Me.tsbStar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CornerStarToolStripMenuItem, Me.tsbStar5C1, Me.tsbStar5C2, Me.tsbStar6C, Me.ToolStripMenuItem1, Me.tsbStarC})
        Me.tsbStar.Image = CType(resources.GetObject("tsbStar.Image"), System.Drawing.Image)
        Me.tsbStar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbStar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbStar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbStar.Name = "tsbStar"
        Me.tsbStar.Padding = New System.Windows.Forms.Padding(2)
        Me.tsbStar.Size = New System.Drawing.Size(50, 24)
        Me.tsbStar.Tag = "1"
        Me.tsbStar.Text = "Stars"
        '
        'CornerStarToolStripMenuItem
        '
        Me.CornerStarToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CornerStarToolStripMenuItem.Image = CType(resources.GetObject("CornerStarToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CornerStarToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CornerStarToolStripMenuItem.Name = "CornerStarToolStripMenuItem"
        Me.CornerStarToolStripMenuItem.Size = New System.Drawing.Size(184, 26)
        Me.CornerStarToolStripMenuItem.Text = "4 Corner Star"
        '
        'tsbStar5C1
        '
        Me.tsbStar5C1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbStar5C1.Image = CType(resources.GetObject("tsbStar5C1.Image"), System.Drawing.Image)
        Me.tsbStar5C1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbStar5C1.Name = "tsbStar5C1"
        Me.tsbStar5C1.Size = New System.Drawing.Size(184, 26)
        Me.tsbStar5C1.Text = "5 Corner Star - 1"
        '
        'tsbStar5C2
        '
        Me.tsbStar5C2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbStar5C2.Image = CType(resources.GetObject("tsbStar5C2.Image"), System.Drawing.Image)
        Me.tsbStar5C2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbStar5C2.Name = "tsbStar5C2"
        Me.tsbStar5C2.Size = New System.Drawing.Size(184, 26)
        Me.tsbStar5C2.Text = "5 Corner Star - 2"
        '
        'tsbStar6C
        '
        Me.tsbStar6C.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbStar6C.Image = CType(resources.GetObject("tsbStar6C.Image"), System.Drawing.Image)
        Me.tsbStar6C.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbStar6C.Name = "tsbStar6C"
        Me.tsbStar6C.Size = New System.Drawing.Size(184, 26)
        Me.tsbStar6C.Text = "6 Corner Star"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(181, 6)
        '
        'tsbStarC
        '
        Me.tsbStarC.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbStarC.Image = CType(resources.GetObject("tsbStarC.Image"), System.Drawing.Image)
        Me.tsbStarC.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbStarC.Name = "tsbStarC"
        Me.tsbStarC.Size = New System.Drawing.Size(184, 26)
        Me.tsbStarC.Text = "Custom Star"
        '
        'prgProgress
        '
        Me.prgProgress.AutoSize = False
        Me.prgProgress.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.prgProgress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.prgProgress.Image = CType(resources.GetObject("prgProgress.Image"), System.Drawing.Image)
        Me.prgProgress.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.prgProgress.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.prgProgress.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.prgProgress.Name = "prgProgress"
        Me.prgProgress.Padding = New System.Windows.Forms.Padding(2)
        Me.prgProgress.Size = New System.Drawing.Size(50, 24)
        Me.prgProgress.Text = "Arrow"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Padding = New System.Windows.Forms.Padding(2)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(71, 6)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Padding = New System.Windows.Forms.Padding(2)
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(71, 6)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Padding = New System.Windows.Forms.Padding(2)
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(71, 6)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(71, 6)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(71, 6)
        '
        'CanvasDrawBar
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.tsDrawBar)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "CanvasDrawBar"
        Me.Size = New System.Drawing.Size(72, 708)
        Me.tsDrawBar.ResumeLayout(False)
        Me.tsDrawBar.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tsDrawBar As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAddImage As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbImportSVG As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbBarcode As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbLine As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsbSimpleLine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbPolyline As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbCurve As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbFreeHand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbTriangle As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsbNormalTriangle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbRightTriangleL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbRightTriangleR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbRectangle As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsbSquare As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbRect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbTrapezoid As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsbNormalTrapezoid As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbRightTrapezoidL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbRightTrapezoidR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbPolygon As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsbDiamond As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbParallelogram As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbPentagon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbHexagon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbCircle As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEllipse As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbArrow As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPoint As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsbPoint_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbPoint_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbPoint_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbPoint_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbPoint_5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbPoint_6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbStar As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents CornerStarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbStar5C1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbStar5C2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbStar6C As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbStarC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBalloon As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsbBalloonRect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBalloonEllipse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbBalloonCloude As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBanner As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsbBanner_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBanner_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNormalText As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAddText As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsbNormalText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbRichText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents prgProgress As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
End Class
