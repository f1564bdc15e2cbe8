''' <summary>
''' A toolbar that turns button clicks into new objects on the canvas held in cvCanvas: text,
''' images, SVG imports, barcodes, shapes, stars, balloons, banners, points, a rating, and
''' interactive line drawing. Each drop-down button keeps the variant last picked from its menu in
''' its Tag (an integer index) and shows that item's image. A click on the button face reads the Tag
''' and calls the same menu handler again, so the last variant is repeated. Setting ViewMode calls
''' PrepareMode, which shows or hides the text, barcode and SVG tools for that mode. cvCanvas must
''' be assigned before any tool is clicked, since almost every handler goes through it.
''' </summary>
Public Class CanvasDrawBar

    ''' <summary>
    ''' Canvas that every handler acts on. It is set only through the cvCanvas property, and a click
    ''' before it is assigned fails on the first member access.
    ''' </summary>
    Private _cvCanvas As CanvasFullDesigner
    ''' <summary>
    ''' Defaults to EGD, but the constructor does not call PrepareMode. Until ViewMode is assigned,
    ''' button visibility stays as the designer left it.
    ''' </summary>
    Private _ViewMode As Enums.ViewModes = Enums.ViewModes.EGD

#Region "INITIALIZE"

    Sub New()

        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Plain pass-through with no checks. Unlike ViewMode, assigning it does not refresh the
    ''' toolbar.
    ''' </summary>
    Property cvCanvas() As CanvasFullDesigner
        Get
            Return _cvCanvas
        End Get
        Set(ByVal Value As CanvasFullDesigner)
            _cvCanvas = Value
        End Set
    End Property
    ''' <summary>
    ''' Every assignment re-runs PrepareMode, even when the value is unchanged. This makes the
    ''' setter the normal way to apply a mode.
    ''' </summary>
    Public Property ViewMode As Enums.ViewModes
        Get
            Return _ViewMode
        End Get
        Set(value As Enums.ViewModes)
            _ViewMode = value
            PrepareMode()
        End Set
    End Property
    ''' <summary>
    ''' Visibility table per mode. FIP shows the plain text button and SVG import but hides the text
    ''' drop-down and barcode. EGDB hides SVG import as well. EGD is the only mode that shows the
    ''' text drop-down instead of the plain button. Any mode not listed falls to Case Else, which
    ''' shows plain text, barcode and SVG import.
    ''' </summary>
    Public Sub PrepareMode()

        Select Case ViewMode

            Case Enums.ViewModes.EGDB
                btnNormalText.Visible = True
                tsbAddText.Visible = False
                tsbBarcode.Visible = False
                tsbImportSVG.Visible = False

            Case Enums.ViewModes.FIP
                btnNormalText.Visible = True
                tsbAddText.Visible = False
                tsbBarcode.Visible = False
                tsbImportSVG.Visible = True

            Case Enums.ViewModes.EGD
                btnNormalText.Visible = False
                tsbAddText.Visible = True
                tsbBarcode.Visible = True
                tsbImportSVG.Visible = True

            Case Else
                btnNormalText.Visible = True
                tsbAddText.Visible = False
                tsbBarcode.Visible = True
                tsbImportSVG.Visible = True

        End Select

    End Sub

#End Region

#Region "PROCEDURES"

    ''' <summary>
    ''' Raised only by the SVG import button in FIP mode, in place of the canvas's own SVG import.
    ''' Whatever listens supplies the shape.
    ''' </summary>
    Public Event AddShape()

    ''' <summary>
    ''' Handles both the standalone normal-text button and the drop-down item. Setting Tag 0 makes a
    ''' later click on the text button face repeat normal text.
    ''' </summary>
    Private Sub TsbAddText_Click(sender As Object, e As EventArgs) Handles btnNormalText.Click, tsbNormalText.Click

        tsbAddText.Tag = 0
        tsbAddText.Image = tsbNormalText.Image

        cvCanvas.AddText(Enums.eTextType.Normal)

    End Sub

    ''' <summary>
    ''' Tag 1 makes the text button face repeat rich (HTML) text from now on.
    ''' </summary>
    Private Sub RichTextToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsbRichText.Click

        tsbAddText.Tag = 1
        tsbAddText.Image = tsbRichText.Image

        cvCanvas.AddText(Enums.eTextType.HTML)

    End Sub

    ''' <summary>
    ''' Image insertion is left entirely to the canvas; this toolbar keeps no state for it.
    ''' </summary>
    Private Sub TsbAddImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAddImage.Click

        cvCanvas.AddImage()

    End Sub

    ''' <summary>
    ''' The mode decides the route. FIP hands the request to AddShape listeners, and every other
    ''' mode imports SVG through the canvas.
    ''' </summary>
    Private Sub TsbImportSVG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbImportSVG.Click

        If ViewMode = Enums.ViewModes.FIP Then

            RaiseEvent AddShape()

        Else

            cvCanvas.AddImageSvg()

        End If

        ' ObjectWidth is assigned plus one and then minus one, so it ends at its starting value
        ' while the assignment runs twice. Any exception here, including one from an unset canvas
        ' in FIP mode, is swallowed.
        Try

            If cvCanvas.cvPaint.CurrentAnnotator IsNot Nothing Then

                cvCanvas.cvPaint.CurrentAnnotator.ObjectWidth = cvCanvas.cvPaint.CurrentAnnotator.ObjectWidth + 1
                cvCanvas.cvPaint.CurrentAnnotator.ObjectWidth = cvCanvas.cvPaint.CurrentAnnotator.ObjectWidth - 1

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The current annotation is deselected before the barcode is added. The canvas bitmap is
    ''' reassembled only when AddBarcode reports True, so a cancelled or failed barcode leaves the
    ''' picture untouched.
    ''' </summary>
    Private Sub tsbBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBarcode.Click

        cvCanvas.cvPaint.UnselectCurrentAnotate()

        If mduCodes.AddBarcode(cvCanvas) Then

            cvCanvas.cvPaint.AssembleBitmap(False)

        End If

    End Sub

    ''' <summary>
    ''' Replays the last line variant: Tag 0 simple line, 1 polyline, 2 curve, 3 freehand. A Tag
    ''' outside 0–3 does nothing. The handlers ignore sender and e, so passing Nothing is fine.
    ''' </summary>
    Private Sub TsbLine_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLine.ButtonClick

        Select Case tsbLine.Tag

            Case 0 : TsbSimpleLine_Click(Nothing, Nothing)
            Case 1 : TsbPolyline_Click(Nothing, Nothing)
            Case 2 : TsbCurve_Click(Nothing, Nothing)
            Case 3 : TsbFreeHand_Click(Nothing, Nothing)

        End Select

    End Sub

    ''' <summary>
    ''' Simple lines are placed as ready-made annotations, not drawn point by point. Their two size
    ''' numbers, 100 by 20, are flatter than the shapes' 100 by 100.
    ''' </summary>
    Private Sub TsbSimpleLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSimpleLine.Click

        tsbLine.Tag = 0
        tsbLine.Image = tsbSimpleLine.Image

        If Color.FromArgb(38, 38, 38) = Color.Transparent Then
            cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Line, Color.Black, 1, Drawing2D.DashStyle.Solid, 100, 20, Color.Black)
        Else
            cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Line, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 20, Color.FromArgb(100, 100, 100))
        End If

    End Sub

    ''' <summary>
    ''' Unlike the shape tools, this puts the canvas into an interactive draw mode. It first
    ''' deselects and clears the selection list so the new stroke starts alone. The Tag and image
    ''' are updated even when no project is open and only the message box appears.
    ''' </summary>
    Private Sub TsbPolyline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPolyline.Click

        tsbLine.Tag = 1
        tsbLine.Image = tsbPolyline.Image

        cvCanvas.cvPaint.UnselectCurrentAnotate()
        cvCanvas.cvPaint.SelectedList.Clear()

        If cvCanvas.cvPaint.IsProjectOpen Then

            cvCanvas.cvPaint.SwitchToDrawMode(CanvasBase.DrawModes.Polyline, Color.FromArgb(38, 38, 38), Color.FromArgb(100, 100, 100))

        Else

            MsgBox("To continue please create a new document.")

        End If

    End Sub

    ''' <summary>
    ''' Same sequence as polyline, using the Curve draw mode: clear the selection, then draw only if
    ''' a project is open.
    ''' </summary>
    Private Sub TsbCurve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCurve.Click

        tsbLine.Tag = 2
        tsbLine.Image = tsbCurve.Image

        cvCanvas.cvPaint.UnselectCurrentAnotate()
        cvCanvas.cvPaint.SelectedList.Clear()

        If cvCanvas.cvPaint.IsProjectOpen Then

            cvCanvas.cvPaint.SwitchToDrawMode(CanvasBase.DrawModes.Curve, Color.FromArgb(38, 38, 38), Color.FromArgb(100, 100, 100))

        Else

            MsgBox("To continue please create a new document.")

        End If

    End Sub

    ''' <summary>
    ''' Freehand uses the Path draw mode with the same dark outline and grey fill colours as the
    ''' other line tools.
    ''' </summary>
    Private Sub TsbFreeHand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFreeHand.Click

        tsbLine.Tag = 3
        tsbLine.Image = tsbFreeHand.Image

        cvCanvas.cvPaint.UnselectCurrentAnotate()
        cvCanvas.cvPaint.SelectedList.Clear()

        If cvCanvas.cvPaint.IsProjectOpen Then

            cvCanvas.cvPaint.SwitchToDrawMode(CanvasBase.DrawModes.Path, Color.FromArgb(38, 38, 38), Color.FromArgb(100, 100, 100))

        Else

            MsgBox("To continue please create a new document.")

        End If

    End Sub

    ''' <summary>
    ''' Replays the last triangle: Tag 0 normal, 1 right triangle left, 2 right triangle right.
    ''' </summary>
    Private Sub TsbTriangle_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbTriangle.ButtonClick

        Select Case tsbTriangle.Tag

            Case 0 : TsbNormalTriangle_Click(Nothing, Nothing)
            Case 1 : TsbRightTriangleL_Click(Nothing, Nothing)
            Case 2 : TsbRightTriangleR_Click(Nothing, Nothing)

        End Select

    End Sub

    ''' <summary>
    ''' Each triangle variant differs only in its ObjectModes value. All three start at 100 by 100
    ''' with the shared dark outline and grey fill.
    ''' </summary>
    Private Sub TsbNormalTriangle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNormalTriangle.Click

        tsbTriangle.Tag = 0
        tsbTriangle.Image = tsbNormalTriangle.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Triangle_1, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 100, Color.FromArgb(100, 100, 100))

    End Sub

    Private Sub TsbRightTriangleL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRightTriangleL.Click

        tsbTriangle.Tag = 1
        tsbTriangle.Image = tsbRightTriangleL.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Triangle_2, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 100, Color.FromArgb(100, 100, 100))

    End Sub

    Private Sub TsbRightTriangleR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRightTriangleR.Click

        tsbTriangle.Tag = 2
        tsbTriangle.Image = tsbRightTriangleR.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Triangle_3, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 100, Color.FromArgb(100, 100, 100))

    End Sub

    ''' <summary>
    ''' With only two variants, a Tag of 0 means square and any other value means rectangle.
    ''' </summary>
    Private Sub TsbRectangle_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRectangle.ButtonClick

        If tsbRectangle.Tag = 0 Then TsbSquare_Click(Nothing, Nothing) Else TsbRect_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Square and rectangle use the same Rectangle mode. Only the starting size differs: 100 by 100
    ''' here, 100 by 65 in TsbRect_Click.
    ''' </summary>
    Private Sub TsbSquare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSquare.Click

        tsbRectangle.Tag = 0
        tsbRectangle.Image = tsbSquare.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Rectangle, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 100, Color.FromArgb(100, 100, 100))

    End Sub

    ''' <summary>
    ''' Tag 1 records the rectangle so the button face replays the 100 by 65 shape.
    ''' </summary>
    Private Sub TsbRect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRect.Click

        tsbRectangle.Tag = 1
        tsbRectangle.Image = tsbRect.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Rectangle, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))

    End Sub

    ''' <summary>
    ''' Replays the last trapezoid: Tag 0 normal, 1 right trapezoid left, 2 right trapezoid right.
    ''' </summary>
    Private Sub TsbTrapezoid_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbTrapezoid.ButtonClick

        Select Case tsbTrapezoid.Tag

            Case 0 : tsbNormalTrapezoid_Click(Nothing, Nothing)
            Case 1 : TsbRightTrapezoidL_Click(Nothing, Nothing)
            Case 2 : TsbRightTrapezoidR_Click(Nothing, Nothing)

        End Select

    End Sub

    ''' <summary>
    ''' Trapezoids share the 100 by 65 starting size. The Trapezius_1/2/3 modes select the outline.
    ''' </summary>
    Private Sub tsbNormalTrapezoid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNormalTrapezoid.Click

        tsbTrapezoid.Tag = 0
        tsbTrapezoid.Image = tsbNormalTrapezoid.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Trapezius_1, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))

    End Sub

    Private Sub TsbRightTrapezoidL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRightTrapezoidL.Click

        tsbTrapezoid.Tag = 1
        tsbTrapezoid.Image = tsbRightTrapezoidL.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Trapezius_2, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))

    End Sub

    Private Sub TsbRightTrapezoidR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRightTrapezoidR.Click

        tsbTrapezoid.Tag = 2
        tsbTrapezoid.Image = tsbRightTrapezoidR.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Trapezius_3, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))

    End Sub

    ''' <summary>
    ''' Replays the last polygon: Tag 0 diamond, 1 parallelogram, 2 pentagon, 3 hexagon.
    ''' </summary>
    Private Sub TsbPolygon_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPolygon.ButtonClick

        Select Case tsbPolygon.Tag

            Case 0 : TsbDiamond_Click(Nothing, Nothing)
            Case 1 : TsbParallelogram_Click(Nothing, Nothing)
            Case 2 : TsbPentagon_Click(Nothing, Nothing)
            Case 3 : TsbHexagon_Click(Nothing, Nothing)

        End Select

    End Sub

    ''' <summary>
    ''' The diamond is the only shape given 65 by 100, so it starts taller than it is wide.
    ''' </summary>
    Private Sub TsbDiamond_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDiamond.Click

        tsbPolygon.Tag = 0
        tsbPolygon.Image = tsbDiamond.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Diamond, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 65, 100, Color.FromArgb(100, 100, 100))

    End Sub

    ''' <summary>
    ''' The parallelogram starts at 100 by 60, slightly flatter than the 65-high shapes.
    ''' </summary>
    Private Sub TsbParallelogram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbParallelogram.Click

        tsbPolygon.Tag = 1
        tsbPolygon.Image = tsbParallelogram.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Parallelogram, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 60, Color.FromArgb(100, 100, 100))

    End Sub

    Private Sub TsbPentagon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPentagon.Click

        tsbPolygon.Tag = 2
        tsbPolygon.Image = tsbPentagon.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Pentagon, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 100, Color.FromArgb(100, 100, 100))

    End Sub

    Private Sub TsbHexagon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbHexagon.Click

        tsbPolygon.Tag = 3
        tsbPolygon.Image = tsbHexagon.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Hexagon, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 100, Color.FromArgb(100, 100, 100))

    End Sub

    ''' <summary>
    ''' Circle, ellipse and arrow are single buttons, so they keep no Tag. Circle starts at 100 by
    ''' 100 and ellipse at 100 by 65.
    ''' </summary>
    Private Sub TsbCircle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCircle.Click

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Circle, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 100, Color.FromArgb(100, 100, 100))

    End Sub

    Private Sub TsbEllipse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEllipse.Click

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Ellipse, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))

    End Sub

    ''' <summary>
    ''' The arrow is added in Arrow_1 mode at 100 by 65.
    ''' </summary>
    Private Sub tsbArrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbArrow.Click

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Arrow_1, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))

    End Sub

    ''' <summary>
    ''' Replays the last point marker; Tags 0 to 5 map to the six point items in order.
    ''' </summary>
    Private Sub TsbPoint_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPoint.ButtonClick

        Select Case tsbPoint.Tag

            Case 0 : TsbPoint_1_Click(Nothing, Nothing)
            Case 1 : TsbPoint_2_Click(Nothing, Nothing)
            Case 2 : TsbPoint_3_Click(Nothing, Nothing)
            Case 3 : TsbPoint_4_Click(Nothing, Nothing)
            Case 4 : TsbPoint_5_Click(Nothing, Nothing)
            Case 5 : TsbPoint_6_Click(Nothing, Nothing)

        End Select

    End Sub

    ''' <summary>
    ''' Points are SVG annotations built from an embedded resource and labelled "Point". They do not
    ''' use the shape parameters that AddAnnotation takes.
    ''' </summary>
    Private Sub TsbPoint_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPoint_1.Click

        tsbPoint.Tag = 0
        tsbPoint.Image = tsbPoint_1.Image

        cvCanvas.cvPaint.AddSvgAnnotation(My.Resources.Point_01, "Point")

    End Sub

    Private Sub TsbPoint_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPoint_2.Click

        tsbPoint.Tag = 1
        tsbPoint.Image = tsbPoint_2.Image

        cvCanvas.cvPaint.AddSvgAnnotation(My.Resources.Point_02, "Point")

    End Sub

    Private Sub TsbPoint_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPoint_3.Click

        tsbPoint.Tag = 2
        tsbPoint.Image = tsbPoint_3.Image

        cvCanvas.cvPaint.AddSvgAnnotation(My.Resources.Point_03, "Point")

    End Sub

    Private Sub TsbPoint_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPoint_4.Click

        tsbPoint.Tag = 3
        tsbPoint.Image = tsbPoint_4.Image

        cvCanvas.cvPaint.AddSvgAnnotation(My.Resources.Point_04, "Point")

    End Sub

    Private Sub TsbPoint_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPoint_5.Click

        tsbPoint.Tag = 4
        tsbPoint.Image = tsbPoint_5.Image

        cvCanvas.cvPaint.AddSvgAnnotation(My.Resources.Point_05, "Point")

    End Sub

    Private Sub TsbPoint_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPoint_6.Click

        tsbPoint.Tag = 5
        tsbPoint.Image = tsbPoint_6.Image

        cvCanvas.cvPaint.AddSvgAnnotation(My.Resources.Point_06, "Point")

    End Sub

    ''' <summary>
    ''' Tag 0 of the star button. It is added at 100 by 65 like the other stars.
    ''' </summary>
    Private Sub CornerStarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CornerStarToolStripMenuItem.Click

        tsbStar.Tag = 0
        tsbStar.Image = CornerStarToolStripMenuItem.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Star_4C, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))

    End Sub

    ''' <summary>
    ''' Star Tags are 1 for 5C1, 2 for 5C2, 3 for the six-corner item (Star_2 mode) and 4 for StarC
    ''' (Star_3 mode). The mode names do not follow the item names, so this mapping must change
    ''' together with the handlers.
    ''' </summary>
    Private Sub TsbStar_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbStar.ButtonClick

        Select Case tsbStar.Tag

            Case 0 : CornerStarToolStripMenuItem_Click(Nothing, Nothing)
            Case 1 : tsbStar5C1_Click(Nothing, Nothing)
            Case 2 : TsbStar5C2_Click(Nothing, Nothing)
            Case 3 : TsbStar6C_Click(Nothing, Nothing)
            Case 4 : TsbStarC_Click(Nothing, Nothing)

        End Select

    End Sub

    ''' <summary>
    ''' Tag 2 records this star so the button face replays Star_5C2.
    ''' </summary>
    Private Sub TsbStar5C2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbStar5C2.Click

        tsbStar.Tag = 2
        tsbStar.Image = tsbStar5C2.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Star_5C2, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))

    End Sub

    Private Sub TsbStar6C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbStar6C.Click

        tsbStar.Tag = 3
        tsbStar.Image = tsbStar6C.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Star_2, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))

    End Sub

    Private Sub TsbStarC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbStarC.Click

        tsbStar.Tag = 4
        tsbStar.Image = tsbStarC.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Star_3, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))

    End Sub

    ''' <summary>
    ''' Replays the last balloon: Tag 0 rectangle, 1 ellipse, 2 cloud (BalloonBubble mode).
    ''' </summary>
    Private Sub TsbBalloon_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBalloon.ButtonClick

        Select Case tsbBalloon.Tag

            Case 0 : TsbBalloonRect_Click(Nothing, Nothing)
            Case 1 : TsbBalloonEllipse_Click(Nothing, Nothing)
            Case 2 : TsbBalloonCloude_Click(Nothing, Nothing)

        End Select

    End Sub

    Private Sub TsbBalloonRect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBalloonRect.Click

        tsbBalloon.Tag = 0
        tsbBalloon.Image = tsbBalloonRect.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.BalloonRectangle, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))

    End Sub

    Private Sub TsbBalloonEllipse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBalloonEllipse.Click

        tsbBalloon.Tag = 1
        tsbBalloon.Image = tsbBalloonEllipse.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.BalloonEllipse, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))

    End Sub

    ''' <summary>
    ''' The cloud item uses the BalloonBubble mode, not a mode named after the cloud.
    ''' </summary>
    Private Sub TsbBalloonCloude_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBalloonCloude.Click

        tsbBalloon.Tag = 2
        tsbBalloon.Image = tsbBalloonCloude.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.BalloonBubble, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))

    End Sub

    ''' <summary>
    ''' Replays the last banner: Tag 0 Banner_1, 1 Banner_2. Any other Tag adds nothing.
    ''' </summary>
    Private Sub TsbBanner_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBanner.ButtonClick

        Select Case tsbBanner.Tag

            Case 0 : TsbBanner_1_Click(Nothing, Nothing)
            Case 1 : TsbBanner_2_Click(Nothing, Nothing)

        End Select


    End Sub

    ''' <summary>
    ''' Banners start at 200 by 30, twice as wide as the other shapes and much flatter.
    ''' </summary>
    Private Sub TsbBanner_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBanner_2.Click

        tsbBanner.Tag = 1
        tsbBanner.Image = tsbBanner_2.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Banner_2, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 200, 30, Color.FromArgb(100, 100, 100))

    End Sub

    Private Sub TsbBanner_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBanner_1.Click

        tsbBanner.Tag = 0
        tsbBanner.Image = tsbBanner_1.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Banner_1, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 200, 30, Color.FromArgb(100, 100, 100))

    End Sub

    ''' <summary>
    ''' Face click of the text drop-down. Tag 0 repeats normal text and any other value repeats rich
    ''' text, matching the Tags set by the two text handlers.
    ''' </summary>
    Private Sub tsbAddText_Click_1(sender As Object, e As EventArgs) Handles tsbAddText.ButtonClick

        If tsbAddText.Tag = 0 Then

            TsbAddText_Click(Nothing, Nothing)

        Else

            RichTextToolStripMenuItem_Click(Nothing, Nothing)

        End If

    End Sub

    ''' <summary>
    ''' Tag 1 of the star button, declared after the others but part of the same Tag sequence.
    ''' </summary>
    Private Sub tsbStar5C1_Click(sender As Object, e As EventArgs) Handles tsbStar5C1.Click

        tsbStar.Tag = 1
        tsbStar.Image = tsbStar5C1.Image

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Star_5C1, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))

    End Sub

    ''' <summary>
    ''' Clicking the progress control adds a Rating annotation at 336 by 64, the widest starting
    ''' size on this toolbar.
    ''' </summary>
    Private Sub prgProgress_Click(sender As Object, e As EventArgs) Handles prgProgress.Click

        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Rating, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 336, 64, Color.FromArgb(100, 100, 100))

    End Sub

#End Region

End Class
