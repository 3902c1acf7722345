''' <summary>
''' Shows modal dialogs on the main window's thread. Every DialogOutcome of MessageDialog has a
''' button, and every button is shown by at least one DialogButtons value.
''' </summary>
Public NotInheritable Class DialogLauncher

    Public Enum DialogOutcome
        OK
        Retry
        Cancel
        [Exit]
        Yes
        No
        Restart
    End Enum

    ''' <summary>
    ''' Picks the image MessageDialog shows beside the message.
    ''' </summary>
    Public Enum DialogIcon
        Information
        Warning
        [Error]
    End Enum

    ''' <summary>
    ''' Names the buttons shown, from left to right.
    ''' </summary>
    Public Enum DialogButtons
        OK
        OKCancel
        RetryCancel
        YesNo
        YesNoCancel
        RetryRestartExit
    End Enum

    Public Shared Sub ShowNotFoundDialog()
        Dim notFoundDialog As New BonusMiner.frmMsgBoxNotFound()
        AppHost.MainForm.Invoke(New MethodInvoker(Sub() notFoundDialog.ShowDialog()))
        notFoundDialog.Dispose()
    End Sub

    ''' <summary>
    ''' Invoke runs ShowDialog on the main form's thread and returns only after the modal dialog
    ''' closes, so Result is already set when the return line reads it.
    ''' </summary>
    Public Shared Function ShowMessageDialog(ByVal TitleName As String, ByVal TextBody As String, ByVal Icon As DialogIcon, ByVal Buttons As DialogButtons) As DialogOutcome
        Dim messageDialog As New MessageDialog(TitleName, TextBody, Icon, Buttons)
        AppHost.MainForm.Invoke(New MethodInvoker(Sub() messageDialog.ShowDialog()))
        messageDialog.Dispose()
        Return messageDialog.Result
    End Function

End Class
