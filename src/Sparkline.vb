Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Windows.Forms.Design
Imports System.Windows.Forms.Design.Behavior

Partial Public NotInheritable Class Sparkline
    Inherits UserControl

#Region " Private Properties "

    ''' <summary>
    ''' Off-screen bitmap that UpdateChart draws into and Paint copies to the screen. It starts at
    ''' 1x1 so that a redraw before the first Resize still has a target. Each Resize replaces it
    ''' with a bitmap the size of the control, and Cleanup disposes it.
    ''' </summary>
    Private gfxBuffer As New Bitmap(1, 1, PixelFormat.Format24bppRgb)
    ''' <summary>
    ''' Starts empty, so GetUpperBound(0) is -1, the min/max loop runs zero times, and UpdateChart
    ''' draws only the background and the two guide lines.
    ''' </summary>
    Private chartPoints As Single() = {}

    Private _LabelColor As Color = Color.FromArgb(71, 71, 71)
    Private _LineColor As Color = Color.FromArgb(140, 140, 140)

#End Region

#Region " Control Initialization "

    Public Sub New()

        InitializeComponent()

    End Sub

#End Region

#Region " Public Properties "

    Public Function GetLabelColor() As Color
        Return _LabelColor
    End Function
    ''' <summary>
    ''' Every colour setter redraws the whole buffer at once, so the new colour shows without
    ''' waiting for new values.
    ''' </summary>
    Public Sub SetLabelColor(ByVal newColour As Color)
        _LabelColor = newColour
        UpdateChart()
    End Sub

    Public Function GetLineColor() As Color
        Return _LineColor
    End Function
    Public Sub SetLineColor(ByVal newColour As Color)
        _LineColor = newColour
        UpdateChart()
    End Sub

    ''' <summary>
    ''' Overridden so that a background change also redraws the buffer, because UpdateChart paints
    ''' its background and label erasures with BackColor.
    ''' </summary>
    Public Overrides Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As Color)
            MyBase.BackColor = value
            UpdateChart()
        End Set
    End Property

    Public Function GetTabStop() As Boolean
        Return MyBase.TabStop
    End Function
    Public Sub SetTabStop(ByVal newBool As Boolean)
        MyBase.TabStop = newBool
    End Sub

#End Region

#Region " User Control Events "

    ''' <summary>
    ''' Calls the Resize handler directly so the buffer matches the loaded size and the first chart
    ''' is drawn before any real resize happens.
    ''' </summary>
    Private Sub Sparkline_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        SetTabStop(False)

        Sparkline_Resize(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' The old bitmap is disposed before it is replaced. The new one matches Width and Height
    ''' exactly, so DrawImageUnscaled at 0,0 in Paint covers the whole control.
    ''' </summary>
    Private Sub Sparkline_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize

        gfxBuffer.Dispose()
        gfxBuffer = New Bitmap(Me.Width, Me.Height, PixelFormat.Format24bppRgb)
        UpdateChart()

    End Sub

    ''' <summary>
    ''' Flushed at once, because Mono's double buffer otherwise shows only the background.
    ''' </summary>
    Private Sub Sparkline_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles MyBase.Paint

        e.Graphics.DrawImageUnscaled(gfxBuffer, New Point(0, 0))
        e.Graphics.Flush()

    End Sub

#End Region

