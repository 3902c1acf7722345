Imports System.Drawing.Imaging
Imports System.IO

''' <summary>
''' Finds the first place where a template bitmap appears inside a source bitmap by comparing raw
''' 24-bit BMP bytes channel by channel within a tolerance. Set both images before calling Match;
''' the outcome is kept in the found flag and coordinates.
''' </summary>
Public NotInheritable Class ImageMatcher
    Private _sourceImage As Bitmap
    Private _templateImage As Bitmap
    Private _sourceBytes() As Byte
    Private _sourceWidth As Integer
    Private _sourceHeight As Integer
    Private _templateBytes() As Byte
    Private _templateWidth As Integer
    Private _templateHeight As Integer
    Private _found As Boolean
    Private _foundX As Integer
    Private _foundY As Integer

    Public Function GetSourceImage() As Bitmap
        Return _sourceImage
    End Function

    ''' <summary>
    ''' Keeps the original bitmap but stores a 24bpp copy as a complete in-memory BMP file, header
    ''' included, which Match indexes directly. Width and height come from the original image, and
    ''' the copy is drawn at that pixel size whatever the image's resolution.
    ''' </summary>
    Public Sub SetSourceImage(ByVal image As Bitmap)
        _sourceImage = image
        Dim converted As New Bitmap(image.Width, image.Height, PixelFormat.Format24bppRgb)
        Dim graphics As Graphics = Graphics.FromImage(converted)
        graphics.DrawImage(image, 0, 0, image.Width, image.Height)
        graphics.Dispose()
        Dim stream As New MemoryStream
        converted.Save(stream, ImageFormat.Bmp)
        _sourceBytes = stream.ToArray
        stream.Dispose()
        converted.Dispose()
        _sourceWidth = _sourceImage.Width
        _sourceHeight = _sourceImage.Height
    End Sub

    Public Function GetTemplateImage() As Bitmap
        Return _templateImage
    End Function

    ''' <summary>
    ''' Same conversion as SetSourceImage, applied to the template.
    ''' </summary>
    Public Sub SetTemplateImage(ByVal image As Bitmap)
        _templateImage = image
        Dim converted As New Bitmap(image.Width, image.Height, PixelFormat.Format24bppRgb)
        Dim graphics As Graphics = Graphics.FromImage(converted)
        graphics.DrawImage(image, 0, 0, image.Width, image.Height)
        graphics.Dispose()
        Dim stream As New MemoryStream
        converted.Save(stream, ImageFormat.Bmp)
        _templateBytes = stream.ToArray
        stream.Dispose()
        converted.Dispose()
        _templateWidth = _templateImage.Width
        _templateHeight = _templateImage.Height
    End Sub

    Public Function GetFound() As Boolean
        Return _found
    End Function

    Public Function GetFoundX() As Integer
        Return _foundX
    End Function

    Public Function GetFoundY() As Integer
        Return _foundY
    End Function

    ''' <summary>
    ''' Scans candidate positions top to bottom and left to right inside the region. It returns at
    ''' the first position where every template pixel matches on all three channels. Both buffers
    ''' must be filled; after ClearBuffers the read of byte 10 fails.
    ''' </summary>
    Public Function Match(ByVal tolerance As Integer, ByVal region As Rectangle) As Boolean
        If _templateWidth > _sourceWidth OrElse _templateHeight > _sourceHeight Then
            _found = False
            _foundX = -1
            _foundY = -1
            Return False
        End If

        Dim sourceIndex As Integer
        Dim rowBase As Integer
        Dim sourceLast As Integer
        Dim sourceOffset As Integer
        Dim sourceStride As Integer

        ' Byte 10 of the BMP header is where the pixel-data offset is stored. The stride is the
        ' pixel-data length divided by the height, so it includes each row's padding to four
        ' bytes: a 5-pixel-wide image has 15 pixel bytes per row and a stride of 16.
        Dim sourceDataStart As Integer = _sourceBytes(10)
        sourceLast = _sourceBytes.Length - 1
        sourceStride = CInt((sourceLast - sourceDataStart + 1) / _sourceHeight)
        ' BMP rows are stored bottom-up, so the top image row is the last stride in the buffer and
        ' offsets count backwards from the end. The +3 lands each index on a pixel's third byte so
        ' the -1 and -2 reads reach the other two.
        sourceOffset = (sourceLast + 3)

        Dim templateIndex As Integer
        Dim templateRow As Integer
        Dim templateLast As Integer
        Dim templateOffset As Integer
        Dim templateStride As Integer

        Dim templateDataStart As Integer = _templateBytes(10)
        templateLast = _templateBytes.Length - 1
        templateStride = CInt((templateLast - templateDataStart + 1) / _templateHeight)
        ' Already points at the template's top row, two bytes into its first pixel; the source
        ' index instead subtracts one stride inside the loop.
        templateOffset = templateLast - templateStride + 3

        Dim startX As Integer
        Dim endX As Integer
        Dim startY As Integer
        Dim endY As Integer
        ' If the region ends inside the image, the last candidate row keeps the whole template
        ' inside the region; otherwise the search runs to the image bottom. For example, 100
        ' source rows, region Y 10, height 30 and a 5-row template give last row 35. Positions are
        ' byte offsets: rows times stride, columns times 3.
        If _sourceHeight > region.Y + region.Height - 1 Then
            endY = (region.Y + region.Height - _templateHeight) * sourceStride
        Else
            endY = (_sourceHeight - _templateHeight) * sourceStride
        End If
        startY = region.Y * sourceStride
        If _sourceWidth > region.X + region.Width - 1 Then
            endX = (region.X + region.Width - _templateWidth) * 3
        Else
            endX = (_sourceWidth - _templateWidth) * 3
        End If
        startX = region.X * 3
        Dim templateRowsEnd As Integer = (_templateHeight - 1) * templateStride
        Dim templateColumnsEnd As Integer = (_templateWidth - 1) * 3
        Dim y As Integer
        Dim x As Integer
        For y = startY To endY Step sourceStride
            rowBase = sourceOffset - y
            For x = startX To endX Step 3
                sourceIndex = rowBase + x
                For templateY As Integer = 0 To templateRowsEnd Step templateStride
                    templateRow = templateOffset - templateY
                    ' Moves down one source row per template row, which on the first pass lands on
                    ' the candidate's own row.
                    sourceIndex -= sourceStride
                    For templateX As Integer = 0 To templateColumnsEnd Step 3
                        templateIndex = templateRow + templateX
                        ' Byte plus Integer is computed as Integer, so the bounds do not wrap:
                        ' with tolerance 5 and a template byte of 100, source bytes 95 to 105
                        ' pass. Tolerance 0 demands an exact match.
                        If _sourceBytes(sourceIndex + templateX) <= _templateBytes(templateIndex) + tolerance AndAlso _
                            _sourceBytes(sourceIndex + templateX) >= _templateBytes(templateIndex) - tolerance AndAlso _
                            _sourceBytes(sourceIndex + templateX - 1) <= _templateBytes(templateIndex - 1) + tolerance AndAlso _
                            _sourceBytes(sourceIndex + templateX - 1) >= _templateBytes(templateIndex - 1) - tolerance AndAlso _
                            _sourceBytes(sourceIndex + templateX - 2) <= _templateBytes(templateIndex - 2) + tolerance AndAlso _
                            _sourceBytes(sourceIndex + templateX - 2) >= _templateBytes(templateIndex - 2) - tolerance Then
                        Else
                            ' The first mismatching channel abandons this candidate and moves on
                            ' to the next column.
                            GoTo NextColumn
                        End If
                    Next
                Next
                _found = True
                ' Converts byte offsets back to pixels; with a stride of 16, y = 32 gives row 2.
                _foundX = CInt(x / 3)
                _foundY = CInt(y / sourceStride)
                Return True
