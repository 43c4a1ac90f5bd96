Imports InTheHand.AdoceNet
''' <summary>
''' The screen of every formula calculator: frmMain labels its inputs and outputs from the tbMain
''' row, and Calc evaluates each output's formula over the inputs' numbers.
''' </summary>
Public Class frmFormulaDisp1

    ''' <summary>
    ''' The row's input labels (In1..In8) and output formulas (Formula1..Formula8). A formula names
    ''' input k as Ink, for example "In1 / (In2 * In2)".
    ''' </summary>
    Private strInputs(7), strFormulas(7) As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub frmFormulaDisp1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rec As New Recordset
        rec.Open("select * from tbMain where ID = ?", con, LockType.Optimistic, CommandType.Text, value)
        For k As Integer = 0 To 7
            strInputs(k) = rec.Fields(5 + k).Value.ToString
            strFormulas(k) = rec.Fields(29 + k).Value.ToString
        Next
        rec.Close()
    End Sub

    Private Function Inputs() As TextBox()
        Return New TextBox() {txtValues1, txtValues2, txtValues3, txtValues4, txtValues5, txtValues6, txtValues7, txtValues8}
    End Function

    Private Function Outputs() As TextBox()
        Return New TextBox() {txtValOP1, txtValOP2, txtValOP3, txtValOP4, txtValOP5, txtValOP6, txtValOP7, txtValOP8}
    End Function

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim txtIn() As TextBox = Inputs()
        For k As Integer = 0 To 7
            If strInputs(k) <> "" And Not IsNumeric(txtIn(k).Text) Then
                ShowMsgBox("Enter the values")
                Exit Sub
            End If
        Next

        Dim txtOut() As TextBox = Outputs()
        For k As Integer = 0 To 7
            If strFormulas(k) <> "" Then
                Dim strExpr As String = strFormulas(k)
                For n As Integer = 0 To 7
                    If strInputs(n) <> "" Then
                        strExpr = Replace(strExpr, "In" & (n + 1), "(" & CDbl(txtIn(n).Text).ToString(Globalization.CultureInfo.InvariantCulture) & ")")
                    End If
                Next
                Try
                    txtOut(k).Text = CStr(CDbl(New DataTable().Compute(strExpr, "")))
                Catch
                    ' An expression that Compute refuses or cannot finish, such as a zero divisor.
                    ShowMsgBox("Enter the values")
                    Exit Sub
                End Try
            End If
        Next
        TabControl1.SelectedIndex = 1
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        For Each txt As TextBox In Inputs().Concat(Outputs())
            txt.Text = ""
        Next
    End Sub

    ''' <summary>
    ''' The input boxes are narrow, so a button beside each copies its label and full value into
    ''' the title box.
    ''' </summary>
    Private Sub Butfrmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butfrmd1.Click, Butfrmd2.Click, Butfrmd3.Click, Butfrmd4.Click, Butfrmd5.Click, Butfrmd6.Click, Butfrmd7.Click, Butfrmd8.Click
        Dim k As Integer = Array.IndexOf(New Button() {Butfrmd1, Butfrmd2, Butfrmd3, Butfrmd4, Butfrmd5, Butfrmd6, Butfrmd7, Butfrmd8}, sender)
        Dim lblIn() As Label = {lblValues1, lblValues2, lblValues3, lblValues4, lblValues5, lblValues6, lblValues7, lblValues8}
        Dim txtIn As TextBox = Inputs()(k)
        If Len(txtIn.Text) > 0 Then
            lblTitle.Text = lblIn(k).Text & " = " & txtIn.Text
        End If
    End Sub

    Private Sub frmFormulaDisp1_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        If Not blnMsgBox Then Me.Close()
    End Sub
End Class
