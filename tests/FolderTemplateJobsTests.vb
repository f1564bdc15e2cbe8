Imports System.Reflection
Imports NUnit.Framework
Imports FENTEDOR.ExtendedPaint
Imports FENTEDOR.ExtendedPaint.Example

' The folder-icon template panel (FIP mode of the example): Restore Size & Location puts a moved
' template layer back, and the selection frame and the X box follow it.
<TestFixture, Apartment(System.Threading.ApartmentState.STA)>
Public Class FolderTemplateJobsTests

    ''' <summary>
    ''' Reads a Friend WithEvents member, which Visual Basic compiles to a property.
    ''' </summary>
    Private Shared Function Part(designer As CanvasFullDesigner, name As String) As Object
        Return GetType(CanvasFullDesigner).GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(designer)
    End Function

    <Test>
    Public Sub RestoredTemplateLayerShowsInTheFrameAndBoxes()
        Using f As New frmMain({"fip"})
            f.Show()
            Application.DoEvents()
            Dim d = f.Designer
            ' With a default size set, File > New makes a 512 x 512 project without its dialog.
            d.DocumentDefaultSize = New Size(512, 512)
            Part(d, "btnNew").PerformClick()
            Application.DoEvents()
            d.FolderTemplate()
            Dim cv = d.cvPaint
            ' Find returns the first layer that is a base layer or a cover, or Nothing if the
            ' template made none.
            Dim layer = cv.gAnnotates.Find(Function(g) g.IsBaseLayer Or g.IsCover)
            Assert.IsNotNull(layer, "the template made its layers")
            cv.CurrentAnnotator = layer
            ' The layer is moved to X 100, and its points and properties are refreshed, so the
            ' frame shows the move before the restore.
            layer.Object_X = 100
            cv.SetPointsCurrent()
            cv.CheckProp(layer)
            ' OuterRect is looked up on CanvasBase because GetField does not return private fields
            ' declared on a base class.
            Dim frameBefore = CType(GetType(CanvasBase).GetField("OuterRect", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(cv), RectangleF)
            GetType(CanvasFullDesigner).GetMethod("btnRestoreSize_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(d, {Nothing, EventArgs.Empty})
            Assert.AreEqual(0, layer.Object_X, 0.5)
            Assert.AreEqual(0.0, CDbl(CType(Part(d, "txtX"), DevExpress.XtraBars.BarEditItem).EditValue), 0.5, "X box")
            Dim frameAfter = CType(GetType(CanvasBase).GetField("OuterRect", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(cv), RectangleF)
            ' The frame must move left by 100 image pixels times the zoom, which is 100 control
            ' pixels at zoom 1.
            Assert.AreEqual(100 * cv.ZoomFactor, frameBefore.X - frameAfter.X, 0.5, "selection frame")
        End Using
    End Sub

End Class
