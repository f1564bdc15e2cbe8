' Click and drop-down handlers for the canvas menu bar, most of which forward to the cvPaint
' surface inside cvCanvas. The shape items call AddAnnotation with one fixed pair of colors, width
' 1 and a solid dash style, and vary only the object mode and two size numbers. The point and
' quote-mark items call AddSvgAnnotation with an embedded SVG resource and a title. The SVG and
' quote drop-downs recompute their enabled items from IsProjectOpen and CurrentAnnotator each time
' they open. The quote, cover and fit actions edit CurrentAnnotator directly, bracket those edits
' with MakingChange or IsLoading, and record undo steps through AddHistory, while the zoom items
' drive the tbZoomDev editor and a few others only raise events or open web pages.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Globalization

Partial Public Class CanvasMenuBar
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Delegates"
    ''' <summary>
    ''' Parameterless signatures for the events this control raises. Handlers such as Activate,
    ''' Details, Check for update, About and Import SVG in FIP view do no work themselves and leave
    ''' it to whoever handles the event.
    ''' </summary>
    Public Delegate Sub CloseApplicationEventHandler()
    Public Delegate Sub CallOptionsEventHandler()
    Public Delegate Sub AddShapeEventHandler()
    Public Delegate Sub RunUpdateEventHandler()
    Public Delegate Sub AboutMeEventHandler()
    Public Delegate Sub ActivateEventHandler()
    Public Delegate Sub DetailsEventHandler()
#End Region

    ''' <summary>
    ''' Clears both the current annotation and the selection list before switching the canvas into
    ''' path drawing, using the same two colors the shape items use. With no open project a message
    ''' is shown and the draw mode is left unchanged.
    ''' </summary>
    Private Sub mnuFreeHand_Click(sender As Object, e As EventArgs) Handles mnuFreeHand.Click
        cvCanvas.cvPaint.UnselectCurrentAnotate()
        cvCanvas.cvPaint.SelectedList.Clear()

        If cvCanvas.cvPaint.IsProjectOpen Then
            cvCanvas.cvPaint.SwitchToDrawMode(CanvasBase.DrawModes.Path, Color.FromArgb(38, 38, 38), Color.FromArgb(100, 100, 100))
        Else
            FENTEDOR.BaseTools.MessageBoxMdu.ShowMessage(Me.FindForm, "Project", "To continue please create a new document.", MessageBoxButtons.OK)
        End If
    End Sub
    ''' <summary>
    ''' The shape items below pass identical arguments except for the mode and the two size numbers.
    ''' Those numbers sit where btnAddDarkCover passes the image width and height, and the triangles
    ''' use 100 and 100.
    ''' </summary>
    Private Sub mnuNormalTriangle_Click(sender As Object, e As EventArgs) Handles mnuNormalTriangle.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Triangle_1, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 100, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub mnuLeftTriangle_Click(sender As Object, e As EventArgs) Handles mnuLeftTriangle.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Triangle_2, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 100, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub mnuRightTriangle_Click(sender As Object, e As EventArgs) Handles mnuRightTriangle.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Triangle_3, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 100, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub mnuSquare_Click(sender As Object, e As EventArgs) Handles mnuSquare.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Rectangle, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 100, Color.FromArgb(100, 100, 100))
    End Sub
    ''' <summary>
    ''' Square and Rectangle share the Rectangle mode and differ only in the second size number, 100
    ''' against 65.
    ''' </summary>
    Private Sub mnuRectangle_Click(sender As Object, e As EventArgs) Handles mnuRectangle.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Rectangle, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub mnuNormalTrapezoid_Click(sender As Object, e As EventArgs) Handles mnuNormalTrapezoid.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Trapezius_1, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub mnuLeftTrapezoid_Click(sender As Object, e As EventArgs) Handles mnuLeftTrapezoid.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Trapezius_2, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub mnuRightTrapezoid_Click(sender As Object, e As EventArgs) Handles mnuRightTrapezoid.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Trapezius_3, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub
    ''' <summary>
    ''' From Diamond through Arrow the size pair is reversed to 65 then 100, so the first number is
    ''' the smaller one.
    ''' </summary>
    Private Sub mnuDiamond_Click(sender As Object, e As EventArgs) Handles mnuDiamond.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Diamond, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 65, 100, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub mnuParallelogram_Click(sender As Object, e As EventArgs) Handles mnuParallelogram.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Parallelogram, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 65, 100, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub mnuPentagon_Click(sender As Object, e As EventArgs) Handles mnuPentagon.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Pentagon, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 65, 100, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub mnuHexagon_Click(sender As Object, e As EventArgs) Handles mnuHexagon.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Hexagon, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 65, 100, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub mnuCircle_Click(sender As Object, e As EventArgs) Handles mnuCircle.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Circle, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 65, 100, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub mnuEllipse_Click(sender As Object, e As EventArgs) Handles mnuEllipse.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Ellipse, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 65, 100, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub mnuArrow_Click(sender As Object, e As EventArgs) Handles mnuArrow.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Arrow_1, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 65, 100, Color.FromArgb(100, 100, 100))
    End Sub

    ''' <summary>
    ''' The six point icons differ only in the embedded SVG resource. All of them get the title
    ''' Point, so a title match like the one in btnAddQuotes cannot tell them apart.
    ''' </summary>
    Private Sub mnuPoint_1_Click(sender As Object, e As EventArgs) Handles mnuPoint_1.Click
        cvCanvas.cvPaint.AddSvgAnnotation(My.Resources.Point_01, "Point")
    End Sub
    Private Sub mnuPoint_2_Click(sender As Object, e As EventArgs) Handles mnuPoint_2.Click
        cvCanvas.cvPaint.AddSvgAnnotation(My.Resources.Point_02, "Point")
    End Sub
    Private Sub mnuPoint_3_Click(sender As Object, e As EventArgs) Handles mnuPoint_3.Click
        cvCanvas.cvPaint.AddSvgAnnotation(My.Resources.Point_03, "Point")
    End Sub
    Private Sub mnuPoint_4_Click(sender As Object, e As EventArgs) Handles mnuPoint_4.Click
        cvCanvas.cvPaint.AddSvgAnnotation(My.Resources.Point_04, "Point")
    End Sub
    Private Sub mnuPoint_5_Click(sender As Object, e As EventArgs) Handles mnuPoint_5.Click
        cvCanvas.cvPaint.AddSvgAnnotation(My.Resources.Point_05, "Point")
    End Sub
    Private Sub mnuPoint_6_Click(sender As Object, e As EventArgs) Handles mnuPoint_6.Click
        cvCanvas.cvPaint.AddSvgAnnotation(My.Resources.Point_06, "Point")
    End Sub

    ''' <summary>
    ''' All star items use 100 by 65. The menu names and mode names don't map one to one: the
    ''' 6-corner item uses Star_2 and the custom item uses Star_3.
    ''' </summary>
    Private Sub mnu4CorStar_Click(sender As Object, e As EventArgs) Handles mnu4CorStar.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Star_4C, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub mnu5CorStar_1_Click(sender As Object, e As EventArgs) Handles mnu5CorStar_1.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Star_5C1, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub mnu5CorStar_2_Click(sender As Object, e As EventArgs) Handles mnu5CorStar_2.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Star_5C2, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub mnu6CorStar_Click(sender As Object, e As EventArgs) Handles mnu6CorStar.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Star_2, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub mnuCustomStar_Click(sender As Object, e As EventArgs) Handles mnuCustomStar.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Star_3, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub

    ''' <summary>
    ''' The speech balloons use the same 100 by 65 size pair as the stars.
    ''' </summary>
    Private Sub mnuSpeechRect_Click(sender As Object, e As EventArgs) Handles mnuSpeechRect.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.BalloonRectangle, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub mnuSpeechEllipse_Click(sender As Object, e As EventArgs) Handles mnuSpeechEllipse.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.BalloonEllipse, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub mnuSpeechBalloon_Click(sender As Object, e As EventArgs) Handles mnuSpeechBalloon.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.BalloonBubble, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub

