Imports System.IO
Imports System.Reflection
Imports NUnit.Framework
Imports FENTEDOR.ExtendedPaint

' A CanvasFullDesigner under Xvfb doing the canvas's two main jobs: drawing layers into the final
' image, and saving a project and opening it again.
<TestFixture>
Public Class CanvasJobsTests
    Inherits DesignerFixture

    ''' <summary>Draw > Rectangle (moved to the top left) and a text (moved to the bottom right), as the designer adds them.</summary>
    Private Sub AddRectangleAndText()
        ' btnRectangle is read by reflection as a non-public instance property of
        ' CanvasFullDesigner.
        Dim rect = GetType(CanvasFullDesigner).GetProperty("btnRectangle", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(designer)
        CType(rect, DevExpress.XtraBars.BarItem).PerformClick()
        ' Each AlignToBoundries moves the layer just added, keeping the rectangle and the text in
        ' opposite corners.
        designer.cvPaint.AlignToBoundries(CanvasBase.Alignments.TopLeft)
        designer.AddText("Hello FENTEDOR")
        designer.cvPaint.AlignToBoundries(CanvasBase.Alignments.BottomRight)
        Assert.AreEqual(2, designer.cvPaint.gAnnotates.Count)
    End Sub

    ''' <summary>Pixels of img inside the layer's bounds for which test holds.</summary>
    Private Shared Function CountInside(img As Bitmap, layer As Annotater, test As Func(Of Integer, Integer, Boolean)) As Integer
        Dim n As Integer
        ' Only whole pixels inside the bounds count: MinX 10.4 and MaxX 20.6 give x from 11 to 19.
        For x = CInt(Math.Ceiling(layer.MinX())) To CInt(Math.Floor(layer.MaxX())) - 1
            For y = CInt(Math.Ceiling(layer.MinY())) To CInt(Math.Floor(layer.MaxY())) - 1
                If test(x, y) Then n += 1
            Next
        Next
        Return n
    End Function

    <Test>
    Public Sub RectangleAndTextLayersAreDrawnInTheFinalImage()
        AddRectangleAndText()
        Dim cv = designer.cvPaint
        ' The newest layer sits at index 0, so the text added last comes first and the rectangle
        ' second.
        Dim text = cv.gAnnotates(0), rect = cv.gAnnotates(1)
        Assert.AreEqual(Enums.ObjectModes.Rectangle, rect.AnnotaterType)
        Assert.AreEqual("Hello FENTEDOR", text.Text)
        Assert.IsTrue(rect.MaxX() < text.MinX() AndAlso rect.MaxY() < text.MinY(), "the two layers overlap")
        Using img = CType(cv.GetFinalImage(), Bitmap)
            Dim fill = rect.ShapeFillColor.ToArgb()
            Dim area = CInt(rect.ObjectWidth * rect.ObjectHeight)
            ' More than 90 percent of the rectangle's area must be exactly its fill colour in the
            ' final image.
            Assert.Greater(CountInside(img, rect, Function(x, y) img.GetPixel(x, y).ToArgb() = fill), area * 0.9, "rectangle fill")
            ' Text pixels are those that differ from the canvas's plain image, so more than 30
            ' changed pixels show the text was drawn.
            Assert.Greater(CountInside(img, text, Function(x, y) img.GetPixel(x, y) <> cv.Image.GetPixel(x, y)), 30, "text pixels")
        End Using
    End Sub

    <Test, Timeout(20000)>
    Public Sub SavedProjectOpensWithTheSameLayers()
        AddRectangleAndText()
        Dim cv = designer.cvPaint
        ' Each layer's type, title and top-left corner are taken in order, so the comparison after
        ' reopening also checks layer order.
        Dim before = cv.gAnnotates.Select(Function(a) Tuple.Create(a.AnnotaterType, a.Title, a.MinX(), a.MinY())).ToList()
        ' The GUID in "N" form is 32 hex digits without hyphens, so each run saves to a new file.
        Dim file As String = Path.Combine(Path.GetTempPath(), "htest_" & Guid.NewGuid().ToString("N") & ".proj")
        Try
            designer.DocumentPath = file
            designer.SaveDoc()
            Assert.IsTrue(cv.IsDocSaved)
            ' CloseDoc must return True for the saved document and leave the canvas with no
            ' layers.
            Assert.IsTrue(designer.CloseDoc())
            Assert.AreEqual(0, cv.gAnnotates.Count)
            designer.OpenDocNoCheck(file, False)
            Assert.AreEqual(file, designer.DocumentPath)
            ' The reopened image must be 400 by 300.
            Assert.AreEqual(New Size(400, 300), cv.Image.Size)
            Dim after = cv.gAnnotates.Select(Function(a) Tuple.Create(a.AnnotaterType, a.Title, a.MinX(), a.MinY())).ToList()
            ' Tuples compare item by item, so the corners must match exactly, with no tolerance.
            CollectionAssert.AreEqual(before, after)
            Assert.AreEqual("Hello FENTEDOR", cv.gAnnotates(0).Text)
        Finally
            ' File.Delete does not throw when the file is absent, so this also runs safely if
            ' saving failed.
            IO.File.Delete(file)
        End Try
    End Sub

End Class
