Imports System.Reflection
Imports NUnit.Framework
Imports FENTEDOR.ExtendedPaint
Imports FENTEDOR.ExtendedPaint.Example

' The example start program's window, opened as the program opens it (under Xvfb).
<TestFixture, Apartment(System.Threading.ApartmentState.STA)>
Public Class ExampleStartTests

    ''' <summary>A designer-made (Friend WithEvents) member of the designer.</summary>
    Private Shared Function Part(designer As CanvasFullDesigner, name As String) As Object
        ' Friend WithEvents members compile to properties in Visual Basic, so they are looked up
        ' with GetProperty, not GetField. A wrong name makes GetProperty return Nothing and the
        ' call fail.
        Return GetType(CanvasFullDesigner).GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(designer)
    End Function

    <Test>
    Public Sub FileNewMakesABlankProjectOfTheAskedSize()
        ' With no arguments the window opens in EGD mode, as the assert below checks.
        Using f As New frmMain({})
            f.Show()
            ' Lets the form's pending load and layout messages run before its state is read.
            Application.DoEvents()
            Assert.AreEqual(DockStyle.Fill, f.Designer.Dock)
            Assert.AreEqual(Enums.ViewModes.EGD, f.Designer.ViewMode)
            ' With a default size, File > New makes the project without asking in its dialog.
            f.Designer.DocumentDefaultSize = New Size(320, 200)
            ' Part returns Object, so PerformClick is bound late.
            Part(f.Designer, "btnNew").PerformClick()
            Application.DoEvents()
            Dim cv = f.Designer.cvPaint
            Assert.IsTrue(cv.IsProjectOpen)
            Assert.AreEqual(New Size(320, 200), cv.Image.Size)
            Assert.AreEqual(New SizeF(320, 200), cv.ProjectDimensions.SizeInPixels())
            Assert.AreEqual(0, cv.gAnnotates.Count)
            ' Every 7th pixel in each direction is sampled. An ARGB of 0 means fully transparent,
            ' so the new image must start empty.
            For x = 0 To 319 Step 7
                For y = 0 To 199 Step 7
                    Assert.AreEqual(0, cv.Image.GetPixel(x, y).ToArgb())
                Next
            Next
        End Using
    End Sub

    <Test>
    Public Sub FolderIconModeListsTheShippedTemplate()
        Using f As New frmMain({"fip"})
            f.Show()
            Application.DoEvents()
            Assert.AreEqual(Enums.ViewModes.FIP, f.Designer.ViewMode)
            ' The shipped data must hold exactly one pack.
            Assert.AreEqual(1, IconPainter.tblPacks.Rows.Count)
            Assert.AreSame(IconPainter.tblPacks, Part(f.Designer, "gcFolderIcon").DataSource)
            Dim pack As New GetSvgDetails(CInt(IconPainter.tblPacks.Rows(0)("ID")))
            ' The SVG of the default colour must carry that fill value in its text.
            StringAssert.Contains("#F6DC6F", pack.Paint_NormalView_Svg(pack.DefaultColor))
            Using img = pack.Paint_NormalView_Image(pack.DefaultColor)
                Assert.AreEqual(New Size(512, 512), img.Size)
            End Using
        End Using
    End Sub

End Class
