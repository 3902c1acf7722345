Imports System.IO
Imports System.Reflection

''' <summary>
''' Resolves integer ids to strings stored masked in an embedded resource, decoding each id once and
''' caching the result. All decoding shares one reader under the cache lock.
''' </summary>
Friend Module StringResources

#Region " Fields "

    ' BinaryReader for the embedded resource containing encrypted strings
    Private resourceReader As BinaryReader

    ' Key data used for decryption, and flags controlling it
    Private encryptedKey As Byte()
    ''' <summary>
    ''' Used only when the key header is zero. A value of -1 means every block carries its own key
    ''' length; any other value is a fixed key length for all blocks.
    ''' </summary>
    Private encryptedKeyLength As Short
    Private shortEncryptedKeyLength As Boolean
    Private assemblyKeyData As Byte()
    ''' <summary>
    ''' Becomes True once every string is cached. From then on GetString reads the dictionary
    ''' without locking, because the dictionary is never written again.
    ''' </summary>
    Private dataInterning As Boolean

    ' Dictionary containing cached values
    Private ReadOnly cachedStrings As New Dictionary(Of Integer, String)(634)

#End Region

#Region " Methods "

    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Friend Function GetString(ByVal id As Int32) As String

        ' Initial check to skip SyncLock if cache is complete
        Dim value As String = Nothing
        ' In this lock-free mode an id that is not in the cache returns Nothing.
        If dataInterning Then
            cachedStrings.TryGetValue(id, value)
            Return value
        End If

        ' The lock also serializes use of the shared reader, whose stream position each lookup
        ' moves.
        SyncLock cachedStrings

            ' Try to get an already cached value
            If cachedStrings.TryGetValue(id, value) Then
                ' Returning from inside SyncLock still releases the lock.
                Return value    ' Already resolved, exits here
            End If

            ' String is not cached, so start resolving it
            If resourceReader Is Nothing Then

                ' First string: initialize the reader and key data
                Dim executingAsm As [Assembly] = [Assembly].GetExecutingAssembly
                shortEncryptedKeyLength = False
                ' The reader is opened on the first lookup and kept open across calls until the
                ' cache is complete.
                resourceReader = New BinaryReader(executingAsm.GetManifestResourceStream( _
                    ChrW(8199) & ChrW(8201) & ChrW(8203) & ChrW(8197) & ChrW(8200) & ChrW(8195) & ChrW(8203) & ChrW(8197) & ChrW(8196) & ChrW(8197) & ChrW(8199)))

                ' Read the encrypted key (or its length if not constant)
                Dim keyHeader As Short = CShort(resourceReader.ReadInt16 Xor -14794)
                ' A nonzero header is the length of one shared key, read now. Zero means keys are
                ' read per block, with the length stored next.
                If keyHeader = 0 Then
                    encryptedKeyLength = CShort(resourceReader.ReadInt16 Xor -25131)
                Else
                    encryptedKey = resourceReader.ReadBytes(CInt(keyHeader))
                End If

                ' Get the key used to decrypt the key, which is the public token data on key-signed assemblies
                Dim asmName As AssemblyName = executingAsm.GetName
                assemblyKeyData = asmName.GetPublicKeyToken
                ' An empty token is treated as absent, which decides whether the extra XOR pass
                ' runs.
                If assemblyKeyData IsNot Nothing AndAlso assemblyKeyData.Length = 0 Then assemblyKeyData = Nothing

            End If

            ' Go to the start of the datablock for the current string
            Dim blockStart As Int32 = id Xor 2086019917
            ' The id is masked with a fixed constant to give its block's byte offset in the
            ' resource stream.
            resourceReader.BaseStream.Position = blockStart

            ' Read the block's encrypted key, if not constant
            Dim decryptedKeyLength As Short
            Dim decryptedKey() As Byte
            If encryptedKey IsNot Nothing Then
                ' A shared key, when present, is used for every block, and no per-block key bytes
                ' are read.
                decryptedKey = encryptedKey
            Else

                ' Decrypted key length depends on its short-ness and the block offset
                If encryptedKeyLength = -1 Then
                    ' Keep only the low 16 bits
                    decryptedKeyLength = CShort((resourceReader.ReadInt16 Xor -29910 Xor blockStart) << 16 >> 16)
                Else
                    decryptedKeyLength = encryptedKeyLength
                End If

                ' A zero length passes Nothing as the key to DecodePayload.
                If decryptedKeyLength = 0 Then
                    decryptedKey = Nothing
                Else
                    decryptedKey = resourceReader.ReadBytes(CInt(decryptedKeyLength))
                End If

            End If

            ' Read the string length; the high bit marks single-byte characters
            Dim length As Int32 = resourceReader.ReadInt32 Xor blockStart Xor 57252951
            ' The top bit flags one byte per character and is then cleared. For example,
            ' 0x80000005 means 5 narrow characters.
            Dim narrowChars As Boolean = ((length And &H80000000) <> 0)
            If narrowChars Then length = length And &H7FFFFFFF

            ' Decrypt the string bytes
            Dim bytes() As Byte = PayloadCipher.DecodePayload(decryptedKey, resourceReader.ReadBytes(length))

            ' Runs when the presence of a token differs from the flag.
            If (assemblyKeyData IsNot Nothing) <> shortEncryptedKeyLength Then
                For i As Int32 = 0 To length - 1
                    Dim keyByte As Byte = assemblyKeyData(i And 7)
                    ' Each key byte cycles through the 8 token bytes and is rotated left by 3 bits
                    ' within a byte. For example, 0xA1 becomes 0x08 Or 0x05, which is 0x0D.
                    keyByte = keyByte << 3 Or keyByte >> 5
                    bytes(i) = bytes(i) Xor keyByte
                Next i
            End If

            ' Convert the bytes to a string
            If narrowChars AndAlso Not shortEncryptedKeyLength Then
                Dim chars(length - 1) As Char, i As Int32
                For i = 0 To length - 1

                    ' Each byte becomes one character with a code from 0 to 255.
                    chars(i) = ChrW(bytes(i))
                Next i
                value = New String(chars)
            Else
                ' Otherwise the bytes are read as UTF-16 little-endian pairs.
                value = System.Text.Encoding.Unicode.GetString(bytes, 0, bytes.Length)
            End If

            If shortEncryptedKeyLength Then
                value = (id + length Xor 936568).ToString("X")
            End If

            ' Intern string
            value = String.Intern(value)

            ' Add to cache and see if we're done
            cachedStrings.Add(id, value)
            ' 634 also sizes the dictionary. Reaching it closes the reader, drops the key data,
            ' and switches to lock-free reads.
            If cachedStrings.Count = 634 Then
                ' All strings are cached: release the reader and key data
                resourceReader.Close()
                resourceReader = Nothing
                assemblyKeyData = Nothing
                encryptedKey = Nothing
                dataInterning = True
            End If

            ' Done, data is cached
            Return value

        End SyncLock

    End Function

#End Region

End Module
