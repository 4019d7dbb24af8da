' Reads a whole file into memory and returns its MD5 hash as a lowercase hexadecimal string.
Imports System.IO
Imports System.Security

Public Class Md5
    Public Shared Function MD5_1(ByVal strSource As String) As String
        Dim fs As FileStream = New FileStream(strSource, FileMode.Open, FileAccess.Read)
        ' The upper bound is Length - 1, so an empty file gives a zero-length buffer.
        Dim Buffer(fs.Length - 1) As Byte
        fs.Read(Buffer, 0, CInt(fs.Length))
        fs.Close()
        Dim hashAlg As Cryptography.HashAlgorithm = _
        CType(Cryptography.CryptoConfig.CreateFromName("MD5"), Cryptography.HashAlgorithm)
        Dim Result As Byte() = hashAlg.ComputeHash(Buffer)
        Dim Str As String = ""
        For i As Integer = 0 To Result.Length - 1
            ' The "x2" format pads each byte to two digits, so the 16-byte hash gives 32
            ' characters.
            Str = Str & Result(i).ToString("x2")
        Next
        Return Str
    End Function
End Class
