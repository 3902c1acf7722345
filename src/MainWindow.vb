''' <summary>
''' The main window: the boxes and checks whose state AppConfig keeps, and the list of the latest
''' records. Load restores the saved state when the archive beside the program exists (on the
''' first run there is nothing saved, so records and profile entries start empty) and then lists
''' the records; closing saves everything back.
''' </summary>
Public Class MainWindow

    Private Sub MainWindow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If IO.File.Exists(IO.Path.Combine(Application.StartupPath, StringResources.GetString(2086025351))) Then
            AppConfig.LoadConfig()
        Else
            ReDim AppConfig.Records(-1)
            ReDim AppConfig.Settings.Entries(-1)
        End If
        AppConfig.RefreshRecordList()
    End Sub

    Private Sub MainWindow_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        AppConfig.SaveConfig()
    End Sub

End Class
