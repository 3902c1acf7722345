''' <summary>
''' Pulls substrings out of text by finding start and end markers with IndexOf, counts how often a
''' marker occurs, and reshapes strings by inserting separators or dropping characters that are not
''' allowed. ExtractTagContent and CountTags build their markers from resource format strings around
''' a tag name, then hand off to ExtractBetween and CountOccurrences, so they follow the same search
''' rules. All members are shared and keep no state, and source is passed ByRef but never
''' reassigned.
''' </summary>
Public NotInheritable Class StringUtil

    Public Shared Function ExtractBetween(ByRef source As String, ByVal startMarker As String, ByVal endMarker As String, ByVal occurrence As Integer) As String
        Dim startIndex As Integer
        Dim endIndex As Integer
        If (startMarker <> String.Empty) Then
            ' When the marker is missing, IndexOf returns -1, so startIndex becomes
            ' startMarker.Length - 1, and the next check treats that value as not found.
            startIndex = (source.IndexOf(startMarker, 0) + startMarker.Length)
            If (startIndex = (startMarker.Length - 1)) Then
                Return String.Empty
            End If
            ' Each further pass searches from just past the previous marker. For "a[x]b[y]" with
            ' "[" and "]" and occurrence 2, startIndex goes from 2 to 6 and the result is "y".
            If (occurrence <> 1) Then
                Dim counter As Integer = 2
                Do While counter <= occurrence
                    startIndex = (source.IndexOf(startMarker, startIndex) + startMarker.Length)
                    ' Checked on every pass: a later search from the not-found index would start
                    ' over near the beginning and find an earlier marker again.
                    If (startIndex = (startMarker.Length - 1)) Then
                        Return String.Empty
                    End If
                    counter += 1
                Loop
            End If
        Else
            ' With an empty start marker, extraction begins at the start of the text.
            startIndex = 0
        End If
        If (endMarker <> String.Empty) Then
            ' The end marker is searched for only after the chosen start, and if it is absent the
            ' result runs to the end of the text.
            endIndex = source.IndexOf(endMarker, startIndex)
            If (endIndex = -1) Then
                endIndex = source.Length
            End If
        Else
            endIndex = source.Length
        End If
        Return source.Substring(startIndex, (endIndex - startIndex))
    End Function


    Public Shared Function CountOccurrences(ByRef source As String, ByVal value As String) As Integer
        Dim position As Integer = source.IndexOf(value, 0)
        Dim count As Integer
        If (position <> -1) Then
            count = 1
        End If
        ' Each search resumes one character after the last match, so overlapping matches are
        ' counted: "aa" in "aaa" gives 2. When there is no match the result is 0.
        Do While (position <> -1)
            position = source.IndexOf(value, (position + 1))
            If (position = -1) Then Exit Do
            count += 1
        Loop
        Return count
    End Function

    Public Shared Function FormatPair(ByVal first As String, ByVal second As String) As String
        ' The layout of the pair comes entirely from a resource format string that uses slots 0
        ' and 1.
        Return [String].Format(StringResources.GetString(2086021140), first, second)
    End Function

    Public Shared Function ExtractTagContent(ByRef source As String, ByVal tagName As String, ByVal occurrence As Integer) As String
        ' The start and end markers each come from a resource format string with the tag name in
        ' slot 0, and ExtractBetween then applies its usual occurrence rules.
        Return ExtractBetween(source, [String].Format(StringResources.GetString(2086021155), tagName), [String].Format(StringResources.GetString(2086021175), tagName), occurrence)
    End Function

    Public Shared Function CountTags(ByRef source As String, ByVal tagName As String) As Integer
        ' Only the start-marker format is counted, so this counts opening markers, not matched
        ' pairs.
        Return CountOccurrences(source, [String].Format(StringResources.GetString(2086021155), tagName))
    End Function

    Public Shared Function InsertSeparatorEvery(ByVal text As String, ByVal groupSize As Integer, ByVal separator As String) As String
        If (text = String.Empty) Then
            Return text
        End If
        Dim result As String
        ' groupCount is the number of separators to insert, and groupSize must be positive or this
        ' division throws. For length 10 and size 4 it is 2, and for length 8 it drops to 1 so no
        ' separator ends the text.
        Dim groupCount As Integer = text.Length \ groupSize
        If ((text.Length Mod groupSize) = 0) Then
            groupCount -= 1
        End If
        If (groupCount <= 0) Then
            Return text
        End If
        result = String.Empty
        Dim lastGroup As Integer = groupCount - 1
        Dim index As Integer = 0
        Do While index <= lastGroup
            ' Each full group gets a separator, and the remainder, always 1 to groupSize
            ' characters, is appended below without one.
            result &= text.Substring(index * groupSize, groupSize) & separator
            index += 1
        Loop
        result &= text.Substring(groupCount * groupSize, text.Length - groupCount * groupSize)
        Return result
    End Function

    Public Shared Function KeepOnlyCharacters(ByVal text As String, ByVal allowed As String) As String
        Dim chars As Char() = text.ToCharArray
        Dim result As String
        Dim lastIndex As Integer = chars.GetUpperBound(0)
        Dim index As Integer = 0
        Do While index <= lastIndex
            ' Each character is tested as a one-character string against allowed, and rejected
            ' ones are overwritten with ChrW(0) so positions stay fixed during the scan.
            If Not allowed.Contains(CStr(chars(index))) Then
                chars(index) = ChrW(0)
            End If
            index += 1
        Loop
        result = New String(chars)
        result = result.Replace(StringResources.GetString(2086021322), String.Empty)
        Return result
    End Function


End Class
