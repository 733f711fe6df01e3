Imports System.IO
Imports System.Text

Partial Public Class Form1
    Inherits Form

    '加密
    Private Sub ProcessSelectedFiles(sender As Object, e As EventArgs) Handles Button4.Click
        Dim FileCount() As String
        Dim FilePath As String = Nothing
        Dim Key As String
        Dim FileData() As Byte
        Dim Arr() As Byte
        Dim fs As FileStream = Nothing
        Dim ck As Boolean
        TextBox.Text = ""
        FileCount = TextBox1.Lines
        For i = 0 To FileCount.Length - 1
            Dim NewFileCountName As String = FileCount(i)
            NewFileCountName = Trim(NewFileCountName)
            If Not File.Exists(NewFileCountName) Then
                TextBox.Text = TextBox.Text & "" & Environment.NewLine
                Continue For
            End If
            Key = Password
            FileData = File.ReadAllBytes(NewFileCountName)
            Arr = AesTransform(FileData, Key)
            If RadioButton1.Checked Then
                FilePath = Path.GetDirectoryName(NewFileCountName)
            ElseIf RadioButton2.Checked Then
                FilePath = "" & FolderBrowserDialog1.SelectedPath
            End If
            Try
                Dim NewFileName As String = Path.GetFileNameWithoutExtension(NewFileCountName) + ".jp"
                NewFileName = Path.Combine(FilePath, NewFileName)
                fs = New FileStream(NewFileName, FileMode.Create)
                Try
                    Dim KeyBytes() As Byte = Encoding.UTF8.GetBytes(Key.PadRight(32))
                    fs.Write(KeyBytes, 0, KeyBytes.Length)
                    fs.Write(Arr, 0, Arr.Length)
                Finally
                    ck = fs IsNot Nothing
                    If ck Then
                        fs.Close()
                    End If
                End Try
                TextBox.Text = TextBox.Text & "" & NewFileName & Environment.NewLine
            Catch ex As Exception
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
