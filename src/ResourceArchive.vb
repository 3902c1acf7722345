#Region " Resource Archive "
''' <summary>
''' This class allows you to pack several named data entries into a single file, like a ZIP archive.
''' </summary>
Public Class ResourceArchive
    ''' <summary>
    ''' Holds a zero-length array, never Nothing, after construction, Load or ClearEntries. Save,
    ''' AddEntry and IndexOfEntry rely on that.
    ''' </summary>
    Public _entries() As ArchiveEntry
    ''' <summary>
    ''' Structure that represents a file inside the archive
    ''' </summary>
    Public Structure ArchiveEntry
        ''' <summary>
        ''' The filename with the all extensions
        ''' </summary>
        Dim EntryName As String

        ''' <summary>
        ''' The data of the file
        ''' </summary>
        Dim EntryData() As Byte

        ''' <summary>
        ''' If the data is compressed
        ''' </summary>
        Dim IsCompressed As Boolean

    End Structure

    ''' <summary>
    ''' Default constructor
    ''' </summary>
    Public Sub New()
        ReDim _entries(-1)
    End Sub


    ''' <summary>
    ''' Load an archive file.
    ''' </summary>
    ''' <param name="path">The path where can found the file.</param>
    Public Sub Load(ByVal path As String)
        ' Layout: an Int32 header length in BitConverter byte order, a header-compressed flag
        ' byte, a body-compressed flag byte, then the header and the body. So 6 bytes is the
        ' minimum.
        Dim raw() As Byte = IO.File.ReadAllBytes(path) ' Read all the data from the archive file.
        If raw.Length < 6 Then Throw New IO.InvalidDataException()

        ' Read all the info flags.
        Dim headerLenght As Int32 = BitConverter.ToInt32(raw, 0)
        ' The header must fit after the six-byte prefix. For example, a 100-byte file allows at
        ' most 94 header bytes.
        If headerLenght < 0 OrElse headerLenght > raw.Length - 6 Then Throw New IO.InvalidDataException()
        Dim headerCompressed As Boolean
        ' Any nonzero flag byte counts as compressed.
        If raw(4) = 0 Then
            headerCompressed = False
        Else
            headerCompressed = True
        End If

        Dim bodyCompressed As Boolean
        If raw(5) = 0 Then
            bodyCompressed = False
        Else
            bodyCompressed = True
        End If

        ' Copy the header to a byte array.
        Dim rawheader(headerLenght - 1) As Byte
        Array.Copy(raw, 6, rawheader, 0, headerLenght)

        ' Decompress the header if need.
        If headerCompressed = True Then rawheader = ChecksumUtil.GZipDecompress(rawheader)

        ' Convert the header array of bytes to string.
        Dim headerString As String = System.Text.Encoding.UTF8.GetString(rawheader)

        ' Split the header string into files.
        Dim splitHeader As String() = headerString.Split(New String() {StringResources.GetString(2086021930)}, StringSplitOptions.RemoveEmptyEntries)

        ' Clear all entries
        ClearEntries()

        ' Configure the new length.
        ReDim _entries(splitHeader.Length - 1)

        ' Copy the body to a byte array.
        Dim rawbody(raw.Length - 6 - headerLenght - 1) As Byte
        ' The body is everything after the header. For example, a 100-byte file with a 20-byte
        ' header has a 74-byte body starting at offset 26.
        Array.Copy(raw, 6 + headerLenght, rawbody, 0, raw.Length - 6 - headerLenght)

        ' Decompress the body if need.
        If bodyCompressed = True Then rawbody = ChecksumUtil.GZipDecompress(rawbody)

        ' Separe all the elements.
        For I As Integer = 0 To _entries.Length - 1
            _entries(I).EntryName = StringUtil.ExtractBetween(splitHeader(I), String.Empty, StringResources.GetString(2086021922), 1)
            ' The text fields are converted implicitly to Int32, so non-numeric text throws
            ' InvalidCastException.
            Dim origin As Int32 = StringUtil.ExtractBetween(splitHeader(I), StringResources.GetString(2086021922), StringResources.GetString(2086021922), 1)
            Dim lenght As Int32 = StringUtil.ExtractBetween(splitHeader(I), StringResources.GetString(2086021922), StringResources.GetString(2086021922), 2)
            Dim compressed As Boolean
            If StringUtil.ExtractBetween(splitHeader(I), StringResources.GetString(2086021922), String.Empty, 3) = 0 Then
                compressed = False
            Else
                compressed = True
            End If

            ' Origin and length are offsets into the body after it is decompressed. CLng keeps
            ' their sum from overflowing Int32.
            If origin < 0 OrElse lenght < 0 OrElse CLng(origin) + CLng(lenght) > rawbody.Length Then Throw New IO.InvalidDataException()

            ' A length of 0 gives an empty data array.
            ReDim _entries(I).EntryData(lenght - 1)

            Array.Copy(rawbody, origin, _entries(I).EntryData, 0, lenght)

            ' Loaded entries hold decompressed data. IsCompressed only records that Save should
            ' compress them again.
            If compressed = True Then _entries(I).EntryData = ChecksumUtil.GZipDecompress(_entries(I).EntryData)

            _entries(I).IsCompressed = compressed

        Next
    End Sub

    ''' <summary>
    ''' Each flagged entry is compressed on its own and appended to a memory stream. Header origins
    ''' are offsets in that stream, before any whole-body compression, which is how Load reads them
    ''' back.
    ''' </summary>
    Public Sub Save(ByVal path As String, ByVal shouldCompressHeader As Boolean, ByVal shouldCompressBody As Boolean)

        Dim header() As String = New String(_entries.Length - 1) {}

        Dim lastOrigin As Integer = 0
        Dim ms As New IO.MemoryStream

        For I As Integer = 0 To _entries.Length - 1
            Dim compressedCode As Int32
            If _entries(I).IsCompressed = False Then
                compressedCode = 0
            Else
                compressedCode = 1
            End If
            Dim mydata() As Byte
            If _entries(I).IsCompressed = False Then
                mydata = _entries(I).EntryData
            Else
                mydata = ChecksumUtil.GZipCompress(_entries(I).EntryData)
            End If

            ms.Write(mydata, 0, mydata.Length)

            ' lastOrigin is a running offset. For example, stored sizes of 10 and 25 bytes give
            ' origins 0 and 10.
            header(I) = String.Format(StringResources.GetString(2086021946), _entries(I).EntryName, lastOrigin, mydata.Length, compressedCode)

            lastOrigin = lastOrigin + mydata.Length
        Next

        Dim rawheader() As Byte = System.Text.Encoding.UTF8.GetBytes(String.Join(StringResources.GetString(2086021930), header))
        If shouldCompressHeader = True Then rawheader = ChecksumUtil.GZipCompress(rawheader)

        Dim rawbody() As Byte

        If shouldCompressBody = False Then
            rawbody = ms.ToArray
        Else
            rawbody = ChecksumUtil.GZipCompress(ms.ToArray)
        End If

        ms.Close()

        ' An upper bound of 5 + header + body gives 6 + header + body bytes.
        Dim fileraw(5 + rawheader.Length + rawbody.Length) As Byte

        ' First we write the leng of header.
        Array.Copy((BitConverter.GetBytes(rawheader.Length)), 0, fileraw, 0, 4)

        ' Then we write the compression flags.
        If shouldCompressHeader = False Then
            fileraw(4) = 0
        Else
            ' Writes 1 here, and Load reads any nonzero byte as compressed.
            fileraw(4) = 1
        End If

        If shouldCompressBody = False Then
            fileraw(5) = 0
        Else
            fileraw(5) = 1
        End If

        ' Rest we copy the header raw data and the body.
        Array.Copy(rawheader, 0, fileraw, 6, rawheader.Length)
        Array.Copy(rawbody, 0, fileraw, 6 + rawheader.Length, rawbody.Length)

        ChecksumUtil.WriteBytes(path, fileraw) ' And we save all the bytes to the specific file

    End Sub

    Public Sub AddEntry(ByVal Name As String, ByVal Data() As Byte, ByVal compressed As Boolean)

        ' Grows the array by one element. Names are not checked for duplicates, and IndexOfEntry
        ' finds the first match.
        ReDim Preserve _entries(_entries.Length)

        _entries(_entries.Length - 1).EntryName = Name
        ' Stores the caller's array reference, so later changes to that array show up in the
        ' archive.
        _entries(_entries.Length - 1).EntryData = Data
        _entries(_entries.Length - 1).IsCompressed = compressed

    End Sub

    Public Sub AddFile(ByVal path As String, ByVal compressed As Boolean)

        Dim mydata() As Byte = IO.File.ReadAllBytes(path)
        ' Only the file name is stored; the directory part is dropped.
        AddEntry(IO.Path.GetFileName(path), mydata, compressed)

    End Sub

    ''' <summary>
    ''' Linear scan that returns the first matching name, or -1 if there is none.
    ''' </summary>
    Public Function IndexOfEntry(ByVal filename As String) As Int32
        For i As Integer = 0 To _entries.Length - 1
            If _entries(i).EntryName = filename Then Return i
        Next
        Return -1
    End Function

    Public Sub ClearEntries()

        For i As Integer = 0 To _entries.Length - 1
            ReDim _entries(i).EntryData(-1)
        Next

        ' Leaves a zero-length array rather than Nothing, so adding and saving still work.
        ReDim _entries(-1)

    End Sub

End Class
#End Region