#Region "SCG"
    ''' <summary>
    ''' The banners use the widest, flattest size pair in this file, 200 by 30.
    ''' </summary>
    Private Sub mnuBannerType_1_Click(sender As Object, e As EventArgs) Handles mnuBannerType_1.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Banner_1, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 200, 30, Color.FromArgb(100, 100, 100))
    End Sub
    Private Sub mnuBannerType_2_Click(sender As Object, e As EventArgs) Handles mnuBannerType_2.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Banner_2, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 200, 30, Color.FromArgb(100, 100, 100))
    End Sub

#End Region

    ''' <summary>
    ''' Runs every time the SVG menu opens. Import needs only an open project, while Modify and
    ''' Export also need a current annotation whose IsSVG is true; with no project all three are
    ''' disabled.
    ''' </summary>
    Private Sub mnuSvgImage_DropDownOpening(sender As Object, e As EventArgs) Handles mnuSvgImage.DropDownOpening
        If cvCanvas.cvPaint.IsProjectOpen Then
            mnuImportSvg.Enabled = True

            If cvCanvas.cvPaint.CurrentAnnotator IsNot Nothing Then
                mnuModifySvg.Enabled = cvCanvas.cvPaint.CurrentAnnotator.IsSVG
                mnuExportSvg.Enabled = cvCanvas.cvPaint.CurrentAnnotator.IsSVG
            Else
                mnuModifySvg.Enabled = False
                mnuExportSvg.Enabled = False
            End If
        Else
            mnuImportSvg.Enabled = False
            mnuModifySvg.Enabled = False
            mnuExportSvg.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' In FIP view mode the import is left to whoever handles AddShape, and every other view mode
    ''' imports through cvCanvas.AddImageSvg.
    ''' </summary>
    Private Sub mnuImportSvg_Click(sender As Object, e As EventArgs) Handles mnuImportSvg.Click

        Select Case ViewMode
            Case Enums.ViewModes.FIP
                RaiseEvent AddShape()
            Case Else
                cvCanvas.AddImageSvg()
        End Select

    End Sub
    Private Sub mnuModifySvg_Click(sender As Object, e As EventArgs) Handles mnuModifySvg.Click

    End Sub
    ''' <summary>
    ''' Does nothing unless there is a current annotation and it carries non-empty SVG text, so the
    ''' dialog never opens for plain shapes.
    ''' </summary>
    Private Sub mnuExportSvg_Click(sender As Object, e As EventArgs) Handles mnuExportSvg.Click

        If cvCanvas.cvPaint.CurrentAnnotator IsNot Nothing Then

            If cvCanvas.cvPaint.CurrentAnnotator.SvgImage IsNot Nothing Then
                If cvCanvas.cvPaint.CurrentAnnotator.SvgImage <> "" Then

                    Dim x As New SaveFileDialog
                    With x
                        .Filter = "SVG File (*.svg)|*.svg"
                        ' Resetting FileName makes the dialog open without a suggested name.
                        .FileName = ""
                        If .ShowDialog() = DialogResult.OK Then
                            Try
                                ' Writes the SVG markup as text, where False overwrites an
                                ' existing file rather than appending. A write failure is reported
                                ' with its exception message instead of being thrown.
                                Microsoft.VisualBasic.FileIO.FileSystem.WriteAllText(.FileName, cvCanvas.cvPaint.CurrentAnnotator.SvgImage, False)
                            Catch ex As Exception
                                FENTEDOR.BaseTools.MessageBoxMdu.ShowMessage(Me.FindForm, "Error Saving", ex.Message, MessageBoxButtons.OK)
                            End Try
                        End If
                    End With

                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' While a project is open these items follow the control's own Enabled state, so a disabled
    ''' menu bar keeps them off. Fit to project also needs a current annotation, because its handler
    ''' resizes CurrentAnnotator without a null check.
    ''' </summary>
    Private Sub mnuQuotes_DropDownOpening(sender As Object, e As EventArgs) Handles mnuQuotes.DropDownOpening
        If cvCanvas.cvPaint.IsProjectOpen Then
            btnAddQuotes.Enabled = Me.Enabled
            btnAddDarkCover.Enabled = Me.Enabled
            If cvCanvas.cvPaint.CurrentAnnotator IsNot Nothing Then btnFitToProject.Enabled = Me.Enabled Else btnFitToProject.Enabled = False

            btnInsertLeftQ.Enabled = Me.Enabled
            btnInsertRightQ.Enabled = Me.Enabled
        Else
            btnAddQuotes.Enabled = False
            btnAddDarkCover.Enabled = False
            btnFitToProject.Enabled = False

            btnInsertLeftQ.Enabled = False
            btnInsertRightQ.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Using disposes the quotes dialog on every path, including Cancel; the focused grid row
    ''' supplies both the sentence and the author.
    ''' </summary>
    Private Sub btnAddQuotes_Click(sender As Object, e As EventArgs) Handles btnAddQuotes.Click
        Using x As New frmQuotes
        If x.ShowDialog = DialogResult.OK Then
            With cvCanvas.cvPaint

                Dim HasSentence As Boolean = False
                Dim HasAuthor As Boolean = False

                ' The author is lowercased before ToTitleCase because ToTitleCase leaves
                ' all-uppercase words unchanged. For example, "the GREAT unknown" becomes "The
                ' Great Unknown", but without ToLower, GREAT would stay as it is.
                Dim myTI As TextInfo = New CultureInfo("en-US", False).TextInfo
                Dim authorTitle As String = myTI.ToTitleCase(x.dgvQuotes.GetFocusedDataRow()("clmAuthor").ToString.ToLower)

                ' Every annotation titled sentence or author, in any letter case, has its text
                ' replaced, not just the first one. The two flags only record whether at least one
                ' match existed.
                For t As Integer = 0 To .gAnnotates.Count - 1
                    If .gAnnotates(t).Title.ToLower = "sentence" Then
                        .gAnnotates(t).Text = CStr(x.dgvQuotes.GetFocusedDataRow()("clmSentence"))
                        HasSentence = True
                    ElseIf .gAnnotates(t).Title.ToLower = "author" Then
                        .gAnnotates(t).Text = authorTitle
                        HasAuthor = True
                    End If
                Next

                ' With no sentence layer a new text annotation is created. Its width is capped at
                ' the image width both before and after AutoSize, because AutoSize can change it;
                ' for example, text 900 wide on a 600-wide image is laid out at 600 and capped at
                ' 600 again afterwards.
                If HasSentence = False Then
                    .MakingChange = True
                    .AddAnnotation(CStr(x.dgvQuotes.GetFocusedDataRow()("clmSentence")))
                    .CurrentAnnotator.ObjectWidth = Math.Min(.Image.Width, .CurrentAnnotator.ObjectWidth)
                    .CurrentAnnotator.AutoSize(CInt(.CurrentAnnotator.ObjectWidth))
                    .CurrentAnnotator.ObjectWidth = Math.Min(.Image.Width, .CurrentAnnotator.ObjectWidth)

                    ' The redraw flag and BuildImage rebuild the text bitmap at the final width
                    ' while MakingChange is still set.
                    .CurrentAnnotator._Redraw = True
                    .CurrentAnnotator.BuildImage(False)
                    .MakingChange = False
                    ' The sentence is moved up by its own height and then center-aligned, while it
                    ' is still CurrentAnnotator.
                    .CurrentAnnotator.Object_Y -= .CurrentAnnotator.ObjectHeight
                    .AlignToBoundries(CanvasBase.Alignments.Center)
                End If

                ' The author is added after the sentence, so it becomes CurrentAnnotator and is
                ' moved 50 down. As with the sentence, that Y change happens after MakingChange is
                ' cleared.
                If HasAuthor = False Then
                    .MakingChange = True
                    .AddAnnotation(authorTitle)
                    .MakingChange = False
                    .CurrentAnnotator.Object_Y += 50
                End If
            End With
        End If
        End Using
    End Sub
    ''' <summary>
    ''' Adds a black rectangle exactly the size of the image as a new layer, with a black fill and a
    ''' black outline.
    ''' </summary>
    Private Sub btnAddDarkCover_Click(sender As Object, e As EventArgs) Handles btnAddDarkCover.Click

        Try
            With cvCanvas.cvPaint
                .MakingChange = True

                .AddAnnotation(Enums.ObjectModes.Rectangle, Color.Black, 1, Drawing2D.DashStyle.Solid, .Image.Width, .Image.Height, Color.Black)
                ' The position at 0,0 and BackOpacity 70 are set between IsLoading True and False.
                ' They are then applied by a single RebuildCurrent call before MakingChange is
                ' cleared.
                .CurrentAnnotator.IsLoading = True
                .CurrentAnnotator.Object_X = 0
                .CurrentAnnotator.Object_Y = 0
                .CurrentAnnotator.BackOpacity = 70
                .CurrentAnnotator.IsLoading = False

                .RebuildCurrent()
                .MakingChange = False
                ' The history entry has Nothing as its old state and a copy of the new layer from
                ' CopyOldID as its new state, then the canvas bitmap is assembled again.
                .AddHistory(Enums.ActionTypes.AddedNewLayer, Nothing, .CurrentAnnotator.CopyOldID)
                .AssembleBitmap(False)
            End With
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Stretches the current annotation over the whole image, placing it at 0,0 with the image's
    ''' height and width.
    ''' </summary>
    Private Sub btnFitToProject_Click(sender As Object, e As EventArgs) Handles btnFitToProject.Click
        Try
            With cvCanvas.cvPaint
                ' The copy must be taken before any property changes so that the ChangeProperties
                ' entry holds the state from before the stretch.
                Dim old As Annotater = .CurrentAnnotator.CopyOldID
                .CurrentAnnotator.IsLoading = True
                ' KeepRatio is turned off first so that setting the height and then the width
                ' leaves both exactly as set.
                .CurrentAnnotator.KeepRatio = False
                .CurrentAnnotator.ObjectHeight = .Image.Height
                .CurrentAnnotator.ObjectWidth = .Image.Width
                .CurrentAnnotator._Redraw = True
                .CurrentAnnotator.Object_X = 0
                .CurrentAnnotator.Object_Y = 0
                .CurrentAnnotator.IsLoading = False
                .AddHistory(Enums.ActionTypes.ChangeProperties, old, .CurrentAnnotator.CopyOldID)
            End With
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The left and right quote marks come from separate embedded SVG resources and get distinct
    ''' titles.
    ''' </summary>
    Private Sub btnInsertLeftQ_Click(sender As Object, e As EventArgs) Handles btnInsertLeftQ.Click
        cvCanvas.cvPaint.AddSvgAnnotation(My.Resources.quote_left, "Quote Left")
    End Sub
    Private Sub btnInsertRightQ_Click(sender As Object, e As EventArgs) Handles btnInsertRightQ.Click
        cvCanvas.cvPaint.AddSvgAnnotation(My.Resources.get_quote, "Quote Right")
    End Sub


    Private Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click
        RaiseEvent Activate()
    End Sub
    Private Sub btnDetails_Click(sender As Object, e As EventArgs) Handles btnDetails.Click
        RaiseEvent Details()
    End Sub
    Private Sub btnCheckForUpdate_Click(sender As Object, e As EventArgs) Handles btnCheckForUpdate.Click
        RaiseEvent RunUpdate()
    End Sub
    Private Sub btnAbout_Click(sender As Object, e As EventArgs) Handles btnAbout.Click
        RaiseEvent AboutMe()
    End Sub


    ''' <summary>
    ''' Each help item passes a web address to Process.Start, which hands it to the system's default
    ''' handler. btnTelvaLin_Click serves two buttons that open the same page.
    ''' </summary>
    Private Sub btnVideoTuts_Click(sender As Object, e As EventArgs) Handles btnVideoTuts.Click
        System.Diagnostics.Process.Start("https://www.paintvendor.example/videos/")
    End Sub

    Private Sub btnHelpContent_Click(sender As Object, e As EventArgs) Handles btnHelpContent.Click
        System.Diagnostics.Process.Start("https://www.paintvendor.example/help/")
    End Sub
    Private Sub btnTemplateCenter_Click(sender As Object, e As EventArgs) Handles btnTemplateCenter.Click
        System.Diagnostics.Process.Start("https://www.paintvendor.example/graphic_templates/")
    End Sub
    Private Sub btnGraphicDesigner_Click(sender As Object, e As EventArgs) Handles btnGraphicDesigner.Click
        System.Diagnostics.Process.Start("https://www.paintvendor.example/graphic-designer/")
    End Sub
    Private Sub btnTelvaLin_Click(sender As Object, e As EventArgs) Handles btnTelvaLin.Click, btnMSTech.Click
        System.Diagnostics.Process.Start("https://www.paintvendor.example")
    End Sub

    ''' <summary>
    ''' Zoom in and zoom out step the zoom editor's value by 5 in either direction. Both cvCanvas
    ''' and its cvPaint must exist, or the click does nothing.
    ''' </summary>
    Private Sub btnZoomIn_Click(sender As Object, e As EventArgs) Handles btnZoomIn.Click
        If cvCanvas IsNot Nothing Then
            If cvCanvas.cvPaint IsNot Nothing Then
                With cvCanvas.tbZoomDev
                    .EditValue += 5
                End With
            End If
        End If
    End Sub

    Private Sub btnZoomOut_Click(sender As Object, e As EventArgs) Handles btnZoomOut.Click
        If cvCanvas IsNot Nothing Then
            If cvCanvas.cvPaint IsNot Nothing Then
                With cvCanvas.tbZoomDev
                    .EditValue -= 5
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shared by the button and the menu item, this handler sets the zoom editor to 100.
    ''' </summary>
    Private Sub btnZoom100_Click(sender As Object, e As EventArgs) Handles btnZoom100.Click, Zoom100ToolStripMenuItem.Click
        If cvCanvas IsNot Nothing Then
            If cvCanvas.cvPaint IsNot Nothing Then
                cvCanvas.tbZoomDev.EditValue = 100
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shared by the button and the menu item; fitting is delegated to cvCanvas.ZoomFit under the
    ''' same existence checks as the other zoom items.
    ''' </summary>
    Private Sub btnZoomFit_Click(sender As Object, e As EventArgs) Handles btnZoomFit.Click, ZoomFirToolStripMenuItem.Click
        If cvCanvas IsNot Nothing Then
            If cvCanvas.cvPaint IsNot Nothing Then
                cvCanvas.ZoomFit()
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler serves the seven top-level menus, so the same CheckMenuStatus call runs
    ''' whichever of them is clicked.
    ''' </summary>
    Private Sub mnuFile_Click(sender As Object, e As EventArgs) Handles mnuFile.Click, mnuEdit.Click, mnuLayers.Click, mnuDraw.Click, mnuSvgImage.Click, mnuQuotes.Click, mnuHelp.Click
        CheckMenuStatus()
    End Sub

    ''' <summary>
    ''' Only an annotation of type Image is restored to its original size; other types, or no
    ''' current annotation, are ignored.
    ''' </summary>
    Private Sub RestoreOriginalSizeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RestoreOriginalSizeToolStripMenuItem.Click

        Try
            If cvCanvas.cvPaint.CurrentAnnotator IsNot Nothing Then
                If cvCanvas.cvPaint.CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Image Then
                    cvCanvas.RestoreOriginalSize()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The rating item uses the same argument set as the stars, including the 100 by 65 size pair.
    ''' </summary>
    Private Sub RatingProgressToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RatingProgressToolStripMenuItem.Click
        cvCanvas.cvPaint.AddAnnotation(Enums.ObjectModes.Rating, Color.FromArgb(38, 38, 38), 1, Drawing2D.DashStyle.Solid, 100, 65, Color.FromArgb(100, 100, 100))
    End Sub

    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
    End Sub


End Class
