''' <summary>
''' Raises drag events on Form1's list and panel by invoking Control's protected OnDragEnter,
''' OnDragOver and OnDragDrop through reflection, which fire the form's handlers. It then checks
''' that a drop on either target replaces the list and that only file data is accepted.
''' </summary>
Public Class DropTests
    Private Shared Function Raise(ByVal control As Control, ByVal handler As String, ByVal data As DataObject) As DragDropEffects
        ' The effect starts as Copy, so a None result shows that the handler turned the drag away.
        Dim e As New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
        Return e.Effect
    End Function

    Private Shared Function Files(ParamArray paths() As String) As DataObject
        Return New DataObject(DataFormats.FileDrop, paths)
    End Function

    <Fact>
    Public Sub DropOnListOrPanelReplacesTheList()
        Using form As New Form1()
            form.TextBox1.Text = "earlier"
            Raise(form.TextBox1, "OnDragDrop", Files("one.txt", "two.txt"))
            Assert.Equal({"one.txt", "two.txt"}, form.TextBox1.Lines)
            ' The second drop replaces the first list rather than adding to it.
            Raise(form.Panel1, "OnDragDrop", Files("three.txt", "four.txt"))
            Assert.Equal({"three.txt", "four.txt"}, form.TextBox1.Lines)
        End Using
    End Sub

    <Fact>
    Public Sub OnlyFilesMayBeDragged()
        Using form As New Form1()
            For Each target As Control In {form.TextBox1, form.Panel1}
                For Each handler As String In {"OnDragEnter", "OnDragOver"}
                    Assert.Equal(DragDropEffects.Copy, Raise(target, handler, Files("one.txt")))
                    Assert.Equal(DragDropEffects.None, Raise(target, handler, New DataObject(DataFormats.Text, "text")))
                Next
            Next
        End Using
    End Sub
End Class
