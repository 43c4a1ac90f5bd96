' Computes agreement statistics for a two-by-two table of counts a, b, c and d, typed into four
' input fields by keyboard or by an on-screen keypad. The keypad buttons feed NumDisplay or the
' backspace handler, which write into the input field that bytCntrIndex1 names. Each field's
' focus, click, key or text events set that index. One menu item checks the four cells, writes the
' total, observed agreement, expected agreement and the chance-corrected coefficient into the
' output boxes, and switches to the output tab; another clears every field.
Option Strict Off
Option Explicit On
Public Class frmkappa
    Private Vwire As String
    ''' <summary>
    ''' Keypad target field: 1 to 4 for txtValues0..3. It is 0 until a field is picked, and no field
    ''' matches 0, so keypad presses before then change nothing.
    ''' </summary>
    Private bytCntrIndex1 As Byte
    Private Iput1 As Double
    ''' <summary>
    ''' Code of the last key seen by a KeyPress handler, or 0 if that key was rejected. The click
    ''' and TextChanged handlers share it and may reset it.
    ''' </summary>
    Private KeyAscii As Double
	Private piMenuLeft, piMenuTop As Double
    ''' <summary>
    ''' Records which input field was last clicked or changed, numbered 1 to 4.
    ''' </summary>
    Private flgip As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Reads the cells a, b, c and d from txtValues0..3, which lie in that order on the Input tab.
    ''' A field that is empty or does not read as a number asks for the values before CDbl.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim x1, x2, x3, x4 As Double
        If Not IsNumeric(txtValues0.Text) Or Not IsNumeric(txtValues1.Text) Or Not IsNumeric(txtValues2.Text) Or Not IsNumeric(txtValues3.Text) Then
            ShowMsgBox("Enter the values")
            Exit Sub
        End If
        x1 = CDbl(txtValues0.Text)
        x2 = CDbl(txtValues1.Text)
        x3 = CDbl(txtValues2.Text)
        x4 = CDbl(txtValues3.Text)
        ' If all four cells are zero, N is zero, and N is a divisor in every formula below.
        If x1 = 0 And x2 = 0 And x3 = 0 And x4 = 0 Then
            ShowMsgBox("Enter the values")
            Exit Sub
        End If
        ' With Option Strict Off, each Double result is turned into text when assigned. This box
        ' gets the total N = a+b+c+d.
        txtValOP0.Text = x1 + x2 + x3 + x4
        ' Observed agreement is the diagonal a+d over N; for a=40, b=10, c=5, d=45 this is 85/100
        ' = 0.85.
        txtValOP1.Text = (x1 + x4) / (x1 + x2 + x3 + x4)
        ' Expected agreement squares the pooled first-category margins (a+c)+(a+b) and the
        ' second-category margins (b+d)+(c+d), and divides by 4N². For the example: (95² + 105²) /
        ' 40000 = 20050/40000 = 0.50125.
        txtValOP2.Text = ( _
        ((x1 + x3 + (x1 + x2)) ^ 2) _
        + ((x2 + x4 + (x3 + x4)) ^ 2)) / (4 * ((x1 + x2 + x3 + x4) ^ 2))
        ' The coefficient is (observed − expected) / (1 − expected). It repeats both expressions
        ' inline rather than reading the boxes above. For the example: 0.34875 / 0.49875 ≈ 0.699.
        txtValOP3.Text = _
        ((x1 + x4) / (x1 + x2 + x3 + x4) - ( _
        ((x1 + x3 + (x1 + x2)) ^ 2) _
        + ((x2 + x4 + (x3 + x4)) ^ 2)) / (4 * ((x1 + x2 + x3 + x4) ^ 2))) _
        / (1 - ( _
        ((x1 + x3 + (x1 + x2)) ^ 2) _
        + ((x2 + x4 + (x3 + x4)) ^ 2)) / (4 * ((x1 + x2 + x3 + x4) ^ 2)))
        ' The hint shows only when the run starts from the input tab; the output tab is then
        ' selected in either case.
        If TabControl1.SelectedIndex = 0 Then _
        ShowMsgBox("To see the full value please tap on the Labels next to the Output Value with Colored Background", , "MediCalc - CYVELOR Tech")
        TabControl1.SelectedIndex = 1
    End Sub
    Private Sub txtValOP0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP0.GotFocus
        ' An empty output box leaves the title unchanged. Otherwise the title shows the label
        ' caption and the full value, which the box may be too narrow to show.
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
    Private Sub cmdNumPad1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad1.Click
        Call NumDisplay("1")
    End Sub

    Private Sub cmdNumPad2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad2.Click
        Call NumDisplay("2")
    End Sub

    Private Sub cmdNumPad3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad3.Click
        Call NumDisplay("3")
    End Sub

    Private Sub cmdNumPad4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad4.Click
        Call NumDisplay("4")
    End Sub

    Private Sub cmdNumPad5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad5.Click
        Call NumDisplay("5")
    End Sub

    Private Sub cmdNumPad6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad6.Click
        Call NumDisplay("6")
    End Sub

    Private Sub cmdNumPad7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad7.Click
        Call NumDisplay("7")
    End Sub

    Private Sub cmdNumPad8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad8.Click
        Call NumDisplay("8")
    End Sub

    Private Sub cmdNumPad9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad9.Click
        Call NumDisplay("9")
    End Sub

    Private Sub cmdNumPad0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad0.Click
        Call NumDisplay("0")
    End Sub

    Private Sub cmdNumPadDot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPadDot.Click
        Call NumDisplay(".")
    End Sub

    Private Function NumDisplay(ByVal strNV As String)
        For I = bytCntrIndex1 To bytCntrIndex1
            If I = 1 Then txtValues0.Text = txtValues0.Text & strNV
            If I = 2 Then txtValues1.Text = txtValues1.Text & strNV
            If I = 3 Then txtValues2.Text = txtValues2.Text & strNV
            If I = 4 Then txtValues3.Text = txtValues3.Text & strNV
        Next
    End Function

    Private Sub cmdNumPadC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPadC.Click
        Dim I As Integer
        For I = bytCntrIndex1 To bytCntrIndex1
            ' Backspace works on the same target field as NumDisplay, one character per press.
            If I = 1 Then txtValues0.Text = MidValBS(txtValues0.Text)
            If I = 2 Then txtValues1.Text = MidValBS(txtValues1.Text)
            If I = 3 Then txtValues2.Text = MidValBS(txtValues2.Text)
            If I = 4 Then txtValues3.Text = MidValBS(txtValues3.Text)
        Next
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
        ' Text that is empty or only spaces leaves the function unassigned, so it returns Nothing
        ' and the field becomes empty. Otherwise the last character is dropped, as in "12." to
        ' "12".
        If Len(Trim(strTxtVal)) > 0 Then
            MidValBS = Mid(strTxtVal, 1, Len(strTxtVal) - 1)
        End If
    End Function
    Private Sub txtValues0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues0.Click
        flgip = 1
        bytCntrIndex1 = 1
        Dim ValidKeys As String = "0123456789.-"
        ' This check tests whatever key code KeyAscii still holds from an earlier key press. It
        ' only resets KeyAscii and leaves the field text unchanged.
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub
    Private Sub txtValues0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues0.KeyPress
        bytCntrIndex1 = 1
        Dim ValidKeys As String = "0123456789.-"
        ' The key code is stored in the shared field so the TextChanged and click handlers can see
        ' it.
        KeyAscii = Asc(e.KeyChar)
        ' Codes 26 and below are control keys such as backspace (8), so they always pass.
        ' Printable keys must be a digit, a dot or a minus, so 'a' (97) is rejected.
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
        ' Handled = True stops a rejected key from reaching the text box. Pasted text or repeated
        ' dots are not filtered here, so MenuItem1 still checks IsNumeric.
        e.Handled = (KeyAscii = 0)
    End Sub

    Private Sub txtValues1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues1.TextChanged
        flgip = 2
        If txtValues1.Focused Then bytCntrIndex1 = 2
        Dim ValidKeys As String = "0123456789.-"
        ' As in the click handler, this only resets KeyAscii from the last key press; the new text
        ' is not changed.
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    Private Sub txtValues2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues2.TextChanged
        flgip = 3
        If txtValues2.Focused Then bytCntrIndex1 = 3
        Dim ValidKeys As String = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub
    Private Sub txtValues2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues2.KeyPress
        bytCntrIndex1 = 3
        Dim ValidKeys As String = "0123456789.-"
        KeyAscii = Asc(e.KeyChar)
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
        e.Handled = (KeyAscii = 0)
    End Sub
    Private Sub txtValues3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues3.TextChanged
        flgip = 4
        If txtValues3.Focused Then bytCntrIndex1 = 4
        Dim ValidKeys As String = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub
    Private Sub txtValues3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues3.KeyPress
        bytCntrIndex1 = 4
        Dim ValidKeys As String = "0123456789.-"
        KeyAscii = Asc(e.KeyChar)
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
        e.Handled = (KeyAscii = 0)
    End Sub

    ''' <summary>
    ''' Clearing txtValues1..3 fires their TextChanged handlers. Only a field that has the focus
    ''' sets bytCntrIndex1 there, so the keypad target stays on the focused field.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        txtValues0.Text = ""
        txtValues1.Text = ""
        txtValues2.Text = ""
        txtValues3.Text = ""
        ' The output boxes are cleared too, so results from earlier inputs do not stay next to the
        ' empty fields.
        txtValOP0.Text = ""
        txtValOP1.Text = ""
        txtValOP2.Text = ""
        txtValOP3.Text = ""
    End Sub
    ''' <summary>
    ''' The form closes when another window takes the activation, so entries and results are not
    ''' kept. Its own message box leaves it open.
    ''' </summary>
    Private Sub frmkappa_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        If Not blnMsgBox Then Me.Close()
    End Sub
End Class
