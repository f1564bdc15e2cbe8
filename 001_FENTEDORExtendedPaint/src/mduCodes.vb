Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO
Imports System.IO.Compression
Imports System.Xml.Serialization
Imports BitMiracle.LibJpeg.Classic
Imports FENTEDOR.BaseTools
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

''' <summary>
''' The designer's shared state and the document jobs (new, open, save, export, add) that
''' CanvasFullDesigner, CanvasDrawBar and the dialogs call.
''' </summary>
Public Module mduCodes
    Private Const ProjectFilter As String = "Project Files (*.proj)|*.proj|All Files (*.*)|*.*"
    Private Const RasterFilter As String = "*.bmp;*.png;*.tiff;*.tif;*.jpg;*.jpeg;*.gif"

    ''' <summary>The canvas whose layers are being edited; every Annotater reads it.</summary>
    Public MainCanvas As CanvasBase
    Public Settings As New AppSettings
    Public GlobalForeColor As Color = Color.Black
    Public RepaintCounter As Integer

    ''' <summary>The folder under the user's application data that holds settings, the recent list and image copies.</summary>
    Public ReadOnly Property DataFolder As String
        Get
            Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "FENTEDOR", "ExtendedPaint")
        End Get
    End Property

#Region "Colours and fonts"
    ''' <summary>"#RGB", "#RRGGBB", "#AARRGGBB", rgb()/rgba() or a colour name as a colour; throws on anything else.</summary>
    Public Function HexToColor(_Hex As String) As Color
        Return Global.FENTEDOR.Colors.ColorHelper.HEXtoColor(_Hex)
    End Function

    Public Function RgbToHex(_R As Byte, _G As Byte, _B As Byte) As String
        Return Global.FENTEDOR.Colors.ColorHelper.ColorToHEX(Color.FromArgb(_R, _G, _B))
    End Function

    Public Function InstalledFonts() As List(Of String)
        Using fonts As New System.Drawing.Text.InstalledFontCollection()
            Return fonts.Families.Select(Function(f) f.Name).Distinct().ToList()
        End Using
    End Function
#End Region

#Region "Project files"
    ''' <summary>
    ''' The project file as a stream: a gzip-compressed file is unpacked, any other file is read
    ''' as it is (older projects are plain XML).
    ''' </summary>
    Public Function OpenZip(_Path As String) As Stream
        Dim data As Byte() = File.ReadAllBytes(_Path)
        Dim ms As New MemoryStream(data)
        If data.Length > 2 AndAlso data(0) = &H1F AndAlso data(1) = &H8B Then Return New GZipStream(ms, CompressionMode.Decompress)
        Return ms
    End Function

    ''' <summary>A project file as CanvasDataV2; an older CanvasData file is converted. Throws when it is neither.</summary>
    Private Function ReadProject(_Path As String) As CanvasDataV2
        Try
            Using s As Stream = OpenZip(_Path)
                Return CType(New XmlSerializer(GetType(CanvasDataV2)).Deserialize(s), CanvasDataV2)
            End Using
        Catch ex As InvalidOperationException
        End Try
        Using s As Stream = OpenZip(_Path)
            Dim old = CType(New XmlSerializer(GetType(CanvasData)).Deserialize(s), CanvasData)
            ' CanvasData has no dimensions: pixels at 96 DPI, sized from its image.
            Return New CanvasDataV2 With {.gAnnotates = old.gAnnotates, .Image = old.Image, .Template = old.Template,
                .BaseColor = old.BaseColor, .BackColor = old.BackColor, .CustomBack = old.CustomBack,
                .FinalImage = old.FinalImage, .Zoom = old.Zoom,
                .ProjectDimensions = New Dimensions With {.BaseUnit = Enums.DimensionUnits.px, .DPI = 96, .Width = old.Image.Width, .Height = old.Image.Height}}
        End Using
    End Function

    ''' <summary>Writes the canvas's own project file (SaveDoc) gzip-compressed to _Path.</summary>
    Private Sub WriteProject(cfd As CanvasFullDesigner, _Path As String)
        Dim temp As String = cfd.cvPaint.SaveDoc()
        Using src As FileStream = File.OpenRead(temp), dst As FileStream = File.Create(_Path), gz As New GZipStream(dst, CompressionMode.Compress)
            src.CopyTo(gz)
        End Using
        File.Delete(temp)
        cfd.cvPaint.IsDocSaved = True
        Recent.Add(_Path)
    End Sub

    ''' <summary>
    ''' A PNG copy of the image in the data folder, shrunk to fit in _Size when it is larger; the
    ''' copy's path is returned. Image layers keep this path to reload from.
    ''' </summary>
    Public Function GetCompressedImage(_Path As String, _Size As Size) As String
        Dim folder As String = Path.Combine(DataFolder, "Images")
        Directory.CreateDirectory(folder)
        Dim target As String = Path.Combine(folder, Guid.NewGuid().ToString("N") & ".png")
        Using img As Image = Global.FENTEDOR.ImageTools.Codes.LoadImage(_Path)
            If img.Width > _Size.Width OrElse img.Height > _Size.Height Then
                Using small As Bitmap = Global.FENTEDOR.ImageTools.Resize.ResizeImage(img, _Size, True)
                    small.Save(target, ImageFormat.Png)
                End Using
            Else
                img.Save(target, ImageFormat.Png)
            End If
        End Using
        Return target
    End Function
#End Region

#Region "New, open and save"
    ''' <summary>
    ''' A new project: at the designer's DocumentDefaultSize when one is set, otherwise from
    ''' frmNewImageDev (a blank image of its size and colour, or the recent project it picked).
    ''' True only when a blank project was started.
    ''' </summary>
    Public Function CreateNewDoc(cfd As CanvasFullDesigner, Optional _CheckSave As Boolean = True) As Boolean
        If _CheckSave AndAlso cfd.CheckSave() = DialogResult.Cancel Then Return False
        Dim sz As Size = cfd.DocumentDefaultSize
        If sz.Width > 0 AndAlso sz.Height > 0 Then
            Dim bmp As New Bitmap(sz.Width, sz.Height)
            If cfd.DefaultProjectBackColor <> Color.Transparent Then
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(cfd.DefaultProjectBackColor)
                End Using
            End If
            StartProject(cfd, bmp, New Dimensions With {.BaseUnit = Enums.DimensionUnits.px, .DPI = 96, .Width = sz.Width, .Height = sz.Height})
            Return True
        End If
        Using frm As New frmNewImageDev
            If frm.ShowDialog() <> DialogResult.OK Then Return False
            If frm.ProjectPath <> "" Then
                OpenTheDocumentNoCheck(cfd, frm.ProjectPath, True)
            ElseIf frm.NewImage IsNot Nothing Then
                StartProject(cfd, CType(frm.NewImage, Bitmap), frm._Dimensions)
                Return True
            End If
        End Using
        Return False
    End Function

    Private Sub StartProject(cfd As CanvasFullDesigner, _Image As Bitmap, _Dimensions As Dimensions)
        MainCanvas = cfd.cvPaint
        With cfd.cvPaint
            .UnselectCurrentAnotate()
            .ClearCustomSelection()
            .gAnnotates.Clear()
            .Template = ""
            .IsInitialized = True
            .ProjectDimensions = _Dimensions
            .Image = _Image
            .IsDocSaved = True
        End With
        cfd.DocumentPath = ""
        cfd.lstLayers.ReloadList()
        cfd.ZoomFit()
    End Sub

    ''' <summary>Asks to save the current work, then opens _Path, or the file the user picks when _Path is empty.</summary>
    Public Sub OpenTheDocument(cfd As CanvasFullDesigner, Optional _Path As String = "")
        If cfd.CheckSave() = DialogResult.Cancel Then Exit Sub
        If _Path = "" Then
            Using d As New OpenFileDialog With {.Filter = ProjectFilter}
                If Directory.Exists(Settings.DefaultProjectPath) Then d.InitialDirectory = Settings.DefaultProjectPath
                If d.ShowDialog() <> DialogResult.OK Then Exit Sub
                _Path = d.FileName
            End Using
        End If
        OpenTheDocumentNoCheck(cfd, _Path, True)
    End Sub

    ''' <summary>Loads the project file _Path into the canvas through its own LoadDoc, with the wait form when _UseSplash.</summary>
    Public Sub OpenTheDocumentNoCheck(cfd As CanvasFullDesigner, _Path As String, Optional _UseSplash As Boolean = True)
        If _UseSplash Then cfd.ssmSplash.ShowWaitForm()
        Try
            Dim data As CanvasDataV2 = ReadProject(_Path)
            Dim xml As Byte()
            Using ms As New MemoryStream()
                Dim serializer As New XmlSerializer(GetType(CanvasDataV2))
                serializer.Serialize(ms, data)
                xml = ms.ToArray()
            End Using
            MainCanvas = cfd.cvPaint
            cfd.cvPaint.UnselectCurrentAnotate()
            cfd.cvPaint.IsInitialized = True
            If Not cfd.cvPaint.LoadDoc(xml) Then Throw New InvalidDataException()
            cfd.SetThemeProperties(data)
            cfd.cvPaint.IsDocSaved = True
            cfd.DocumentPath = _Path
            Recent.Add(_Path)
            cfd.lstLayers.ReloadList()
            cfd.ZoomFit()
        Catch ex As Exception
            MessageBoxMdu.ShowMessage(cfd.FindForm(), "Invalid File Format", "The selected file is corrupted or is not a supported project.", MessageBoxButtons.OK)
        Finally
            If _UseSplash Then cfd.ssmSplash.CloseWaitForm()
        End Try
    End Sub

    ''' <summary>
    ''' Saves to the project's path (asks for one when it has none). In the folder-icon mode the
    ''' canvas's project file goes to the host through SaveMyDocument.
    ''' </summary>
    Public Sub SaveDocument(cfd As CanvasFullDesigner)
        If Not HasProject(cfd) Then Exit Sub
        If cfd.ViewMode = Enums.ViewModes.FIP Then
            cfd.SaveFolderIcon(cfd.cvPaint.SaveDoc())
            cfd.cvPaint.IsDocSaved = True
        ElseIf cfd.DocumentPath = "" Then
            SaveDocumentAs(cfd)
        Else
            WriteProject(cfd, cfd.DocumentPath)
        End If
    End Sub

    Public Sub SaveDocumentAs(cfd As CanvasFullDesigner)
        If Not HasProject(cfd) Then Exit Sub
        Dim target As String = AskSavePath(cfd, ProjectFilter)
        If target = "" Then Exit Sub
        WriteProject(cfd, target)
        cfd.DocumentPath = target
    End Sub
