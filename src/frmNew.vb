Public Class frmNew
    Inherits System.Windows.Forms.Form
    Friend WithEvents txtUnitValue As New System.Windows.Forms.TextBox
    Friend WithEvents txtValue As New System.Windows.Forms.TextBox
    Friend WithEvents cbProperty As New System.Windows.Forms.ComboBox
    Friend WithEvents cbUnit As New System.Windows.Forms.ComboBox
End Class