NextColumn:
            Next
        Next
        _found = False
        _foundX = -1
        _foundY = -1
        Return False
    End Function
    ''' <summary>
    ''' For images under 100000 pixels in each direction, this region makes Match use the image
    ''' edges and search the whole source.
    ''' </summary>
    Public Function MatchAtDefaultTolerance() As Boolean
        Return Match(0, New Rectangle(0, 0, 100000, 100000))
    End Function
    Public Function MatchWithTolerance(ByVal tolerance As Integer) As Boolean
        Return Match(tolerance, New Rectangle(0, 0, 100000, 100000))
    End Function
    Public Function MatchTemplateWithTolerance(ByVal template As Bitmap, ByVal tolerance As Integer) As Boolean
        SetTemplateImage(template)
        Return Match(tolerance, New Rectangle(0, 0, 100000, 100000))
    End Function
    Public Function MatchTemplateInRegion(ByVal template As Bitmap, ByVal tolerance As Integer, ByVal region As Rectangle) As Boolean
        SetTemplateImage(template)
        Return Match(tolerance, region)
    End Function
    Public Function MatchImages(ByVal source As Bitmap, ByVal template As Bitmap, ByVal tolerance As Integer) As Boolean
        SetSourceImage(source)
        SetTemplateImage(template)
        Return Match(tolerance, New Rectangle(0, 0, 100000, 100000))
    End Function
    Public Function MatchImagesInRegion(ByVal source As Bitmap, ByVal template As Bitmap, ByVal tolerance As Integer, ByVal region As Rectangle) As Boolean
        SetSourceImage(source)
        SetTemplateImage(template)
        Return Match(tolerance, region)
    End Function
    ''' <summary>
    ''' Empties the pixel buffers, so both images must be set again before the next Match.
    ''' </summary>
    Public Sub ClearBuffers()
        _sourceBytes = New Byte() {}
        _templateBytes = New Byte() {}
    End Sub
End Class
