''' <summary>
''' Hashes the ASCII bytes of the input with MD5 and builds a string by appending the lowercase hex
''' form of each of the 16 digest bytes.
''' </summary>
Public Module MD5
    Public Function Md5_hash(ByVal InputString As String) As String
        Dim Asc As System.Text.ASCIIEncoding = New System.Text.ASCIIEncoding()
        Dim bytes() As Byte = Asc.GetBytes(InputString)
        Dim hash() As Byte = _
            System.Security.Cryptography.HashAlgorithm. _
            Create("MD5").ComputeHash(bytes)

        Md5_hash = ""
        Dim i%
        For i = 0 To 15
            Md5_hash = Md5_hash & Hex(hash(i)).ToLower
        Next

    End Function
End Module
