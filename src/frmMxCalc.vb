''' <summary>
''' MxCalc's evaluator: works out an arithmetic expression (numbers, + - * / %, parentheses).
''' </summary>
Public Class frmMxCalc

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Try
            txtResult.Text = CStr(CDbl(New DataTable().Compute(txtExpression.Text, "")))
        Catch
            ' An empty box, or an expression that Compute refuses.
            ShowMsgBox("Enter the values")
        End Try
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        txtExpression.Text = ""
        txtResult.Text = ""
    End Sub

    Private Sub frmMxCalc_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        If Not blnMsgBox Then Me.Close()
    End Sub
End Class