#End Region

#Region "Export"
    ''' <summary>The final image in _Format; a JPEG is flattened on white and written in CMYK when Settings.ColorMode is "CMYK".</summary>
    Public Sub SaveAsImage(cfd As CanvasFullDesigner, _Format As ImageFormat)
        If Not HasProject(cfd) Then Exit Sub
        Dim ext As String = "png"
        If _Format.Guid = ImageFormat.Jpeg.Guid Then ext = "jpg"
        If _Format.Guid = ImageFormat.Tiff.Guid Then ext = "tif"
        If _Format.Guid = ImageFormat.Bmp.Guid Then ext = "bmp"
        Dim target As String = AskSavePath(cfd, ext.ToUpper() & " Image (*." & ext & ")|*." & ext)
        If target = "" Then Exit Sub
        Using img As Image = cfd.cvPaint.GetFinalImage()
            If ext <> "jpg" Then
                img.Save(target, _Format)
            Else
                Using flat As New Bitmap(img.Width, img.Height, PixelFormat.Format32bppArgb)
                    Using g As Graphics = Graphics.FromImage(flat)
                        g.Clear(Color.White)
                        g.DrawImage(img, 0, 0, img.Width, img.Height)
                    End Using
                    If Settings.ColorMode = "CMYK" Then SaveCmykJpeg(flat, target) Else flat.Save(target, ImageFormat.Jpeg)
                End Using
            End If
        End Using
    End Sub

    ''' <summary>Writes an Adobe CMYK JPEG (inks stored inverted, as Adobe readers expect).</summary>
    Private Sub SaveCmykJpeg(bmp As Bitmap, _Path As String)
        Dim w As Integer = bmp.Width, h As Integer = bmp.Height
        Dim bd As BitmapData = bmp.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
        Dim px(bd.Stride * h - 1) As Byte
        Runtime.InteropServices.Marshal.Copy(bd.Scan0, px, 0, px.Length)
        bmp.UnlockBits(bd)
        Dim jpg As New jpeg_compress_struct(New jpeg_error_mgr())
        Using fs As FileStream = File.Create(_Path)
            jpg.jpeg_stdio_dest(fs)
            jpg.Image_width = w
            jpg.Image_height = h
            jpg.Input_components = 4
            jpg.In_color_space = J_COLOR_SPACE.JCS_CMYK
            jpg.jpeg_set_defaults()
            jpg.jpeg_set_quality(95, True)
            jpg.jpeg_start_compress(True)
            Dim row()() As Byte = {New Byte(w * 4 - 1) {}}
            For y As Integer = 0 To h - 1
                For x As Integer = 0 To w - 1
                    Dim i As Integer = y * bd.Stride + x * 4
                    ' K = 255 - max(R,G,B); the inverted C, M, Y are R, G, B scaled by 255 / max.
                    Dim mx As Integer = Math.Max(px(i + 2), Math.Max(px(i + 1), px(i)))
                    For c As Integer = 0 To 2
                        row(0)(x * 4 + c) = CByte(If(mx = 0, 255, CInt(px(i + 2 - c)) * 255 \ mx))
                    Next
                    row(0)(x * 4 + 3) = CByte(mx)
                Next
                jpg.jpeg_write_scanlines(row, 1)
            Next
            jpg.jpeg_finish_compress()
        End Using
    End Sub

    ''' <summary>A one-page PDF holding the final image at the project's 96 pixels per inch.</summary>
    Public Sub ExportAsPDF(cfd As CanvasFullDesigner)
        If Not HasProject(cfd) Then Exit Sub
        Dim target As String = AskSavePath(cfd, "PDF Document (*.pdf)|*.pdf")
        If target = "" Then Exit Sub
        Using img As Image = cfd.cvPaint.GetFinalImage(), ms As New MemoryStream(), doc As New PdfDocument()
            img.Save(ms, ImageFormat.Png)
            Dim page As PdfPage = doc.AddPage()
            page.Width = XUnit.FromPoint(img.Width * 72 / 96)
            page.Height = XUnit.FromPoint(img.Height * 72 / 96)
            Using gfx As XGraphics = XGraphics.FromPdfPage(page), ximg As XImage = XImage.FromStream(ms)
                gfx.DrawImage(ximg, 0, 0, page.Width.Point, page.Height.Point)
            End Using
            doc.Save(target)
        End Using
    End Sub
#End Region

#Region "Project changes"
    Public Sub ResizeTheProject(cfd As CanvasFullDesigner)
        If Not HasProject(cfd) Then Exit Sub
        Dim old As Bitmap = cfd.cvPaint.Image
        cfd.ResizeProject()
        If cfd.cvPaint.Image IsNot old Then
            cfd.cvPaint.AddHistory()
            cfd.ZoomFit()
        End If
    End Sub

    ''' <summary>The picked picture, stretched to the project size, becomes the base image behind the layers.</summary>
    Public Sub ChangeTheBackground(cfd As CanvasFullDesigner)
        If Not HasProject(cfd) Then Exit Sub
        Dim picked As String = AskOpenPath("Images (" & RasterFilter & ")|" & RasterFilter)
        If picked = "" Then Exit Sub
        Dim cv As CanvasBase = cfd.cvPaint
        Dim bmp As New Bitmap(cv.Image.Width, cv.Image.Height)
        Using img As Image = Global.FENTEDOR.ImageTools.Codes.LoadImage(picked), g As Graphics = Graphics.FromImage(bmp), tile As New TextureBrush(img, WrapMode.TileFlipXY)
            g.InterpolationMode = InterpolationMode.HighQualityBicubic
            ' Painted as a tile-flip texture, the filter finds the picture's own edge beyond its border, so the edge pixels stay opaque.
            tile.ScaleTransform(CSng(bmp.Width / img.Width), CSng(bmp.Height / img.Height))
            g.FillRectangle(tile, 0, 0, bmp.Width, bmp.Height)
        End Using
        cv.Image = bmp
        cv.Order(cv.CurrentAnnotator)
        cv.AssembleBitmap(False)
        cv.AddHistory()
    End Sub
