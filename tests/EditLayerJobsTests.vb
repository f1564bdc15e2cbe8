Imports System.Reflection
Imports NUnit.Framework
Imports FENTEDOR.ExtendedPaint

' The edit and layer jobs as the designer's menus run them: duplicate a layer, paste text into a
' layer, clear a layer's text, merge the selected layers, give an image layer its original size back.
<TestFixture>
Public Class EditLayerJobsTests
    Inherits DesignerFixture

    ''' <summary>
    ''' Adds a rectangle layer the way the toolbar does, by clicking the designer's rectangle bar
    ''' item through Member. The tests below then act on it as the current layer.
    ''' </summary>
    Private Sub AddRectangle()
        CType(Member(designer, "btnRectangle"), DevExpress.XtraBars.BarItem).PerformClick()
    End Sub

    <Test>
    Public Sub DuplicatedLayerCarriesTheSelectionFrame()
        AddRectangle()
        Dim cv = designer.cvPaint
        ' The frame is read before the copy is made, so the asserts below measure only how far the
        ' duplicate moved it.
        Dim before = CType(Member(cv, "OuterRect"), RectangleF)
        designer.DuplicateLayer()
        ' Two layers after duplicating: the source and its copy.
        Assert.AreEqual(2, cv.gAnnotates.Count)
        Dim after = CType(Member(cv, "OuterRect"), RectangleF)
        ' The frame must move by 50 image pixels, scaled to the control by ZoomFactor (100 control
        ' pixels at zoom 2), so it ends up on the copy. The message names the failing case, where
        ' it stays on the source. The 0.5 tolerance absorbs float rounding.
        Assert.AreEqual(50 * cv.ZoomFactor, after.X - before.X, 0.5, "the frame stays on the source layer")
        Assert.AreEqual(50 * cv.ZoomFactor, after.Y - before.Y, 0.5)
    End Sub

    <Test>
    Public Sub PastedTextShowsInTheTextPanel()
        AddRectangle()
        ' The text goes on the system clipboard, where PasteText reads it. True keeps the data
        ' there after the call.
        Clipboard.SetDataObject("Pasted words", True)
        mduCodes.PasteText(designer)
        Assert.AreEqual("Pasted words", designer.cvPaint.CurrentAnnotator.Text)
        ' The panel's text box is checked as well as the layer, so the paste must also refresh the
        ' text panel.
        Assert.AreEqual("Pasted words", CType(Member(designer.UcSimpleText1, "txtText"), Control).Text)
    End Sub

    <Test>
    Public Sub MergeButtonJoinsTheSelectedLayers()
        AddRectangle()
        CType(Member(designer, "btnEllipse"), DevExpress.XtraBars.BarItem).PerformClick()
        ' Select All must pick both shapes. That is the precondition asserted next, and merge has
        ' nothing to join without it.
        CType(Member(designer, "btnSelectAll"), DevExpress.XtraBars.BarItem).PerformClick()
        Assert.AreEqual(2, designer.cvPaint.SelectedList.Count)
        CType(Member(designer, "btnMerge"), DevExpress.XtraBars.BarItem).PerformClick()
        ' Merging replaces the two selected layers with one.
        Assert.AreEqual(1, designer.cvPaint.gAnnotates.Count)
    End Sub

    <Test>
    Public Sub RestoredImageSizeShowsInTheFrameAndSizeBoxes()
        Dim cv = designer.cvPaint
        ' The bitmap's 120 x 80 is the original size that the restore must return to.
        cv.AddAnnotation(New Bitmap(120, 80), "picture")
        ' With KeepRatio off, the width is set to 200 on its own, away from the original 120.
        cv.CurrentAnnotator.KeepRatio = False
        cv.CurrentAnnotator.ObjectWidth = 200
        cv.CheckProp(cv.CurrentAnnotator)
        designer.RestoreOriginalSize()
        Assert.AreEqual(120, cv.CurrentAnnotator.ObjectWidth, 0.5)
        Assert.AreEqual(120.0, CDbl(CType(Member(designer, "txtW"), DevExpress.XtraBars.BarEditItem).EditValue), 0.5, "W box")
        ' Worked numbers: at ZoomFactor 1 the frame must be (120 + 1) * 1 + 12 = 133 wide, and at
        ' 2 it must be 254.
        Assert.AreEqual((120 + 1) * cv.ZoomFactor + 12, CType(Member(cv, "OuterRect"), RectangleF).Width, 0.5, "selection frame")
    End Sub

    <Test>
    Public Sub BorderColourPickedInThePanelReachesEachSelectedLayer()
        ' The General group is opened first so the border panel inside it is shown when its picker
        ' pops up.
        CType(Member(designer, "gbGeneral"), DevExpress.XtraBars.Navigation.AccordionControlElement).Expanded = True
        Dim border = CType(Member(designer.UcBorderProperties1, "ceColor"), DevExpress.XtraEditors.ColorPickEdit)
        ' The drop-down's palette, its red cell (third of the first row) clicked.
        Dim pickRed = Sub()
                          border.ShowPopup()
                          ' The popup's content control is reached through its non-public member,
                          ' and its second child is taken as the palette.
                          Dim palette = CType(Member(border, "_content"), Control).Controls(1)
                          ' x = 2 * 16 + 5 = 37 and y = 5 fall in the third 16-pixel cell of the
                          ' first row, 5 pixels in from its corner.
                          palette.GetType().GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(palette, {New MouseEventArgs(MouseButtons.Left, 1, 2 * 16 + 5, 5, 0)})
                      End Sub
        designer.AddText("First")
        pickRed()
        Assert.AreEqual(Color.Red.ToArgb(), designer.cvPaint.CurrentAnnotator.BorderColor.ToArgb())
        designer.AddText("Second")
        Dim second = designer.cvPaint.CurrentAnnotator
        ' The panel must reload the new layer's colour. If it still held red from the first layer,
        ' picking red again would not be a change for the second one.
        Assert.AreEqual(second.BorderColor.ToArgb(), border.Color.ToArgb(), "the panel shows the second layer's colour")
        pickRed()
        Assert.AreEqual(Color.Red.ToArgb(), second.BorderColor.ToArgb())
    End Sub

    <Test, Timeout(20000)>
    Public Sub MaskAppliedInTheMaskDialogShowsTheMaskedLayerAtOnce()
        Dim cv = designer.cvPaint
        AddRectangle()
        CType(Member(designer, "btnEllipse"), DevExpress.XtraBars.BarItem).PerformClick()
        ' The red fill lets the masked result be recognised by a single pixel's colour.
        cv.CurrentAnnotator.ShapeFillColor = Color.Red
        ' The dialog gets the rectangle below as the covering mask and OK as soon as it shows.
        Dim t As New Timer With {.Interval = 200}
        ' The dialog is shown modally, so the menu click below blocks. This tick runs inside the
        ' dialog's message loop and polls every 200 ms until the form is open. It stops itself
        ' first so it answers only once. The Timeout ends the test if the dialog never appears.
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.OfType(Of frmMask)().FirstOrDefault()
                               If f IsNot Nothing Then t.Stop() : CType(Member(f, "lstLayers"), DevExpress.XtraEditors.ListBoxControl).SelectedIndex = 1 : CType(Member(f, "btnOK"), DevExpress.XtraEditors.SimpleButton).PerformClick()
                           End Sub
        t.Start()
        ' Returns only after the mask dialog has closed.
        CType(Member(cv, "ApplyMaskToolStripMenuItem"), ToolStripMenuItem).PerformClick()
        t.Dispose()
        Dim buffer = CType(Member(cv, "_PreAnnotatedImage"), Bitmap)
        ' (200, 150) is the centre of the 400 x 300 project.
        Assert.AreEqual(Color.Red.ToArgb(), buffer.GetPixel(200, 150).ToArgb(), "the masked ellipse is drawn")
        ' A redraw releases the mask picture and the buffer that it replaces.
        Dim mask = CType(cv.CurrentAnnotator.AppliedMask, Bitmap)
        ' A disposed System.Drawing bitmap throws ArgumentException from GetPixel. The two asserts
        ' below therefore prove that this redraw disposed both the mask picture and the old
        ' buffer.
        cv.AssembleBitmap()
        Assert.Throws(Of ArgumentException)(Sub() mask.GetPixel(0, 0))
        Assert.Throws(Of ArgumentException)(Sub() buffer.GetPixel(0, 0))
    End Sub

    <Test>
    Public Sub ReloadedImageIsAnUndoStep()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "reloaded.png")
        ' The Using block disposes the bitmap so the saved file is not held open when AddImage
        ' reads it.
        Using b As New Bitmap(60, 40) : b.Save(file, Imaging.ImageFormat.Png) : End Using
        designer.AddImage(file)
        ' The history list is reached in two steps, the controller and then its History, and is
        ' read as an IList only to count it.
        Dim history = CType(Member(Member(designer.cvPaint, "NewHistoryController"), "History"), IList)
        ' The count is taken after AddImage, so only the reload's entry is measured.
        Dim steps = history.Count
        designer.ReloadImage()
        Assert.AreEqual(steps + 1, history.Count)
    End Sub

    <Test>
    Public Sub ClearedTextShowsInTheTextPanel()
        designer.AddText("Some words")
        Dim cv = designer.cvPaint
        ' The menu's click handler is called directly, with no sender and empty arguments.
        cv.GetType().GetMethod("ClearTextToolStripMenuItem_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cv, {Nothing, EventArgs.Empty})
        Assert.AreEqual("", cv.CurrentAnnotator.Text)
        Assert.AreEqual("", CType(Member(designer.UcSimpleText1, "txtText"), Control).Text)
    End Sub

End Class
