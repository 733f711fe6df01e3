Imports 文件加密工具
Namespace Global.DesktopAppShell
    Partial Friend Class MainApplication
        Inherits Global.Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase

        <Global.System.Diagnostics.DebuggerStepThrough()> _
        Protected Overrides Sub OnCreateMainForm()
            ' The framework calls this at startup and shows this form first.
            Me.MainForm = My.Forms.GetMainForm()
        End Sub
    End Class
End Namespace
