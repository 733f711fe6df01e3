Partial Public Class Form1
    Inherits Form

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' The chosen files, one path per line, replace the list that the encrypt button reads.
            TextBox1.Text = FilePath2Str(OpenFileDialog1.FileNames)
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            ' Picking a folder selects the option that saves output into it, read later from
            ' SelectedPath.
            RadioButton2.Checked = True
        End If
    End Sub
End Class
