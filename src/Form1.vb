' Disposes the form's designer component container only on explicit disposal, then always passes
' disposal on to the base Form through two small private helpers.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '窗体重写 dispose 以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso _components IsNot Nothing Then
                CloseItem(_components)
            End If
        Finally
            ' Kept in Finally so base disposal still runs if disposing the container throws.
            BaseDispose(Me, disposing)
        End Try
    End Sub

    Private Shared Sub CloseItem(ByVal item As IDisposable)
        item.Dispose()
    End Sub

    Private Sub BaseDispose(ByVal form As Form1, ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

End Class
