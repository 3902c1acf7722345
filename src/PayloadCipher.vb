''' <summary>
''' Not a decoder. StringResources reads the program's strings from an encrypted table that is not
''' part of the source, and this module is where its decoder would stand. The strings are hidden
''' from readers on purpose, so none is decoded here: the table is absent and GetString stops with
''' an ArgumentNullException before it ever reaches this call. If reached, it refuses.
''' </summary>
Friend Module PayloadCipher
    Friend Function DecodePayload(ByVal key() As Byte, ByVal data() As Byte) As Byte()
        Throw New NotSupportedException("The string table is hidden and is not decoded.")
    End Function
End Module
