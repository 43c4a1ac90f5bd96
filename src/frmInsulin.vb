''' <summary>
''' Reads an insulin type from cboval0 and up to four numbers from txtValues0 to txtValues3, then
''' computes results when MenuItem1 is clicked and moves to tab 1 to show them. The shared value
''' GlVal picks the calculation: 1010 fills four outputs from the total daily dose alone, and 1012
''' fills one output from all four inputs. bytCntrIndex1 records which input box (1 to 4) last took
''' focus or a key, so the on-screen number pad and its C button edit that box. Tapping a filled
''' output copies its label and value into lblTitle, and the form closes on deactivation unless
''' blnMsgBox is set.
''' </summary>
Public Class frmInsulin
    ''' <summary>
    ''' Stays 0 until an input box is focused or typed in, and with 0 the number pad and C button
    ''' change nothing.
    ''' </summary>
    Dim bytCntrIndex1 As Byte
    ''' <summary>
    ''' KeyAscii is shared between the KeyPress, Click and TextChanged handlers and holds the last
    ''' key code, or 0 once that key was rejected.
    ''' </summary>
    Dim Iput1, KeyAscii As Double
    Dim piMenuLeft, piMenuTop As Double, flgip As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub frmInsulin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' funcSolve1 and funcSolve2 match SelectedItem against these exact strings, so a renamed
        ' item must be renamed there too.
        cboval0.Items.Add("Humalog")
        cboval0.Items.Add("Regular")
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Any other GlVal value leaves the outputs and the tab unchanged.
        If GlVal = 1010 Then
            funcSolve1()
        ElseIf GlVal = 1012 Then
            funcSolve2()
        End If
    End Sub
    Private Sub funcSolve1()
        Dim iv0 As Double
        ' With nothing selected iv0 stays 0, no formula runs and the old outputs stay, yet the tab
        ' still switches to 1.
        If cboval0.SelectedItem = "Humalog" Then
            iv0 = 1
        ElseIf cboval0.SelectedItem = "Regular" Then
            iv0 = 2
        End If

        ' Val reads only the leading number, so "12x" gives 12 and "abc" or "" gives 0. Zero is
        ' refused because iv1 divides 1800, 1500, 500 and 450.
        Dim iv1 As Double = Val(txtValues0.Text)
        If iv1 = 0 Then
            ShowMsgBox("Enter the values")
            Exit Sub
        Else
            If iv0 = 1 Then
                ' Example for Humalog with iv1 = 60: 0.01667*60 = 1.0002, 0.13333*60 = 7.9998,
                ' 1800/60 = 30 and 500/60 = 8.333.
                txtValOP0.Text = CStr(0.01667 * iv1)
                txtValOP1.Text = CStr(0.13333 * iv1)
                txtValOP2.Text = CStr(1800 / iv1)
                txtValOP3.Text = CStr(500 / iv1)
            ElseIf iv0 = 2 Then
                txtValOP0.Text = CStr(0.01667 * iv1)
                txtValOP1.Text = CStr(0.13333 * iv1)
                txtValOP2.Text = CStr(1500 / iv1)
                txtValOP3.Text = CStr(450 / iv1)
            End If
            ' The hint appears only when starting from tab 0, and every successful run then shows
            ' tab 1.
            If TabControl1.SelectedIndex = 0 Then
                ShowMsgBox("To see the full value please tap on the Labels next to the Output Value with Colored Background", , "MediCalc - CYVELOR Tech")
            End If
            TabControl1.SelectedIndex = 1

        End If
    End Sub
    Private Sub funcSolve2()
        Dim iv0 As Double
        If cboval0.SelectedItem = "Humalog" Then
            iv0 = 1
        ElseIf cboval0.SelectedItem = "Regular" Then
            iv0 = 2
        End If

        Dim iv1 As Double = Val(txtValues0.Text)
        Dim iv2 As Double = Val(txtValues1.Text)
        Dim iv3 As Double = Val(txtValues2.Text)
        Dim iv4 As Double = Val(txtValues3.Text)
        ' The total daily dose iv1 divides 1800, 1500, 500 and 450 below, so a zero or empty one
        ' asks for the values.
        If iv1 = 0 Then
            ShowMsgBox("Enter the values")
            Exit Sub
        Else
            If iv0 = 1 Then
                ' Humalog example: iv1 = 50 gives 1800/50 = 36 and 500/50 = 10, so iv2 = 200, iv3
                ' = 120 and iv4 = 60 give 80/36 + 60/10 = 2.222 + 6 = 8.222.
                txtValOP0.Text = CStr((iv2 - iv3) / (1800 / iv1) + iv4 / (500 / iv1))
            ElseIf iv0 = 2 Then
                ' Regular example with the same inputs: 1500/50 = 30 and 450/50 = 9, so 80/30 +
                ' 60/9 = 2.667 + 6.667 = 9.333.
                txtValOP0.Text = CStr((iv2 - iv3) / (1500 / iv1) + iv4 / (450 / iv1))
            End If
            If TabControl1.SelectedIndex = 0 Then
                ShowMsgBox("To see the full value please tap on the Labels next to the Output Value with Colored Background", , "MediCalc - CYVELOR Tech")
            End If
            TabControl1.SelectedIndex = 1
        End If
    End Sub

    Private Sub txtValOP0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP0.GotFocus
        ' Empty outputs are skipped. Otherwise lblTitle shows the full text, which may be too long
        ' to read in the box itself.
        If Len(txtValOP0.Text) > 0 Then
            lblTitle.Text = lblValO1.Text & " = " & txtValOP0.Text
            txtValOP0.Focus()
        End If
    End Sub

    Private Sub txtValOP1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP1.GotFocus
        If Len(txtValOP1.Text) > 0 Then
            lblTitle.Text = lblValO2.Text & " = " & txtValOP1.Text
            txtValOP1.Focus()
        End If
    End Sub

    Private Sub txtValOP2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP2.GotFocus
        If Len(txtValOP2.Text) > 0 Then
            lblTitle.Text = lblValO3.Text & " = " & txtValOP2.Text
            txtValOP2.Focus()
        End If
    End Sub

    Private Sub txtValOP3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP3.GotFocus
        If Len(txtValOP3.Text) > 0 Then
            lblTitle.Text = lblValO4.Text & " = " & txtValOP3.Text
            txtValOP3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Every number-pad button passes its character to NumDisplay, which picks the target box from
    ''' bytCntrIndex1.
    ''' </summary>
    Private Sub cmdNumPad1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPad1.Click
        NumDisplay("1")
    End Sub

    Private Sub cmdNumPad2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPad2.Click
        NumDisplay("2")
    End Sub

    Private Sub cmdNumPad3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPad3.Click
        NumDisplay("3")
    End Sub

    Private Sub cmdNumPad4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPad4.Click
        NumDisplay("4")
    End Sub

    Private Sub cmdNumPad5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPad5.Click
        NumDisplay("5")
    End Sub

    Private Sub cmdNumPad6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPad6.Click
        NumDisplay("6")
    End Sub

    Private Sub cmdNumPad7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPad7.Click
        NumDisplay("7")
    End Sub

    Private Sub cmdNumPad8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPad8.Click
        NumDisplay("8")
    End Sub

    Private Sub cmdNumPad9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPad9.Click
        NumDisplay("9")
    End Sub

    Private Sub cmdNumPad0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPad0.Click
        NumDisplay("0")
    End Sub

    Private Sub cmdNumPadDot_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPadDot.Click
        NumDisplay(".")
    End Sub
    ''' <summary>
    ''' The loop runs exactly once with I = bytCntrIndex1 and appends strNV to the matching box, so
    ''' an index outside 1 to 4 appends nothing. No value is assigned, so the function returns
    ''' Nothing.
    ''' </summary>
    Private Function NumDisplay(ByVal strNV As String)

        For I = bytCntrIndex1 To bytCntrIndex1
            If I = 1 Then
                txtValues0.Text = txtValues0.Text & strNV
            End If
            If I = 2 Then
                txtValues1.Text = txtValues1.Text & strNV
            End If
            If I = 3 Then
                txtValues2.Text = txtValues2.Text & strNV
            End If
            If I = 4 Then
                txtValues3.Text = txtValues3.Text & strNV
            End If
        Next I
    End Function


    ''' <summary>
    ''' Removes the last character of the box picked by bytCntrIndex1, using MidValBS.
    ''' </summary>
    Private Sub cmdNumPadC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPadC.Click
        For I As Integer = bytCntrIndex1 To bytCntrIndex1
            If I = 1 Then
                txtValues0.Text = MidValBS(txtValues0.Text)
            End If
            If I = 2 Then
                txtValues1.Text = MidValBS(txtValues1.Text)
            End If
            If I = 3 Then
                txtValues2.Text = MidValBS(txtValues2.Text)
            End If
            If I = 4 Then
                txtValues3.Text = MidValBS(txtValues3.Text)
            End If
        Next I
    End Sub

    Private Sub txtValues0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues0.GotFocus
        bytCntrIndex1 = 1
    End Sub

    Private Sub txtValues1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues1.GotFocus
        bytCntrIndex1 = 2
    End Sub

    Private Sub txtValues2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues2.GotFocus
        bytCntrIndex1 = 3
    End Sub

    Private Sub txtValues3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues3.GotFocus
        bytCntrIndex1 = 4
    End Sub

    Private Function MidValBS(ByVal strTxtVal As String) As String
        ' For "12." the result is "12". For empty or all-space text the function value is never
        ' assigned, so Nothing is returned.
        If Len(Trim(strTxtVal)) > 0 Then
            MidValBS = Mid(strTxtVal, 1, Len(strTxtVal) - 1)
        End If
        Return MidValBS
    End Function

    Private Sub txtValues0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues0.Click
        flgip = 1
        bytCntrIndex1 = 1
        Dim ValidKeys As String = "0123456789.-"
        ' Only tests the key code left by the last KeyPress and may reset it to 0. The box text is
        ' not changed.
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then KeyAscii = 0
        End If
    End Sub
    Private Sub txtValues0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues0.KeyPress
        bytCntrIndex1 = 1
        Dim ValidKeys As String = "0123456789.-"
        KeyAscii = Asc(e.KeyChar)
        ' Codes 26 and below, such as backspace (8), pass unchecked. For example, 'a' (97) is not
        ' in ValidKeys, so it becomes 0, while '5' passes.
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then KeyAscii = 0
        End If
        ' Setting Handled to true stops the rejected character from reaching the box.
        e.Handled = (KeyAscii = 0)
    End Sub
    Private Sub txtValues1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues1.TextChanged
        flgip = 2
        ' TextChanged also fires when the number pad or C button edits this box, or when MenuItem3
        ' clears it. The focus check stops those edits from moving bytCntrIndex1 away from the
        ' focused box.
        If txtValues1.Focused Then bytCntrIndex1 = 2
        Dim ValidKeys As String = "0123456789.-"
        ' Rechecks the key code stored by the last KeyPress, which may have come from another box.
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then KeyAscii = 0
        End If
    End Sub

    Private Sub txtValues2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues2.TextChanged
        flgip = 3
        If txtValues2.Focused Then bytCntrIndex1 = 3
        Dim ValidKeys As String = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then KeyAscii = 0
        End If
    End Sub

    Private Sub txtValues2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues2.KeyPress
        ' Focusing the box or typing in it both select box 3 for the number pad.
        bytCntrIndex1 = 3
        Dim ValidKeys As String = "0123456789.-"
        KeyAscii = Asc(e.KeyChar)
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then KeyAscii = 0
        End If
        e.Handled = (KeyAscii = 0)
    End Sub

    Private Sub txtValues3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues3.TextChanged
        flgip = 4
        If txtValues3.Focused Then bytCntrIndex1 = 4
        Dim ValidKeys As String = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then KeyAscii = 0
        End If
    End Sub

    Private Sub txtValues3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues3.KeyPress
        bytCntrIndex1 = 4
        Dim ValidKeys As String = "0123456789.-"
        KeyAscii = Asc(e.KeyChar)
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then KeyAscii = 0
        End If
        e.Handled = (KeyAscii = 0)
    End Sub

    ''' <summary>
    ''' Clears the inputs and all four outputs.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        txtValues0.Text = ""
        txtValues1.Text = ""
        txtValues2.Text = ""
        txtValues3.Text = ""
        ' bytCntrIndex1 and the combo selection are kept, so the number pad keeps writing to the
        ' last chosen box.
        txtValOP0.Text = ""
        txtValOP1.Text = ""
        txtValOP2.Text = ""
        txtValOP3.Text = ""
    End Sub

    Private Sub frmInsulin_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' The form closes as soon as it loses activation, unless blnMsgBox is True.
        If Not blnMsgBox Then Me.Close()
    End Sub

    Private Sub lblValues4_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblValues4.ParentChanged

    End Sub
End Class
