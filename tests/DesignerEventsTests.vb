Imports System.Reflection
Imports NUnit.Framework
Imports DevExpress.XtraBars
Imports FENTEDOR.ExtendedPaint

' The designer's own bar items and boxes, clicked and typed into as a user does, on a new project
' with one rectangle: undo and redo, the zoom slider and its items, the position, size and angle
' boxes of the Tools bar.
<TestFixture>
Public Class DesignerEventsTests
    Inherits DesignerFixture

    <SetUp>
    Public Sub AddARectangle()
        ' Each test starts from a new project with one rectangle.
        Item("btnRectangle").PerformClick()
        Assert.AreEqual(1, designer.cvPaint.gAnnotates.Count)
    End Sub

    Private Function Box(name As String) As BarEditItem
        ' Throws InvalidCastException if the named item is not an edit box.
        Return CType(Item(name), BarEditItem)
    End Function

    <Test>
    Public Sub UndoAndRedoFromTheDesignersBarItems()
        Item("btnCircle").PerformClick()
        Assert.IsTrue(Item("btnUndo").Enabled)
        ' Undo removes the circle, leaving the rectangle as the only layer.
        Item("btnUndo").PerformClick()
        Assert.AreEqual(1, designer.cvPaint.gAnnotates.Count)
        Assert.AreEqual(Enums.ObjectModes.Rectangle, designer.cvPaint.gAnnotates(0).AnnotaterType)
        Assert.IsTrue(Item("btnRedo").Enabled)
        Item("btnRedo").PerformClick()
        Assert.AreEqual(2, designer.cvPaint.gAnnotates.Count)
        ' Redo brings the circle back at index 0, ahead of the older rectangle, and there is then
        ' nothing left to redo.
        Assert.AreEqual(Enums.ObjectModes.Circle, designer.cvPaint.gAnnotates(0).AnnotaterType)
        Assert.IsFalse(Item("btnRedo").Enabled)
    End Sub

    <Test>
    Public Sub ZoomSliderSetsTheCanvasZoomWithinItsRange()
        ' The slider is in percent: 150 gives a zoom factor of 1.5.
        Box("tbZoomDev").EditValue = 150
        Assert.AreEqual(1.5, designer.cvPaint.ZoomFactor, 0.0001)
        ' 500 is above the slider's range, and it is clamped to 190, giving a factor of 1.9.
        Box("tbZoomDev").EditValue = 500
        Assert.AreEqual(190, CDbl(Box("tbZoomDev").EditValue))
        Assert.AreEqual(1.9, designer.cvPaint.ZoomFactor, 0.0001)
    End Sub

    <Test>
    Public Sub ZoomPresetsAndStepsMoveTheSlider()
        ' Each step depends on the one before: 25 percent, then +10 gives 35, +5 gives 40, -10
        ' gives 30 and -5 gives 25, before the fixed 175 and 100 percent.
        For Each t In {Tuple.Create("btnZoom25P", 0.25), Tuple.Create("btnZoomP10", 0.35), Tuple.Create("btnZoomP5", 0.4),
                       Tuple.Create("btnZoomM10", 0.3), Tuple.Create("btnZoomM5", 0.25), Tuple.Create("btnZoom175P", 1.75), Tuple.Create("btnZoom100C", 1.0)}
            Item(t.Item1).PerformClick()
            Assert.AreEqual(t.Item2, designer.cvPaint.ZoomFactor, 0.0001, t.Item1)
        Next
        Item("btnZoomFitS").PerformClick()
        ' Fit to screen gives no fixed zoom, so the test only checks that the slider shows the
        ' factor times 100.
        Assert.AreEqual(designer.cvPaint.ZoomFactor * 100, CDbl(Box("tbZoomDev").EditValue), 0.0001)
    End Sub

    <Test>
    Public Sub PositionBoxesMoveTheSelectedLayer()
        Dim layer = designer.cvPaint.CurrentAnnotator
        Box("txtX").EditValue = 20
        Box("txtY").EditValue = 30
        Assert.AreEqual(20, layer.MinX(), 0.01)
        Assert.AreEqual(30, layer.MinY(), 0.01)
        ' The move made from the boxes must be stored in the undo history.
        Assert.IsTrue(designer.cvPaint.CanUndo())
    End Sub

    <Test>
    Public Sub SizeBoxesResizeTheSelectedLayerKeepingItsRatioWhenAsked()
        Dim layer = designer.cvPaint.CurrentAnnotator
        ' With the ratio off, width and height are set independently, to 200 by 50.
        CType(Item("chkRatio"), BarCheckItem).Checked = False
        Assert.IsFalse(layer.KeepRatio)
        Box("txtW").EditValue = 200
        Box("txtH").EditValue = 50
        Assert.AreEqual(New SizeF(200, 50), New SizeF(layer.ObjectWidth, layer.ObjectHeight))
        CType(Item("chkRatio"), BarCheckItem).Checked = True
        ' With the ratio on, halving the width to 100 halves the height to 25, keeping 4 to 1, and
        ' txtH is updated to show it.
        Box("txtW").EditValue = 100
        Assert.AreEqual(New SizeF(100, 25), New SizeF(layer.ObjectWidth, layer.ObjectHeight))
        Assert.AreEqual(25, CDbl(Box("txtH").EditValue), 0.01)
    End Sub

    <Test>
    Public Sub AngleBoxTurnsTheSelectedLayer()
        Box("txtAngle").EditValue = 30
        Assert.AreEqual(30, designer.cvPaint.CurrentAnnotator.RotateAngle)
    End Sub

End Class
