Imports System.IO
Imports System.Reflection
Imports NUnit.Framework
Imports FENTEDOR.ExtendedPaint
Imports FENTEDOR.ExtendedPaint.Example

' QR codes added from the Objects menu (the QR dialog answered as a user would) and the folder
' templates of the FIPM mode: an e-mail layer keeps its mailto: content, the QR panel and the Tools
' bar follow a new code and its original size, and a template's colours survive Save As and Open.
<TestFixture>
Public Class QrCodeAndTemplateJobsTests
    Inherits DesignerFixture

    Private Shared Function Part(owner As Object, name As String) As Object
        Return owner.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(owner)
    End Function

    ''' <summary>Objects > QR Code, with the dialog filled by answer and confirmed with OK.</summary>
    Private Sub AddQrCode(answer As Action(Of frmBarCode))
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.OfType(Of frmBarCode)().FirstOrDefault()
                               If f Is Nothing Then Exit Sub
                               t.Stop()
                               answer(f)
                               CType(Part(f, "btnOK"), Button).PerformClick()
                           End Sub
        t.Start()
        Item("btnAddQrCode").PerformClick()
        t.Dispose()
    End Sub

    <Test, Timeout(20000)>
    Public Sub EmailQrLayerHoldsTheMailtoItsPreviewEncodes()
        AddQrCode(Sub(f)
                      f.BarcodeType = Enums.BarcodeTypes.Email
                      CType(Part(f, "txtEmail"), Control).Text = "ann@sample-site.example"
                  End Sub)
        Assert.AreEqual("mailto:ann@sample-site.example", designer.cvPaint.CurrentAnnotator.Barcode)
    End Sub

    <Test, Timeout(20000)>
    Public Sub QrPanelAndToolsBarFollowANewCodeAndItsOriginalSize()
        AddQrCode(Sub(f)
                      CType(Part(f, "txtContent"), Control).Text = "panel"
                      CType(Part(f, "bColor"), DevExpress.XtraEditors.ColorPickEdit).Color = Color.Red
                  End Sub)
        Dim qr = designer.cvPaint.CurrentAnnotator
        Dim panel = designer.UcBarcodeProperties1
        Assert.AreEqual(Color.Red, CType(Part(panel, "ceColorEdit"), DevExpress.XtraEditors.ColorPickEdit).Color, "bar colour")
        Dim w = CType(Item("txtW"), DevExpress.XtraBars.BarEditItem)
        w.EditValue = 300.0
        ' The designer hands its panels their host two seconds after it loads.
        Dim limit = Now.AddSeconds(5)
        While panel.CanvasControl Is Nothing AndAlso Now < limit
            Application.DoEvents()
        End While
        ' What "Use Original Size" does when it is clicked.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Part(panel, "btnOriginalSize"), {EventArgs.Empty})
        Assert.AreNotEqual(300, qr.ObjectWidth)
        Assert.AreEqual(qr.ObjectWidth, CDbl(w.EditValue), 0.5, "W box")
    End Sub

    <Test, Timeout(30000)>
    Public Sub TemplateColoursAreSavedWithTheProject()
        Dim file As String = Path.Combine(Path.GetTempPath(), "tpl_" & Guid.NewGuid().ToString("N") & ".proj")
        Try
            Using f As New frmMain({"fipm"})
                f.Show()
                Dim d = f.Designer
                d.DocumentDefaultSize = New Size(512, 512)
                d.NewDoc()
                Application.DoEvents()
                d.FolderTemplate()
                CType(Part(d, "chkCustomBackColor"), DevExpress.XtraEditors.CheckEdit).Checked = True
                CType(Part(d, "ceFolderColor"), DevExpress.XtraEditors.ColorPickEdit).Color = Color.Red
                CType(Part(d, "ceBackColor"), DevExpress.XtraEditors.ColorPickEdit).Color = Color.Blue
                d.DocumentPath = file
                d.SaveDoc()
            End Using
            Using f As New frmMain({"fipm"})
                f.Show()
                f.Designer.OpenDocNoCheck(file, False)
                Assert.IsTrue(CType(Part(f.Designer, "chkCustomBackColor"), DevExpress.XtraEditors.CheckEdit).Checked)
                Assert.AreEqual(Color.Red.ToArgb(), CType(Part(f.Designer, "ceFolderColor"), DevExpress.XtraEditors.ColorPickEdit).Color.ToArgb())
                Assert.AreEqual(Color.Blue.ToArgb(), CType(Part(f.Designer, "ceBackColor"), DevExpress.XtraEditors.ColorPickEdit).Color.ToArgb())
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

End Class
