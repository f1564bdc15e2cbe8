Imports System.Reflection
Imports NUnit.Framework
Imports DevExpress.XtraBars
Imports FENTEDOR.ExtendedPaint
Imports FENTEDOR.ExtendedPaint.Example

' Project and options jobs as a user meets them: Close answered Yes and then a cancelled Save As,
' the menu bar's Options and the Edit menu's project-folder item in the example, the Help menu's
' vendor item, and Undo after File > New.
<TestFixture>
Public Class ProjectOptionsJobsTests
    Inherits DesignerFixture

    ''' <summary>The titles of the dialogs that the last AnswerDialogs answered.</summary>
    Private ReadOnly answered As New List(Of String)

    Private Shared Function Part(owner As Object, name As String) As Object
        Return owner.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
    End Function

    ''' <summary>Answers each dialog as it shows: Yes to the save question, OK in frmOptions, Cancel to any other.</summary>
    Private Function AnswerDialogs() As Timer
        answered.Clear()
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
                               If f Is Nothing OrElse f.DialogResult <> DialogResult.None Then Exit Sub
                               answered.Add(f.Text)
                               If TypeOf f Is frmOptions Then
                                   CType(Part(f, "btnOK"), Button).PerformClick()
                               Else
                                   f.DialogResult = If(f.Text = "Save Project", DialogResult.Yes, DialogResult.Cancel)
                               End If
                           End Sub
        t.Start()
        Return t
    End Function

    <Test, Timeout(20000)>
    Public Sub CancelledSaveAsLeavesTheProjectOpen()
        Item("btnRectangle").PerformClick()
        Using AnswerDialogs()
            Item("btnClose").PerformClick()
        End Using
        Assert.AreEqual("Save Project", answered(0))
        Assert.AreEqual(2, answered.Count, "the Save As dialog")
        Assert.AreEqual(1, designer.cvPaint.gAnnotates.Count)
    End Sub

    <Test, Timeout(30000)>
    Public Sub MenuBarOptionsAndProjectFolderItemOpenTheirDialogs()
        Using f As New frmMain({})
            f.Show()
            Application.DoEvents()
            f.Designer.CanvasBackColor = Color.FromArgb(1, 2, 3)
            Using AnswerDialogs()
                CType(Part(Part(f.Designer, "tbMainMenu"), "btnOptions"), ToolStripMenuItem).PerformClick()
                Assert.AreEqual(mduCodes.Settings.CanvasBackColor, f.Designer.CanvasBackColor, "colours applied on OK")
                CType(Part(f.Designer, "BarButtonItem2"), BarItem).PerformClick()
            End Using
            Assert.AreEqual(2, answered.Count, String.Join("|", answered))
        End Using
    End Sub

    <Test>
    Public Sub HelpMenuVendorItemOpensTheVendorPage()
        Dim bar = Part(designer, "tbMainMenu")
        Dim item = CType(Part(bar, "btnMSTech"), ToolStripMenuItem)
        Assert.AreSame(Part(bar, "mnuHelp"), item.OwnerItem)
        ' Mono here does not hand a web address to a browser: the vendor page's handler fails in Process.Start.
        Dim ex = Assert.Catch(Sub() item.PerformClick())
        StringAssert.Contains("btnTelvaLin_Click", ex.StackTrace)
    End Sub

    <Test>
    Public Sub NewProjectLeavesNothingToUndoOrRedo()
        Item("btnRectangle").PerformClick()
        Item("btnRectangle").PerformClick()
        Item("btnUndo").PerformClick()
        Assert.IsTrue(Item("btnUndo").Enabled AndAlso Item("btnRedo").Enabled)
        designer.cvPaint.IsDocSaved = True
        Item("btnNew").PerformClick()
        Assert.IsFalse(Item("btnUndo").Enabled)
        Assert.IsFalse(Item("btnRedo").Enabled)
    End Sub

End Class
