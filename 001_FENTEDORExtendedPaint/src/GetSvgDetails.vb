' Loads one icon's drawing data from its pack detail record and renders it as 512x512 images or as
' recoloured SVG text. That data is SVG layers, bitmap layers, colour variable lists and preview
' corner points. The loading constructor reads a SingleItem_IconDetails record, either for the
' given icon id or for the row FilterTableD returns for the pack. It decrypts the SVG texts with
' the pack serial when one is set, and falls back to built-in defaults if anything fails. Drawing
' goes through ApplyColor, which substitutes colour placeholders in SVG text, and, for images,
' ConvertSvgPng, which rasterises that text. The Paint_Thumbnail overloads stack Layer_0 to
' Layer_4 in a fixed order, with file or image previews warped in between.
' Paint_AutomaticThumbnail chooses among the drawing methods by inspecting a folder's visible
' contents.
Imports System.Collections.ObjectModel

''' <summary>
''' The default constructor and the failure path of the loading constructor give every string and
''' list a non-null value. The loading path itself can leave Thumbnail_1, Thumbnail_2 and the three
''' Image layers as Nothing, so drawing code checks those before use.
''' </summary>
<Serializable>
Public Class GetSvgDetails
    ''' <summary>
    ''' Backing field for DoubleSvg; the property only reads and writes it.
    ''' </summary>
    Private _DoubleSVG As String
    ''' <summary>
    ''' Backing field for BackTexture; the property only reads and writes it.
    ''' </summary>
    Private _Backtexture As String
    ''' <summary>
    ''' -1 means no icon details were loaded, either from the default constructor or after a failed
    ''' load.
    ''' </summary>
    Public Property ID As Integer
    ''' <summary>
    ''' Set True only when the pack lookup in the loading constructor returns a details row.
    ''' </summary>
    Public Property IsPack As Boolean
    Public Property Title As String
    ''' <summary>
    ''' Assigned before any lookup can fail, so it keeps the requested pack id even when the Catch
    ''' resets the other fields.
    ''' </summary>
    Public Property PackID As Integer
    ''' <summary>
    ''' The Paint_ methods draw Layer_0, Layer_2 and Layer_4 as fixed bitmaps. Layer_1 and Layer_3
    ''' are SVG text recoloured through ApplyColor before rasterising; in the two-colour overloads
    ''' Layer_1 takes the back colour.
    ''' </summary>
    Public Property Layer_0 As Image
    Public Property Layer_1 As String
    Public Property Layer_2 As Image
    Public Property Layer_3 As String
    Public Property Layer_4 As Image
    ''' <summary>
    ''' NormalSvg is the full icon used by the Paint_NormalView methods. DoubleSvg is the alternate
    ''' view that Paint_AutomaticThumbnail prefers when the folder has visible subfolders and
    ''' DoubleSvg is not blank.
    ''' </summary>
    Public Property NormalSvg As String
    Public Property DoubleSvg As String
        Get
            Return _DoubleSVG
        End Get
        Set(value As String)
            _DoubleSVG = value
        End Set
    End Property
    ''' <summary>
    ''' Corner points for the first preview; Nothing or an empty list means no preview is drawn
    ''' there.
    ''' </summary>
    Public Property Thumbnail_1 As List(Of PointF)
    ''' <summary>
    ''' Corner points for the second preview, drawn above the first one.
    ''' </summary>
    Public Property Thumbnail_2 As List(Of PointF)
    ''' <summary>
    ''' Kept as the raw column text; it is not parsed into points.
    ''' </summary>
    Public Property Thumbnail_3 As String
    Public Property CoverTexture As String
    Public Property CoverTransform As List(Of PointF)
    Public Property BackTexture As String
        Get
            Return _Backtexture
        End Get
        Set(value As String)
            _Backtexture = value
        End Set
    End Property
    Public Property BackTransform As List(Of PointF)
    ''' <summary>
    ''' Both default colours fall back to RGB 246,220,111 in the constructors. When loaded, they
    ''' come from "r;g;b" text, and blank text yields Color.Transparent.
    ''' </summary>
    Public Property DefaultColor As Color
    Public Property DefaultBackColor As Color
    ''' <summary>
    ''' One colour per non-blank line of the details column, in stored order.
    ''' </summary>
    Public Property Colors As List(Of Color)
    ''' <summary>
    ''' Each entry is a placeholder token, optionally followed by "|r,g,b" multipliers; see
    ''' ApplyColor. Variables serves NormalSvg, DoubleSvg, Layer_3 and Layer_1 in single-colour
    ''' drawing.
    ''' </summary>
    Public Property Variables As List(Of String)
    ''' <summary>
    ''' Used instead of Variables for Layer_1 in the two-colour overloads and, by default, in
    ''' Paint_Back and Paint_Back_Svg.
    ''' </summary>
    Public Property VariablesBack As List(Of String)
    ''' <summary>
    ''' Builds an empty icon with the same values the loading constructor assigns in its Catch,
    ''' except that PackID is -1 and IsPack is False here.
    ''' </summary>
    Sub New()
        BackTexture = ""
        BackTransform = New List(Of PointF)
        Colors = New List(Of Color)
        CoverTexture = ""
        CoverTransform = New List(Of PointF)
        DefaultBackColor = Color.FromArgb(246, 220, 111)
        DefaultColor = Color.FromArgb(246, 220, 111)
        DoubleSvg = ""
        ID = -1
        Layer_0 = Nothing
        Layer_1 = ""
        Layer_2 = Nothing
        Layer_3 = ""
        Layer_4 = Nothing
        NormalSvg = ""
        PackID = -1
        Thumbnail_1 = New List(Of PointF)
        Thumbnail_2 = New List(Of PointF)
        Thumbnail_3 = ""
        Variables = New List(Of String)
        VariablesBack = New List(Of String)
        IsPack = False
        Title = ""
    End Sub
    ''' <summary>
    ''' Passing -1 as the icon id makes the two-argument constructor find the details row through
    ''' the pack instead of reading a specific icon.
    ''' </summary>
    Sub New(_PackID As Integer)
        MyClass.New(_PackID, -1)
    End Sub
    ''' <summary>
    ''' With _IconID = -1 the details row id comes from the pack's row in tblPacksDetails; otherwise
    ''' _IconID is read directly. In both paths the pack's serial decides whether SVG text columns
    ''' are decrypted or copied as they are.
    ''' </summary>
    Sub New(_PackID As Integer, _IconID As Integer)
        ' Any exception from the lookups, decryption, image conversion or point and colour parsing
        ' lands in the Catch below.
        Try
            ' The pack record is needed only for clmSerial. A non-blank serial means the SVG text
            ' columns are stored encrypted; a blank one means plain text.
            Dim objP As New SingleItem_Pack(_PackID)
            Me.PackID = _PackID
            If _IconID = -1 Then
                ' Column 0 of the returned row holds the id of the SingleItem_IconDetails record
                ' to load.
                Dim RowIcon As DataRow = FilterTableD(tblPacksDetails, _PackID)
                If RowIcon IsNot Nothing Then
                    Me.IsPack = True
                End If
                ' If FilterTableD returned Nothing, IsPack stays False and indexing RowIcon
                ' throws, so control goes to the Catch and the icon gets default values.
                Dim ObjD As New SingleItem_IconDetails(CInt(RowIcon(0)))
                ' Encrypted branch: the DoubleSvg, Layer_1, Layer_3 and NormalSvg text passes
                ' through Decrypt with the pack serial; every other column is copied or parsed
                ' directly.
                If objP.clmSerial.Trim <> "" Then
                    'Create Object
                    Me.BackTexture = ObjD.clmBackMask
                    Me.BackTransform = GetPoints(ObjD.clmBackTransform)
                    Me.Colors = GetColors(ObjD.clmColors)
                    Me.CoverTexture = ObjD.clmFrontMask
                    Me.CoverTransform = GetPoints(ObjD.clmCoverTransform)
                    Me.DefaultBackColor = ConvertRgbStringToColor(ObjD.clmDefaultBackColor)
                    Me.DefaultColor = ConvertRgbStringToColor(ObjD.clmColor)
                    ' DBNull text columns become "" and DBNull image columns become Nothing, so
                    ' later drawing can test for empty values instead of DBNull.
                    Me.DoubleSvg = CStr(IIf(Not IsDBNull(ObjD.clmDouble), Decrypt(ObjD.clmDouble, objP.clmSerial), ""))
                    Me.ID = ObjD.ID
                    ' Byte columns are turned into Image objects by ImageFromByte; these images
                    ' stay owned by this object and are drawn repeatedly, never disposed by the
                    ' Paint_ methods.
                    Me.Layer_0 = If(Not IsDBNull(ObjD.clmLayer_0), FENTEDOR.ImageTools.Convertor.ImageFromByte(ObjD.clmLayer_0), Nothing)
                    Me.Layer_1 = CStr(IIf(Not IsDBNull(ObjD.clmLayer_1), Decrypt(ObjD.clmLayer_1, objP.clmSerial), ""))
                    Me.Layer_2 = If(Not IsDBNull(ObjD.clmLayer_2), FENTEDOR.ImageTools.Convertor.ImageFromByte(ObjD.clmLayer_2), Nothing)
                    Me.Layer_3 = CStr(IIf(Not IsDBNull(ObjD.clmLayer_3), Decrypt(ObjD.clmLayer_3, objP.clmSerial), ""))
                    Me.Layer_4 = If(Not IsDBNull(ObjD.clmLayer_4), FENTEDOR.ImageTools.Convertor.ImageFromByte(ObjD.clmLayer_4), Nothing)
                    Me.NormalSvg = Decrypt(ObjD.clmNormal, objP.clmSerial)
                    ' A DBNull point column gives Nothing rather than an empty list; the
                    ' Paint_Thumbnail overloads check for Nothing before warping a preview.
                    Me.Thumbnail_1 = If(Not IsDBNull(ObjD.clmThumb_0), GetPoints(ObjD.clmThumb_0), Nothing)
                    Me.Thumbnail_2 = If(Not IsDBNull(ObjD.clmThumb_1), GetPoints(ObjD.clmThumb_1), Nothing)
                    Me.Thumbnail_3 = ObjD.clmThumb_2
                    ' Variable lists are split per line here, so ApplyColor later receives clean,
                    ' trimmed tokens.
                    Me.Variables = GetVariables(ObjD.clmNormalVariables)
                    Me.VariablesBack = GetVariables(ObjD.clmDoubleVariables)
                    Me.Title = ObjD.clmTitle
                Else
                    Me.BackTexture = ObjD.clmBackMask
                    Me.BackTransform = GetPoints(ObjD.clmBackTransform)
                    Me.Colors = GetColors(ObjD.clmColors)
                    Me.CoverTexture = ObjD.clmFrontMask
                    Me.CoverTransform = GetPoints(ObjD.clmCoverTransform)
                    Me.DefaultBackColor = ConvertRgbStringToColor(ObjD.clmDefaultBackColor)
                    Me.DefaultColor = ConvertRgbStringToColor(ObjD.clmColor)
                    Me.DoubleSvg = CStr(IIf(Not IsDBNull(ObjD.clmDouble), ObjD.clmDouble, ""))
                    Me.ID = ObjD.ID
                    Me.Layer_0 = If(Not IsDBNull(ObjD.clmLayer_0), FENTEDOR.ImageTools.Convertor.ImageFromByte(ObjD.clmLayer_0), Nothing)
                    Me.Layer_1 = CStr(IIf(Not IsDBNull(ObjD.clmLayer_1), ObjD.clmLayer_1, ""))
                    Me.Layer_2 = If(Not IsDBNull(ObjD.clmLayer_2), FENTEDOR.ImageTools.Convertor.ImageFromByte(ObjD.clmLayer_2), Nothing)
                    Me.Layer_3 = CStr(IIf(Not IsDBNull(ObjD.clmLayer_3), ObjD.clmLayer_3, ""))
                    Me.Layer_4 = If(Not IsDBNull(ObjD.clmLayer_4), FENTEDOR.ImageTools.Convertor.ImageFromByte(ObjD.clmLayer_4), Nothing)
                    Me.NormalSvg = ObjD.clmNormal
                    Me.Thumbnail_1 = If(Not IsDBNull(ObjD.clmThumb_0), GetPoints(ObjD.clmThumb_0), Nothing)
                    Me.Thumbnail_2 = If(Not IsDBNull(ObjD.clmThumb_1), GetPoints(ObjD.clmThumb_1), Nothing)
                    Me.Thumbnail_3 = ObjD.clmThumb_2
                    Me.Variables = GetVariables(ObjD.clmNormalVariables)
                    Me.VariablesBack = GetVariables(ObjD.clmDoubleVariables)
                    Me.Title = ObjD.clmTitle
                End If
            Else
                Dim tblD As DataTable = tblPacksDetails
                ' This path reads the details of the given icon id.
                Dim ObjD As New SingleItem_IconDetails(_IconID)
                ' Encrypted branch for the icon-id path; unlike the pack path, NormalSvg is also
                ' guarded against DBNull here.
                If objP.clmSerial.Trim <> "" Then
                    'Create Object
                    Me.BackTexture = ObjD.clmBackMask
                    Me.BackTransform = GetPoints(ObjD.clmBackTransform)
                    Me.Colors = GetColors(ObjD.clmColors)
                    Me.CoverTexture = ObjD.clmFrontMask
                    Me.CoverTransform = GetPoints(ObjD.clmCoverTransform)
                    Me.DefaultBackColor = ConvertRgbStringToColor(ObjD.clmDefaultBackColor)
                    Me.DefaultColor = ConvertRgbStringToColor(ObjD.clmColor)
                    Me.DoubleSvg = CStr(IIf(Not IsDBNull(ObjD.clmDouble), Decrypt(ObjD.clmDouble, objP.clmSerial), ""))
                    Me.ID = ObjD.ID
                    Me.Layer_0 = If(Not IsDBNull(ObjD.clmLayer_0), FENTEDOR.ImageTools.Convertor.ImageFromByte(ObjD.clmLayer_0), Nothing)
                    Me.Layer_1 = CStr(IIf(Not IsDBNull(ObjD.clmLayer_1), Decrypt(ObjD.clmLayer_1, objP.clmSerial), ""))
                    Me.Layer_2 = If(Not IsDBNull(ObjD.clmLayer_2), FENTEDOR.ImageTools.Convertor.ImageFromByte(ObjD.clmLayer_2), Nothing)
                    Me.Layer_3 = CStr(IIf(Not IsDBNull(ObjD.clmLayer_3), Decrypt(ObjD.clmLayer_3, objP.clmSerial), ""))
                    Me.Layer_4 = If(Not IsDBNull(ObjD.clmLayer_4), FENTEDOR.ImageTools.Convertor.ImageFromByte(ObjD.clmLayer_4), Nothing)
                    Me.NormalSvg = CStr(IIf(Not IsDBNull(ObjD.clmNormal), Decrypt(ObjD.clmNormal, objP.clmSerial), ""))
                    Me.Thumbnail_1 = If(Not IsDBNull(ObjD.clmThumb_0), GetPoints(ObjD.clmThumb_0), Nothing)
                    Me.Thumbnail_2 = If(Not IsDBNull(ObjD.clmThumb_1), GetPoints(ObjD.clmThumb_1), Nothing)
                    Me.Thumbnail_3 = ObjD.clmThumb_2
                    Me.Variables = GetVariables(ObjD.clmNormalVariables)
                    Me.VariablesBack = GetVariables(ObjD.clmDoubleVariables)
                    Me.Title = ObjD.clmTitle
                Else
                    Me.BackTexture = ObjD.clmBackMask
                    Me.BackTransform = GetPoints(ObjD.clmBackTransform)
                    Me.Colors = GetColors(ObjD.clmColors)
                    Me.CoverTexture = ObjD.clmFrontMask
                    Me.CoverTransform = GetPoints(ObjD.clmCoverTransform)
                    Me.DefaultBackColor = ConvertRgbStringToColor(ObjD.clmDefaultBackColor)
                    Me.DefaultColor = ConvertRgbStringToColor(ObjD.clmColor)
                    Me.DoubleSvg = CStr(IIf(Not IsDBNull(ObjD.clmDouble), ObjD.clmDouble, ""))
                    Me.ID = ObjD.ID
                    Me.Layer_0 = If(Not IsDBNull(ObjD.clmLayer_0), FENTEDOR.ImageTools.Convertor.ImageFromByte(ObjD.clmLayer_0), Nothing)
                    Me.Layer_1 = CStr(IIf(Not IsDBNull(ObjD.clmLayer_1), ObjD.clmLayer_1, ""))
                    Me.Layer_2 = If(Not IsDBNull(ObjD.clmLayer_2), FENTEDOR.ImageTools.Convertor.ImageFromByte(ObjD.clmLayer_2), Nothing)
                    Me.Layer_3 = CStr(IIf(Not IsDBNull(ObjD.clmLayer_3), ObjD.clmLayer_3, ""))
                    Me.Layer_4 = If(Not IsDBNull(ObjD.clmLayer_4), FENTEDOR.ImageTools.Convertor.ImageFromByte(ObjD.clmLayer_4), Nothing)
                    Me.NormalSvg = CStr(IIf(Not IsDBNull(ObjD.clmNormal), ObjD.clmNormal, ""))
                    Me.Thumbnail_1 = If(Not IsDBNull(ObjD.clmThumb_0), GetPoints(ObjD.clmThumb_0), Nothing)
                    Me.Thumbnail_2 = If(Not IsDBNull(ObjD.clmThumb_1), GetPoints(ObjD.clmThumb_1), Nothing)
                    Me.Thumbnail_3 = ObjD.clmThumb_2
                    Me.Variables = GetVariables(ObjD.clmNormalVariables)
                    Me.VariablesBack = GetVariables(ObjD.clmDoubleVariables)
                    Me.Title = ObjD.clmTitle
                End If
            End If

        Catch ex As Exception
            ' These are the same defaults as the parameterless constructor. PackID keeps the
            ' requested id and IsPack keeps whatever was set before the failure.
            Me.BackTexture = ""
            Me.BackTransform = New List(Of PointF)
            Me.Colors = New List(Of Color)
            Me.CoverTexture = ""
            Me.CoverTransform = New List(Of PointF)
            Me.DefaultBackColor = Color.FromArgb(246, 220, 111)
            Me.DefaultColor = Color.FromArgb(246, 220, 111)
            Me.DoubleSvg = ""
            Me.ID = -1
            Me.Layer_0 = Nothing
            Me.Layer_1 = ""
            Me.Layer_2 = Nothing
            Me.Layer_3 = ""
            Me.Layer_4 = Nothing
            Me.NormalSvg = ""
            Me.Thumbnail_1 = New List(Of PointF)
            Me.Thumbnail_2 = New List(Of PointF)
            Me.Thumbnail_3 = ""
            Me.Variables = New List(Of String)
            Me.VariablesBack = New List(Of String)
            Me.Title = ""
        End Try
    End Sub

    ''' <summary>
    ''' Parses "x,y|x,y|..." into points; for example "10,20|30,40" gives (10,20) and (30,40). Blank
    ''' input yields an empty list, and blank segments are skipped, so a trailing "|" is harmless.
    ''' CInt rounds decimal text, so "10.6" becomes 11. A segment without a comma throws, and the
    ''' constructor's Catch absorbs that.
    ''' </summary>
    Private Function GetPoints(_Str As String) As List(Of PointF)
        If _Str.Trim = "" Then Return New List(Of PointF)
        Dim strSplit As String() = _Str.Split("|"c)
        Dim lstPoints As New List(Of PointF)
        For Each item In strSplit
            If item.Trim <> "" Then
                Dim strPoint As String() = item.Split(","c)
                lstPoints.Add(New PointF(CInt(strPoint(0).Trim), CInt(strPoint(1).Trim)))
            End If
        Next
        Return lstPoints
    End Function
    ''' <summary>
    ''' One "r;g;b" colour per non-blank line; leading or trailing whitespace on a line is removed
    ''' later, when ConvertRgbStringToColor trims each part.
    ''' </summary>
    Private Function GetColors(_str As String) As List(Of Color)
        Dim strSplit As String() = _str.Split(vbNewLine)
        Dim lstColors As New List(Of Color)
        For Each item In strSplit
            If item.Trim <> "" Then lstColors.Add(ConvertRgbStringToColor(item))
        Next
        Return lstColors
    End Function
    ''' <summary>
    ''' The decryption key is IconPainter.HardwareID, a hyphen and the pack serial, joined in that
    ''' order; this is called only when the serial is not blank.
    ''' </summary>
    Private Function Decrypt(_str As String, _ser As String) As String
        Return BaseTools.Security.SecurityObject.DecryptTextU(_str, IconPainter.HardwareID & "-" & _ser)
    End Function
    ''' <summary>
    ''' One trimmed token per non-blank line. Stored order is kept, which matters because ApplyColor
    ''' replaces tokens in list order.
    ''' </summary>
    Private Function GetVariables(_Str As String) As List(Of String)
        Dim lstI As New List(Of String)
        Dim strSplit As String() = _Str.Split(vbNewLine)
        For Each item In strSplit
            If item.Trim <> "" Then lstI.Add(item.Trim)
        Next
        Return lstI
    End Function
    ''' <summary>
    ''' Returns Nothing when no corner points are given, so callers skip the preview. Otherwise the
    ''' preview of _File is given to FreeTransform with the four points, and the bitmap it returns
    ''' is drawn on a new transparent 512x512 canvas at the position FourCorners(0) reports. The
    ''' caller owns and disposes the returned canvas.
    ''' </summary>
    Private Function CreateThumbnailUsingFile(_File As String, _Trans As List(Of PointF)) As Image
        If _Trans.Count = 0 Then Return Nothing
        Dim Canvas As New Bitmap(512, 512)
        Dim Graph As Graphics = Graphics.FromImage(Canvas)
        ' IconPainter.GetThumbnail produces the preview image for the file path.
        Dim Thumb As Image = IconPainter.GetThumbnail(_File)
        Dim tr As New FreeTransform
        tr.Bitmap = Thumb
        tr.FourCorners = _Trans.ToArray
        Dim PP As PointF = tr.FourCorners(0)
        Thumb = tr.Bitmap
        Graph.DrawImage(Thumb, PP)
        ' The Graphics and the transformed preview are released here; only the canvas survives the
        ' call.
        Graph.Dispose()
        Thumb.Dispose()
        Return Canvas
    End Function

    ''' <summary>
    ''' Same as CreateThumbnailUsingFile, but the preview is made from an Image the caller supplies.
    ''' </summary>
    Private Function CreateThumbnailUsingImage(_File As Image, _Trans As List(Of PointF)) As Image
        If _Trans.Count = 0 Then Return Nothing
        Dim Canvas As New Bitmap(512, 512)
        Dim Graph As Graphics = Graphics.FromImage(Canvas)
        Dim Thumb As Image = IconPainter.GetThumbnail(_File)
        Dim tr As New FreeTransform
        tr.Bitmap = Thumb
        tr.FourCorners = _Trans.ToArray
        Dim PP As PointF = tr.FourCorners(0)
        Thumb = tr.Bitmap
        Graph.DrawImage(Thumb, PP)
        Graph.Dispose()
        Thumb.Dispose()
        Return Canvas
    End Function

    ''' <summary>
    ''' Draws at the top-left corner at the image's own size, then disposes it, so the image must
    ''' not be used after this call. Nothing is ignored, so a layer whose SVG failed to rasterise is
    ''' simply left out.
    ''' </summary>
    Private Sub DrawAndDispose(_Graph As Graphics, _Img As Image)
        If _Img Is Nothing Then Return
        _Graph.DrawImage(_Img, 0, 0)
        _Img.Dispose()
    End Sub

    ''' <summary>
    ''' Returns True at the first subfolder whose attribute text, such as "Hidden, Directory", lacks
    ''' "Hidden"; a folder holding only hidden subfolders counts as having none.
    ''' </summary>
    Private Function HasSubDir(_Path As String) As Boolean
        Dim lstFiles As ReadOnlyCollection(Of String) = FileIO.FileSystem.GetDirectories(_Path)
        Dim Has As Boolean = False
        For Each fd As String In lstFiles
            If Not FileIO.FileSystem.GetDirectoryInfo(fd).Attributes.ToString.Contains("Hidden") Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Same visibility test as HasSubDir, applied to files.
    ''' </summary>
    Private Function HasFiles(_Path As String) As Boolean
        Dim lstFiles As ReadOnlyCollection(Of String) = FileIO.FileSystem.GetFiles(_Path)
        Dim Has As Boolean = False
        For Each fd As String In lstFiles
            If Not FileIO.FileSystem.GetFileInfo(fd).Attributes.ToString.Contains("Hidden") Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Collects visible files and stops once four are collected, because the count check runs after
    ''' each Add.
    ''' </summary>
    Private Function GetFiles(_Path As String) As List(Of String)
        Dim lstFiles As ReadOnlyCollection(Of String) = FileIO.FileSystem.GetFiles(_Path)
        Dim lstReturn As New List(Of String)
        For Each fd As String In lstFiles
            If Not FileIO.FileSystem.GetFileInfo(fd).Attributes.ToString.Contains("Hidden") Then
                lstReturn.Add(fd)
                If lstReturn.Count > 3 Then Exit For
            End If
        Next
        Return lstReturn
    End Function

    ''' <summary>
    ''' Returns the NormalSvg text with colour placeholders replaced; nothing is rasterised.
    ''' </summary>
    Function Paint_NormalView_Svg(_Color As Color) As String
        Return ApplyColor(Me.NormalSvg, _Color, Me.Variables)
    End Function

    ''' <summary>
    ''' Rasterises the recoloured NormalSvg so that its longer side equals _size; see ConvertSvgPng.
    ''' </summary>
    Function Paint_NormalView_Image(_Color As Color, Optional _size As Integer = 512) As Image
        Dim SvgPicture As String = ApplyColor(Me.NormalSvg, _Color, Me.Variables)
        Return ConvertSvgPng(SvgPicture, _size)
    End Function

    ''' <summary>
    ''' DoubleSvg is recoloured with Variables, not VariablesBack.
    ''' </summary>
    Function Paint_DoubleView_Svg(_Color As Color) As String
        Return ApplyColor(Me.DoubleSvg, _Color, Me.Variables)
    End Function

    Function Paint_DoubleView_Image(_Color As Color, Optional _size As Integer = 512) As Image
        Dim SvgPicture As String = ApplyColor(Me.DoubleSvg, _Color, Me.Variables)
        Return ConvertSvgPng(SvgPicture, _size)
    End Function

    ''' <summary>
    ''' Draws bottom to top: Layer_0, recoloured Layer_1, the file preview warped to Thumbnail_1,
    ''' Layer_2, recoloured Layer_3, then Layer_4. Only this overload scales Layer_0 from its full
    ''' size; the other layers here are drawn from a fixed 512x512 source region.
    ''' </summary>
    Function Paint_Thumbnail(_Path As String, _Color As Color) As Image
        Dim TBMP As New Bitmap(512, 512)
        Dim TGraph As Graphics = Graphics.FromImage(TBMP)
        If Me.Layer_0 IsNot Nothing Then
            TGraph.DrawImage(Me.Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, Me.Layer_0.Width, Me.Layer_0.Height), GraphicsUnit.Pixel)
        End If
        ' Rasterised SVG layers go through DrawAndDispose, so the temporary bitmap is freed right
        ' after drawing.
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_1, _Color, Me.Variables), 512))
        If Me.Thumbnail_1 IsNot Nothing Then
            Dim Real_Thumb As Image = CreateThumbnailUsingFile(_Path, Me.Thumbnail_1)
            If Real_Thumb IsNot Nothing Then DrawAndDispose(TGraph, Real_Thumb)
        End If
        If Me.Layer_2 IsNot Nothing Then TGraph.DrawImage(Me.Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, Me.Layer_2.Width, Me.Layer_2.Height), GraphicsUnit.Pixel)
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_3, _Color, Me.Variables), 512))
        If Me.Layer_4 IsNot Nothing Then TGraph.DrawImage(Me.Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, Me.Layer_4.Width, Me.Layer_4.Height), GraphicsUnit.Pixel)
        TGraph.Dispose()
        Return TBMP
    End Function

    ''' <summary>
    ''' Two-colour variant: Layer_1 is painted with _ColorBack through VariablesBack, and Layer_3
    ''' with _Color through Variables.
    ''' </summary>
    Function Paint_Thumbnail(_Path As String, _Color As Color, _ColorBack As Color) As Image
        Dim TBMP As New Bitmap(512, 512)
        Dim TGraph As Graphics = Graphics.FromImage(TBMP)
        If Me.Layer_0 IsNot Nothing Then
            ' The source rectangle is fixed at (0,0)-(512,512) in pixels, so the layer image is
            ' mapped pixel for pixel onto the canvas instead of being scaled from its own size.
            TGraph.DrawImage(Me.Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_1, _ColorBack, Me.VariablesBack), 512))
        If Me.Thumbnail_1 IsNot Nothing Then
            Dim Real_Thumb As Image = CreateThumbnailUsingFile(_Path, Me.Thumbnail_1)
            If Real_Thumb IsNot Nothing Then DrawAndDispose(TGraph, Real_Thumb)
        End If
        If Me.Layer_2 IsNot Nothing Then
            TGraph.DrawImage(Me.Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_3, _Color, Me.Variables), 512))
        If Me.Layer_4 IsNot Nothing Then TGraph.DrawImage(Me.Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        TGraph.Dispose()
        Return TBMP
    End Function

    ''' <summary>
    ''' Two previews: _Path_1 is warped to Thumbnail_1, then _Path_2 to Thumbnail_2 on top of it,
    ''' both below Layer_2.
    ''' </summary>
    Function Paint_Thumbnail(_Path_1 As String, _Path_2 As String, _Color As Color) As Image
        Dim TBMP As New Bitmap(512, 512)
        Dim TGraph As Graphics = Graphics.FromImage(TBMP)
        If Me.Layer_0 IsNot Nothing Then
            TGraph.DrawImage(Me.Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_1, _Color, Me.Variables), 512))
        If Me.Thumbnail_1 IsNot Nothing Then
            Dim Real_Thumb As Image = CreateThumbnailUsingFile(_Path_1, Me.Thumbnail_1)
            If Real_Thumb IsNot Nothing Then DrawAndDispose(TGraph, Real_Thumb)
        End If
        If Me.Thumbnail_2 IsNot Nothing Then
            Dim Real_Thumb As Image = CreateThumbnailUsingFile(_Path_2, Me.Thumbnail_2)
            If Real_Thumb IsNot Nothing Then DrawAndDispose(TGraph, Real_Thumb)
        End If
        If Me.Layer_2 IsNot Nothing Then
            TGraph.DrawImage(Me.Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_3, _Color, Me.Variables), 512))
        If Me.Layer_4 IsNot Nothing Then TGraph.DrawImage(Me.Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        TGraph.Dispose()
        Return TBMP
    End Function

    ''' <summary>
    ''' Two previews as in the previous overload, with Layer_1 taking _ColorBack and VariablesBack.
    ''' </summary>
    Function Paint_Thumbnail(_Path_1 As String, _Path_2 As String, _Color As Color, _ColorBack As Color) As Image
        Dim TBMP As New Bitmap(512, 512)
        Dim TGraph As Graphics = Graphics.FromImage(TBMP)
        If Me.Layer_0 IsNot Nothing Then
            TGraph.DrawImage(Me.Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_1, _ColorBack, Me.VariablesBack), 512))
        If Me.Thumbnail_1 IsNot Nothing Then
            Dim Real_Thumb As Image = CreateThumbnailUsingFile(_Path_1, Me.Thumbnail_1)
            If Real_Thumb IsNot Nothing Then DrawAndDispose(TGraph, Real_Thumb)
        End If
        If Me.Thumbnail_2 IsNot Nothing Then
            Dim Real_Thumb As Image = CreateThumbnailUsingFile(_Path_2, Me.Thumbnail_2)
            If Real_Thumb IsNot Nothing Then DrawAndDispose(TGraph, Real_Thumb)
        End If
        If Me.Layer_2 IsNot Nothing Then
            TGraph.DrawImage(Me.Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_3, _Color, Me.Variables), 512))
        If Me.Layer_4 IsNot Nothing Then TGraph.DrawImage(Me.Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        TGraph.Dispose()
        Return TBMP
    End Function

    ''' <summary>
    ''' Same stack with two previews: _Path_1 at Thumbnail_1 and _Path_2 at Thumbnail_2, with one
    ''' colour for both SVG layers.
    ''' </summary>
    Function Paint_Thumbnail(_Path_1 As String, _Path_2 As String, _Path_3 As String, _Color As Color) As Image
        Dim TBMP As New Bitmap(512, 512)
        Dim TGraph As Graphics = Graphics.FromImage(TBMP)
        If Me.Layer_0 IsNot Nothing Then
            TGraph.DrawImage(Me.Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_1, _Color, Me.Variables), 512))
        If Me.Thumbnail_1 IsNot Nothing Then
            Dim Real_Thumb As Image = CreateThumbnailUsingFile(_Path_1, Me.Thumbnail_1)
            If Real_Thumb IsNot Nothing Then DrawAndDispose(TGraph, Real_Thumb)
        End If
        If Me.Thumbnail_2 IsNot Nothing Then
            Dim Real_Thumb As Image = CreateThumbnailUsingFile(_Path_2, Me.Thumbnail_2)
            If Real_Thumb IsNot Nothing Then DrawAndDispose(TGraph, Real_Thumb)
        End If
        If Me.Layer_2 IsNot Nothing Then
            TGraph.DrawImage(Me.Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_3, _Color, Me.Variables), 512))
        If Me.Layer_4 IsNot Nothing Then TGraph.DrawImage(Me.Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        TGraph.Dispose()
        Return TBMP
    End Function

    ''' <summary>
    ''' Same as the previous overload, except that Layer_1 is painted with _ColorBack through
    ''' VariablesBack.
    ''' </summary>
    Function Paint_Thumbnail(_Path_1 As String, _Path_2 As String, _Path_3 As String, _Color As Color, _ColorBack As Color) As Image
        Dim TBMP As New Bitmap(512, 512)
        Dim TGraph As Graphics = Graphics.FromImage(TBMP)
        If Me.Layer_0 IsNot Nothing Then
            TGraph.DrawImage(Me.Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_1, _ColorBack, Me.VariablesBack), 512))
        If Me.Thumbnail_1 IsNot Nothing Then
            Dim Real_Thumb As Image = CreateThumbnailUsingFile(_Path_1, Me.Thumbnail_1)
            If Real_Thumb IsNot Nothing Then DrawAndDispose(TGraph, Real_Thumb)
        End If
        If Me.Thumbnail_2 IsNot Nothing Then
            Dim Real_Thumb As Image = CreateThumbnailUsingFile(_Path_2, Me.Thumbnail_2)
            If Real_Thumb IsNot Nothing Then DrawAndDispose(TGraph, Real_Thumb)
        End If
        If Me.Layer_2 IsNot Nothing Then TGraph.DrawImage(Me.Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_3, _Color, Me.Variables), 512))
        If Me.Layer_4 IsNot Nothing Then TGraph.DrawImage(Me.Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        TGraph.Dispose()
        Return TBMP
    End Function

    ''' <summary>
    ''' Image-based counterpart of the single-path overload; the preview comes from
    ''' CreateThumbnailUsingImage instead of a file path.
    ''' </summary>
    Function Paint_Thumbnail(_Path As Image, _Color As Color) As Image
        Dim TBMP As New Bitmap(512, 512)
        Dim TGraph As Graphics = Graphics.FromImage(TBMP)
        If Me.Layer_0 IsNot Nothing Then TGraph.DrawImage(Me.Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_1, _Color, Me.Variables), 512))
        If Me.Thumbnail_1 IsNot Nothing Then
            Dim Real_Thumb As Image = CreateThumbnailUsingImage(_Path, Me.Thumbnail_1)
            If Real_Thumb IsNot Nothing Then DrawAndDispose(TGraph, Real_Thumb)
        End If
        If Me.Layer_2 IsNot Nothing Then TGraph.DrawImage(Me.Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_3, _Color, Me.Variables), 512))
        If Me.Layer_4 IsNot Nothing Then TGraph.DrawImage(Me.Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        TGraph.Dispose()
        Return TBMP
    End Function

    ''' <summary>
    ''' Image-based counterpart of the single-path, two-colour overload.
    ''' </summary>
    Function Paint_Thumbnail(_Path As Image, _Color As Color, _ColorBack As Color) As Image
        Dim TBMP As New Bitmap(512, 512)
        Dim TGraph As Graphics = Graphics.FromImage(TBMP)
        If Me.Layer_0 IsNot Nothing Then TGraph.DrawImage(Me.Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_1, _ColorBack, Me.VariablesBack), 512))
        If Me.Thumbnail_1 IsNot Nothing Then
            Dim Real_Thumb As Image = CreateThumbnailUsingImage(_Path, Me.Thumbnail_1)
            If Real_Thumb IsNot Nothing Then DrawAndDispose(TGraph, Real_Thumb)
        End If
        If Me.Layer_2 IsNot Nothing Then TGraph.DrawImage(Me.Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_3, _Color, Me.Variables), 512))
        If Me.Layer_4 IsNot Nothing Then TGraph.DrawImage(Me.Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        TGraph.Dispose()
        Return TBMP
    End Function

    ''' <summary>
    ''' Image-based counterpart of the two-path overload; the second preview is drawn over the
    ''' first.
    ''' </summary>
    Function Paint_Thumbnail(_Path_1 As Image, _Path_2 As Image, _Color As Color) As Image
        Dim TBMP As New Bitmap(512, 512)
        Dim TGraph As Graphics = Graphics.FromImage(TBMP)
        If Me.Layer_0 IsNot Nothing Then TGraph.DrawImage(Me.Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_1, _Color, Me.Variables), 512))
        If Me.Thumbnail_1 IsNot Nothing Then
            Dim Real_Thumb As Image = CreateThumbnailUsingImage(_Path_1, Me.Thumbnail_1)
            If Real_Thumb IsNot Nothing Then DrawAndDispose(TGraph, Real_Thumb)
        End If
        If Me.Thumbnail_2 IsNot Nothing Then
            Dim Real_Thumb As Image = CreateThumbnailUsingImage(_Path_2, Me.Thumbnail_2)
            If Real_Thumb IsNot Nothing Then DrawAndDispose(TGraph, Real_Thumb)
        End If
        If Me.Layer_2 IsNot Nothing Then TGraph.DrawImage(Me.Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_3, _Color, Me.Variables), 512))
        If Me.Layer_4 IsNot Nothing Then TGraph.DrawImage(Me.Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        TGraph.Dispose()
        Return TBMP
    End Function
    ''' <summary>
    ''' Image-based counterpart of the two-path, two-colour overload.
    ''' </summary>
    Function Paint_Thumbnail(_Path_1 As Image, _Path_2 As Image, _Color As Color, _ColorBack As Color) As Image
        Dim TBMP As New Bitmap(512, 512)
        Dim TGraph As Graphics = Graphics.FromImage(TBMP)
        If Me.Layer_0 IsNot Nothing Then TGraph.DrawImage(Me.Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_1, _ColorBack, Me.VariablesBack), 512))
        If Me.Thumbnail_1 IsNot Nothing Then
            Dim Real_Thumb As Image = CreateThumbnailUsingImage(_Path_1, Me.Thumbnail_1)
            If Real_Thumb IsNot Nothing Then DrawAndDispose(TGraph, Real_Thumb)
        End If
        If Me.Thumbnail_2 IsNot Nothing Then
            Dim Real_Thumb As Image = CreateThumbnailUsingImage(_Path_2, Me.Thumbnail_2)
            If Real_Thumb IsNot Nothing Then DrawAndDispose(TGraph, Real_Thumb)
        End If
        If Me.Layer_2 IsNot Nothing Then TGraph.DrawImage(Me.Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_3, _Color, Me.Variables), 512))
        If Me.Layer_4 IsNot Nothing Then TGraph.DrawImage(Me.Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        TGraph.Dispose()
        Return TBMP
    End Function

    ''' <summary>
    ''' Image-based counterpart of the three-path overload, with previews at Thumbnail_1 and
    ''' Thumbnail_2.
    ''' </summary>
    Function Paint_Thumbnail(_Path_1 As Image, _Path_2 As Image, _Path_3 As Image, _Color As Color) As Image
        Dim TBMP As New Bitmap(512, 512)
        Dim TGraph As Graphics = Graphics.FromImage(TBMP)
        If Me.Layer_0 IsNot Nothing Then TGraph.DrawImage(Me.Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_1, _Color, Me.Variables), 512))
        If Me.Thumbnail_1 IsNot Nothing Then
            Dim Real_Thumb As Image = CreateThumbnailUsingImage(_Path_1, Me.Thumbnail_1)
            If Real_Thumb IsNot Nothing Then DrawAndDispose(TGraph, Real_Thumb)
        End If
        If Me.Thumbnail_2 IsNot Nothing Then
            Dim Real_Thumb As Image = CreateThumbnailUsingImage(_Path_2, Me.Thumbnail_2)
            If Real_Thumb IsNot Nothing Then DrawAndDispose(TGraph, Real_Thumb)
        End If
        If Me.Layer_2 IsNot Nothing Then TGraph.DrawImage(Me.Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_3, _Color, Me.Variables), 512))
        If Me.Layer_4 IsNot Nothing Then TGraph.DrawImage(Me.Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        TGraph.Dispose()
        Return TBMP
    End Function
    ''' <summary>
    ''' Image-based counterpart of the three-path, two-colour overload.
    ''' </summary>
    Function Paint_Thumbnail(_Path_1 As Image, _Path_2 As Image, _Path_3 As Image, _Color As Color, _ColorBack As Color) As Image
        Dim TBMP As New Bitmap(512, 512)
        Dim TGraph As Graphics = Graphics.FromImage(TBMP)
        If Me.Layer_0 IsNot Nothing Then TGraph.DrawImage(Me.Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_1, _ColorBack, Me.VariablesBack), 512))
        If Me.Thumbnail_1 IsNot Nothing Then
            Dim Real_Thumb As Image = CreateThumbnailUsingImage(_Path_1, Me.Thumbnail_1)
            If Real_Thumb IsNot Nothing Then DrawAndDispose(TGraph, Real_Thumb)
        End If
        If Me.Thumbnail_2 IsNot Nothing Then
            Dim Real_Thumb As Image = CreateThumbnailUsingImage(_Path_2, Me.Thumbnail_2)
            If Real_Thumb IsNot Nothing Then DrawAndDispose(TGraph, Real_Thumb)
        End If
        If Me.Layer_2 IsNot Nothing Then TGraph.DrawImage(Me.Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_3, _Color, Me.Variables), 512))
        If Me.Layer_4 IsNot Nothing Then TGraph.DrawImage(Me.Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        TGraph.Dispose()
        Return TBMP
    End Function

    ''' <summary>
    ''' If the folder has a visible subfolder, it returns DoubleSvg when that is not blank,
    ''' otherwise NormalSvg. If it has visible files, previews of up to two files are composed. An
    ''' empty folder, or any exception, gives the normal view. For example, with older a.txt and
    ''' newer b.txt, lstf is {a.txt, b.txt}, so the newest preview sits above the older one.
    ''' </summary>
    Function Paint_AutomaticThumbnail(_Path As String, _Color As Color) As Image
        Try
            If HasSubDir(_Path) Then
                If Me.DoubleSvg.Trim <> "" Then
                    Return Paint_DoubleView_Image(_Color)
                Else
                    Return Paint_NormalView_Image(_Color)
                End If
            Else
                If HasFiles(_Path) Then
                    Dim lstf As List(Of String) = GetLastModifiedFiles(_Path)
                    ' GetLastModifiedFiles returns one entry when only one visible file exists,
                    ' and exactly two otherwise.
                    If lstf.Count = 1 Then
                        Return Paint_Thumbnail(lstf(0), _Color)
                    Else
                        Return Paint_Thumbnail(lstf(0), lstf(1), _Color)
                    End If
                Else
                    Return Paint_NormalView_Image(_Color)
                End If
            End If
        Catch ex As Exception
            ' A missing folder or any drawing error falls back to the plain normal view.
            Return Paint_NormalView_Image(_Color)
        End Try
    End Function

    ''' <summary>
    ''' Two-colour version: a folder with visible subfolders, an empty folder or an error gives
    ''' Paint_DualLayer; otherwise file previews are drawn with Layer_1 in _ColorB and Layer_3 in
    ''' _ColorF.
    ''' </summary>
    Function Paint_AutomaticThumbnail(_Path As String, _ColorF As Color, _ColorB As Color) As Image
        Try
            If HasSubDir(_Path) Then
                Return Paint_DualLayer(_ColorF, _ColorB)
            Else
                If HasFiles(_Path) Then
                    Dim lstf As List(Of String) = GetLastModifiedFiles(_Path)
                    If lstf.Count = 1 Then
                        Return Paint_Thumbnail(lstf(0), _ColorF, _ColorB)
                    Else
                        Return Paint_Thumbnail(lstf(0), lstf(1), _ColorF, _ColorB)
                    End If
                Else
                    Return Paint_DualLayer(_ColorF, _ColorB)
                End If
            End If
        Catch ex As Exception
            Return Paint_DualLayer(_ColorF, _ColorB)
        End Try
    End Function

    ''' <summary>
    ''' Draws only the back part: Layer_0, then Layer_1 recoloured with VariablesBack, or with
    ''' Variables when UseNormalVariables is True.
    ''' </summary>
    Function Paint_Back(_Color As Color, Optional UseNormalVariables As Boolean = False) As Image
        Try

        Catch ex As Exception

        End Try
        Dim TBMP As New Bitmap(512, 512)
        Dim TGraph As Graphics = Graphics.FromImage(TBMP)
        If Me.Layer_0 IsNot Nothing Then TGraph.DrawImage(Me.Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        If UseNormalVariables Then
            DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_1, _Color, Me.Variables), 512))
        Else
            DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_1, _Color, Me.VariablesBack), 512))
        End If
        TGraph.Dispose()
        Return TBMP
    End Function

    ''' <summary>
    ''' Returns the Layer_1 SVG text recoloured with the same choice of variable list as Paint_Back.
    ''' </summary>
    Function Paint_Back_Svg(_Color As Color, Optional UseNormalVariables As Boolean = False) As String
        Try

        Catch ex As Exception

        End Try
        Dim TBMP As New Bitmap(512, 512)
        Dim TGraph As Graphics = Graphics.FromImage(TBMP)
        If Me.Layer_0 IsNot Nothing Then TGraph.DrawImage(Me.Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        TGraph.Dispose()
        TBMP.Dispose()
        If UseNormalVariables Then
            Return ApplyColor(Me.Layer_1, _Color, Me.Variables)
        Else
            Return ApplyColor(Me.Layer_1, _Color, Me.VariablesBack)
        End If
    End Function

    ''' <summary>
    ''' Draws only the front part: Layer_2, Layer_3 recoloured with Variables, then Layer_4, on a
    ''' transparent 512x512 canvas.
    ''' </summary>
    Function Paint_Front(_Color As Color) As Image
        Dim TBMP As New Bitmap(512, 512)
        Dim TGraph As Graphics = Graphics.FromImage(TBMP)
        If Me.Layer_2 IsNot Nothing Then
            TGraph.DrawImage(Me.Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        DrawAndDispose(TGraph, ConvertSvgPng(ApplyColor(Me.Layer_3, _Color, Me.Variables), 512))
        If Me.Layer_4 IsNot Nothing Then
            TGraph.DrawImage(Me.Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        TGraph.Dispose()
        Return TBMP
    End Function

    ''' <summary>
    ''' Returns the Layer_3 SVG text recoloured with Variables.
    ''' </summary>
    Function Paint_Front_Svg(_Color As Color) As String
        Dim TBMP As New Bitmap(512, 512)
        Dim TGraph As Graphics = Graphics.FromImage(TBMP)
        TGraph.Dispose()
        TBMP.Dispose()
        Return ApplyColor(Me.Layer_3, _Color, Me.Variables)
    End Function

    ''' <summary>
    ''' Returns the visible files as they are when there are zero or one. Otherwise it sorts them by
    ''' LastWriteTime, newest first, and returns only two: the second newest, then the newest.
    ''' </summary>
    Function GetLastModifiedFiles(_Path As String) As List(Of String)
        Dim lstFiles As ReadOnlyCollection(Of String) = FileIO.FileSystem.GetFiles(_Path)
        Dim TmpLst As New List(Of String)
        For i As Integer = 0 To lstFiles.Count - 1
            If Not FileIO.FileSystem.GetFileInfo(lstFiles(i)).Attributes.ToString.Contains("Hidden") Then
                TmpLst.Add(lstFiles(i))
            End If
        Next
        If TmpLst.Count <= 1 Then
            Return TmpLst
        Else
            ' A DataTable view does the date sort; it must be read back through ToTable to see the
            ' rows in sorted order.
            Dim tbl As New DataTable
            tbl.Columns.Add("clmFile", Type.GetType("System.String"))
            tbl.Columns.Add("clmDate", Type.GetType("System.DateTime"))
            For i As Integer = 0 To TmpLst.Count - 1
                tbl.Rows.Add(TmpLst(i), FileIO.FileSystem.GetFileInfo(TmpLst(i)).LastWriteTime)
            Next
            tbl.DefaultView.Sort = "clmDate Desc"
            TmpLst.Clear()
            For i As Integer = 0 To tbl.DefaultView.ToTable.Rows.Count - 1
                TmpLst.Add(CStr(tbl.DefaultView.ToTable.Rows(i)("clmFile")))
            Next
            Dim lstReturn As New List(Of String)
            ' For files dated 1st, 3rd and 2nd, the sorted list is 3rd, 2nd, 1st, and the result
            ' is {2nd, 3rd}.
            lstReturn.Add(TmpLst(1))
            lstReturn.Add(TmpLst(0))
            Return lstReturn
        End If


    End Function
    ''' <summary>
    ''' Stacks the layers without previews. Blank Layer_1 or Layer_3 text is skipped. When both
    ''' colours match, Layer_1 uses Variables, so the front and back share the same colour mapping.
    ''' </summary>
    Function Paint_DualLayer(_Color As Color, _ColorBack As Color) As Image
        Dim TBMP As New Bitmap(512, 512)
        Dim TGraph As Graphics = Graphics.FromImage(TBMP)
        If Me.Layer_0 IsNot Nothing Then
            TGraph.DrawImage(Me.Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        If Me.Layer_1.Trim <> "" Then
            If _Color = _ColorBack Then
                TGraph.DrawImage(ConvertSvgPng(ApplyColor(Me.Layer_1, _ColorBack, Me.Variables), 512), 0, 0)
            Else
                TGraph.DrawImage(ConvertSvgPng(ApplyColor(Me.Layer_1, _ColorBack, Me.VariablesBack), 512), 0, 0)
            End If
        End If
        If Me.Layer_2 IsNot Nothing Then
            TGraph.DrawImage(Me.Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        If Me.Layer_3.Trim <> "" Then
            TGraph.DrawImage(ConvertSvgPng(ApplyColor(Me.Layer_3, _Color, Me.Variables), 512), 0, 0)
        End If
        If Me.Layer_4 IsNot Nothing Then
            TGraph.DrawImage(Me.Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        TGraph.Dispose()
        Return TBMP
    End Function

    ''' <summary>
    ''' Parses "r;g;b", for example "246;220;111", into an opaque colour; blank text gives
    ''' Color.Transparent. Fewer than three parts or non-numeric parts throw to the caller.
    ''' </summary>
    Function ConvertRgbStringToColor(_Color As String) As Color
        If _Color <> "" Then
            Dim str() As String = _Color.Split(";"c)
            Return Color.FromArgb(CInt(str(0).Trim), CInt(str(1).Trim), CInt(str(2).Trim))
        Else
            Return Color.Transparent
        End If
    End Function

    ''' <summary>
    ''' Scales the SVG so its longer side equals _size and keeps its aspect ratio. For example,
    ''' 200x100 at 512 gives 512x256, and 100x200 gives 256x512. Square documents are drawn at _size
    ''' by _size. Any parse or draw failure returns Nothing.
    ''' </summary>
    Function ConvertSvgPng(_Svg As String, _size As Integer) As Image
        Try
            Dim svgDocument As Svg.SvgDocument = Svg.SvgDocument.FromSvg(Of Svg.SvgDocument)(_Svg)
            Dim sz As Size = svgDocument.GetDimensions().ToSize()
            If sz.Width <> sz.Height Then
                Dim w As Integer = sz.Width
                Dim h As Integer = sz.Height
                If w > h Then
                    w = _size
                    ' The shorter side is scaled by the same factor and rounded by CInt:
                    ' 100*512/200 = 256.
                    h = CInt((h * _size) / sz.Width)
                Else
                    h = _size
                    w = CInt((w * _size) / sz.Height)
                End If

                Return svgDocument.Draw(w, h)
            Else
                Return svgDocument.Draw(_size, _size)
            End If
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Replaces each placeholder token in the SVG with a hex colour. A plain token takes _Color
    ''' directly. A "token|fr,fg,fb" entry multiplies each channel first: colour (200,100,50) with
    ''' "|0.5,1.2,1" gives (100,120,50), which becomes "#647832". Nothing for _Svg returns "". On an
    ''' exception, the text with the replacements made so far is returned.
    ''' </summary>
    Function ApplyColor(_Svg As String, _Color As Color, _Variables As List(Of String)) As String
        Try
            If IsNothing(_Svg) = False Then
                For Each item In _Variables
                    ' Entries are processed in list order, so a token that is a prefix of a later
                    ' token changes what the later token can still match.
                    If item.Trim <> "" Then
                        If item.Trim.Contains("|") Then
                            Dim Variable As String = item.Split("|")(0).Trim
                            Dim Factors As String() = item.Split("|")(1).Trim.Split(","c)
                            ' Double.Parse follows the current culture, so the decimal separator
                            ' in the factors must match it.
                            Dim R As Integer = CInt(_Color.R * Double.Parse(Factors(0).Trim))
                            Dim G As Integer = CInt(_Color.G * Double.Parse(Factors(1).Trim))
                            Dim B As Integer = CInt(_Color.B * Double.Parse(Factors(2).Trim))
                            ' Channels above 255 are capped; for example, 200 * 2 = 400 becomes
                            ' 255.
                            If R > 255 Then R = 255
                            If G > 255 Then G = 255
                            If B > 255 Then B = 255
                            Dim NewC As Color = Color.FromArgb(R, G, B)
                            Dim hex As String = ConvertColorToHex(NewC)
                            ' String.Replace changes every occurrence of the token, matching case
                            ' exactly.
                            _Svg = _Svg.Replace(Variable, hex)
                        Else
                            Dim Variable As String = item.Trim
                            _Svg = _Svg.Replace(Variable, ConvertColorToHex(_Color))
                        End If
                    End If
                Next
                Return _Svg
            Else
                Return ""
            End If
        Catch ex As Exception
            Return _Svg
        End Try
    End Function
    ''' <summary>
    ''' Formats as "#RRGGBB" in uppercase hex and drops alpha; (246,220,111) gives "#F6DC6F".
    ''' </summary>
    Function ConvertColorToHex(_Color As Color) As String
        Return String.Format("#{0:X2}{1:X2}{2:X2}", _Color.R, _Color.G, _Color.B)
    End Function
End Class
