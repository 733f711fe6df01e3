Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
