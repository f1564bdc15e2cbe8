Imports System.Reflection
Imports NUnit.Framework
Imports FENTEDOR.ExtendedPaint

' Undo and redo as a user reaches them from the menu bar (CanvasMenuBar's Edit menu) and from the
' canvas's right-click menu, on a project with two shapes added.
<TestFixture, Apartment(System.Threading.ApartmentState.STA)>
Public Class MenuBarTests

    ''' <summary>
    ''' This fixture keeps its own host and designer rather than inheriting the shared base, so it
    ''' can start from a 200 x 100 project.
    ''' </summary>
    Private host As Form
    Private designer As CanvasFullDesigner

    <SetUp>
    Public Sub NewProjectWithTwoShapes()
        Environment.CurrentDirectory = TestContext.CurrentContext.TestDirectory
        designer = New CanvasFullDesigner With {.Dock = DockStyle.Fill, .DocumentDefaultSize = New Size(200, 100)}
        host = New Form With {.Size = New Size(1200, 800)}
        host.Controls.Add(designer)
        host.Show()
        mduCodes.CreateNewDoc(designer, False)
        designer.cvPaint.AddAnnotation(Enums.ObjectModes.Rectangle, Color.Black, 1, Drawing2D.DashStyle.Solid, 40, 30, Color.Gray)
        designer.cvPaint.AddAnnotation(Enums.ObjectModes.Circle, Color.Black, 1, Drawing2D.DashStyle.Solid, 40, 30, Color.Gray)
        ' Two layers are the precondition for both tests: one undo leaves one, and one redo
        ' restores two.
        Assert.AreEqual(2, designer.cvPaint.gAnnotates.Count)
    End Sub

    <TearDown>
    Public Sub CloseHost()
        host.Dispose()
    End Sub

    ''' <summary>A Friend menu item of the control, found by its field name.</summary>
    Private Shared Function Item(owner As Object, name As String) As ToolStripMenuItem
        ' Friend WithEvents menu items are compiled properties, hence GetProperty.
        Return CType(owner.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner), ToolStripMenuItem)
    End Function

    <Test>
    Public Sub UndoAndRedoFromTheMenuBar()
        ' The bar is tied to the designer through cvCanvas. Using disposes it after the test.
        Using bar As New CanvasMenuBar With {.cvCanvas = designer}
            host.Controls.Add(bar)
            ' The item states are read with the Edit menu open.
            Item(bar, "mnuEdit").ShowDropDown()
            Assert.IsTrue(Item(bar, "btnUndo").Enabled)
            Assert.IsFalse(Item(bar, "btnRedo").Enabled)
            Item(bar, "btnUndo").PerformClick()
            ' Undo removes the circle, the last shape added, leaving the rectangle at index 0.
            Assert.AreEqual(1, designer.cvPaint.gAnnotates.Count)
            Assert.AreEqual(Enums.ObjectModes.Rectangle, designer.cvPaint.gAnnotates(0).AnnotaterType)
            Item(bar, "mnuEdit").HideDropDown()
            ' The menu is closed and reopened so Redo's state is read again after the undo.
            Item(bar, "mnuEdit").ShowDropDown()
            Assert.IsTrue(Item(bar, "btnRedo").Enabled)
            Item(bar, "btnRedo").PerformClick()
            Assert.AreEqual(2, designer.cvPaint.gAnnotates.Count)
            ' After one undo and one redo, there is nothing left to redo.
            Assert.IsFalse(designer.cvPaint.CanRedo())
        End Using
    End Sub

    <Test>
    Public Sub UndoAndRedoFromTheCanvasContextMenu()
        ' Undo from the canvas's right-click menu must remove one layer and make a redo possible.
        Item(designer.cvPaint, "UndoToolStripMenuItem").PerformClick()
        Assert.AreEqual(1, designer.cvPaint.gAnnotates.Count)
        Assert.IsTrue(designer.cvPaint.CanRedo())
        Item(designer.cvPaint, "RedoToolStripMenuItem").PerformClick()
        Assert.AreEqual(2, designer.cvPaint.gAnnotates.Count)
        ' After the context menu's redo, index 0 holds the circle.
        Assert.AreEqual(Enums.ObjectModes.Circle, designer.cvPaint.gAnnotates(0).AnnotaterType)
    End Sub

End Class
