Namespace Startup
Friend Module Program
    ''' <summary>
    ''' Sub Main for MyType WindowsFormsWithCustomSubMain: opens the main window.
    ''' </summary>
    <STAThread()>
    Friend Sub Main()
        StartupHelper.Initialize()
        Application.Run(New SQL内存释放器.Form1)
    End Sub
End Module
End Namespace