#End Region

#Region "Adding layers"
    ''' <summary>Asks for the text in frmNewText and adds it as a text layer of _Type (HTML: a rich-text layer).</summary>
    Public Sub AddTheText(cfd As CanvasFullDesigner, _Type As Enums.eTextType)
        If Not HasProject(cfd) Then Exit Sub
        Dim cv As CanvasBase = cfd.cvPaint
        Using frm As New frmNewText
            frm.cbType.SelectedIndex = If(_Type = Enums.eTextType.Fitted, 1, 0)
            If frm.ShowDialog() <> DialogResult.OK Then Exit Sub
            If _Type = Enums.eTextType.HTML Then
                Using rtb As New RichTextBox With {.Text = frm.txtText.Text}
                    cv.AddAnnotationRTF(frm.txtText.Text, rtb.Rtf)
                End Using
            Else
                cv.AddAnnotation(frm.txtText.Text)
                If frm.cbType.SelectedIndex = 1 Then cv.CurrentAnnotator.TextType = Enums.eTextType.Fitted
            End If
            If frm.chkRtl.Checked Then cv.CurrentAnnotator.RTL = True
        End Using
        cv.Order(cv.CurrentAnnotator)
        cv.AssembleBitmap(False)
    End Sub

    ''' <summary>Adds _Text as a plain text layer (a dropped text file, pasted text).</summary>
    Public Sub AddTheText(cfd As CanvasFullDesigner, _Text As String)
        If _Text.Trim() = "" Then Exit Sub
        cfd.cvPaint.AddAnnotation(_Text)
        cfd.cvPaint.Order(cfd.cvPaint.CurrentAnnotator)
        cfd.cvPaint.AssembleBitmap(False)
    End Sub

    ''' <summary>Adds the image file _Path (or the one the user picks) as a layer; an SVG file keeps its vector data.</summary>
    Public Sub AddTheImage(cfd As CanvasFullDesigner, Optional _Path As String = "")
        If Not HasProject(cfd) Then Exit Sub
        If _Path = "" Then _Path = AskOpenPath("All Supported Images (" & RasterFilter & ";*.svg)|" & RasterFilter & ";*.svg")
        If _Path = "" Then Exit Sub
        If _Path.ToLower().EndsWith(".svg") Then
            AddSvgFile(cfd, _Path)
            Exit Sub
        End If
        Dim cv As CanvasBase = cfd.cvPaint
        Dim copy As String = GetCompressedImage(_Path, cv.Image.Size)
        ' AddAnnotation leaves MakingChange set; it is cleared once the layer is complete.
        cv.AddAnnotation(Global.FENTEDOR.ImageTools.Codes.LoadImage(copy), Path.GetFileNameWithoutExtension(_Path))
        cv.CurrentAnnotator.BackgroundImagePath = copy
        cv.MakingChange = False
        cv.CurrentAnnotator.BuildImage(True)
        cv.Order(cv.CurrentAnnotator)
        cv.AssembleBitmap(False)
        cv.AddHistory()
    End Sub

    Public Sub AddTheSvgImage(cfd As CanvasFullDesigner)
        If Not HasProject(cfd) Then Exit Sub
        Dim picked As String = AskOpenPath("SVG Images (*.svg)|*.svg")
        If picked <> "" Then AddSvgFile(cfd, picked)
    End Sub

    Private Sub AddSvgFile(cfd As CanvasFullDesigner, _Path As String)
        Dim cv As CanvasBase = cfd.cvPaint
        cv.AddSvgAnnotation(File.ReadAllText(_Path), Path.GetFileNameWithoutExtension(_Path))
        cv.CurrentAnnotator.BackgroundImagePath = _Path
        cv.AddHistory()
    End Sub

    ''' <summary>Adds the QR code made in frmBarCode as a barcode layer; False when the dialog is cancelled.</summary>
    Public Function AddBarcode(cfd As CanvasFullDesigner) As Boolean
        If Not HasProject(cfd) Then Return False
        Dim cv As CanvasBase = cfd.cvPaint
        Using frm As New frmBarCode
            ' A new code starts as simple text, as EditBarcode sets the type before showing the dialog.
            frm.BarcodeType = Enums.BarcodeTypes.Text
            If frm.ShowDialog() <> DialogResult.OK Then Return False
            Dim img As Image = If(frm.pbPreview.Image, frm.Generate(frm.Barcode, CInt(Val(frm.cbPixels.Text))))
            If img Is Nothing Then Return False
            ' The title "Barcode" makes CanvasBase create a barcode layer.
            cv.AddAnnotation(New Bitmap(img), "Barcode")
            With cv.CurrentAnnotator
                .IsLoading = True
                .BarcodeType = CType(frm.rbType.SelectedIndex, Enums.BarcodeTypes)
                .Barcode = frm.Barcode
                .ModuleCode = CInt(Val(frm.cbPixels.Text))
                .ShapeFillColor = frm.bColor.Color
                .BarcodeBackColor = frm.gColor.Color
                .BarcodeOpacity = CInt(frm.txtBar.Value)
                .BarcodeBackOpacity = CInt(frm.txtBack.Value)
                .IsLoading = False
                ._Redraw = True
            End With
        End Using
        cv.MakingChange = False
        cv.CurrentAnnotator.BuildImage(True)
        cv.Order(cv.CurrentAnnotator)
        cfd.UcBarcodeProperties1.CurrentShape = cv.CurrentAnnotator
        cv.AddHistory()
        Return True
    End Function

    ''' <summary>Replaces the picture of the image layer _Obj with a file the user picks.</summary>
    Public Sub ChangeImage(cfd As CanvasFullDesigner, _Obj As Annotater)
        If _Obj Is Nothing Then Exit Sub
        cfd.cvPaint.CurrentAnnotator = _Obj
        cfd.ChangeLayerImage()
    End Sub

    Public Sub CopyText(cfd As CanvasFullDesigner)
        Dim cur As Annotater = cfd.cvPaint.CurrentAnnotator
        If cur IsNot Nothing AndAlso cur.CanCopyText() Then Clipboard.SetDataObject(cur.Text, True)
    End Sub

    ''' <summary>The clipboard text replaces the text of the selected layer when it takes text; otherwise it becomes a new text layer.</summary>
    Public Sub PasteText(cfd As CanvasFullDesigner)
        If Not Clipboard.ContainsText() Then Exit Sub
        Dim cur As Annotater = cfd.cvPaint.CurrentAnnotator
        If cur IsNot Nothing AndAlso cur.CanPasteText() Then
            cur.Text = Clipboard.GetText()
            cfd.cvPaint.Order(cur)
            cfd.cvPaint.AssembleBitmap(False)
            cfd.cvPaint.RefreshList()
            cfd.UcSimpleText1.CurrentShape = cur
        Else
            AddTheText(cfd, Clipboard.GetText())
        End If
    End Sub
