Imports System.Reflection
Imports NUnit.Framework
Imports DevExpress.XtraBars
Imports FENTEDOR.ExtendedPaint

' The drawing tools and their panels on a new project: a drawn polyline, a free-hand stroke at a
' zoom other than 100 %, a cancelled drawing, the rating panel's mode box and the QR code editor.
<TestFixture>
Public Class ObjectsJobsTests
    Inherits DesignerFixture

    <Test>
    Public Sub ConfirmedPolylineIsTheSelectedLayer()
        Dim cv = designer.cvPaint
        cv.SwitchToDrawMode(CanvasBase.DrawModes.Polyline, Color.Black, Color.Gray)
        cv.Points.AddRange({New PointF(20, 20), New PointF(120, 40), New PointF(60, 100)})
        cv.ConfirmDrawing()
        Assert.AreEqual(Enums.ObjectModes.PolyLine, cv.gAnnotates(0).AnnotaterType)
        Assert.IsTrue(cv.SelectedList.Contains(cv.gAnnotates(0)))
        Assert.IsTrue(cv.CanDelete())
    End Sub

    <Test>
    Public Sub FreeHandStrokeStaysWhereItWasDrawnWhenZoomed()
        Dim cv = designer.cvPaint
        cv.ZoomFactor = 2
        cv.SwitchToDrawMode(CanvasBase.DrawModes.Path, Color.Black, Color.Gray)
        ' Control pixels at zoom 2: image pixels 50..150 by 50..100.
        cv.gPath.AddLine(100, 100, 300, 200)
        cv.ConfirmDrawing()
        Dim g = cv.gAnnotates(0)
        Assert.AreEqual(Enums.ObjectModes.Path, g.AnnotaterType)
        Assert.AreEqual(50, g.MinX(), 15)
        Assert.AreEqual(50, g.MinY(), 15)
        Assert.AreEqual(100, g.ObjectWidth, 20)
    End Sub

    <Test>
    Public Sub CancelledDrawingLeavesTheCanvasSelectable()
        Dim cv = designer.cvPaint
        cv.SwitchToDrawMode(CanvasBase.DrawModes.Polyline, Color.Black, Color.Gray)
        Assert.IsFalse(cv.Selectable)
        cv.CancelDrawing()
        Assert.IsTrue(cv.Selectable)
    End Sub

    <Test>
    Public Sub RatingModeBoxClickedSwitchesTheLayerToAProgressBar()
        CType(Member(designer, "btnRating"), BarItem).PerformClick()
        Dim rating = designer.cvPaint.gAnnotates(0)
        Assert.IsTrue(rating.RatingMode)
        CallByName(Member(designer, "gbProgress"), "Expanded", CallType.Let, True)
        Dim panel = CType(Member(designer, "ucProgress"), ucProgressEditor)
        Dim chk = CType(GetType(ucProgressEditor).GetProperty("chkRatingMode", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(panel), DevExpress.XtraEditors.CheckEdit)
        designer.cvPaint.Focus()
        Application.DoEvents()
        ' What the box does when it is clicked.
        Dim clickBox = Sub() GetType(DevExpress.XtraEditors.CheckEdit).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(chk, {EventArgs.Empty})
        clickBox()
        Assert.IsFalse(chk.Checked)
        Assert.IsFalse(rating.RatingMode)
        ' The bar moved to 57, then the box ticked again: the shape keeps the snapped value shown.
        Dim bar = CType(Member(panel, "txtProgress"), DevExpress.XtraEditors.TrackBarControl)
        bar.Focus()
        bar.Value = 57
        Assert.AreEqual(57, rating.RatingPorgress)
        clickBox()
        Assert.AreEqual(40, bar.Value)
        Assert.AreEqual(40, rating.RatingPorgress)
    End Sub

    <Test, Timeout(20000)>
    Public Sub EditedQrCodeIsRebuiltAndLeftEditable()
        Dim cv = designer.cvPaint
        cv.AddAnnotation(New Bitmap(40, 40), "Barcode")
        Dim qr = cv.CurrentAnnotator
        qr.Barcode = "first"
        ' The QR dialog is confirmed as soon as it shows.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.OfType(Of frmBarCode)().FirstOrDefault()
                               If f IsNot Nothing Then t.Stop() : f.DialogResult = DialogResult.OK
                           End Sub
        t.Start()
        designer.EditBarcode()
        t.Dispose()
        Assert.IsFalse(qr.IsLoading)
    End Sub

End Class
