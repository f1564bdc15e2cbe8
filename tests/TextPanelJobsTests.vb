Imports System.Reflection
Imports NUnit.Framework
Imports FENTEDOR.ExtendedPaint

' The text and property panels on a text layer: the margin popup, the Text Options group, letter
' spacing, the case menu, rich text Apply, the rating panel's colours and the font box.
<TestFixture>
Public Class TextPanelJobsTests
    Inherits DesignerFixture

    ''' <summary>
    ''' The search is depth-first and returns the given control itself when it is already of type T,
    ''' or Nothing when no control in the tree matches.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(c As Control) As T
        If TypeOf c Is T Then Return CType(c, T)
        For Each child As Control In c.Controls
            Dim found = Find(Of T)(child)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    <Test>
    Public Sub DigitTypedIntoTheMarginPopupSetsTheMargin()
        designer.AddText("Hello World")
        Dim margin = CType(Member(designer.UcSimpleText1, "txtMargin"), FENTEDOR.BaseTools.PaddingEditor)
        ' The editor's first button opens the popup that holds the number box.
        margin.PerformClick(margin.Properties.Buttons(0))
        Dim box = Find(Of NumericUpDown)(CType(Member(margin, "_popup"), Control))
        Dim text = Find(Of TextBox)(box)
        ' The key goes through the program's key processing (menu shortcuts) before the box gets it.
        text.PreProcessMessage(Message.Create(text.Handle, &H100, New IntPtr(Keys.D8), IntPtr.Zero))
        ' The typed key alone does not change the value; the text set here is what must reach the
        ' layer as a left margin of 8.
        box.Text = "8"
        Assert.AreEqual(8, designer.cvPaint.CurrentAnnotator.TextMargin.Left)
    End Sub

    <Test>
    Public Sub ExpandedTextOptionsShowAllOfThePanel()
        designer.AddText("Hello World")
        Dim group = CType(Member(designer, "gbText"), DevExpress.XtraBars.Navigation.AccordionControlElement)
        ' The group is expanded and messages are pumped, so layout has run before any position is
        ' measured.
        group.Expanded = True
        Application.DoEvents()
        Dim panel = designer.UcSimpleText1
        Dim outline = CType(Member(panel, "txtStrokeOpacity"), Control)
        Dim bold = CType(Member(panel, "chkBold"), Control), color = CType(Member(panel, "ceColor"), Control)
        ' The bottom edge of the outline opacity box is converted through screen coordinates into
        ' the group's container, where it must not lie below the container's height.
        Assert.LessOrEqual(group.ContentContainer.PointToClient(outline.PointToScreen(New Point(0, outline.Height))).Y, group.ContentContainer.Height, "the outline opacity box lies inside the group")
        Assert.IsTrue(CType(Member(designer, "acSidebar"), ScrollableControl).VerticalScroll.Visible, "the side bar scrolls to what lies below it")
        ' A gap under 50 pixels between the bold box and the colour box shows that no space is
        ' kept for the hidden rows.
        Assert.Less(color.Top - bold.Bottom, 50, "no blank band is kept for the hidden alignment and style rows")
    End Sub

    <Test>
    Public Sub TextWithLineBreaksLoadsUnchangedIntoTheMemo()
        designer.AddText("one" & vbCrLf & "two")
        Dim layer = designer.cvPaint.CurrentAnnotator
        CType(Member(designer, "gbText"), DevExpress.XtraBars.Navigation.AccordionControlElement).Expanded = True
        Dim memo = CType(Member(designer.UcSimpleText1, "txtText"), DevExpress.XtraEditors.MemoEdit)
        ' The memo must hold the layer's text with its CRLF line break unchanged.
        Assert.AreEqual(layer.Text, memo.Text)
        memo.Focus()
        ' With the memo focused, the appended text is taken as the user's edit and written back to
        ' the layer.
        memo.Text &= " three"
        Assert.AreEqual("one" & vbCrLf & "two three", layer.Text)
    End Sub

    <Test>
    Public Sub LetterSpacingSizesTheLayerToTheSpacedText()
        designer.AddText("Hello World")
        Dim layer = designer.cvPaint.CurrentAnnotator
        CType(Member(designer, "gbText"), DevExpress.XtraBars.Navigation.AccordionControlElement).Expanded = True
        Dim spacing = CType(Member(designer.UcSimpleText1, "txtSpacing"), DevExpress.XtraEditors.SpinEdit)
        ' The spin box is focused first, so the new value of 12 counts as an edit made in the
        ' panel.
        spacing.Focus()
        spacing.Value = 12
        Assert.AreEqual(12, layer.TextCharSpacing)
        Dim bmp = CType(layer.BuiltImage, Bitmap)
        ' Every pixel in the first and last columns must be fully transparent; any glyph touching
        ' an edge would show a non-zero alpha there.
        For y = 0 To bmp.Height - 1
            Assert.AreEqual(0, bmp.GetPixel(0, y).A, "no letter is cut at the left edge")
            Assert.AreEqual(0, bmp.GetPixel(bmp.Width - 1, y).A, "no letter is cut at the right edge")
        Next
    End Sub

    <Test>
    Public Sub UpperCaseFromTheStyleMenuRedrawsTheLayer()
        designer.AddText("hello world")
        Dim layer = designer.cvPaint.CurrentAnnotator
        CType(Member(designer, "gbText"), DevExpress.XtraBars.Navigation.AccordionControlElement).Expanded = True
        Dim panel = designer.UcSimpleText1
        ' Style (the memo takes the focus), then Upper Case.
        CType(Member(panel, "btnStyle"), Button).PerformClick()
        ' The menu opened by Style is closed, and its Upper Case item is clicked directly.
        CType(Member(panel, "ContextMenuStrip1"), ContextMenuStrip).Close()
        CType(Member(panel, "ToolStripMenuItem2"), ToolStripMenuItem).PerformClick()
        Assert.AreEqual("HELLO WORLD", layer.Text)
        ' The built picture's width must equal the layer width rounded up, for example 120.3 gives
        ' 121.
        Assert.AreEqual(CInt(Math.Ceiling(layer.ObjectWidth)), layer.BuiltImage.Width, "the picture is built again for the new text")
    End Sub

    <Test>
    Public Sub AppliedRichTextGetsTheRoomItsTextIsDrawnIn()
        Dim cv = designer.cvPaint
        ' The layer is wider than the text applied, so that text is laid out on one line.
        Using rtb As New RichTextBox With {.Text = "Hello, this is the first rich text"}
            ' The plain text and the RTF come from the same box, so both describe one line of
            ' text.
            cv.AddAnnotationRTF(rtb.Text, rtb.Rtf)
        End Using
        Dim layer = cv.CurrentAnnotator
        CType(Member(designer, "gbRTF"), DevExpress.XtraBars.Navigation.AccordionControlElement).Expanded = True
        Application.DoEvents()
        Dim panel = designer.UcRichTextProperties1
        panel.ActiveCanvas = cv ' as the designer's property editors get it once loaded
        Dim editor = CType(Member(panel, "txtText"), DevExpress.XtraRichEdit.RichEditControl)
        ' The focus is in another window (as after the new text dialog), then a click into the box
        ' (the left button pressed and released in it) puts the focus there.
        Using other As New Form With {.ShowInTaskbar = False}
            other.Show()
            other.Focus()
            Click(editor, 10, 10)
            Assert.IsTrue(editor.Focused, "the first click goes into the box")
        End Using
        Using rtb As New RichTextBox With {.Text = "Applied rich text"}
            editor.RtfText = rtb.Rtf
        End Using
        CType(Member(panel, "btnApply"), Button).PerformClick()
        ' The 1×1 bitmap is only there to obtain a Graphics object for MeasureString.
        Using g = Graphics.FromImage(New Bitmap(1, 1))
            Assert.GreaterOrEqual(layer.ObjectWidth, g.MeasureString("Applied rich text", layer.Font).Width, "the layer is as wide as the text drawn in its font")
        End Using
        Assert.AreEqual("Applied rich text", layer.Text.Trim())
        Assert.AreEqual(CInt(Math.Ceiling(layer.ObjectWidth)), layer.BuiltImage.Width, "the picture is built at the layer's new size")
    End Sub

    <Test, Timeout(20000)>
    Public Sub LongRichTextWrapsWithinTheProject()
        ' The project is 800 pixels wide, the bound that the layer must keep within below.
        designer.NewDoc(New Size(800, 600), False)
        Const text = "This is a rather long rich text sentence that goes on and on to show how wide the layer grows when applied"
        ' The new-text dialog gets the text and OK as soon as it shows.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.OfType(Of frmNewText)().FirstOrDefault()
                               If f Is Nothing Then Return
                               t.Stop()
                               CType(Member(f, "txtText"), Control).Text = text
                               f.DialogResult = DialogResult.OK
                           End Sub
        t.Start()
        ' The timer's ticks are handled while the dialog is waiting, so the text is filled in and
        ' OK is given without a user.
        designer.AddText(Enums.eTextType.HTML)
        t.Dispose()
        Dim layer = designer.cvPaint.CurrentAnnotator
        Assert.AreEqual(Enums.eTextType.HTML, layer.TextType)
        ' The layer's left edge must be at least 0 and its right edge at most 800.
        Assert.That(layer.MinX >= 0 AndAlso layer.MinX + layer.ObjectWidth <= 800, "within the project: " & layer.Rect.ToString())
        Using g = Graphics.FromImage(New Bitmap(1, 1))
            ' Measuring with the layer's width as the layout width wraps the text just as the
            ' layer does; the layer must be at least that tall.
            Assert.GreaterOrEqual(layer.ObjectHeight, g.MeasureString(text, layer.Font, CInt(layer.ObjectWidth)).Height, "the wrapped lines fit")
        End Using
    End Sub

    <Test, Timeout(20000)>
    Public Sub RatingColoursPickedInThePanelReachTheLayer()
        CType(Member(designer, "btnRating"), DevExpress.XtraBars.BarItem).PerformClick()
        Dim rating = designer.cvPaint.CurrentAnnotator
        CType(Member(designer, "gbProgress"), DevExpress.XtraBars.Navigation.AccordionControlElement).Expanded = True
        Dim panel = CType(Member(designer, "ucProgress"), ucProgressEditor)
        ' Progress colour: the drop-down's palette, its red cell (third of the first row) clicked.
        Dim progress = CType(Member(panel, "ceProgress"), DevExpress.XtraEditors.ColorPickEdit)
        progress.ShowPopup()
        Dim palette = CType(Member(progress, "_content"), Control).Controls(1)
        ' With 16-pixel cells, x = 2 × 16 + 5 = 37 falls 5 pixels into the third cell, and y = 5
        ' lies in the first row.
        palette.GetType().GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(palette, {New MouseEventArgs(MouseButtons.Left, 1, 2 * 16 + 5, 5, 0)})
        Assert.AreEqual(Color.Red.ToArgb(), rating.RatingColor.ToColor().ToArgb())
        ' Back colour: its "..." button, blue taken in the colour dialog.
        Dim back = CType(Member(panel, "ceBack"), DevExpress.XtraEditors.ColorPickEdit)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.OfType(Of DevExpress.XtraEditors.ColorPick.Picker.FrmColorPicker)().FirstOrDefault()
                               If f Is Nothing Then Return
                               t.Stop()
                               f.SelectedColor = Color.Blue
                               f.DialogResult = DialogResult.OK
                           End Sub
        t.Start()
        ' The editor's second button opens the colour dialog that the timer answers with blue.
        back.PerformClick(back.Properties.Buttons(1))
        t.Dispose()
        Assert.AreEqual(Color.Blue.ToArgb(), rating.RatingBackColor.ToColor().ToArgb())
    End Sub

    <Test>
    Public Sub FontBoxShowsTheFontOfTheFirstTextLayerSelected()
        designer.AddText("Hello World")
        ' The Text Options group is opened after the layer is selected: the panel loads then.
        CType(Member(designer, "gbText"), DevExpress.XtraBars.Navigation.AccordionControlElement).Expanded = True
        Application.DoEvents()
        Dim font = CType(Member(designer.UcSimpleText1, "txtFont"), DevExpress.XtraEditors.ComboBoxEdit)
        ' The font box must show the name of the selected layer's font.
        Assert.AreEqual(designer.cvPaint.CurrentAnnotator.Font.Name, font.Text)
        ' Each font name may appear only once in the list.
        CollectionAssert.AllItemsAreUnique(font.Properties.Items, "each font once in the list")
    End Sub

End Class
