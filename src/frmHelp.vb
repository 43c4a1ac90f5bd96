Public Class frmHelp
    Inherits System.Windows.Forms.Form
    Friend WithEvents LblTitle As New System.Windows.Forms.Label
End Class
