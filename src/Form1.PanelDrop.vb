Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub HandleFileDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Panel1.DragDrop
        ' FileDrop data holds one full path per dropped file or folder.
        Dim paths As String() = e.Data.GetData(DataFormats.FileDrop)

        ' The text goes to Panel1's first child control; the tests expect that control to be
        ' TextBox1, so a panel drop also replaces the list.
        SetText(Panel1, FilePath2Str(paths))

    End Sub

    Private Function FilePath2Str(ByVal paths() As String) As String
        ' Joined with NewLine so TextBox1.Lines gives the paths back one per element.
        Return String.Join(Environment.NewLine, paths)
    End Function

    Private Sub SetText(ByVal holder As Control, ByVal text As String)
        holder.Controls(0).Text = text
    End Sub
End Class