#End Region

#Region "Helpers"
    Private Function HasProject(cfd As CanvasFullDesigner) As Boolean
        If cfd.cvPaint.IsProjectOpen Then Return True
        MsgBox("To continue please create a new document.", MsgBoxStyle.OkOnly)
        Return False
    End Function

    Private Function AskOpenPath(_Filter As String) As String
        Using d As New OpenFileDialog With {.Filter = _Filter}
            If d.ShowDialog() = DialogResult.OK Then Return d.FileName
        End Using
        Return ""
    End Function

    Private Function AskSavePath(cfd As CanvasFullDesigner, _Filter As String) As String
        Using d As New SaveFileDialog With {.Filter = _Filter, .FileName = If(cfd.DocumentPath = "", "Untitled", Path.GetFileNameWithoutExtension(cfd.DocumentPath))}
            If Directory.Exists(Settings.DefaultProjectPath) Then d.InitialDirectory = Settings.DefaultProjectPath
            If d.ShowDialog() = DialogResult.OK Then Return d.FileName
        End Using
        Return ""
    End Function
#End Region
End Module

''' <summary>The workspace settings, kept as Name=Value lines in settings.txt in mduCodes.DataFolder.</summary>
Public Class AppSettings
    Public Property DefaultProjectPath As String
    Public Property ColorMode As String
    Public Property CanvasBackColor As Color
    Public Property DrawingAreaBackColor As Color
    Public Property CanvasTransparentGrid As Boolean

    Private ReadOnly Property FilePath As String
        Get
            Return Path.Combine(DataFolder, "settings.txt")
        End Get
    End Property

    Public Sub New()
        LoadSettings()
    End Sub

    ''' <summary>Sets the defaults, then the saved values; unsaved changes are dropped.</summary>
    Public Sub LoadSettings()
        DefaultProjectPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ColorMode = ""
        CanvasBackColor = SystemColors.Control
        DrawingAreaBackColor = Color.DarkGray
        CanvasTransparentGrid = False
        If Not File.Exists(FilePath) Then Exit Sub
        For Each line As String In File.ReadAllLines(FilePath)
            Dim i As Integer = line.IndexOf("="c)
            If i < 1 Then Continue For
            Dim v As String = line.Substring(i + 1)
            Select Case line.Substring(0, i)
                Case NameOf(DefaultProjectPath) : DefaultProjectPath = v
                Case NameOf(ColorMode) : ColorMode = v
                Case NameOf(CanvasBackColor) : CanvasBackColor = Color.FromArgb(Integer.Parse(v))
                Case NameOf(DrawingAreaBackColor) : DrawingAreaBackColor = Color.FromArgb(Integer.Parse(v))
                Case NameOf(CanvasTransparentGrid) : CanvasTransparentGrid = Boolean.Parse(v)
            End Select
        Next
    End Sub

    Public Sub SaveSettings()
        Directory.CreateDirectory(DataFolder)
        File.WriteAllLines(FilePath, {
            NameOf(DefaultProjectPath) & "=" & DefaultProjectPath,
            NameOf(ColorMode) & "=" & ColorMode,
            NameOf(CanvasBackColor) & "=" & CanvasBackColor.ToArgb(),
            NameOf(DrawingAreaBackColor) & "=" & DrawingAreaBackColor.ToArgb(),
            NameOf(CanvasTransparentGrid) & "=" & CanvasTransparentGrid})
    End Sub
