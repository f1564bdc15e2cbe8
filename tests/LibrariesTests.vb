Imports NUnit.Framework
Imports FENTEDOR.ImageTools
Imports FENTEDOR.ColorPicker
Imports ColorHelper = FENTEDOR.Colors.ColorHelper
Imports Serialization = FENTEDOR.DataBase.Serialization

' The maker's libraries in 002, as 001 calls them: colours, images, SVG and the XML history lists.
<TestFixture>
Public Class LibrariesTests

    ''' <summary>
    ''' A 2:1 blue rectangle, so a render that keeps the ratio is easy to tell from one that does
    ''' not.
    ''' </summary>
    Private Const WideSvg As String = "<svg xmlns=""http://www.w3.org/2000/svg"" width=""200"" height=""100""><rect width=""200"" height=""100"" fill=""#0000FF""/></svg>"

    <Test>
    Public Sub HexRoundTripsWithAndWithoutAlpha()
        ' 18, 52 and 86 are 0x12, 0x34 and 0x56. When alpha is full, no alpha pair is written.
        Assert.AreEqual("#123456", ColorHelper.ColorToHEX(Color.FromArgb(18, 52, 86)))
        Assert.AreEqual(Color.FromArgb(18, 52, 86).ToArgb(), ColorHelper.HEXtoColor("#123456").ToArgb())
        Dim half = Color.FromArgb(128, 18, 52, 86)
        ' An alpha of 128 (0x80) is written as the first pair.
        Assert.AreEqual("#80123456", ColorHelper.ColorToHEX(half))
        Assert.AreEqual(half.ToArgb(), ColorHelper.HEXtoColor(ColorHelper.ColorToHEX(half)).ToArgb())
        ' The three-digit form expands each digit, so #f00 reads as #FF0000.
        Assert.AreEqual(Color.Red.ToArgb(), ColorHelper.HEXtoColor("#f00").ToArgb())
        ' The other colour forms an SVG's colour list holds.
        Assert.AreEqual(Color.FromArgb(128, 0, 128, 255).ToArgb(), ColorHelper.HEXtoColor("rgba(0, 128, 100%, 0.5)").ToArgb())
        Assert.AreEqual(Color.Red.ToArgb(), ColorHelper.HEXtoColor("red").ToArgb())
    End Sub

    <Test>
    Public Sub HslOfKnownColours()
        Dim red = Utilities.RGB_to_HSL(Color.Red)
        ' Hue is a 0..1 fraction of the circle, and this helper gives pure red an L of 1.
        Assert.AreEqual({0.0, 1.0, 1.0}, {red.H, red.S, red.L})
        Dim blue = Utilities.RGB_to_HSL(Color.Blue)
        ' 2/3 of the circle is 240 degrees.
        Assert.AreEqual(2 / 3, blue.H, 0.000001)
        Dim white = Utilities.RGB_to_HSL(Color.White)
        Assert.AreEqual({0.0, 1.0}, {white.S, white.L})
        Assert.AreEqual(0.0, Utilities.RGB_to_HSL(Color.Black).L)
        ' The colour box turns HSL back into the same colour.
        Dim box As New FENTEDOR.ColorPicker.ColorBox With {.cbHSL = Utilities.RGB_to_HSL(Color.FromArgb(200, 120, 40))}
        ' Setting cbHSL and reading cbRGB must return the starting colour.
        Assert.AreEqual(Color.FromArgb(200, 120, 40).ToArgb(), box.cbRGB.ToArgb())
    End Sub

    <Test>
    Public Sub ImageBytesRoundTripKeepsThePixels()
        Using bmp As New Bitmap(3, 2)
            bmp.SetPixel(0, 0, Color.FromArgb(255, 10, 200, 30))
            bmp.SetPixel(2, 1, Color.FromArgb(255, 250, 0, 90))
            ' The round trip goes through the byte array and back with the extension methods.
            Dim back As Bitmap = CType(bmp.ByteFromImage().ImageFromByte(), Bitmap)
            Assert.AreEqual(bmp.Size, back.Size)
            Assert.AreEqual(bmp.GetPixel(0, 0).ToArgb(), back.GetPixel(0, 0).ToArgb())
            Assert.AreEqual(bmp.GetPixel(2, 1).ToArgb(), back.GetPixel(2, 1).ToArgb())
            ' Pixel (1, 1) was never set, so it is still transparent. An alpha of 0 shows the
            ' round trip keeps transparency.
            Assert.AreEqual(0, back.GetPixel(1, 1).A)
        End Using
        ' Nothing in gives Nothing out.
        Assert.IsNull(Convertor.ImageFromByte(Nothing))
    End Sub

    <Test>
    Public Sub SvgIsRenderedAtTheAskedSize()
        ' ImageFromSvg scales the long side to 64, giving 64 x 32 for the 2:1 image.
        ' ConvertSVGToPNG takes both sides exactly, even against the ratio.
        Using byLongSide = Convertor.ImageFromSvg(WideSvg, 64), exact As Bitmap = CType(Codes.ConvertSVGToPNG(WideSvg, 40, 30), Bitmap)
            Assert.AreEqual(New Size(64, 32), byLongSide.Size)
            Assert.AreEqual(New Size(40, 30), exact.Size)
            Assert.AreEqual(Color.Blue.ToArgb(), exact.GetPixel(20, 15).ToArgb())
        End Using
    End Sub

    <Test>
    Public Sub ResizeImageKeepsTheRatioWhenAsked()
        Using img As New Bitmap(200, 100)
            ' Keeping the ratio, 200 x 100 into a 50 x 50 box scales by 0.25, giving 50 x 25.
            ' Without it the box is filled.
            Assert.AreEqual(New Size(50, 25), Resize.ResizeImage(img, New Size(50, 50), True).Size)
            Assert.AreEqual(New Size(50, 50), Resize.ResizeImage(img, New Size(50, 50), False).Size)
        End Using
    End Sub

    <Test>
    Public Sub ColorOverlayTintsAndKeepsTheShape()
        Using bmp As New Bitmap(2, 1)
            bmp.SetPixel(0, 0, Color.White)
            Dim tinted As Bitmap = CType(Filters.ColorOverlay(bmp, Color.Red), Bitmap)
            Assert.AreEqual(Color.Red.ToArgb(), tinted.GetPixel(0, 0).ToArgb())
            ' The untouched transparent pixel stays transparent, so the overlay tints only drawn
            ' pixels.
            Assert.AreEqual(0, tinted.GetPixel(1, 0).A)
        End Using
    End Sub

    <Test>
    Public Sub SerializedListComesBackTheSame()
        Dim list As New List(Of ColorPair) From {New ColorPair With {.From = "#FF0000", .ToColor = "#00FF00"}}
        ' The empty list passed in tells DeserializeObject which type to build.
        Dim back = Serialization.DeserializeObject(Serialization.SerializeObject(list), New List(Of ColorPair))
        Assert.AreEqual(1, back.Count)
        Assert.AreEqual("#00FF00", back(0).ToColor)
    End Sub

    <Test>
    Public Sub StyleAndPaddingEditorsShowTheValueAndReportChanges()
        Dim changes As Integer
        Using fe As New FENTEDOR.BaseTools.FontStyleEditor(), pe As New FENTEDOR.BaseTools.PaddingEditor()
            AddHandler fe.FontStyleChanged, Sub() changes += 1
            AddHandler pe.ObjectPaddingChanged, Sub() changes += 1
            ' Setting the first and third flags must give Bold and Underline.
            fe.SetFontStyle(True, False, True, False)
            Assert.AreEqual(FontStyle.Bold Or FontStyle.Underline, fe.FontStyle)
            Assert.AreEqual("Bold, Underline", fe.EditValue)
            pe.ObjectPadding = New Padding(3)
            Assert.AreEqual("{Left=3,Top=3,Right=3,Bottom=3}", pe.EditValue)
            ' Each editor must raise its change event exactly once.
            Assert.AreEqual(2, changes)
        End Using
    End Sub

    ''' <summary>
    ''' Public, with public read-write properties, so the XML serializer can write and read it.
    ''' </summary>
    Public Class ColorPair
        Public Property From As String
        Public Property ToColor As String
    End Class

End Class
