Imports NUnit.Framework
Imports FENTEDOR.BaseTools

' 002's activation window, opened as the host opens it (under Xvfb).
<TestFixture, Apartment(System.Threading.ApartmentState.STA)>
Public Class ActivationWindowTests

    ''' <summary>
    ''' The activation window must show the hardware key and fill its whole list once it is shown.
    ''' </summary>
    <Test>
    Public Sub ShowsTheHardwareKeyAndTheWholeList()
        Using f As New frmActivate()
            ' Checked before Show, so constructing the form is enough to set the open flag.
            Assert.IsTrue(LicenseCodes.IsActivationWindowOpen)
            f.Show()
            Dim key = CType(f.Controls.Find("txtHardwareKey", True)(0), TextBox).Text
            Assert.AreEqual(HardwareIdProvider.GetHardwareID(True, False, True, True, False, False), key)
            ' Eight groups of four uppercase hexadecimal digits joined by seven hyphens, 39
            ' characters in all.
            StringAssert.IsMatch("^([0-9A-F]{4}-){7}[0-9A-F]{4}$", key)
            ' The expected count is read from the form's private TheList array by reflection, so
            ' the test follows that array's length instead of a fixed number.
            Dim expected = CType(GetType(frmActivate).GetField("TheList", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), String()).Length
            Dim list = CType(f.Controls.Find("lstTheList", True)(0), ListBox)
            Dim until = Date.Now.AddSeconds(10)
            ' The list is filled while the message loop runs, so DoEvents pumps it every 10 ms for
            ' up to 10 seconds; a slow fill then fails on the count instead of hanging.
            While list.Items.Count < expected AndAlso Date.Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            End While
            Assert.AreEqual(expected, list.Items.Count)
        End Using
    End Sub

End Class