#Region " Chart Updating Code "

    ''' <summary>
    ''' The caller's array is kept by reference, not copied, so changes the caller makes later
    ''' appear at the next redraw.
    ''' </summary>
    Public Sub SetValues(ByVal newData As Single())

        ReDim chartPoints(-1)
        chartPoints = newData

        UpdateChart()

    End Sub

    ''' <summary>
    ''' Rebuilds the whole picture in gfxBuffer and then calls Refresh so Paint shows it. It clears
    ''' the bitmap and draws guide lines at y=3 and y=Height-4, inset 2 pixels each side. It then
    ''' takes one of three paths: no values, all values equal, or a scaled polyline.
    ''' </summary>
    Private Sub UpdateChart()

        Dim Gfx As Graphics = Graphics.FromImage(gfxBuffer)
        Dim Font As Font

        Dim plotArea As Rectangle
        Dim Culture As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture

        ' The starting extremes are the opposite limits, so the first value always replaces both.
        Dim MinValue As Single = Single.MaxValue
        Dim MaxValue As Single = Single.MinValue

        Font = New Font(FontFamily.GenericSansSerif, 9, FontStyle.Regular, GraphicsUnit.Pixel)
        Gfx.TextRenderingHint = TextRenderingHint.SystemDefault

        Gfx.FillRectangle(New SolidBrush(BackColor), 0, 0, Me.Width, Me.Height)

        Gfx.FillRectangle(New SolidBrush(GetLabelColor()), 2, 3, Me.Width - 4, 1)
        Gfx.FillRectangle(New SolidBrush(GetLabelColor()), 2, Me.Height - 4, Me.Width - 4, 1)

        For i As Integer = 0 To chartPoints.GetUpperBound(0)
            If chartPoints(i) < MinValue Then MinValue = chartPoints(i)
            If chartPoints(i) > MaxValue Then MaxValue = chartPoints(i)
        Next

        If chartPoints.GetUpperBound(0) <> -1 Then

            ' Equal values would make MaxValue-MinValue zero and the scale a division by zero, so
            ' a flat line is drawn at the vertical middle instead. For example, Height 100 gives
            ' Mid = Round(49.5) = 50.
            If MinValue = MaxValue Then

                ' The format gives grouped thousands and one or two decimals, so 1234.5 shows as
                ' "1,234.5" and 3 shows as "3.0".
                Dim VStr As String = String.Format(Culture, "{0:#,##0.0#}", Math.Round(chartPoints(0), 2))
                Dim Mid As Integer = Math.Round((Me.Height - 1) / 2)
                PrintValueLabel(Gfx, 1, VStr, Mid)

                Gfx.SmoothingMode = SmoothingMode.AntiAlias
                Dim StrW As Integer = Math.Round(Gfx.MeasureString(VStr, Font).Width)
                Dim StrTail As Integer

                ' With a single point, only the left label and its dot are drawn. With two or
                ' more, the last value is labelled at the right edge and joined to the first by a
                ' line.
                If chartPoints.GetUpperBound(0) <> 0 Then

                    VStr = String.Format(Culture, "{0:#,##0.0#}", Math.Round(chartPoints(chartPoints.GetUpperBound(0)), 2))
                    StrTail = Math.Round(Gfx.MeasureString(VStr, Font).Width)
                    ' The plot area lies between the two labels: it runs from StrW+4 to
                    ' Width-StrTail-4 horizontally and covers Height-6 rows starting at y=3.
                    plotArea = New Rectangle(StrW + 4, 3, Me.Width - StrW - 4 - StrTail - 4, Me.Height - 6)
                    PrintValueLabel(Gfx, 2, VStr, Mid)

                    Gfx.SmoothingMode = SmoothingMode.AntiAlias
                    Gfx.DrawLine(New Pen(GetLineColor(), 1), New Point(plotArea.X, Mid), New Point(plotArea.X + plotArea.Width - 1, Mid))
                    Gfx.FillEllipse(New SolidBrush(GetLineColor()), plotArea.X + plotArea.Width - 3, Mid - 2, 4, 4)

                End If

                Gfx.FillEllipse(New SolidBrush(GetLineColor()), StrW + 2, Mid - 2, 4, 4)

            Else

                Dim VStr, VStrTop, VStrBottom As String
                Dim Len, LenTop, LenBottom As Integer
                Dim pixelsPerUnit, spacing As Single
                Dim screenPoints() As Point

                VStr = String.Format(Culture, "{0:#,##0.0#}", Math.Round(MaxValue, 2))
                Len = Math.Round(Gfx.MeasureString(VStr, Font).Width)
                Gfx.FillRectangle(New SolidBrush(BackColor), 2, 3, Len - 2, 1)
                Gfx.DrawString(VStr, Font, New SolidBrush(GetLabelColor()), 0, -3)

                VStr = String.Format(Culture, "{0:#,##0.0#}", Math.Round(MinValue, 2))
                Len = Math.Round(Gfx.MeasureString(VStr, Font).Width)
                Gfx.FillRectangle(New SolidBrush(BackColor), 2, Me.Height - 4, Len - 2, 1)
                Gfx.DrawString(VStr, Font, New SolidBrush(GetLabelColor()), 0, Me.Height - 10)

                VStrTop = String.Format(Culture, "{0:#,##0.0#}", Math.Round(chartPoints(0), 2))
                LenTop = Math.Round(Gfx.MeasureString(VStrTop, Font).Width)
                VStrBottom = String.Format(Culture, "{0:#,##0.0#}", Math.Round(chartPoints(chartPoints.GetUpperBound(0)), 2))
                LenBottom = Math.Round(Gfx.MeasureString(VStrBottom, Font).Width)

                plotArea = New Rectangle(LenTop + 4, 3, Me.Width - LenTop - 4 - LenBottom - 4, Me.Height - 6)

                ' Pixels per unit of value. For example, Height 100 gives plotArea.Height 94, and
                ' values 10..30 give pixelsPerUnit = 93/20 = 4.65.
                pixelsPerUnit = (plotArea.Height - 1) / (MaxValue - MinValue)      ' scale factor of chart
                ' Min differs from Max here, so there are at least two points and the upper bound
                ' is never zero.
                spacing = (plotArea.Width - 1) / chartPoints.GetUpperBound(0)    ' horizontal distance between points

                ReDim screenPoints(chartPoints.GetUpperBound(0))
                For i As Integer = 0 To chartPoints.GetUpperBound(0)    ' convert value data to screen coordinates
                    ' Screen Y grows downward, so the offset is flipped. MinValue lands on the
                    ' bottom row of plotArea and MaxValue on plotArea.Y. With the numbers above,
                    ' value 20 gives (10*4.65-93)*-1+3 = 49.5 before the Integer conversion.
                    screenPoints(i).Y = ((chartPoints(i) - MinValue) * pixelsPerUnit - (plotArea.Height - 1)) * -1 + plotArea.Y
                    screenPoints(i).X = ((0 + (i * spacing)) + plotArea.X)
                Next

                screenPoints(0).Y = Math.Round(screenPoints(0).Y)
                screenPoints(screenPoints.GetUpperBound(0)).Y = Math.Round(screenPoints(screenPoints.GetUpperBound(0)).Y)
                Gfx.SmoothingMode = SmoothingMode.AntiAlias
                Gfx.DrawLines(New Pen(GetLineColor(), 1.0!), screenPoints)
                Gfx.FillEllipse(New SolidBrush(GetLineColor()), screenPoints(0).X - 2, screenPoints(0).Y - 2, 4, 4)
                Gfx.FillEllipse(New SolidBrush(GetLineColor()), screenPoints(screenPoints.GetUpperBound(0)).X - 2, screenPoints(screenPoints.GetUpperBound(0)).Y - 2, 4, 4)

                ' The end labels are drawn after the line so their pills cover it, each at its
                ' endpoint's height.
                PrintValueLabel(Gfx, 1, VStrTop, screenPoints(0).Y)
                PrintValueLabel(Gfx, 2, VStrBottom, screenPoints(screenPoints.GetUpperBound(0)).Y)

            End If

        End If

        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Draws a value pill at the left edge when side is 1 and right-aligned otherwise. It erases a
    ''' 13-pixel-tall box, fills it in the line colour with one pixel cut from each end of the top
    ''' and bottom rows, then writes black text.
    ''' </summary>
    Private Sub PrintValueLabel(ByVal Gfx As Graphics, ByVal side As Integer, ByVal Text As String, ByVal y As Integer)

        Dim Font As Font = New Font(FontFamily.GenericSansSerif, 9, FontStyle.Regular, GraphicsUnit.Pixel)

        Gfx.SmoothingMode = SmoothingMode.Default
        Dim TextWidth, LabelY As Integer
        ' Clamps the centre to 5..Height-6 so a pill at an extreme endpoint stays inside the
        ' control.
        If y < 5 Then
            LabelY = 5
        ElseIf y > Me.Height - 6 Then
            LabelY = Me.Height - 6
        Else
            LabelY = y
        End If

        TextWidth = Math.Round(Gfx.MeasureString(Text, Font).Width)
        Dim labelX As Integer
        If side = 1 Then labelX = 0 Else labelX = Me.Width - TextWidth
        Gfx.FillRectangle(New SolidBrush(BackColor), labelX - 2, LabelY - 6, TextWidth + 4, 13)
        Gfx.FillRectangle(New SolidBrush(GetLineColor()), labelX + 1, LabelY - 5, TextWidth - 2, 1)
        Gfx.FillRectangle(New SolidBrush(GetLineColor()), labelX, LabelY - 4, TextWidth, 9)
        Gfx.FillRectangle(New SolidBrush(GetLineColor()), labelX + 1, LabelY + 5, TextWidth - 2, 1)
        Gfx.DrawString(Text, Font, New SolidBrush(Color.FromArgb(0, 0, 0)), labelX, LabelY - 6)

    End Sub

    ''' <summary>
    ''' Runs from the Finally in Dispose, so the buffer is released even if disposing components
    ''' throws.
    ''' </summary>
    Private Sub Cleanup()

        gfxBuffer.Dispose()

    End Sub

#End Region

#Region " Designer Control "

    Public NotInheritable Class SparklineDesigner
        Inherits ControlDesigner

        Public Overrides ReadOnly Property SnapLines() As IList
            Get
                Dim lines As ArrayList = CType(MyBase.SnapLines, ArrayList)
                ' These snap lines at x=2 and x=Width-3 match the ends of the guide lines, which
                ' span from 2 to 2+(Width-4)-1.
                lines.Add(New SnapLine(SnapLineType.Left, 2))
                lines.Add(New SnapLine(SnapLineType.Right, Control.Width - 3))
                Return lines
            End Get
        End Property

    End Class

#End Region

End Class
