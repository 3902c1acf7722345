Imports System.Drawing
Imports System.IO
Imports System.Drawing.Imaging

Public NotInheritable Class PixelGrid

    ''' <summary>
    ''' Colours are kept in row-major order with the top row first, so the pixel at (x, y) sits at y
    ''' * gridWidth + x.
    ''' </summary>
    Private pixels() As Color

    Private gridWidth As Integer
    Private gridHeight As Integer

    Public Sub New(ByVal source As Bitmap)
        Me.gridWidth = source.Width
        Me.gridHeight = source.Height

        ' Redrawing into a 24bpp copy gives the parser below a fixed layout of three bytes per
        ' pixel, whatever the source's format. It is drawn at the source's pixel size, whatever
        ' its resolution.
        Dim copy As Bitmap = New Bitmap(Me.gridWidth, Me.gridHeight, PixelFormat.Format24bppRgb)
        Dim graphicsCopy As Graphics = Graphics.FromImage(copy)
        graphicsCopy.DrawImage(source, 0, 0, Me.gridWidth, Me.gridHeight)
        graphicsCopy.Dispose()
        Dim stream As MemoryStream = New MemoryStream()
        copy.Save(stream, ImageFormat.Bmp)
        Dim data() As Byte = stream.ToArray()
        stream.Dispose()
        copy.Dispose()
        ' This assumes the standard 54-byte BMP header, so the remaining bytes divided by the
        ' height give bytes per row including padding. For example, a width-3 image has 9 pixel
        ' bytes padded to a stride of 12.
        Dim rowStride As Integer = CInt((data.Length - 54) / Me.gridHeight)
        ReDim Me.pixels(Me.gridWidth * Me.gridHeight - 1)
        Dim lastRow As Integer = Me.gridHeight - 1
        Dim lastColumn As Integer = Me.gridWidth - 1
        ' BMP rows are stored bottom-up, so the offset starts past the last stored row and steps
        ' back one stride per image row. 51 is 54 minus the 3 added before each read.
        Dim rowOffset As Integer = 51 + rowStride * Me.gridHeight
        Dim row As Integer = 0
        Do While row <= lastRow
            rowOffset -= rowStride
            Dim position As Integer = rowOffset
            Dim rowStart As Integer = row * Me.gridWidth
            Dim column As Integer = 0
            Do While column <= lastColumn
                position += 3
                ' The stored bytes are blue, green, red, so they are reordered into the red,
                ' green, blue order that FromArgb takes.
                Me.pixels(rowStart + column) = Color.FromArgb(data(position + 2), data(position + 1), data(position))
                column += 1
            Loop
            row += 1
        Loop
        ReDim data(-1)
    End Sub

    Public Function GetWidth() As Integer
        Return Me.gridWidth
    End Function

    ''' <summary>
    ''' This changes the width GetPixel uses for indexing without rebuilding the stored colours.
    ''' </summary>
    Public Sub SetWidth(ByVal value As Integer)
        Me.gridWidth = value
    End Sub

    Public Function GetHeight() As Integer
        Return Me.gridHeight
    End Function

    Public Sub SetHeight(ByVal value As Integer)
        Me.gridHeight = value
    End Sub

    Public Function GetPixel(ByVal x As Integer, ByVal y As Integer) As Color
        Return Me.pixels(y * Me.gridWidth + x)
    End Function

    Public Sub ClearPixels()
        ' After this, every GetPixel call throws IndexOutOfRangeException.
        ReDim Me.pixels(-1)
    End Sub

End Class
