Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits Form

#Region "AES算法实现"
    ''' <summary>
    ''' Encrypts data in one call with AES: the password becomes a 32-byte key, so AES-256, under a
    ''' fixed IV, and TransformFinalBlock returns the whole ciphertext; the transform and the
    ''' algorithm object are released in Finally blocks even when encryption throws.
    ''' </summary>
    Private Function AesTransform(ByVal data() As Byte, ByVal password As String) As Byte()
        ' NormalizeKey pads or cuts to 32 characters, for example "secret" plus 26 spaces, or the
        ' first 32 of a 40-character password; ASCII then gives one byte per character.
        Dim key() As Byte = EncodeKey(GetKeyEncoding(), NormalizeKey(password, 32))
        ' A new Byte(15) holds sixteen zeros, the AES block size, so equal inputs under equal
        ' passwords give equal ciphertext.
        Dim iv(15) As Byte
        Dim encryptor As ICryptoTransform
        Dim aesAlg As AesManaged
        Dim encrypted() As Byte
        aesAlg = New AesManaged()
        Try
            SetKey(aesAlg, key)
            SetIV(aesAlg, iv)
            ' PKCS7 pads to the next multiple of 16 bytes and always adds at least one byte: 5
            ' bytes of input give 16, and 40 give 48.
            SetPadding(aesAlg, PaddingMode.PKCS7)
            encryptor = CreateTransform(aesAlg)
            Try
                encrypted = TransformData(encryptor, data, 0, data.Length)
            Finally
                If encryptor IsNot Nothing Then
                    DisposeTransform(encryptor)
                End If
            End Try
        Finally
            If aesAlg IsNot Nothing Then
                CloseItem(aesAlg)
            End If
        End Try
        Return encrypted
    End Function

    Private Shared Function GetKeyEncoding() As System.Text.Encoding
        Return System.Text.Encoding.ASCII
    End Function

    Private Shared Function NormalizeKey(ByVal password As String, ByVal length As Integer) As String
        Return password.PadRight(length).Substring(0, length)
    End Function

    Private Shared Function EncodeKey(ByVal encoding As System.Text.Encoding, ByVal text As String) As Byte()
        Return encoding.GetBytes(text)
    End Function

    Private Shared Sub SetKey(ByVal aesAlg As SymmetricAlgorithm, ByVal key() As Byte)
        aesAlg.Key = key
    End Sub

    Private Shared Sub SetIV(ByVal aesAlg As SymmetricAlgorithm, ByVal iv() As Byte)
        aesAlg.IV = iv
    End Sub

    Private Shared Sub SetPadding(ByVal aesAlg As SymmetricAlgorithm, ByVal padding As PaddingMode)
        aesAlg.Padding = padding
    End Sub

    Private Shared Function CreateTransform(ByVal aesAlg As SymmetricAlgorithm) As ICryptoTransform
        Return aesAlg.CreateEncryptor()
    End Function

    Private Shared Function TransformData(ByVal transform As ICryptoTransform, ByVal data() As Byte, ByVal offset As Integer, ByVal count As Integer) As Byte()
        Return transform.TransformFinalBlock(data, offset, count)
    End Function

    Private Shared Sub DisposeTransform(ByVal transform As ICryptoTransform)
        transform.Dispose()
    End Sub
#End Region


End Class
