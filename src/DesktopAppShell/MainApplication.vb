Imports 文件加密工具
Namespace Global.DesktopAppShell
    Partial Friend Class MainApplication
        Inherits Global.Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase

        <Global.System.STAThread()> _
        Shared Sub Main(ByVal args() As String)
            Call New MainApplication().Run(args)
        End Sub

        <Global.System.Diagnostics.DebuggerStepThrough()> _
        Protected Overrides Sub OnCreateMainForm()
            ' The framework calls this at startup and shows this form first.
            Me.MainForm = My.Forms.Form1
        End Sub
    End Class
End Namespace
