' Part of the Annotater class that paints two object kinds into the cached _builtImage: a
' speech-balloon point marker and a star or bar rating. It also maps the object's mode and flags
' to small tinted icons and display names, builds random identifiers, and cuts pixels out of
' images with a mask. DrawPoint and DrawRating each paint on a fresh bitmap of ObjectWidth by
' ObjectHeight and keep a clone in _builtImage, because the bitmap is disposed when its Using
' block ends. SetMask and SetMaskR turn a mask image into a flat-colored bitmap through Overlay
' and doRecolorImage, then pass it to ApplyMask. ApplyMask clears each main-image pixel whose mask
' pixel equals a key color exactly.
Imports System.Collections.Generic
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Math
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraRichEdit.Export.Rtf
Imports DevExpress.XtraRichEdit.Model
Imports DevExpress.XtraTreeList.Nodes
Imports HtmlRenderer
Imports FENTEDOR.ExtendedPaint.Enums
Imports FENTEDOR.ExtendedPaint.Filters
Imports FENTEDOR.ExtendedPaint.ImageToolsExtended

Partial Public Class Annotater



#Region "Drawing"

	''' <summary>
	''' Draws an ellipse speech balloon with a tail, used as a point marker. The balloon is inset 5%
	''' from the left and top, 90% of the width wide and 70% of the height tall, and the tail fills
	''' the lower 30%. For a 100 x 80 object the balloon sits at (5, 4), is 90 x 56, and its tail is
	''' 24 long. BubbleWidth ends as 25 because of the later assignment.
	''' </summary>
	Public Sub DrawPoint()
		Using bX As New Bitmap(CInt(ObjectWidth), CInt(ObjectHeight))
			Using gfx As Graphics = Graphics.FromImage(bX)
				gfx.CompositingQuality = CompositingQuality.HighQuality
				gfx.InterpolationMode = InterpolationMode.HighQualityBicubic
				gfx.CompositingMode = CompositingMode.SourceOver
				gfx.PixelOffsetMode = PixelOffsetMode.Default
				Dim b As New SpeechBalloon
				b.BubbleWidth = ObjectWidth

				b.Width = ObjectWidth * 0.9
				b.Left = 0.05 * ObjectWidth
				b.Top = 0.05 * ObjectHeight
				b.Height = ObjectHeight * 0.7
				b.BorderColor = BorderColor
				gfx.SmoothingMode = SmoothingMode.HighQuality
				' Turns the 0..100 BackOpacity percentage into an alpha byte; 50 gives
				' CByte(127.5) = 128. A value above 100 overflows CByte. A transparent fill color
				' leaves FillColor at whatever SpeechBalloon sets by default.
				If ShapeFillColor <> Color.Transparent Then b.FillColor = Color.FromArgb(CByte((BackOpacity / 100) * 255), ShapeFillColor)
				b.Text = ""
				b.Shape = BalloonShape.Ellipse
				b.RectangleCornerRadius = Radius
				b.BubbleSize = 5
				b.BubbleSmoothness = 0.5F
				b.BubbleWidth = 25
				b.TailBaseWidth = 25
				b.TailLength = ObjectHeight * 0.3
				b.TailRotation = 145
				b.TailVisible = True
				b.Draw(gfx)
				' The clone is stored because bX is disposed at End Using.
				_builtImage = CType(bX.Clone, Bitmap)
			End Using
		End Using
	End Sub
    ''' <summary>
    ''' Paints either five stars (RatingMode) or a colored progress bar with a percentage label. Any
    ''' exception is caught and ignored, so on failure _builtImage keeps its previous image.
    ''' </summary>
    Public Sub DrawRating()
        Try


            Using bX As New Bitmap(CInt(ObjectWidth), CInt(ObjectHeight))

                Using gfx As Graphics = Graphics.FromImage(bX)
                    If RatingMode Then
                        Dim n As Integer
                        ' Number of filled stars, rounded down: 70 gives 3.5, which becomes 3; 100
                        ' gives 5; anything below 20 gives 0.
                        n = Math.Floor(RatingPorgress / 100 * 5)
                        ' Both stars come from one SVG resource whose "_color_" placeholder is
                        ' replaced by a hex color, rendered at ObjectHeight. bImg is the empty
                        ' star in RatingBackColor and fImg is the filled star in RatingColor.
                        Dim bImg As Image = ImageTools.Convertor.ImageFromSvg(My.Resources.base_star.Replace("_color_", FENTEDOR.Colors.ColorHelper.ColorToHEX(RatingBackColor.ToColor())), ObjectHeight)
                        Dim fImg As Image = ImageTools.Convertor.ImageFromSvg(My.Resources.base_star.Replace("_color_", FENTEDOR.Colors.ColorHelper.ColorToHEX((RatingColor.ToColor))), ObjectHeight)
                        ' Both images get the same rotation so filled and empty stars match.
                        ' Angles other than 90, 180 and 270 leave them upright.
                        If RotateAngle = 90 Then
                            bImg.RotateFlip(RotateFlipType.Rotate90FlipNone)
                            fImg.RotateFlip(RotateFlipType.Rotate90FlipNone)
                        ElseIf RotateAngle = 180 Then
                            bImg.RotateFlip(RotateFlipType.Rotate180FlipNone)
                            fImg.RotateFlip(RotateFlipType.Rotate180FlipNone)
                        ElseIf RotateAngle = 270 Then
                            bImg.RotateFlip(RotateFlipType.Rotate270FlipNone)
                            fImg.RotateFlip(RotateFlipType.Rotate270FlipNone)
                        End If
                        ' Stars step right by ObjectHeight plus a 2-pixel gap, so at height 20
                        ' they start at x = 0, 22, 44, 66 and 88. Whatever falls past ObjectWidth
                        ' is clipped by the bitmap.
                        For i = 0 To 4
                            ' The first n stars are drawn filled and the rest empty.
                            If n > 0 AndAlso i < n Then
                                gfx.DrawImage(fImg, New Point((i * ObjectHeight) + (i * 2), 0))
                            Else
                                gfx.DrawImage(bImg, New Point((i * ObjectHeight) + (i * 2), 0))
                            End If
                        Next
                        bImg.Dispose()
                        fImg.Dispose()
                    Else
                        ' Bar mode: the whole object is first filled with RatingBackColor, so a
                        ' progress outside 0..100 shows only this background.
                        gfx.FillRectangle(New SolidBrush(RatingBackColor.ToColor()), 0, 0, ObjectWidth, ObjectHeight)
                        If RatingPorgress >= 0 AndAlso RatingPorgress <= 100 Then
                            ' Bar length in pixels, converted to Integer: 40% of a 200-pixel-wide
                            ' object gives 80.
                            Dim w As Integer = RatingPorgress / 100 * ObjectWidth
                            ' The bar color is chosen by band, with each band including its upper
                            ' bound: up to 25, 26 to 50, 51 to 75 and 76 to 99. Exactly 100 gets a
                            ' color of its own.
                            If RatingPorgress <= 25 Then
                                gfx.FillRectangle(New SolidBrush(Color.FromArgb(239, 64, 67)), 0, 0, w, ObjectHeight)
                            ElseIf RatingPorgress <= 50 Then
                                gfx.FillRectangle(New SolidBrush(Color.FromArgb(249, 177, 0)), 0, 0, w, ObjectHeight)
                            ElseIf RatingPorgress <= 75 Then
                                gfx.FillRectangle(New SolidBrush(Color.Yellow) , 0, 0, w, ObjectHeight)
                            ElseIf RatingPorgress <= 99 Then
                                gfx.FillRectangle(New SolidBrush(Color.FromArgb(221, 255, 0)) , 0, 0, w, ObjectHeight)
                            Else
                                gfx.FillRectangle(New SolidBrush(Color.FromArgb(115, 195, 84)) , 0, 0, w, ObjectHeight)
                            End If
                            Dim sf As New StringFormat With
                                    {
                                        .Alignment = StringAlignment.Center,
                                        .LineAlignment = StringAlignment.Center
                                    }
                            gfx.SmoothingMode = SmoothingMode.HighQuality
                            gfx.TextRenderingHint = TextRenderingHint.AntiAlias
                            ' The "NN%" label is centered horizontally and vertically in a
                            ' rectangle moved down by 6% of the height. Its Tahoma size is 40% of
                            ' ObjectHeight.
                            gfx.DrawString(RatingPorgress & "%", New Font("Tahoma", ObjectHeight * 0.4) , New SolidBrush(Color.Black), New Rectangle(0, CInt(ObjectHeight * 0.06) , ObjectWidth, ObjectHeight), sf)

                        End If
                    End If
                    ' Cloned because bX is disposed when the Using block ends.
                    _builtImage = bX.Clone
                End Using
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resets both current scale factors to 1.
    ''' </summary>
    Public Sub SetScale()
        _CurrentScaleX = 1
        _CurrentScaleY = 1
    End Sub

    ''' <summary>
    ''' Returns the bounding box of every point in the path, padded. Left and top move out by 5, and
    ''' width and height grow by 15, so the box extends 5 past the minimum and 10 past the maximum.
    ''' Points with X from 10 to 50 give X = 5 and Width = 55, covering 5 to 60. An empty path makes
    ''' Min throw.
    ''' </summary>
    Private Function AdjustPath(gPath As GraphicsPath) As RectangleF
        Dim lx As New List(Of Single)
        Dim ly As New List(Of Single)
        For Each E As PointF In gPath.PathData.Points
            lx.Add(E.X)
            ly.Add(E.Y)
        Next
        Return New RectangleF(lx.Min - 5, ly.Min - 5, lx.Max - lx.Min + 15, ly.Max - ly.Min + 15)
    End Function

    ''' <summary>
    ''' Horizontal extent of the PolyLine points, max X minus min X. An empty PolyLine makes Min
    ''' throw. With no As clause the result is typed Object.
    ''' </summary>
    Public Function GetWidth()
        Dim lx As New List(Of Single)
        For I = 0 To PolyLine.Count - 1
            lx.Add(PolyLine(I).X)
        Next
        Return lx.Max - lx.Min
    End Function

    ''' <summary>
    ''' Vertical extent of the PolyLine points, computed the same way as GetWidth and failing the
    ''' same way when PolyLine is empty.
    ''' </summary>
    Public Function GetHeight()
        Dim ly As New List(Of Single)
        For I = 0 To PolyLine.Count - 1
            ly.Add(PolyLine(I).Y)
        Next
        Return ly.Max - ly.Min
    End Function


#End Region


#Region "Images"

    ''' <summary>
    ''' Picks a 16-pixel icon from SVG resources by object mode and tints it with the given color.
    ''' Curve and Bezier share one icon. A mode without a case passes Nothing to ColorOverlay.
    ''' </summary>
    Public Function GetTypeImage(ByVal color As Color) As System.Drawing.Image
        Dim _Image As System.Drawing.Image = Nothing
        Select Case Me.AnnotaterType
            Case ObjectModes.Arrow_1
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Arrow, 16)
            Case ObjectModes.BalloonBubble
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Balloon1, 16)
            Case ObjectModes.BalloonEllipse
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Balloon2, 16)
            Case ObjectModes.BalloonRectangle
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Balloon0, 16)
            Case ObjectModes.Barcode
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.QRCode, 16)
            Case ObjectModes.Circle
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Circle, 16)
            Case ObjectModes.Diamond
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Diamond, 16)
            Case ObjectModes.Ellipse
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.ellipse, 16)
            Case ObjectModes.Hexagon
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Hexagon, 16)
            Case ObjectModes.Line
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Line, 16)
            Case ObjectModes.Parallelogram
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Parallelpgram, 16)
            Case ObjectModes.Pentagon
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Pentagon, 16)
            Case ObjectModes.PolyLine
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Polyline, 16)
            Case ObjectModes.Rectangle
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Rectangle, 16)
            Case ObjectModes.Star_5C1
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Star51_1, 16)
            Case ObjectModes.Star_4C
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Star4, 16)
            Case ObjectModes.Star_2
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Star6, 16)
            Case ObjectModes.Star_3
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.StartCustom, 16)
            Case ObjectModes.Star_5C2
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Star51, 16)
            Case ObjectModes.Trapezius_1
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Trapezoid0, 16)
            Case ObjectModes.Trapezius_2
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Trapezoid1, 16)
            Case ObjectModes.Trapezius_3
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Trapezoid2, 16)
            Case ObjectModes.Triangle_1
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Triangle, 16)
            Case ObjectModes.Triangle_2
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Triangle2, 16)
            Case ObjectModes.Triangle_3
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Triangle1, 16)
            Case ObjectModes.Text
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Text1, 16)
            Case ObjectModes.Image
                ' An Image object counts as vector when SvgImage holds non-blank text; a null,
                ' empty or whitespace-only string falls to the raster icon.
                If Me.SvgImage IsNot Nothing AndAlso Me.SvgImage.Trim <> "" Then
                    _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.vector, 16)
                Else
                    _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Image, 16)
                End If
            Case ObjectModes.Curve
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Curve1, 16)
            Case ObjectModes.Bezier
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Curve1, 16)
            Case ObjectModes.Path
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.FreeHand, 16)
            Case ObjectModes.Banner_1
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Banner, 16)
            Case ObjectModes.Banner_2
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Banner1, 16)
            Case ObjectModes.Rating
                _Image = ImageToolsExtended.ConvertSvgPng(My.Resources.Progress, 16)
            Case Else
                _Image = Nothing
        End Select

        Return ImageTools.Filters.ColorOverlay(_Image, color)
    End Function

    ''' <summary>
    ''' Returns the category label shown for the layer. Several modes share one label, such as every
    ''' star variant giving "Star". Modes without a case, Rating included, return an empty string.
    ''' </summary>
    Public Function GetLayerType() As String
        Select Case Me.AnnotaterType
            Case ObjectModes.Arrow_1
                Return ("Arrow")
            Case ObjectModes.BalloonBubble
                Return ("Speech Balloon")
            Case ObjectModes.BalloonEllipse
                Return ("Speech Balloon")
            Case ObjectModes.BalloonRectangle
                Return ("Speech Balloon")
            Case ObjectModes.Barcode
                Return ("QR Code")
            Case ObjectModes.Circle
                Return ("Circle")
            Case ObjectModes.Diamond
                Return ("Diamond")
            Case ObjectModes.Ellipse
                Return ("Ellipse")
            Case ObjectModes.Hexagon
                Return ("Hexagon")
            Case ObjectModes.Line
                Return ("Line")
            Case ObjectModes.Parallelogram
                Return ("Parallelogram")
            Case ObjectModes.Pentagon
                Return ("Pentagon")
            Case ObjectModes.PolyLine
                Return ("PolyLine")
            Case ObjectModes.Rectangle
                Return ("Rectangle")
            Case ObjectModes.Star_5C1
                Return ("Star")
            Case ObjectModes.Star_4C
                Return ("Star")
            Case ObjectModes.Star_2
                Return ("Star")
            Case ObjectModes.Star_3
                Return ("Star")
            Case ObjectModes.Star_5C2
                Return ("Star")
            Case ObjectModes.Trapezius_1
                Return ("Trapezoid")
            Case ObjectModes.Trapezius_2
                Return ("Trapezoid")
            Case ObjectModes.Trapezius_3
                Return ("Trapezoid")
            Case ObjectModes.Triangle_1
                Return ("Triangle")
            Case ObjectModes.Triangle_2
                Return ("Triangle")
            Case ObjectModes.Triangle_3
                Return ("Triangle")
            Case ObjectModes.Text
                Return ("Text")
            Case ObjectModes.Image
                ' The vector label needs both a non-null SvgImage and IsSVG. The number of colors
                ' in SvgObject.ColorList goes into the text, so 3 gives "Vector Image [3 color(s)
                ' found]".
                If Me.SvgImage IsNot Nothing AndAlso Me.IsSVG Then
                    If Me.SvgObject.ColorList.Count > 0 Then
                        Return String.Format("Vector Image [{0} color(s) found]", Me.SvgObject.ColorList.Count)
                    Else
                        Return "Vector Image (No color found)"
                    End If
                Else
                    Return ("Raster Image")
                End If
            Case ObjectModes.Curve
                Return ("Curve")
            Case ObjectModes.Bezier
                Return ("Curve")
            Case ObjectModes.Path
                Return ("Path")
            Case ObjectModes.Banner_1
                Return ("Banner")
            Case ObjectModes.Banner_2
                Return ("Banner")
            Case Else
                Return ("")
        End Select
    End Function

    ''' <summary>
    ''' Mask code: 1 when this object has an active mask of either style, 2 when it only serves as a
    ''' mask, and 0 otherwise. IsMaskActive is tested first, so it wins when both flags are set.
    ''' </summary>
    Public Function MaskState() As Integer
        If Me.IsMaskActive Then
            If Me.MaskStyle = CombineMode.Replace Then
                Return 1
            Else
                Return 1
            End If
        Else
            If Me.IsUsedAsMask Then
                Return 2
            Else
                Return 0
            End If
        End If
    End Function

    ''' <summary>
    ''' AnnotaterType is converted implicitly to String, which yields the enum's numeric value, not
    ''' its name.
    ''' </summary>
    Public Function LayerType() As String
        Return Me.AnnotaterType
    End Function

    ''' <summary>
    ''' Follows the same branches as MaskState to choose an icon. Substract and NoMask are used
    ''' directly as bitmap resources, while the other two are rendered from SVG at 16 pixels.
    ''' </summary>
    Public Function MaskStateImage(ByVal color As Color) As System.Drawing.Image
        Dim image As Image = Nothing
        If Me.IsMaskActive Then
            If Me.MaskStyle = CombineMode.Replace Then
                image = ImageToolsExtended.ConvertSvgPng(My.Resources.mask, 16)
            Else
                image = My.Resources.Substract
            End If
        Else
            If Me.IsUsedAsMask Then
                image = ImageToolsExtended.ConvertSvgPng(My.Resources.maskCover, 16)
            Else
                image = My.Resources.NoMask
            End If
        End If

        Return ImageTools.Filters.ColorOverlay(image, color)
    End Function

    ''' <summary>
    ''' Shows the hidden icon when SkipBuild is set and the visible icon otherwise.
    ''' </summary>
    Public Function VisibilityImage(ByVal color As Color) As System.Drawing.Image
        Dim image As Image = Nothing
        If Me.SkipBuild Then
            image = ImageToolsExtended.ConvertSvgPng(My.Resources.Hide, 16)
        Else
            image = ImageToolsExtended.ConvertSvgPng(My.Resources.Show, 16)
        End If
        Return ImageTools.Filters.ColorOverlay(image, color)
    End Function

    ''' <summary>
    ''' Lock or unlock icon chosen by Locked, tinted with the given color.
    ''' </summary>
    Public Function LockState(ByVal color As Color) As System.Drawing.Image
        Dim image As Image = Nothing
        If Me.Locked Then
            image = ImageToolsExtended.ConvertSvgPng(My.Resources.Lock, 16)
        Else
            image = ImageToolsExtended.ConvertSvgPng(My.Resources.Unlock, 16)
        End If
        Return ImageTools.Filters.ColorOverlay(image, color)
    End Function
    ''' <summary>
    ''' 20 random characters in dash-separated groups of five, such as "XXXXX-XXXXX-XXXXX-XXXXX" (23
    ''' characters).
    ''' </summary>
    Public Function NewID()
        Return GenerateID(20, False)
    End Function
    ''' <summary>
    ''' Builds a random string from 36 digits and uppercase letters using VB's Rnd, reseeded from
    ''' the system timer by Randomize. A dash follows every fifth character except the last. In
    ''' trial mode five characters are dropped and "TRIAL-" is put in front, so a length of 20
    ''' yields "TRIAL-XXXXX-XXXXX-XXXXX", still 23 characters.
    ''' </summary>
    Public Function GenerateID(ByVal vLength As Integer, Optional ByVal vTrial As Boolean = False) As String
        Dim cntr
        Dim numb, out1, tot
        Const SourceChars = "1234567890ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        tot = Len(SourceChars)
        out1 = vLength
        Randomize()
        Dim str As String = ""
        If vTrial Then
            out1 -= 5
            For cntr = 1 To out1
                ' Rnd is in [0, 1), so numb runs from 1 to 36, which fits Mid's 1-based indexing.
                numb = Int((tot * Rnd) + 1)
                str = str & Mid(SourceChars, numb, 1)
                ' With out1 = 20, dashes follow characters 5, 10 and 15 but not 20, so the string
                ' never ends in a dash.
                If ((cntr Mod 5) = 0) And (cntr <> out1) Then str = str & "-"
            Next
            str = "TRIAL-" & str
        Else
            For cntr = 1 To out1
                numb = Int((tot * Rnd) + 1)
                str = str & Mid(SourceChars, numb, 1)
                If ((cntr Mod 5) = 0) And (cntr <> out1) Then str = str & "-"
            Next
        End If
        Return str
    End Function
    ''' <summary>
    ''' Same random draw as GenerateID, without dashes or a trial prefix; the result is exactly
    ''' vLength characters.
    ''' </summary>
    Public Function GenerateCode(ByVal vLength As Integer) As String
        Dim cntr
        Dim numb, out1, tot
        Const SourceChars = "1234567890ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        tot = Len(SourceChars)
        out1 = vLength
        Randomize()
        Dim str As String = ""
        For cntr = 1 To out1
            numb = Int((tot * Rnd) + 1)
            str = str & Mid(SourceChars, numb, 1)
        Next
        Return str
    End Function

#End Region


#Region "Drawing Effects"

    ''' <summary>
    ''' Setting Jitter rebuilds the image at once unless _Redraw is off or the object is still
    ''' loading.
    ''' </summary>
    Public Property Jitter() As Integer
        Get
            Return _Jitter
        End Get
        Set(ByVal value As Integer)
            _Jitter = value
            If _Redraw AndAlso Not Me.IsLoading Then Me.BuildImage(False)
        End Set
    End Property
    ''' <summary>
    ''' The parameter _builtImage hides the class field, so the argument is recolored, not the
    ''' cached image. Recoloring works on a clone so the caller's image stays unchanged.
    ''' </summary>
    Public Function Overlay(ByVal _Color As Color, _builtImage As Image) As Image
        Dim tmpImg As Bitmap = CType(_builtImage.Clone, Bitmap)
        Dim recolored As Bitmap = doRecolorImage(tmpImg, _Color)
        tmpImg.Dispose()
        Return recolored
    End Function

#End Region


#Region "Mask Tool"

    ''' <summary>
    ''' Returns Nothing when there is no main image. The mask is recolored blue and then black and
    ''' passed through AlphaMask with Transparent and Red. Main pixels are then cleared wherever the
    ''' mask pixel exactly equals Color.Transparent's ARGB value.
    ''' </summary>
    Public Function SetMask(ByVal _MainImage As Image, ByVal _MaskImage As Image)
        If _MainImage Is Nothing Then
            Return Nothing
        End If
        Dim maskClone As Image = CType(_MaskImage.Clone, Image)
        Dim overlaid = Overlay(Color.Blue, maskClone)
        maskClone.Dispose()
        Dim tmpOverlay = doRecolorImage(overlaid, Color.Black)
        ' The intermediate is disposed only when doRecolorImage returned a new bitmap, so an image
        ' it returned as-is stays usable.
        If tmpOverlay IsNot overlaid Then overlaid.Dispose()

        tmpOverlay.Filters.AlphaMask(Color.Transparent, Color.Red)

        ' The mask is copied before its source is disposed. The main image is wrapped in a new
        ' Bitmap, so the caller's image is not changed and the copy is returned.
        Using maskBmp As Bitmap = CType(tmpOverlay.Clone, Bitmap)
            tmpOverlay.Dispose()
            Return ApplyMask(New Bitmap(_MainImage), maskBmp, Color.Transparent)
        End Using
    End Function

    ''' <summary>
    ''' Like SetMask but without the Nothing check or the AlphaMask step. It keys on exact opaque
    ''' black, so main pixels under mask pixels that doRecolorImage left black are cleared. With no
    ''' As clause the result is typed Object.
    ''' </summary>
    Public Function SetMaskR(ByVal _MainImage As Image, ByVal _MaskImage As Image)
        Dim maskClone As Image = CType(_MaskImage.Clone, Image)
        Dim overlaid = Overlay(Color.Blue, maskClone)
        maskClone.Dispose()
        Dim tmpOverlay = doRecolorImage(overlaid, Color.Black)
        If tmpOverlay IsNot overlaid Then overlaid.Dispose()
        Using maskBmp As Bitmap = CType(tmpOverlay.Clone, Bitmap)
            tmpOverlay.Dispose()
            Return ApplyMask(New Bitmap(_MainImage), maskBmp, Color.Black)
        End Using
    End Function

    ''' <summary>
    ''' Compares the two bitmaps pixel by pixel, top-left aligned, through FastPix flat arrays
    ''' indexed row * width + col. Only the overlap of both sizes is visited: a 100 x 80 image with
    ''' a 50 x 120 mask covers rows 0 to 79 and columns 0 to 49. Matching pixels are set
    ''' transparent, and the same bImg instance is returned.
    ''' </summary>
    Public Function ApplyMask(ByVal bImg As Bitmap, ByVal bMask As Bitmap, ByVal maskColor As Color) As Image
        Dim width = bImg.Width
        Dim height = bImg.Height

        Dim maskWidth = bMask.Width
        Dim maskHeight = bMask.Height

        Dim maskClrARG = maskColor.ToArgb
        Dim trnspArgb = Color.Transparent.ToArgb

        Using _pfb As New FastPix(bImg, False), _pfm As New FastPix(bMask, False)

            Dim pbuff = _pfb.PixelArray
            Dim pmask = _pfm.PixelArray

            ' tempWidth bounds the rows and tempHeight bounds the columns; each is the smaller
            ' size of the two bitmaps.
            Dim tempWidth = Min(height, maskHeight)
            Dim tempHeight = Min(width, maskWidth)

            For row = 0 To tempWidth - 1
                For col = 0 To tempHeight - 1
                    Dim index = row * width + col
                    Dim maskIdx = row * maskWidth + col
                    If pmask(maskIdx) = maskClrARG Then
                        pbuff(index) = trnspArgb
                    End If
                Next col
            Next row
        End Using

        Return bImg
    End Function
    ''' <summary>
    ''' Same keying, but the mask's top-left is placed at offset in image coordinates. Every mask
    ''' pixel is visited and those landing outside the image are skipped. With offset (-10, 5), mask
    ''' pixel (0, 0) maps to image column -10 and is ignored.
    ''' </summary>
    Public Function ApplyMask(ByVal bImg As Bitmap, ByVal bMask As Bitmap, ByVal maskColor As Color, ByVal offset As Point) As Image
        Dim width = bImg.Width
        Dim height = bImg.Height

        Dim maskWidth = bMask.Width
        Dim maskHeight = bMask.Height

        Dim maskClrARG = maskColor.ToArgb
        Dim trnspArgb = Color.Transparent.ToArgb

        Using _pfb As New FastPix(bImg, False), _pfm As New FastPix(bMask, False)

            Dim pbuff = _pfb.PixelArray
            Dim pmask = _pfm.PixelArray

            Dim tempWidth = Min(height, maskHeight)
            Dim tempHeight = Min(width, maskWidth)

            For row = 0 To maskHeight - 1
                For col = 0 To maskWidth - 1
                    Dim imgRow = row + offset.Y
                    Dim imgCol = col + offset.X
                    If imgRow < 0 OrElse imgRow >= height OrElse imgCol < 0 OrElse imgCol >= width Then Continue For
                    Dim index = imgRow * width + imgCol
                    Dim maskIdx = row * maskWidth + col
                    If pmask(maskIdx) = maskClrARG Then
                        pbuff(index) = trnspArgb
                    End If
                Next col
            Next row
        End Using

        Return bImg
    End Function

