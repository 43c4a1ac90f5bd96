' Computes one estimate from four typed numbers and two drop-down choices on a Windows CE form
' that has an on-screen keypad. Focus, tap and key events on the four input boxes set
' bytCntrIndex1, which tells the keypad and clear handlers which box to edit. The calculate menu
' item reads the boxes with Val and turns the choices into factors. It rejects any zero, then
' writes a product of powers to the output box and moves the tab control to its second page.
' Tapping the output copies the label and value into the title so the whole number can be read.
Imports System.Windows.Forms
Imports Microsoft.WindowsCE.Forms


Public Class GfrCalculatorForm
    Dim Vwire As String
    ''' <summary>
    ''' Keypad target: 1 to 4 select txtValues0 to txtValues3. A Byte field starts at 0, so keypad
    ''' presses before any box is focused or typed in change nothing.
    ''' </summary>
    Dim bytCntrIndex1 As Byte
    Dim Iput1 As Double
    ''' <summary>
    ''' Code of the last key seen by a KeyPress handler. It is kept as a field, so the TextChanged
    ''' and Click handlers read whatever value was left by the most recent keypress.
    ''' </summary>
    Dim KeyAscii As Double
    Dim piMenuLeft As Double
    Dim piMenuTop As Double
    Dim flgip As Int32

    Private Sub GfrCalculatorForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboval0.Items.Add("Male")
        cboval0.Items.Add("Female")
        cboval1.Items.Add("Black")
        cboval1.Items.Add("Non-Black")
    End Sub
    ''' <summary>
    ''' Validates all six inputs together. It either shows a prompt or fills txtValOP0 and switches
    ''' tabs, and never does both.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Nothing for a Double is 0, so an unselected sex or race combo leaves its factor at 0,
        ' and the check below asks for the values.
        Dim Sex As Double = Nothing
        Dim Race As Double = Nothing
        Dim lval0Cr As Double
        Dim lval1Age As Double
        Dim lval2BUN As Double
        Dim lval3Alb As Double
        ' The text compared here must match the items added in GfrCalculatorForm_Load, or the
        ' factor stays 0.
        If cboval0.SelectedItem = "Male" Then
            Sex = 1
        ElseIf cboval0.SelectedItem = "Female" Then
            Sex = 0.762
        End If
        If cboval1.SelectedItem = "Black" Then
            Race = 1.18
        ElseIf cboval1.SelectedItem = "Non-Black" Then
            Race = 1
        End If
        ' Val reads only the leading numeric part, so text such as "1.5.2" from repeated dot
        ' presses gives 1.5 rather than an error.
        lval0Cr = Val(txtValues0.Text)
        lval1Age = Val(txtValues1.Text)
        lval2BUN = Val(txtValues2.Text)
        lval3Alb = Val(txtValues3.Text)
        ' Val returns 0 for blank or non-numeric text. Any value or factor of 0 is stopped here:
        ' 0 raised to a negative power is Infinity, and any other 0 makes the estimate 0.
        If lval0Cr = 0 Or lval1Age = 0 Or lval2BUN = 0 Or lval3Alb = 0 Or Sex = 0 Or Race = 0 Then
            ShowMsgBox("Enter the values")
        Else
            ' The Double becomes text at full precision, which can be too long for the box. For
            ' example, all four values at 1 with Male and Non-Black give 170, and Female with
            ' Black gives 170 × 0.762 × 1.18 = 152.8572.
            txtValOP0.Text = (170 * (lval0Cr ^ -0.999) * (lval1Age ^ -0.176) * (Sex) * (Race) * (lval2BUN ^ -0.17) * (lval3Alb ^ 0.318))
            ' The hint appears only when the calculation starts from the first tab. Once the
            ' switch below has run, later calculations made on the second tab skip it.
            If TabControl1.SelectedIndex = 0 Then
                ShowMsgBox("To see the full value please tap on the Labels next to the Output Value with Colored Background", MsgBoxStyle.OKOnly, "MediCalc - Example Labs")
            End If
            TabControl1.SelectedIndex = 1
        End If

    End Sub
    ''' <summary>
    ''' Placing the full result in lblTitle shows digits that the narrow output box cuts off. An
    ''' empty output leaves the title unchanged.
    ''' </summary>
    Private Sub txtValOP0_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValOP0.GotFocus
        If Len(txtValOP0.Text) > 0 Then
            lblTitle.Text = lblValO1.Text + " = " + txtValOP0.Text
            txtValOP0.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Each digit button and the dot button pass one character to NumDisplay, which appends it to
    ''' the box chosen by bytCntrIndex1.
    ''' </summary>
    Private Sub cmdNumPad1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad1.Click
        NumDisplay("1")
    End Sub
    Private Sub cmdNumPad2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad2.Click
        NumDisplay("2")
    End Sub
    Private Sub cmdNumPad3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad3.Click
        NumDisplay("3")
    End Sub
    Private Sub cmdNumPad4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad4.Click
        NumDisplay("4")
    End Sub
    Private Sub cmdNumPad5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad5.Click
        NumDisplay("5")
    End Sub
    Private Sub cmdNumPad6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad6.Click
        NumDisplay("6")
    End Sub
    Private Sub cmdNumPad7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad7.Click
        NumDisplay("7")
    End Sub
    Private Sub cmdNumPad8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad8.Click
        NumDisplay("8")
    End Sub
    Private Sub cmdNumPad9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad9.Click
        NumDisplay("9")
    End Sub
    Private Sub cmdNumPad0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad0.Click
        NumDisplay("0")
    End Sub
    Private Sub cmdNumPadDot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPadDot.Click
        NumDisplay(".")
    End Sub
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
        Next
    End Function
    ''' <summary>
    ''' Works like a backspace on the box chosen by bytCntrIndex1, with the same one-pass loop and
    ''' 1-to-4 mapping as NumDisplay.
    ''' </summary>
    Private Sub cmdNumPadC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPadC.Click
        Dim i As Integer
        For i = bytCntrIndex1 To bytCntrIndex1
            If i = 1 Then
                txtValues0.Text = MidValBS(txtValues0.Text)
            End If
            If i = 2 Then
                txtValues1.Text = MidValBS(txtValues1.Text)
            End If
            If i = 3 Then
                txtValues2.Text = MidValBS(txtValues2.Text)
            End If
            If i = 4 Then
                txtValues3.Text = MidValBS(txtValues3.Text)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Focusing a box points the keypad at it. This is the usual way the target changes when the
    ''' user moves between fields.
    ''' </summary>
    Private Sub txtValues0_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues0.GotFocus
        bytCntrIndex1 = 1
    End Sub
    Private Sub txtValues1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues1.GotFocus
        bytCntrIndex1 = 2
    End Sub
    Private Sub txtValues2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues2.GotFocus
        bytCntrIndex1 = 3
    End Sub
    Private Sub txtValues3_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues3.GotFocus
        bytCntrIndex1 = 4
    End Sub
    ''' <summary>
    ''' Drops the last character, so "12.5" becomes "12.". Text that is blank after trimming skips
    ''' the assignment.
    ''' </summary>
    Private Function MidValBS(ByVal strTxtVal As String) As String
        If Len(Trim(strTxtVal)) > 0 Then
            MidValBS = Mid(strTxtVal, 1, (Len(strTxtVal) - 1))
        End If
    End Function

    ''' <summary>
    ''' Tapping the first box also selects it as the keypad target, even if it already had focus.
    ''' </summary>
    Private Sub txtValues0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues0.Click
        flgip = 1
        bytCntrIndex1 = 1
        Dim ValidKeys = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filters hardware or soft keyboard input for the first box. Codes of 26 or less, such as
    ''' backspace at 8, always pass, and other characters pass only if they are digits, a dot or a
    ''' minus sign.
    ''' </summary>
    Private Sub txtValues0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues0.KeyPress
        bytCntrIndex1 = 1
        Dim ValidKeys = "0123456789.-"
        KeyAscii = Asc(e.KeyChar)
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
        ' Marking the event handled drops the rejected character. For example, "a" (97) is not in
        ' ValidKeys, so KeyAscii becomes 0 and nothing is typed.
        e.Handled = (KeyAscii = 0)
    End Sub
    ''' <summary>
    ''' Typing in this field also points the keypad at it. A change made while it lacks the
    ''' focus, such as Clear's, leaves the target alone.
    ''' </summary>
    Private Sub txtValues1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues1.TextChanged
        flgip = 2
        If txtValues1.Focused Then bytCntrIndex1 = 2
        Dim ValidKeys = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the same focus rule as txtValues1, so a Clear or other programmatic change does not
    ''' move the keypad target.
    ''' </summary>
    Private Sub txtValues2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues2.TextChanged
        flgip = 3
        If txtValues2.Focused Then bytCntrIndex1 = 3
        Dim ValidKeys = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the same character filter as txtValues0_KeyPress for the third box, and the same filter
    ''' appears again below for the fourth.
    ''' </summary>
    Private Sub txtValues2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues2.KeyPress
        bytCntrIndex1 = 3
        Dim ValidKeys = "0123456789.-"
        KeyAscii = Asc(e.KeyChar)
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
        e.Handled = (KeyAscii = 0)
    End Sub
    Private Sub txtValues3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues3.TextChanged
        flgip = 4
        If txtValues3.Focused Then bytCntrIndex1 = 4
        Dim ValidKeys = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub
    Private Sub txtValues3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues3.KeyPress
        bytCntrIndex1 = 4
        Dim ValidKeys = "0123456789.-"
        KeyAscii = Asc(e.KeyChar)
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
        e.Handled = (KeyAscii = 0)
    End Sub
    ''' <summary>
    ''' Empties the four inputs and the output. The combo selections and the keypad target stay as
    ''' they were.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        txtValues0.Text = ""
        txtValues1.Text = ""
        txtValues2.Text = ""
        txtValues3.Text = ""
        txtValOP0.Text = ""
    End Sub
    ''' <summary>
    ''' The form closes when another window takes the activation, so entered values do not survive
    ''' switching away. Its own message box leaves it open.
    ''' </summary>
    Private Sub GfrCalculatorForm_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        If Not blnMsgBox Then Me.Close()
    End Sub
End Class
