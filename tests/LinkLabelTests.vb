Imports System.Reflection

''' <summary>
''' HandCursorLinkLabel's own enabled state: colours and whether clicks reach listeners.
''' </summary>
Public Class LinkLabelTests

    ''' <summary>
    ''' Listens the way frmMsgBoxNotFound does, through Handles ... .Clicked.
    ''' </summary>
    Private Class Listener
        Public WithEvents Link As New HandCursorLinkLabel
        Public Clicks As Integer
        Private Sub Link_Clicked() Handles Link.Clicked
            Clicks += 1
        End Sub
    End Class

    ''' <summary>
    ''' What a click on the link raises: LinkLabel's LinkClicked.
    ''' </summary>
    Private Shared Sub ClickLink(ByVal link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(link, New Object() {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    <Fact>
    Public Sub ClicksReachListenersOnlyWhileEnabled()
        Dim listener As New Listener
        Dim link As HandCursorLinkLabel = listener.Link
        link.Text = "Show other solutions"
        Dim added As Integer = 0
        link.AddClicked(Sub() added += 1)

        ClickLink(link)
        Assert.Equal(1, listener.Clicks)
        Assert.Equal(1, added)

        link.SetEnabledState(False)
        ClickLink(link)
        Assert.Equal(1, listener.Clicks)
        Assert.Equal(1, added)

        link.SetEnabledState(True)
        ClickLink(link)
        Assert.Equal(2, listener.Clicks)
    End Sub

    <Fact>
    Public Sub DisabledStateShowsTheDisabledColourAndKeepsTheOthers()
        Dim link As New HandCursorLinkLabel
        link.SetNormalLinkColor(Color.Blue)
        link.SetActiveLinkColor(Color.Red)
        link.SetDisabledLinkColor(Color.Gray)
        Assert.Equal(Color.Blue, link.LinkColor)

        link.SetEnabledState(False)
        Assert.Equal(Color.Gray, link.LinkColor)
        Assert.Equal(Color.Gray, link.ActiveLinkColor)
        ' A new normal colour set while disabled waits for re-enabling.
        link.SetNormalLinkColor(Color.Green)
        Assert.Equal(Color.Gray, link.LinkColor)

        link.SetEnabledState(True)
        Assert.Equal(Color.Green, link.LinkColor)
        Assert.Equal(Color.Red, link.ActiveLinkColor)
    End Sub

End Class
