Imports System.IO
Imports System.Text

Partial Public Class Form1
    Inherits Form

    '加密
    Private Sub ProcessSelectedFiles(sender As Object, e As EventArgs) Handles Button4.Click
        ' Treats each line of TextBox1 as a path and logs one line per entry in TextBox: the
        ' output path, a failure message, or an empty line when no file exists there.
        Dim FileNames() As String
        Dim FolderPath As String = Nothing
        Dim Key As String
        Dim FileData() As Byte
        Dim EncryptedData() As Byte
        Dim fs As FileStream = Nothing
        TextBox.Text = ""
        FileNames = TextBox1.Lines
        For i = 0 To FileNames.Length - 1
            Dim FileName As String = FileNames(i)
            FileName = Trim(FileName)
            ' Blank lines also fail File.Exists, so they too leave an empty log line.
            If Not File.Exists(FileName) Then
                TextBox.Text = TextBox.Text & Environment.NewLine
                Continue For
            End If
            Key = Password
            FileData = File.ReadAllBytes(FileName)
            EncryptedData = AesTransform(FileData, Key)
            If RadioButton1.Checked Then
                FolderPath = Path.GetDirectoryName(FileName)
            ElseIf RadioButton2.Checked Then
                FolderPath = FolderBrowserDialog1.SelectedPath
            End If
            Try
                ' a.txt becomes a.jp, so a.txt and a.dat map to the same name, and FileMode.Create
                ' overwrites any earlier output with that name.
                Dim NewFileName As String = Path.GetFileNameWithoutExtension(FileName) + ".jp"
                NewFileName = Path.Combine(FolderPath, NewFileName)
                fs = New FileStream(NewFileName, FileMode.Create)
                Try
                    ' The header is the password padded to at least 32 characters in UTF-8, so a
                    ' longer password gives a longer header; the ciphertext follows directly.
                    Dim KeyBytes() As Byte = Encoding.UTF8.GetBytes(Key.PadRight(32))
                    fs.Write(KeyBytes, 0, KeyBytes.Length)
                    fs.Write(EncryptedData, 0, EncryptedData.Length)
                Finally
                    If fs IsNot Nothing Then
                        fs.Close()
                    End If
                End Try
                TextBox.Text = TextBox.Text & NewFileName & Environment.NewLine
            Catch ex As Exception
                ' Only errors from naming, creating and writing the output are caught here, and
                ' the loop goes on with the next entry.
                TextBox.Text = TextBox.Text & "加密失败 : " & ex.Message & Environment.NewLine
            End Try
        Next
    End Sub

    Private ReadOnly Property Password As String
        Get
            Return TextBox4.Text
        End Get
    End Property

End Class
