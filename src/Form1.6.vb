Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits Form

#Region "AES算法实现"
    Private Function AesTransform(ByVal data() As Byte, ByVal password As String) As Byte()
        Dim aftertranform() As Byte = EncodeKey(GetKeyEncoding(), NormalizeKey(password, 32))
        Dim iv(15) As Byte
        Dim decrypter As ICryptoTransform
        Dim aesAlg As AesManaged
        Dim roundTripDecryptedString() As Byte
        aesAlg = New AesManaged()
        Try
            SetKey(aesAlg, aftertranform)
            SetIV(aesAlg, iv)
            ProcessWithPadding(aesAlg, PaddingMode.PKCS7)
            decrypter = CreateTransform(aesAlg)
            Try
                roundTripDecryptedString = TransformData(decrypter, data, 0, data.Length)
            Finally
                If decrypter IsNot Nothing Then
                    DisposeTransform(decrypter)
                End If
            End Try
        Finally
            If aesAlg IsNot Nothing Then
                CloseItem(aesAlg)
            End If
        End Try
        Return roundTripDecryptedString
    End Function
#End Region


End Class
