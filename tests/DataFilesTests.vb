Imports NUnit.Framework
Imports FENTEDOR.ExtendedPaint
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base

' The data that ships with the designer (smcc.db, sizes.dll), read by the dialogs that use it
' (with their own SQL), and the vCard QR codes of frmBarCode.
<TestFixture, Apartment(System.Threading.ApartmentState.STA)>
Public Class DataFilesTests

    <SetUp>
    Public Sub InTheProgramFolder()
        ' frmQuotes opens "smcc.db" in the working folder, which the host sets to the program's.
        Environment.CurrentDirectory = TestContext.CurrentContext.TestDirectory
    End Sub

    ''' <summary>
    ''' Find searches child controls too; taking item 0 throws if the grid is missing, and the cast
    ''' expects a DataTable as the grid's source.
    ''' </summary>
    Private Shared Function Table(c As Control, gridName As String) As DataTable
        Return CType(CType(c.Controls.Find(gridName, True)(0), GridControl).DataSource, DataTable)
    End Function

    <Test>
    Public Sub ShapePacksListAndTheFirstPackLoadsItsSvgShapes()
        Using c As New CanvasShapes()
            ' The relative name resolves against the working folder set in SetUp.
            c.LoadShapes("smcc.db")
            Dim packs = CType(CType(c.Controls.Find("cbPacks", True)(0), DevExpress.XtraEditors.LookUpEdit).Properties.DataSource, DataTable)
            ' The packs are compared in order, and the shape grid below shows the first pack,
            ' Basic Shapes.
            CollectionAssert.AreEqual({"Basic Shapes", "Arrows"}, packs.Rows.Cast(Of DataRow).Select(Function(r) r(0)))
            Dim shapes = Table(c, "dgv00")
            CollectionAssert.AreEqual({"Rectangle", "Circle", "Triangle", "Star"}, shapes.Rows.Cast(Of DataRow).Select(Function(r) r("clmTitle")))
            For Each r As DataRow In shapes.Rows
                Assert.AreEqual("Basic Shapes", r("clmPack"))
                ' Each shape's SVG text must parse and report a 100 by 100 size, and its stored
                ' preview bytes must decode to a 48 by 48 bitmap.
                Dim doc = Svg.SvgDocument.FromSvg(Of Svg.SvgDocument)(CStr(r("clmData")))
                Assert.AreEqual(New SizeF(100, 100), doc.GetDimensions())
                Using preview As New Bitmap(New IO.MemoryStream(CType(r("clmPreview"), Byte())))
                    Assert.AreEqual(New Size(48, 48), preview.Size)
                End Using
            Next
        End Using
    End Sub

    <Test>
    Public Sub ShapePackLoadsOnlyItsOwnShapesWhenAnotherPackNameContainsIt()
        Dim db = IO.Path.Combine(IO.Path.GetTempPath(), "shp_" & Guid.NewGuid().ToString("N") & ".db")
        ' The shipped database is copied so the insert below never changes it.
        IO.File.Copy("smcc.db", db)
        Try
            Using con As New System.Data.SQLite.SQLiteConnection("Data Source=" & db & ";Version=3"), cmd = con.CreateCommand()
                con.Open()
                ' The new pack's name begins with "Basic Shapes", so each pack must show only its
                ' own rows, and the Hexagon must not join the first pack.
                cmd.CommandText = "Insert Into tblShapes (clmPack, clmTitle, clmData) Values ('Basic Shapes Extra', 'Hexagon', '<svg/>')"
                cmd.ExecuteNonQuery()
            End Using
            Using c As New CanvasShapes()
                c.LoadShapes(db)
                CollectionAssert.AreEqual({"Rectangle", "Circle", "Triangle", "Star"}, Table(c, "dgv00").Rows.Cast(Of DataRow).Select(Function(r) r("clmTitle")))
                ' Setting EditValue switches the pack, and the grid must then hold the new pack's
                ' single shape.
                CType(c.Controls.Find("cbPacks", True)(0), DevExpress.XtraEditors.LookUpEdit).EditValue = "Basic Shapes Extra"
                CollectionAssert.AreEqual({"Hexagon"}, Table(c, "dgv00").Rows.Cast(Of DataRow).Select(Function(r) r("clmTitle")))
            End Using
        Finally
            IO.File.Delete(db)
        End Try
    End Sub

    <Test>
    Public Sub QuotesAreChosenByTopicAndLanguage()
        Using f As New frmQuotes()
            f.Show()
            Dim topics = Table(f, "gcTopics")
            Dim languages = Table(f, "gcLanguages")
            CollectionAssert.AreEqual({"Life", "Work"}, topics.Rows.Cast(Of DataRow).Select(Function(r) r("clmCategory")))
            CollectionAssert.AreEqual({"English", "Deutsch"}, languages.Rows.Cast(Of DataRow).Select(Function(r) r("clmLanguage")))
            Dim topicView = CType(CType(f.Controls.Find("gcTopics", True)(0), GridControl).MainView, ColumnView)
            Dim languageView = CType(CType(f.Controls.Find("gcLanguages", True)(0), GridControl).MainView, ColumnView)
            ' Row handle 1 picks the second row of each grid, Work and Deutsch, and the quotes
            ' grid is refilled from both choices.
            topicView.FocusedRowHandle = 1
            languageView.FocusedRowHandle = 1
            Dim quotes = Table(f, "gcQuotes")
            CollectionAssert.AreEqual({"Übung macht den Meister.", "Ohne Fleiß kein Preis."}, quotes.Rows.Cast(Of DataRow).Select(Function(r) r("clmSentence")))
            Assert.IsTrue(quotes.Rows.Cast(Of DataRow).All(Function(r) CStr(r("clmTopic")) = "Work" AndAlso CStr(r("clmLanguage")) = "Deutsch"))
            ' Going back to row 0, Life and English, must refill the quotes again.
            topicView.FocusedRowHandle = 0
            languageView.FocusedRowHandle = 0
            CollectionAssert.AreEqual({"Lao Tzu", "Socrates"}, Table(f, "gcQuotes").Rows.Cast(Of DataRow).Select(Function(r) r("clmAuthor")))
        End Using
    End Sub

    <Test>
    Public Sub NewImageDialogListsThePresetSizes()
        Using f As New frmNewImageDev()
            f.Show()
            Dim sizes = CType(f.Controls.Find("lstRecentSizes", True)(0), DevExpress.XtraEditors.ImageListBoxControl)
            ' Seven presets; the sixth item, index 5, stores its size as "Image Size
            ' width;height;unit" text and as a SizeF value.
            Assert.AreEqual(7, sizes.ItemCount)
            Assert.AreEqual("Image Size 21;29.7;cm", sizes.Items(5).Description)
            Assert.AreEqual(New SizeF(21, 29.7F), sizes.Items(5).Value)
        End Using
    End Sub

    <Test>
    Public Sub VCardRoundTripsThroughTheBarcodeDialogAndMakesAQrCode()
        ' TITLE holds an escaped comma and ORG an escaped semicolon, and the last empty item makes
        ' the text end with CRLF, as every written line does.
        Dim card = String.Join(vbCrLf, "BEGIN:VCARD", "VERSION:3.0", "N:Lovelace;Ada;;;", "FN:Ada Lovelace",
                               "TITLE:Analyst\, Engines", "ORG:Babbage & Co\;Ltd;;", "EMAIL;TYPE=INTERNET:ada@example.org",
                               "TEL;TYPE=WORK:+44 20 7946 0000", "END:VCARD", "")
        Using f As New frmBarCode()
            f.SetData(card, Enums.BarcodeTypes.vCard)
            Dim text = f.GenerateVCard()
            ' Reading the card into the dialog and writing it back must give the same text.
            Assert.AreEqual(card, text)
            ' Single fails unless the text holds exactly one card.
            Dim parsed = vCardLib.Deserialization.vCardDeserializer.FromContent(text).Single()
            ' SplitValue turns "\;" into a plain semicolon without splitting there, so "Babbage &
            ' Co\;Ltd" stays one part, the organisation name.
            Assert.AreEqual("Babbage & Co;Ltd", parsed.Organization.Value.Name)
            Assert.AreEqual("Analyst, Engines", parsed.Title)
            ' A title chosen in the Title box is the name's honorific, and comes back from it.
            f.Controls.Find("txtTitle", True)(0).Text = "Dr."
            f.SetData(f.GenerateVCard(), Enums.BarcodeTypes.vCard)
            ' N's fields are family;given;additional;prefix;suffix, so Dr. takes the fourth place,
            ' and FN is built with the prefix first.
            Assert.AreEqual(card.Replace("N:Lovelace;Ada;;;", "N:Lovelace;Ada;;Dr.;").Replace("FN:Ada", "FN:Dr. Ada"), f.GenerateVCard())
            Using qr = f.Generate(text, 3)
                Assert.IsNotNull(qr)
                ' 3 pixels a module, quiet zone included.
                Dim modules = New QRCoder.QRCodeGenerator().CreateQrCode(text, QRCoder.QRCodeGenerator.ECCLevel.Q, True).ModuleMatrix.Count
                Assert.AreEqual(New Size(modules * 3, modules * 3), qr.Size)
            End Using
        End Using
    End Sub

End Class
