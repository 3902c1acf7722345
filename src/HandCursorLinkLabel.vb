Imports System.Runtime.CompilerServices

''' <summary>
''' Link label with its own enabled flag. The flag chooses a hand or arrow cursor and the link
''' colours, and decides whether clicks reach registered listeners.
''' </summary>
Public NotInheritable Class HandCursorLinkLabel

#Region " Fields "
    ''' <summary>
    ''' Kept apart from Control.Enabled. It is copied from Enabled once in the constructor and
    ''' afterwards changes only through SetEnabledState.
    ''' </summary>
    Private enabledState As Boolean
    Private normalLinkColor As Color
    Private activeColor As Color
    Private linkCursor As Cursor
    Private clickedListeners As ClickedHandler
#End Region

#Region " Delegates "
    Public Delegate Sub ClickedHandler()
    Public Custom Event Clicked As ClickedHandler
        AddHandler(ByVal value As ClickedHandler)
            Me.AddClicked(value)
        End AddHandler
        RemoveHandler(ByVal value As ClickedHandler)
            Me.RemoveClicked(value)
        End RemoveHandler
        RaiseEvent()
            If Me.clickedListeners IsNot Nothing Then Me.clickedListeners.Invoke()
        End RaiseEvent
    End Event
#End Region

#Region " Constructors "
    Public Sub New()
        InitializeComponent()
        ' The state is set first, so the colour setters below already know whether to apply each
        ' captured base colour immediately.
        Me.SetEnabledState(Me.Enabled)
        Me.SetNormalLinkColor(Me.LinkColor)
        Me.SetDisabledLinkColor(Me.DisabledLinkColor)
        Me.SetActiveLinkColor(Me.ActiveLinkColor)
    End Sub
#End Region

#Region " Methods "
    Public Function GetEnabledState() As Boolean
        Return Me.enabledState
    End Function

    ''' <summary>
    ''' When disabled, both LinkColor and ActiveLinkColor show the disabled colour, so pressing the
    ''' link shows no change. The stored normal and active colours are kept for re-enabling.
    ''' </summary>
    Public Sub SetEnabledState(ByVal NewState As Boolean)
        Me.enabledState = NewState
        If NewState Then
            Me.linkCursor = Cursors.Hand
            Me.LinkColor = Me.GetNormalLinkColor()
            Me.ActiveLinkColor = Me.GetActiveLinkColor()
        Else
            Me.linkCursor = Cursors.Arrow
            Me.LinkColor = Me.GetDisabledLinkColor()
            Me.ActiveLinkColor = Me.GetDisabledLinkColor()
        End If
    End Sub

    Public Function GetNormalLinkColor() As Color
        Return Me.normalLinkColor
    End Function

    ''' <summary>
    ''' The colour is always stored, but applied only while enabled, so it never overwrites the
    ''' disabled look.
    ''' </summary>
    Public Sub SetNormalLinkColor(ByVal NewColor As Color)
        Me.normalLinkColor = NewColor
        If Me.GetEnabledState() Then
            Me.LinkColor = NewColor
        End If
    End Sub

    Public Function GetActiveLinkColor() As Color
        Return Me.activeColor
    End Function

    Public Sub SetActiveLinkColor(ByVal NewColor As Color)
        Me.activeColor = NewColor
        If Me.GetEnabledState() Then
            Me.ActiveLinkColor = NewColor
        End If
    End Sub

    Public Function GetDisabledLinkColor() As Color
        Return Me.DisabledLinkColor
    End Function

    ''' <summary>
    ''' The colour lives in the base DisabledLinkColor property. While disabled, it is also shown at
    ''' once as LinkColor and ActiveLinkColor.
    ''' </summary>
    Public Sub SetDisabledLinkColor(ByVal NewColor As Color)
        Me.DisabledLinkColor = NewColor
        If Not Me.GetEnabledState() Then
            Me.LinkColor = Me.DisabledLinkColor
            Me.ActiveLinkColor = Me.DisabledLinkColor
        End If
    End Sub

    ''' <summary>
    ''' Same locking pattern as the gauge's listener list: instance-synchronized Combine and Remove.
    ''' </summary>
    <MethodImpl(MethodImplOptions.Synchronized)> _
    Public Sub AddClicked(ByVal Handler As ClickedHandler)
        Me.clickedListeners = CType([Delegate].Combine(Me.clickedListeners, Handler), ClickedHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)> _
    Public Sub RemoveClicked(ByVal Handler As ClickedHandler)
        Me.clickedListeners = CType([Delegate].Remove(Me.clickedListeners, Handler), ClickedHandler)
    End Sub

    ''' <summary>
    ''' Clicks are dropped while the own enabled flag is False, even though LinkClicked still fires.
    ''' </summary>
    Private Sub RaiseClicked()
        If Me.GetEnabledState() Then
            Dim listeners As ClickedHandler = Me.clickedListeners
            If listeners IsNot Nothing Then
                listeners.Invoke()
            End If
        End If
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        ' Assigned after the base handler on every move, so the chosen cursor wins.
        Me.OverrideCursor = Me.linkCursor
    End Sub
#End Region

#Region " Event Handlers "
    Private Sub HandCursorLinkLabel_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles Me.LinkClicked
        Me.RaiseClicked()
    End Sub
#End Region

End Class
