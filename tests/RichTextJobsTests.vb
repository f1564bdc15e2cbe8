Imports System.Reflection
Imports NUnit.Framework
Imports FENTEDOR.ExtendedPaint

' The rich text panel: Apply puts the edited text on the layer and its picture is built again.
<TestFixture>
Public Class RichTextJobsTests
    Inherits DesignerFixture

    <Test>
    Public Sub AppliedRichTextRebuildsTheLayerPicture()
        Dim cv = designer.cvPaint
        Using rtb As New RichTextBox With {.Text = "Hello"}
            cv.AddAnnotationRTF("Hello", rtb.Rtf)
        End Using
        Dim layer = cv.CurrentAnnotator
        Dim panel = designer.UcRichTextProperties1
        panel.ActiveCanvas = cv
        panel.CurrentShape = layer
        Const flags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim editor = CType(GetType(ucRichTextProperties).GetProperty("txtText", flags).GetValue(panel), DevExpress.XtraRichEdit.RichEditControl)
        Using rtb As New RichTextBox With {.Text = "Hello again, a longer line of words"}
            editor.RtfText = rtb.Rtf
        End Using
        GetType(ucRichTextProperties).GetMethod("btnApply_Click", flags).Invoke(panel, {Nothing, EventArgs.Empty})
        Assert.AreEqual("Hello again, a longer line of words", layer.Text.Trim())
        Assert.AreEqual(CInt(Math.Ceiling(layer.ObjectWidth)), layer.BuiltImage.Width, "the picture is built at the layer's new size")
        Assert.AreEqual(CInt(Math.Ceiling(layer.ObjectHeight)), layer.BuiltImage.Height)
    End Sub

End Class