End Class

''' <summary>The recently opened or saved projects, newest first, kept in recent.txt in mduCodes.DataFolder.</summary>
Public Class Recent
    Private Const MaxItems As Integer = 20
    Public Property RecentItems As New List(Of RecentItem)

    Private Shared ReadOnly Property FilePath As String
        Get
            Return Path.Combine(DataFolder, "recent.txt")
        End Get
    End Property

    Public Sub New()
        If Not File.Exists(FilePath) Then Exit Sub
        For Each line As String In File.ReadAllLines(FilePath)
            Dim parts As String() = line.Split(ControlChars.Tab)
            If parts.Length = 2 Then RecentItems.Add(New RecentItem With {.Path = parts(0), .Date = Date.Parse(parts(1), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.RoundtripKind)})
        Next
    End Sub

    ''' <summary>Puts _Path at the top of the list (once) with the current time.</summary>
    Public Shared Sub Add(_Path As String)
        Dim r As New Recent
        r.RecentItems.RemoveAll(Function(item) item.Path = _Path)
        r.RecentItems.Insert(0, New RecentItem With {.Path = _Path, .Date = Now})
        Directory.CreateDirectory(DataFolder)
        File.WriteAllLines(FilePath, r.RecentItems.Take(MaxItems).Select(Function(item) item.Path & ControlChars.Tab & item.Date.ToString("o")))
    End Sub
End Class

Public Class RecentItem
    Public Property Path As String
    Public Property [Date] As Date
End Class
