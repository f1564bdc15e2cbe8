Imports System.Reflection
Imports NUnit.Framework
Imports FENTEDOR.ExtendedPaint

' Moving, resizing, nudging, aligning and drawing on the canvas as a user does: mouse and keys sent
' to the canvas, the Tools bar's boxes and the designer's dialogs.
<TestFixture>
Public Class CanvasEditingJobsTests
    Inherits DesignerFixture

    ''' <summary>
    ''' These flags let GetMethod find the protected instance On... methods as well as public ones.
    ''' </summary>
    Private Const All As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    ''' <summary>Raises a control's protected On... event method (OnMouseDown, OnKeyDown...).</summary>
    Private Shared Sub Raise(c As Control, name As String, e As EventArgs)
        ' The method is looked up on Control, but Invoke still dispatches virtually, so the
        ' canvas's own override of OnMouseDown and the others runs.
        GetType(Control).GetMethod(name, All).Invoke(c, {e})
    End Sub

    ''' <summary>A left-button mouse event of the canvas at a point of the image.</summary>
    Private Sub Mouse(name As String, x As Single, y As Single, Optional clicks As Integer = 1)
        Dim cv = designer.cvPaint
        ' The image point is turned into a control point by subtracting ImageXY and multiplying by
        ' ZoomFactor: with ImageXY (10, 20) and zoom 2, image point (300, 100) becomes (580, 160).
        Raise(cv, name, New MouseEventArgs(MouseButtons.Left, clicks, CInt((x - cv.ImageXY.X) * cv.ZoomFactor), CInt((y - cv.ImageXY.Y) * cv.ZoomFactor), 0))
    End Sub

    ''' <summary>Presses the left button on a handle of the current layer and drags it by (dx, dy) screen pixels.</summary>
    Private Sub DragHandle(handle As String, dx As Single, dy As Single)
        Dim cv = designer.cvPaint
        ' The handle is taken as an array of points, and the press goes to their average, rounded
        ' to whole pixels.
        Dim pts = CType(Member(cv, handle), PointF())
        Dim p As New Point(CInt(pts.Average(Function(q) q.X)), CInt(pts.Average(Function(q) q.Y)))
        Raise(cv, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0))
        ' dx and dy are control pixels and are not scaled by the zoom; the drag is one move
        ' followed by the release at the same end point.
        Raise(cv, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, CInt(p.X + dx), CInt(p.Y + dy), 0))
        Raise(cv, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, CInt(p.X + dx), CInt(p.Y + dy), 0))
    End Sub

    ''' <summary>Draw > Rectangle at (40, 150) and Draw > Circle at (250, 50), then Edit > Select All.</summary>
    Private Sub AddRectangleAndCircle(Optional selectAll As Boolean = True)
        Dim cv = designer.cvPaint
        CType(Member(designer, "btnRectangle"), DevExpress.XtraBars.BarItem).PerformClick()
        cv.CurrentAnnotator.Object_X = 40 : cv.CurrentAnnotator.Object_Y = 150
        CType(Member(designer, "btnCircle"), DevExpress.XtraBars.BarItem).PerformClick()
        cv.CurrentAnnotator.Object_X = 250 : cv.CurrentAnnotator.Object_Y = 50
        cv.SetPointsCurrent()
        ' With selectAll False only the circle, added last, is current, and tests pick the rest of
        ' the selection themselves.
        If selectAll Then CType(Member(designer, "btnSelectAll"), DevExpress.XtraBars.BarItem).PerformClick()
    End Sub

    Private Function Layer(type As Enums.ObjectModes) As Annotater
        ' First throws if no layer of that type exists, so a missing layer fails the test at once.
        Return designer.cvPaint.gAnnotates.First(Function(a) a.AnnotaterType = type)
    End Function

    <Test>
    Public Sub BottomLeftHandleGrowsTheLayer()
        CType(Member(designer, "btnRectangle"), DevExpress.XtraBars.BarItem).PerformClick()
        Dim g = designer.cvPaint.CurrentAnnotator
        ' The right edge and width are taken before the drag, so the asserts below measure only
        ' this drag to the left by 30 and down by 20.
        Dim right = g.Rect.Right, width = g.ObjectWidth
        DragHandle("ptsResizeRectBottomLeft", -30, 20)
        Assert.Greater(g.ObjectWidth, width + 10)
        ' The bottom-left handle moves the left edge, so the right edge must stay within half a
        ' pixel.
        Assert.AreEqual(right, g.Rect.Right, 0.5, "the right edge stays")
        ' The height is read after the first drag, so the next assert measures the second drag
        ' alone.
        Dim height = g.ObjectHeight
        ' Kept in ratio, a drag straight down that passes the width makes it taller.
        DragHandle("ptsResizeRectBottomLeft", 0, 200)
        Assert.Greater(g.ObjectHeight, height + 100, "taller")
    End Sub

    <Test>
    Public Sub ResizedSelectionRebuildsTheOtherLayer()
        AddRectangleAndCircle()
        Dim cv = designer.cvPaint
        ' Select All must have put both layers in the selection before the handle is dragged.
        Assert.AreEqual(2, cv.SelectedList.Count)
        Dim rect = Layer(Enums.ObjectModes.Rectangle)
        ' The handle belongs to the current layer, the circle, so the rectangle can only grow if
        ' the resize is applied to every selected layer.
        DragHandle("ptsResizeRect", 31, 20)
        Assert.Greater(rect.ObjectWidth, 110, "the other layer's frame grew")
        ' The rebuilt picture is as wide as the frame rounded up: a width of 131.4 needs a bitmap
        ' 132 pixels wide.
        Assert.AreEqual(Math.Ceiling(rect.ObjectWidth), rect.BuiltImage.Width, "its picture is built at the new size")
        Assert.IsFalse(rect.IsLoading)
    End Sub

    <Test>
    Public Sub ArrowKeyNudgeOfASelectionIsUndoneAsOneStep()
        AddRectangleAndCircle()
        Dim cv = designer.cvPaint
        Dim rx = Layer(Enums.ObjectModes.Rectangle).Object_X, cx = Layer(Enums.ObjectModes.Circle).Object_X
        Raise(cv, "OnKeyDown", New KeyEventArgs(Keys.Right))
        Raise(cv, "OnKeyDown", New KeyEventArgs(Keys.Right))
        ' Each Right press moves the selection by one pixel, so two presses give rx + 2.
        Assert.AreEqual(rx + 2, Layer(Enums.ObjectModes.Rectangle).Object_X)
        ' One Undo takes back only the second press, and both layers return to +1, so moving two
        ' layers in one press is stored as a single undo step.
        cv.Undo()
        Assert.AreEqual(rx + 1, Layer(Enums.ObjectModes.Rectangle).Object_X, "rectangle")
        Assert.AreEqual(cx + 1, Layer(Enums.ObjectModes.Circle).Object_X, "circle")
    End Sub

    <Test>
    Public Sub ClickAfterANudgeLeavesTheOtherSelectedLayerInPlace()
        AddRectangleAndCircle()
        Dim cv = designer.cvPaint
        Dim rx = Layer(Enums.ObjectModes.Rectangle).Object_X
        Raise(cv, "OnKeyDown", New KeyEventArgs(Keys.Right))
        ' The click at (300, 100), where the circle lies, must not move the rectangle back or
        ' along: it stays at its nudged X.
        Mouse("OnMouseDown", 300, 100) : Mouse("OnMouseUp", 300, 100)
        Assert.AreEqual(rx + 1, Layer(Enums.ObjectModes.Rectangle).Object_X)
    End Sub

    <Test, Timeout(20000)>
    Public Sub PropertiesDialogMovesOnlyTheDoubleClickedLayer()
        AddRectangleAndCircle()
        Dim rect = Layer(Enums.ObjectModes.Rectangle), circle = Layer(Enums.ObjectModes.Circle)
        Dim rx = rect.Object_X
        ' The properties dialog gets X 200 and OK as soon as it shows.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.OfType(Of frmProperties)().FirstOrDefault()
                               ' The timer is stopped before anything else so it cannot act twice;
                               ' setting DialogResult closes the modal dialog and lets the mouse
                               ' calls below return.
                               If f IsNot Nothing Then t.Stop() : CType(Member(f, "txtX"), DevExpress.XtraEditors.SpinEdit).Value = 200 : f.DialogResult = DialogResult.OK
                           End Sub
        t.Start()
        ' A double-click on the circle: down, up, down, double-click, up.
        Mouse("OnMouseDown", 300, 100) : Mouse("OnMouseUp", 300, 100)
        ' The second press and the double-click carry a click count of 2, in the order Windows
        ' sends them.
        Mouse("OnMouseDown", 300, 100, 2) : Mouse("OnMouseDoubleClick", 300, 100, 2) : Mouse("OnMouseUp", 300, 100)
        t.Dispose()
        ' Only the circle, the layer double-clicked, takes the typed X of 200; the rectangle,
        ' though selected, keeps its X.
        Assert.AreEqual(200, circle.MinX, 0.5, "circle")
        Assert.AreEqual(rx, rect.Object_X, "rectangle")
    End Sub

    <Test>
    Public Sub AlignLeftBySelectionUsesTheSelectionsLeftEdge()
        AddRectangleAndCircle()
        ' Value 1 of the align type box is the choice this test exercises by selection; the
        ' rectangle at 40 is the selection's left edge, so the circle at 250 must move there.
        CType(Member(designer, "bbiAlignType"), DevExpress.XtraBars.BarEditItem).EditValue = 1
        CType(Member(designer, "btnAlignToLeft"), DevExpress.XtraBars.BarItem).PerformClick()
        Assert.AreEqual(40, Layer(Enums.ObjectModes.Circle).MinX, 0.5, "circle")
        Assert.AreEqual(40, Layer(Enums.ObjectModes.Rectangle).MinX, 0.5, "rectangle")
    End Sub

    <Test>
    Public Sub EqualHorizontalSpaceFromAReferenceOnTheRightSpreadsLeftwards()
        AddRectangleAndCircle(False)
        ' The circle is already current and the rectangle is added to it, so the circle on the
        ' right is the reference.
        designer.cvPaint.AddToSelection(Layer(Enums.ObjectModes.Rectangle))
        CType(Member(designer, "bbiEqualH"), DevExpress.XtraBars.BarItem).PerformClick()
        Assert.AreEqual(250, Layer(Enums.ObjectModes.Circle).MinX, 0.5, "the reference stays")
        ' With two layers both ends of the spread are fixed, so neither the reference at 250 nor
        ' the rectangle at 40 may move.
        Assert.AreEqual(40, Layer(Enums.ObjectModes.Rectangle).MinX, 0.5, "the last item stays at its end")
    End Sub

    <Test>
    Public Sub AlignMiddleLeavesTheCurrentLayerOutOfTheLayersDrawnBelowIt()
        AddRectangleAndCircle()
        CType(Member(designer, "btnAlignToMiddle"), DevExpress.XtraBars.BarItem).PerformClick()
        Dim circle = Layer(Enums.ObjectModes.Circle)
        ' The bitmap of the layers drawn below the current one is read from the canvas's _Pre
        ' field.
        Dim below = CType(Member(designer.cvPaint, "_Pre"), Bitmap)
        ' The pixel at the circle's centre in that bitmap must match the canvas image at (300,
        ' 100), showing that the circle itself is not drawn there.
        Assert.AreEqual(designer.cvPaint.Image.GetPixel(300, 100).ToArgb(), below.GetPixel(CInt(circle.Rect.X + circle.Rect.Width / 2), CInt(circle.Rect.Y + circle.Rect.Height / 2)).ToArgb())
    End Sub

    <Test>
    Public Sub RemoveHorizontalSpacePutsTheNextLayerAtATurnedLayersRightEdge()
        AddRectangleAndCircle()
        Dim first = designer.cvPaint.SelectedList(0)
        ' Turning the first layer by 45 degrees widens its bounds, so MaxX is the turned layer's
        ' right edge, not its unturned frame.
        first.RotateAngle = 45
        CType(Member(designer, "btnRemHS"), DevExpress.XtraBars.BarItem).PerformClick()
        Assert.AreEqual(first.MaxX, designer.cvPaint.SelectedList(1).MinX, 0.5)
    End Sub

    <Test>
    Public Sub TypedToolsBarValueIsAppliedOnEnterOrTab()
        AddRectangleAndCircle(False)
        Dim cv = designer.cvPaint, circle = cv.CurrentAnnotator
        ' The TextBox that the user types into is found inside the first editor control of the
        ' txtX box.
        Dim box = CType(Member(Member(designer, "txtX"), "_editors"), IList).Cast(Of Control)().First().Controls.OfType(Of TextBox)().First()
        For Each key In {Keys.Enter, Keys.Tab}
            Dim steps = CType(Member(cv, "NewHistoryController"), HistoryItems).CurrentIndex
            ' Enter and Tab type different values, so the second pass shows a real move rather
            ' than the first pass's result.
            Dim x = circle.MinX, typedX = If(key = Keys.Enter, "150", "120")
            ' SelectAll first, so the typed digits replace the current text.
            box.SelectAll()
            For Each ch In typedX
                ' AscW of a digit is its Keys code: "1" gives 49, which is Keys.D1; each character
                ' is raised as a key press and then inserted as typing does.
                Raise(box, "OnKeyDown", New KeyEventArgs(CType(AscW(ch), Keys)))
                box.SelectedText = ch
            Next
            Assert.AreEqual(x, circle.MinX, 0.5, "not moved while typing")
            Raise(box, "OnKeyDown", New KeyEventArgs(key))
            Assert.AreEqual(CInt(typedX), circle.MinX, 0.5, "moved on " & key.ToString())
            ' The history index is read before typing, so committing the value must add exactly
            ' one step.
            Assert.AreEqual(steps + 1, CType(Member(cv, "NewHistoryController"), HistoryItems).CurrentIndex, "one undo step")
        Next
    End Sub

    <Test, Timeout(20000)>
    Public Sub NewTextDialogWithAPickedTypeLeavesNoDisposedDropDownHeld()
        ' In the new-text dialog, Type is picked in its drop-down list with the mouse, then OK.
        Dim t As New Timer With {.Interval = 200}
        ' AddText below shows the dialog modally, so this timer tick is where the dialog is filled
        ' in.
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.OfType(Of frmNewText)().FirstOrDefault()
                               If f Is Nothing Then Return
                               t.Stop()
                               Dim cb = CType(Member(f, "cbType"), DevExpress.XtraEditors.ComboBoxEdit)
                               cb.ShowPopup()
                               Dim list = CType(Member(cb, "_list"), ListBox)
                               list.SelectedIndex = 1
                               ' The click at (5, 25) lands in the open list after SelectedIndex
                               ' picked its second item, the way a mouse pick does.
                               Raise(list, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 25, 0))
                               CType(Member(f, "txtText"), Control).Text = "Fitted words"
                               f.DialogResult = DialogResult.OK
                           End Sub
        t.Start()
        designer.AddText(Enums.eTextType.Normal)
        t.Dispose()
        ' The second item of the Type list is Fitted, so the new text layer must carry it even
        ' though AddText was asked for Normal.
        Assert.AreEqual(Enums.eTextType.Fitted, designer.cvPaint.CurrentAnnotator.TextType)
        ' Mono reads the Handle of the tool strip that holds the keyboard at the next click.
        Dim held = TryCast(GetType(Application).GetProperty("KeyboardCapture", BindingFlags.NonPublic Or BindingFlags.Static)?.GetValue(Nothing), Control)
        ' Fails only when a control is held and has already been disposed.
        Assert.IsFalse(held IsNot Nothing AndAlso held.IsDisposed)
    End Sub

    <Test, Timeout(20000)>
    Public Sub ThreePointPolylineClosesWhileDrawing()
        Dim cv = designer.cvPaint
        CType(Member(designer, "btnAddPolyLine"), DevExpress.XtraBars.BarItem).PerformClick()
        ' Three presses with no releases between them place the three points of the polyline.
        Mouse("OnMouseDown", 50, 50) : Mouse("OnMouseDown", 150, 50) : Mouse("OnMouseDown", 100, 120)
        ' A message box (the fault) is closed so the test ends.
        Dim t As New Timer With {.Interval = 500}
        AddHandler t.Tick, Sub()
                               ' The timer is never stopped, so it keeps closing every form except
                               ' the host until it is disposed; ToList copies OpenForms first
                               ' because closing a form changes that collection.
                               For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x IsNot host).ToList()
                                   f.Close()
                               Next
                           End Sub
        t.Start()
        CType(Member(cv, "ClosePolylineToolStripMenuItem"), ToolStripMenuItem).PerformClick()
        t.Dispose()
        Assert.AreEqual(1, cv.gAnnotates.Count)
        ' Three points plus the first one again make four.
        Assert.AreEqual(4, cv.gAnnotates(0).PolyLine.Count, "closed: the first point again at the end")
    End Sub

End Class
