Imports NUnit.Framework
Imports FENTEDOR.ExtendedPaint

' The project's sizes and the serial records that the saved projects hold.
<TestFixture>
Public Class UnitsTests

    <Test>
    Public Sub ChangeUnitConvertsAt96PixelsPerInchAndRoundsEachStep()
        Dim d As New Dimensions With {.Width = 100, .Height = 192}
        d.ChangeUnit(Enums.DimensionUnits.in)
        Assert.AreEqual(1.04F, d.Width, 0.001F)
        Assert.AreEqual(2.0F, d.Height, 0.001F)
        d.ChangeUnit(Enums.DimensionUnits.cm)
        Assert.AreEqual(Enums.DimensionUnits.cm, d.BaseUnit)
        Assert.AreEqual(5.08F, d.Height, 0.001F)
        ' Width was 2.64 cm after the rounded step, which is 99.78 px, so the expected 100 shows
        ' that pixels are rounded to whole numbers.
        d.ChangeUnit(Enums.DimensionUnits.px)
        Assert.AreEqual(100.0F, d.Width)
        Assert.AreEqual(192.0F, d.Height)
    End Sub

    <Test>
    Public Sub SizeInPixelsUsesTheDpi()
        Dim d As New Dimensions With {.BaseUnit = Enums.DimensionUnits.in, .Width = 2, .Height = 1, .DPI = 300}
        ' 2 in × 300 DPI = 600 px and 1 in × 300 DPI = 300 px.
        Assert.AreEqual(New SizeF(600, 300), d.SizeInPixels())
        d = New Dimensions With {.BaseUnit = Enums.DimensionUnits.px, .Width = 96, .Height = 48}
        ' 96 px is 1 in, which is 2.54 cm, kept as 2.5, or 25.4 mm, kept as 25; 48 px is 1.27 cm,
        ' kept as 1.3, or 12.7 mm, kept as 13.
        Assert.AreEqual(New SizeF(2.5F, 1.3F), d.SizeInCentimeters())
        Assert.AreEqual(New SizeF(25, 13), d.SizeInMilimeters())
    End Sub

    <Test>
    Public Sub RatioKeepsTheAspectAndRoundsInPixels()
        Dim d As New Dimensions With {.Width = 200, .Height = 75}
        ' The result is 50 wide and 75 × 50 ÷ 200 = 18.75 high, rounded to 19.
        Assert.AreEqual(New SizeF(50, 19), d.SetHeightWithRatio(50))
        d.BaseUnit = Enums.DimensionUnits.in
        ' In inches, 3 × 200 ÷ 75 gives a width of 8.
        Assert.AreEqual(8.0F, d.SetWidthWithRatio(3).Width, 0.001F)
    End Sub

    <Test>
    Public Sub SetSizeInPxStoresInTheCurrentUnit()
        Dim d As New Dimensions With {.BaseUnit = Enums.DimensionUnits.mm}
        ' 96 px is 1 in, which is 25.4 mm, and 192 px is 50.8 mm.
        d.SetSizeInPx(New SizeF(96, 192))
        Assert.AreEqual(25.4F, d.Width, 0.001F)
        Assert.AreEqual(50.8F, d.Height, 0.001F)
    End Sub

    <Test>
    Public Sub SerialColorKeepsChannelsOrTheKnownName()
        Dim c As Color = Color.FromArgb(128, 10, 20, 30)
        ' A half-transparent colour has to come back with all four channels unchanged.
        Assert.AreEqual(c.ToArgb(), New Structures.SerialColor(c).ToColor().ToArgb())
        ' Color equality also compares the name, so this passes only if Red comes back as the
        ' named colour.
        Assert.AreEqual(Color.Red, New Structures.SerialColor(Color.Red).ToColor())
    End Sub

    <Test>
    Public Sub SerialFontKeepsNameSizeAndStyle()
        Using f As New Font(FontFamily.GenericSansSerif, 12.5F, FontStyle.Bold Or FontStyle.Underline)
            Dim s As New Structures.SerialFont(f)
            ' Italic is added to the Bold and Underline already set, and the rebuilt font must
            ' carry all three styles.
            s.SetItalic(True)
            Using back As Font = s.ToFont()
                Assert.AreEqual(f.Name, back.Name)
                Assert.AreEqual(12.5F, back.Size)
                Assert.AreEqual(FontStyle.Bold Or FontStyle.Underline Or FontStyle.Italic, back.Style)
            End Using
        End Using
    End Sub

End Class
