''' <summary>
''' The choices and answers of MessageDialog. Every DialogOutcome has a button, and every button is
''' shown by at least one DialogButtons value.
''' </summary>
Partial Public NotInheritable Class DialogLauncher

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

End Class
