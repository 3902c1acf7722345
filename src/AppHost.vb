''' <summary>
''' The program's start and the waits its windows use. Sub Main keeps the main window in MainForm
''' before running it, so AppConfig can reach the window while it loads.
''' </summary>
Public NotInheritable Class AppHost

    Public Shared MainForm As MainWindow

    <STAThread()> _
    Public Shared Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        MainForm = New MainWindow
        Application.Run(MainForm)
    End Sub

    ''' <summary>
    ''' Blocks the calling thread; windows on that thread do not repaint meanwhile.
    ''' </summary>
    Public Shared Sub Sleep(ByVal milliseconds As Integer)
        Threading.Thread.Sleep(milliseconds)
    End Sub

    ''' <summary>
    ''' Waits while still handling window messages, so an animation shows each of its steps.
    ''' </summary>
    Public Shared Sub Delay(ByVal milliseconds As Integer)
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do While watch.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(1)
        Loop
    End Sub

End Class
