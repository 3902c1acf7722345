Imports System.Runtime.CompilerServices

''' <summary>
''' DefaultEvent points designers at "ValueChanged". Change notification itself goes through
''' AddValueChanged and RemoveValueChanged.
''' </summary>
<System.ComponentModel.DefaultEvent("ValueChanged")> _
Public NotInheritable Class GaugeControl

#Region " Fields "
    ''' <summary>
    ''' Alpha for each of the six one-pixel rows of the filled part, painted in valueShadeColor over
    ''' valueColor. Rows 0 to 2 are fully transparent, so the shade shows only on the lower rows.
    ''' Six entries match the designer's maximum height of 6.
    ''' </summary>
    Private valueShadeAlphas As Byte() = New Byte() {0, 0, 0, 128, 255, 255}
    ''' <summary>
    ''' Alpha for each of the six rows of the track, rising from 0 at the top row to 224 at the
    ''' bottom, so trackShadeColor builds a vertical gradient over trackColor.
    ''' </summary>
    Private trackShadeAlphas As Byte() = New Byte() {0, 31, 76, 128, 179, 224}
    Private valueColor As Color = Color.FromArgb(170, 170, 170)
    Private valueShadeColor As Color = Color.FromArgb(140, 140, 140)
    Private trackColor As Color = Color.FromArgb(35, 35, 35)
    Private trackShadeColor As Color = Color.FromArgb(40, 40, 40)
    ''' <summary>
    ''' Percentage on a 0 to 100 scale. Nothing here clamps it; painting simply scales it by Width /
    ''' 100.
    ''' </summary>
    Private percentValue As Single = 0.0F
    Private valueChangedListeners As ValueChangedHandler
#End Region

#Region " Delegates "
    Public Delegate Sub ValueChangedHandler()
    Public Custom Event ValueChanged As ValueChangedHandler
        AddHandler(ByVal value As ValueChangedHandler)
            Me.AddValueChanged(value)
        End AddHandler
        RemoveHandler(ByVal value As ValueChangedHandler)
            Me.RemoveValueChanged(value)
        End RemoveHandler
        RaiseEvent()
            If Me.valueChangedListeners IsNot Nothing Then Me.valueChangedListeners.Invoke()
        End RaiseEvent
    End Event
#End Region

#Region " Methods "
    Public Function GetValueColor() As Color
        Return Me.valueColor
    End Function

    Public Sub SetValueColor(ByVal NewColor As Color)
        Me.valueColor = NewColor
        Me.Refresh()
    End Sub

    Public Function GetValueShadeColor() As Color
        Return Me.valueShadeColor
    End Function

    Public Sub SetValueShadeColor(ByVal NewColor As Color)
        Me.valueShadeColor = NewColor
        Me.Refresh()
    End Sub

    Public Function GetTrackColor() As Color
        Return Me.trackColor
    End Function

    Public Sub SetTrackColor(ByVal NewColor As Color)
        Me.trackColor = NewColor
        Me.Refresh()
    End Sub

    Public Function GetTrackShadeColor() As Color
        Return Me.trackShadeColor
    End Function

    Public Sub SetTrackShadeColor(ByVal NewColor As Color)
        Me.trackShadeColor = NewColor
        Me.Refresh()
    End Sub

    Public Function GetPercentValue() As Single
        Return Me.percentValue
    End Function

    ''' <summary>
    ''' The repaint happens before listeners run, so they see the new value already drawn. Listeners
    ''' fire on every call, even when the value is unchanged. Copying the delegate to a local keeps
    ''' a concurrent removal from turning it into Nothing between the check and the Invoke.
    ''' </summary>
    Public Sub SetPercentValue(ByVal NewValue As Single)
        Me.percentValue = NewValue
        Me.Refresh()
        Dim listeners As ValueChangedHandler = Me.valueChangedListeners
        If listeners IsNot Nothing Then
            listeners.Invoke()
        End If
    End Sub

    ''' <summary>
    ''' Synchronized locks on the instance, so concurrent adds cannot lose a handler. Combining with
    ''' a Nothing list gives just Handler.
    ''' </summary>
    <MethodImpl(MethodImplOptions.Synchronized)> _
    Public Sub AddValueChanged(ByVal Handler As ValueChangedHandler)
        Me.valueChangedListeners = CType([Delegate].Combine(Me.valueChangedListeners, Handler), ValueChangedHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)> _
    Public Sub RemoveValueChanged(ByVal Handler As ValueChangedHandler)
        ' Delegate.Remove returns Nothing once the last handler is gone, which SetPercentValue
        ' checks for.
        Me.valueChangedListeners = CType([Delegate].Remove(Me.valueChangedListeners, Handler), ValueChangedHandler)
    End Sub
#End Region

#Region " Event Handlers "
    ''' <summary>
    ''' The fill width depends on Width, so any resize must repaint.
    ''' </summary>
    Private Sub GaugeControl_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        Me.Refresh()
    End Sub

    Private Sub GaugeControl_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        Dim fillWidth As Integer
        Dim g As Graphics = e.Graphics
        ' Four layers are drawn in order, each covering the one before: track base, track shade
        ' rows, value base, value shade rows.
        Using trackBrush As New SolidBrush(Me.GetTrackColor())
            g.FillRectangle(trackBrush, 0, 0, Me.Width, Me.Height)
        End Using
        For i As Integer = 0 To 5
            Using shadeBrush As New SolidBrush(Color.FromArgb(Me.trackShadeAlphas(i), Me.GetTrackShadeColor()))
                g.FillRectangle(shadeBrush, 0, i, Me.Width, 1)
            End Using
        Next
        ' Example: Width 100 and value 42.5 gives 42.5, and Math.Round's default
        ' round-half-to-even makes that 42 pixels.
        fillWidth = CInt(Math.Round(Me.Width * (Me.GetPercentValue() / 100.0F)))
        Using valueBrush As New SolidBrush(Me.GetValueColor())
            g.FillRectangle(valueBrush, 0, 0, fillWidth, Me.Height)
        End Using
        For j As Integer = 0 To 5
            Using shadeBrush As New SolidBrush(Color.FromArgb(Me.valueShadeAlphas(j), Me.GetValueShadeColor()))
                g.FillRectangle(shadeBrush, 0, j, fillWidth, 1)
            End Using
        Next
    End Sub
#End Region

End Class
