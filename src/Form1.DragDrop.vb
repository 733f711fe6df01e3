' Accepts files dragged in from outside and writes their paths into TextBox1, one per line. The
' enter and over handlers are shared by TextBox1 and Panel1, and they allow a copy effect only for
' file-drop data. Only TextBox1 handles the drop, which replaces its text.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub FileDragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox1.DragEnter, Panel1.DragEnter
        Dim isFileDrop As Boolean
        isFileDrop = e.Data.GetDataPresent(System.Windows.Forms.DataFormats.FileDrop)
        If isFileDrop Then
            e.Effect = DragDropEffects.Copy
        Else
            '无文件拖入禁止拖放
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub FileDragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox1.DragDrop
        ' The drop only reaches here when the over handler allowed Copy, so the FileDrop data is
        ' an array of paths.
        Dim paths() As String = e.Data.GetData(DataFormats.FileDrop)
        TextBox1.Text = String.Join(Environment.NewLine, paths)
    End Sub

    Private Sub FileDragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox1.DragOver, Panel1.DragOver
        Dim isFileDrop As Boolean
        isFileDrop = e.Data.GetDataPresent(DataFormats.FileDrop)
        If isFileDrop Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
End Class
