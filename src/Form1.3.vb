Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub HandleFileDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs)
        ' FileDrop data holds one full path per dropped file or folder.
        Dim filepath As String() = e.Data.GetData(DataFormats.FileDrop)

        SetText(Panel1, FilePath2Str(filepath))

    End Sub
End Class
