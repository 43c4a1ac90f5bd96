Public Class frmUnitConvert
    Inherits System.Windows.Forms.Form
    Friend WithEvents txtInput As New System.Windows.Forms.TextBox
    Friend WithEvents txtOutput As New System.Windows.Forms.TextBox
    Friend WithEvents lstUnitFrm As New System.Windows.Forms.ListBox
    Friend WithEvents lstUnitTo As New System.Windows.Forms.ListBox
    Friend WithEvents cbProperty As New System.Windows.Forms.ComboBox
End Class
