Imports System.IO
Imports System.Reflection
Imports NUnit.Framework
Imports DevExpress.XtraBars
Imports FENTEDOR.ExtendedPaint

' Project and history jobs as a user meets them: the first shape of a new project undone, an opened
' project's history, the status bar and menus after File > Close, and a click on the canvas taking
' the keyboard (its arrow keys, Esc and Delete).
<TestFixture>
Public Class ProjectJobsTests
    Inherits DesignerFixture

    <SetUp>
    Public Sub AddARectangle()
        Item("btnRectangle").PerformClick()
        Assert.AreEqual(1, designer.cvPaint.gAnnotates.Count)
    End Sub

    <Test>
    Public Sub FirstShapeOfANewProjectCanBeUndone()
        Assert.IsTrue(Item("btnUndo").Enabled)
        Item("btnUndo").PerformClick()
        Assert.AreEqual(0, designer.cvPaint.gAnnotates.Count)
        Assert.IsTrue(Item("btnRedo").Enabled)
    End Sub

    <Test, Timeout(20000)>
    Public Sub OpenedProjectHasNoUndoIntoThePreviousOne()
        Dim file As String = Path.Combine(Path.GetTempPath(), "hxa_" & Guid.NewGuid().ToString("N") & ".proj")
        Try
            designer.DocumentPath = file
            designer.SaveDoc()
            Item("btnCircle").PerformClick()
            designer.OpenDocNoCheck(file, False)
            Assert.AreEqual(1, designer.cvPaint.gAnnotates.Count)
            Assert.IsFalse(designer.cvPaint.CanUndo())
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Test>
    Public Sub ClosedProjectLeavesNoTitleSizeSelectionOrUndo()
        designer.cvPaint.IsDocSaved = True
        Assert.IsTrue(designer.CloseDoc())
        Assert.AreEqual("(No Project)", Item("btnProjcet").Caption)
        Assert.AreEqual("Project Size:", Item("lblPrjSize").Caption)
        Assert.IsNull(designer.cvPaint.CurrentAnnotator)
        Assert.IsFalse(Item("btnDeleteLayers").Enabled)
        Assert.IsFalse(Item("btnUndo").Enabled)
    End Sub

    <Test>
    Public Sub UnitHeightTypedInTheResizeDialogKeepsTheRatioOnlyWhenAsked()
        Using f As New frmResizeImage With {.Canvas = designer.cvPaint}
            f.Show()
            Dim unitHeight = CType(Member(f, "txtUnitHeight"), DevExpress.XtraEditors.SpinEdit)
            Dim unitWidth = CType(Member(f, "txtUnitWidth"), DevExpress.XtraEditors.SpinEdit)
            unitHeight.Focus()
            unitHeight.Value = 150
            Assert.AreEqual(200, unitWidth.Value, "400 x 300 kept in ratio")
            CType(Member(f, "chkRatio"), DevExpress.XtraEditors.CheckEdit).Checked = False
            unitHeight.Focus()
            unitHeight.Value = 100
            Assert.AreEqual(200, unitWidth.Value, "the width stays without Keep Ratio")
        End Using
    End Sub

    ''' <summary>A left click selects the clicked control with Select(True, True); the canvas must keep the focus itself.</summary>
    <Test>
    Public Sub ClickedCanvasKeepsTheFocus()
        Dim selectDirected = GetType(Control).GetMethod("Select", BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(Boolean), GetType(Boolean)}, Nothing)
        selectDirected.Invoke(designer.cvPaint, New Object() {True, True})
        Assert.IsNull(designer.cvPaint.ActiveControl)
    End Sub

End Class
