Imports NUnit.Framework
Imports FENTEDOR.ExtendedPaint

' The base of the tests that work on a CanvasFullDesigner hosted in a form under Xvfb, with a new
' 400 x 300 project started as File > New starts it.
<Apartment(System.Threading.ApartmentState.STA)>
Public MustInherit Class DesignerFixture

    Protected host As Form
    Protected designer As CanvasFullDesigner

    <SetUp>
    Public Sub NewProject()
        Environment.CurrentDirectory = TestContext.CurrentContext.TestDirectory
        designer = New CanvasFullDesigner With {.Dock = DockStyle.Fill, .DocumentDefaultSize = New Size(400, 300)}
        host = New Form With {.Size = New Size(1200, 800)}
        host.Controls.Add(designer)
        host.Show()
        designer.NewDoc()
    End Sub

    <TearDown>
    Public Sub CloseHost()
        host.Dispose()
    End Sub

    ''' <summary>A Friend bar item of the designer, found by its name.</summary>
    Protected Function Item(name As String) As DevExpress.XtraBars.BarItem
        Return CType(GetType(CanvasFullDesigner).GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(designer), DevExpress.XtraBars.BarItem)
    End Function

    ''' <summary>A field or property of an object, public or not, found by its name.</summary>
    Protected Shared Function Member(o As Object, name As String) As Object
        Dim t As Type = o.GetType()
        Const flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance
        While t IsNot Nothing
            Dim f = t.GetField(name, flags)
            If f IsNot Nothing Then Return f.GetValue(o)
            Dim p = t.GetProperty(name, flags)
            If p IsNot Nothing Then Return p.GetValue(o)
            t = t.BaseType
        End While
        Throw New MissingMemberException(name)
    End Function

    ''' <summary>A left press and release at x, y of the control, as the window messages of the mouse.</summary>
    Protected Shared Sub Click(c As Control, x As Integer, y As Integer)
        Dim wndProc = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each msg In {&H201, &H202}
            wndProc.Invoke(c, {Message.Create(c.Handle, msg, New IntPtr(If(msg = &H201, 1, 0)), New IntPtr(y << 16 Or x))})
        Next
    End Sub

End Class
