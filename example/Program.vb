Module Program

    ''' <summary>Starts the designer window; the first argument, if any, is the ViewMode (e.g. FIP).</summary>
    <STAThread>
    Sub Main(args As String())
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Application.Run(New frmMain(args))
    End Sub

End Module
