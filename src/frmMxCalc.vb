Public Class frmMxCalc
    Inherits System.Windows.Forms.Form
End Class
