' Names the form the Visual Basic application framework opens and runs at startup.
Namespace My
    Partial Friend Class MyApplication
        Inherits Global.Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase

        <Global.System.Diagnostics.DebuggerStepThrough()> _
        Protected Overrides Sub OnCreateMainForm()
            ' My.Forms supplies Form1's default instance and creates it on first access.
            Me.MainForm = My.Forms.Form1
        End Sub
    End Class
End Namespace
