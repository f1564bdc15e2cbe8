Imports System.Reflection
Imports NUnit.Framework
Imports FENTEDOR.ExtendedPaint

' The clipboard, selection and layer-list jobs as a user runs them: Copy Text then Paste Text of
' another program's text, a Paste Image with no readable image, Alt-click on stacked layers, the
' canvas menu's Select Layer, and the layer list's check boxes (also after an Undo).
<TestFixture>
Public Class SelectionJobsTests
    Inherits DesignerFixture

    ''' <summary>Presses (or releases) the Alt key in the windowing system's key state.</summary>
    Private Shared Sub Alt(down As Boolean)
        ' The type is looked up by name in the Windows Forms assembly, so this works only where
        ' that assembly carries its X11 back end, whose keyboard object is held in a static field.
        Dim x11 = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUIX11")
        Dim kb = x11.GetField("Keyboard", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim send = kb.GetType().GetMethod("SendKeyboardInput", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        Dim p = send.GetParameters()
        ' Each enum argument is built from the method's own parameter type, so the call matches
        ' its signature; the fourth argument is 0 to press the key and 2 to release it.
        send.Invoke(kb, {[Enum].ToObject(p(0).ParameterType, &H12), 0, 0, [Enum].ToObject(p(3).ParameterType, If(down, 0, 2)), 0})
    End Sub

    ''' <summary>
    ''' The ellipse is added last and is the layer selected afterwards, which the Alt-click test
    ''' takes as the top of the stack.
    ''' </summary>
    Private Sub AddTwoShapes()
        Item("btnRectangle").PerformClick()
        Item("btnEllipse").PerformClick()
    End Sub

    <Test>
    Public Sub PasteTextTakesAnotherProgramsTextAfterCopyText()
        designer.AddText("Alpha one")
        Item("btnCopyText").PerformClick()
        Application.DoEvents()
        ' xclip puts "Beta two" on the clipboard from another process, so the paste must read text
        ' the program did not copy itself; the wait and the pause below give the clipboard time to
        ' change hands.
        Using xclip = Process.Start(New ProcessStartInfo("xclip", "-selection clipboard") With {.UseShellExecute = False, .RedirectStandardInput = True})
            xclip.StandardInput.Write("Beta two")
            xclip.StandardInput.Close()
            xclip.WaitForExit()
        End Using
        Threading.Thread.Sleep(300)
        Application.DoEvents()
        Item("btnPasteText").PerformClick()
        Assert.AreEqual("Beta two", designer.cvPaint.CurrentAnnotator.Text)
    End Sub

    <Test>
    Public Sub FailedImagePasteLeavesTheNextEditUndoable()
        Item("btnRectangle").PerformClick()
        Dim cv = designer.cvPaint
        Dim width = cv.CurrentAnnotator.ObjectWidth
        ' The data is stored under the Bitmap format but holds only a string, so the paste finds
        ' no image it can read.
        Clipboard.SetData(DataFormats.Bitmap, "no picture")
        Item("btnPasteImageFromClipboard").PerformClick()
        cv.CurrentAnnotator.ObjectWidth = width + 40
        Item("btnUndo").PerformClick()
        Assert.AreEqual(1, cv.gAnnotates.Count, "Undo takes back the width, not the layer")
        Assert.AreEqual(width, cv.gAnnotates(0).ObjectWidth, 0.5)
    End Sub

    <Test>
    Public Sub AltClickReachesTheLayerUnderneath()
        AddTwoShapes()
        Dim cv = designer.cvPaint
        Dim top = cv.CurrentAnnotator
        Dim r = top.Rect
        Alt(True)
        Try
            ' Rect is in document units, so its centre is multiplied by ZoomFactor to reach canvas
            ' pixels; for example a centre at (50, 40) at zoom 2 is clicked at (100, 80).
            Click(cv, CInt((r.X + r.Width / 2) * cv.ZoomFactor), CInt((r.Y + r.Height / 2) * cv.ZoomFactor))
        Finally
            ' The key is released in Finally, so a failed click does not leave Alt held for later
            ' tests.
            Alt(False)
        End Try
        Assert.AreNotSame(top, cv.CurrentAnnotator)
        Assert.AreSame(cv.gAnnotates(1), cv.CurrentAnnotator)
    End Sub

    <Test>
    Public Sub ClickNearTheCanvasCornerClearsTheSelection()
        Item("btnRectangle").PerformClick()
        Dim cv = designer.cvPaint
        Click(cv, 5, 5)
        Assert.IsNull(cv.CurrentAnnotator)
        Assert.IsEmpty(cv.SelectedList)
    End Sub

    <Test>
    Public Sub SelectLayerFromTheCanvasMenuSelectsIt()
        AddTwoShapes()
        Dim cv = designer.cvPaint
        Dim menu = CType(Member(cv, "cmsMenu"), ContextMenuStrip)
        menu.Show(cv, New Point(5, 5))
        ' The second entry of the Select submenu is expected to select the layer at index 1.
        CType(Member(cv, "SelectToolStripMenuItem"), ToolStripMenuItem).DropDownItems(1).PerformClick()
        menu.Close()
        Assert.AreSame(cv.gAnnotates(1), cv.CurrentAnnotator)
        ' The first view of the Layer menu is opened because the Delete and Duplicate states are
        ' checked while its drop-down is shown.
        Dim layers = CType(CType(Member(Item("mnuLayer"), "Views"), List(Of ToolStripItem))(0), ToolStripMenuItem)
        layers.ShowDropDown()
        Assert.IsTrue(Item("btnDeleteLayers").Enabled, "Delete")
        Assert.IsTrue(Item("btnDuplicate").Enabled, "Duplicate")
        layers.HideDropDown()
    End Sub

    <Test>
    Public Sub TickedLayerRowsStaySelectedTogether()
        AddTwoShapes()
        Dim cv = designer.cvPaint
        ' The layer list's grid is the first child control of tlLayers.
        Dim grid = CType(CType(Member(Member(designer, "lstLayers"), "tlLayers"), Control).Controls(0), DataGridView)
        Dim check = grid.Columns.OfType(Of DataGridViewCheckBoxColumn)().First().Index
        grid.Focus()
        For row = 0 To 1
            ' Each row's check-box cell is clicked at its centre; two ticked rows must leave both
            ' layers selected.
            Dim cell = grid.GetCellDisplayRectangle(check, row, False)
            Click(grid, cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2)
        Next
        Assert.AreEqual(2, cv.SelectedList.Count, "both ticked layers")
        Item("btnUndo").PerformClick()
        ' After the Undo, a click 5 pixels into column 1 of the first row selects through the
        ' title cell rather than the check box.
        Dim title = grid.GetCellDisplayRectangle(1, 0, False)
        Click(grid, title.X + 5, title.Y + title.Height \ 2)
        Assert.IsTrue(Item("btnDuplicate").Enabled, "Duplicate after an Undo")
    End Sub

End Class