#End Region

#Region "methods"

    ''' <summary>
    ''' True for any non-empty Text. A Nothing Text compares equal to "" in VB, so it returns False.
    ''' </summary>
    Public Function CanCopyText() As Boolean
        If Me.Text <> "" Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' And binds tighter than Or, and "TextType = HTML = False" evaluates to "not HTML". Text
    ''' objects therefore qualify only when they are not HTML, while the listed balloon, banner and
    ''' shape modes always qualify. Or evaluates every operand.
    ''' </summary>
    Public Function CanPasteText() As Boolean
        If Me.AnnotaterType = ObjectModes.Text AndAlso Me.TextType = eTextType.HTML = False Or  _
           Me.AnnotaterType = ObjectModes.BalloonBubble Or _
           Me.AnnotaterType = ObjectModes.BalloonEllipse Or _
           Me.AnnotaterType = ObjectModes.BalloonRectangle Or _
           Me.AnnotaterType = ObjectModes.Banner_1 Or _
           Me.AnnotaterType = ObjectModes.Banner_2 Or _
           Me.AnnotaterType = ObjectModes.Circle Or _
           Me.AnnotaterType = ObjectModes.Diamond Or _
           Me.AnnotaterType = ObjectModes.Ellipse Or _
           Me.AnnotaterType = ObjectModes.BalloonEllipse Or _
           Me.AnnotaterType = ObjectModes.Rectangle Then
            Return True
        Else

            Return False
        End If

    End Function
    ''' <summary>
    ''' Text objects cannot be renamed; all other modes can.
    ''' </summary>
    Public Function CanRename() As Boolean
        If Me.AnnotaterType = ObjectModes.Text Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Center of the object's box: X = 10 and width 40 give a center X of 30.
    ''' </summary>
    Public Function GetCenter() As PointF
        Dim p As New PointF(Me.Object_X + (Me.ObjectWidth / 2), Me.Object_Y + (Me.ObjectHeight / 2))
        Return p
    End Function

    ''' <summary>
    ''' Moves the object so its center lands on p, the inverse of GetCenter. Width and height stay
    ''' unchanged.
    ''' </summary>
    Public Sub SetCenter(ByVal p As PointF)
        Me.Object_X = p.X - (Me.ObjectWidth / 2)
        Me.Object_Y = p.Y - (Me.ObjectHeight / 2)
    End Sub

#End Region


End Class
