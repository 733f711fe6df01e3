Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits Form

    Private Function GenerateRandomText() As String
        Dim key As String, rc As RandomNumberGenerator, charSet As String, i As Integer
        key = ""
        charSet = CStr(CreateFromId(848))
        rc = New RNGCryptoServiceProvider
        ' 0 To 31 is inclusive, so the result has 32 characters.
        For i = 0 To 31
            key = key & charSet.Chars(NextSecureIndex(rc, charSet.Length))
        Next
        Return key
    End Function

    Private Function GenerateRandomKey() As String
        Dim key As String, rc As RandomNumberGenerator, charSet As String, i As Integer
        charSet = Forwarding.ApiForwarders.GetString(1710)
        rc = New RNGCryptoServiceProvider
        key = ""
        For i = 0 To 31
            key = key & charSet.Chars(NextSecureIndex(rc, charSet.Length))
        Next
        Return key
    End Function

    ''' <summary>
    ''' Returns an index from 0 to maxValue - 1, for example 100 Mod 62 = 38. A maxValue of 0,
    ''' meaning an empty character set, throws DivideByZeroException.
    ''' </summary>
    Private Shared Function NextSecureIndex(rc As RandomNumberGenerator, maxValue As Integer) As Integer
        Dim bytes(3) As Byte
        rc.GetBytes(bytes)
        Return CInt(BitConverter.ToUInt32(bytes, 0) Mod CUInt(maxValue))
    End Function

End Class
