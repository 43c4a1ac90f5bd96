''' <summary>
''' A data-entry form for four clinical formulas, each chosen by the value of GlVal. Load fills
''' ComboBox1 with that mode's options, and MenuItem1 checks the inputs before calling the matching
''' funcSolve, which writes its result into txtValues2 (and also into txtValues4 in mode 992). The
''' focus, click, change and key handlers record in bytCntrIndex1 which text box is active. The
''' on-screen keypad then adds a character to that box or removes its last one. The KeyPress
''' handlers on boxes 1 and 3 reject characters other than digits, dot and minus.
''' </summary>
Public Class ClinicalCalcForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim piLastX As String, piLastY As String
    ''' <summary>
    ''' Number of the text box (1 to 3) that the keypad edits. It starts at 0, and the keypad does
    ''' nothing until a box gets focus or is clicked. Values 0 and 4 match no branch in NumDisplay
    ''' or the C handler, so keypad presses are ignored.
    ''' </summary>
    Dim bytCntrIndex1 As Byte

    ''' <summary>
    ''' Each digit button and the dot button passes its single character to NumDisplay.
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
                txtValues1.Text = txtValues1.Text & strNV
            End If
            If I = 2 Then
                txtValues2.Text = txtValues2.Text & strNV
            End If
            If I = 3 Then
                txtValues3.Text = txtValues3.Text & strNV
            End If

        Next
    End Function
    ''' <summary>
    ''' The C key deletes one character from the active box through MidValBS.
    ''' </summary>
    Private Sub cmdNumPadC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPadC.Click
        For I As Integer = bytCntrIndex1 To bytCntrIndex1
            If I = 1 Then
                txtValues1.Text = MidValBS(txtValues1.Text)
            End If
            If I = 2 Then
                txtValues2.Text = MidValBS(txtValues2.Text)
            End If
            If I = 3 Then
                txtValues3.Text = MidValBS(txtValues3.Text)
            End If
        Next
    End Sub
   
    ''' <summary>
    ''' Each GotFocus handler points the keypad at its own box.
    ''' </summary>
    Private Sub txtValues1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues1.GotFocus
        bytCntrIndex1 = 1
    End Sub

    Private Sub txtValues2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues2.GotFocus
        bytCntrIndex1 = 2
    End Sub

    Private Sub txtValues3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues3.GotFocus
        bytCntrIndex1 = 3
    End Sub

    Private Sub txtValues4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        bytCntrIndex1 = 4
    End Sub

    ''' <summary>
    ''' Drops the last character, so "12.5" becomes "12.". For empty or blank text the function
    ''' returns Nothing, and assigning that to Text clears the box. A value of "   " is therefore
    ''' wiped rather than shortened.
    ''' </summary>
    Private Function MidValBS(ByVal strTxtVal As String) As String

        If Len(Trim(strTxtVal)) > 0 Then
            MidValBS = Mid(strTxtVal, 1, Len(strTxtVal) - 1)
        End If

    End Function

    ''' <summary>
    ''' Clicking box 1 makes it the keypad target and sets flgip. The KeyAscii test here only reads
    ''' and resets the shared field.
    ''' </summary>
    Private Sub txtValues1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues1.Click
        flgip = 1
        bytCntrIndex1 = 1
        Dim ValidKeys As String
        ValidKeys = "0123456789.-"
        If (KeyAscii > 26) Then
            If ((InStr(ValidKeys, Chr(KeyAscii)) = 0)) Then
                KeyAscii = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Key codes 26 or below pass unchecked, so control keys such as Backspace (8) still work. Any
    ''' other character must appear in ValidKeys: "a" (97) is not found, so KeyAscii becomes 0.
    ''' </summary>
    Private Sub txtValues1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues1.KeyPress
        bytCntrIndex1 = 1
        Dim ValidKeys As String
        ValidKeys = "0123456789.-"
        KeyAscii = Asc(e.KeyChar)
        If (KeyAscii > 26) Then
            If ((InStr(ValidKeys, Chr(KeyAscii)) = 0)) Then
                KeyAscii = 0
            End If
        End If
        ' Marking the event handled stops the rejected character from reaching the box.
        e.Handled = (KeyAscii = 0)
    End Sub

    ''' <summary>
    ''' Holds the number of the box most recently clicked or changed.
    ''' </summary>
    Dim flgip As Integer


    ''' <summary>
    ''' The index changes only while the box has focus. funcSolve writes txtValues2 and MenuItem4
    ''' clears it while focus is elsewhere, and without this check those writes would send keypad
    ''' input into the result box.
    ''' </summary>
    Private Sub txtValues2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues2.TextChanged
        flgip = 2
        If txtValues2.Focused Then bytCntrIndex1 = 2
        Dim ValidKeys As String
        ValidKeys = "0123456789.-"
        If (KeyAscii > 26) Then
            If ((InStr(ValidKeys, Chr(KeyAscii)) = 0)) Then
                KeyAscii = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' The same focus check stops MenuItem4's clearing of box 3 from retargeting the keypad.
    ''' </summary>
    Private Sub txtValues3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues3.TextChanged
        flgip = 3
        If txtValues3.Focused Then bytCntrIndex1 = 3
        Dim ValidKeys As String
        ValidKeys = "0123456789.-"
        If (KeyAscii > 26) Then
            If ((InStr(ValidKeys, Chr(KeyAscii)) = 0)) Then
                KeyAscii = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same filter as txtValues1_KeyPress, applied to box 3.
    ''' </summary>
    Private Sub txtValues3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues3.KeyPress
        bytCntrIndex1 = 3
        Dim ValidKeys As String
        ValidKeys = "0123456789.-"
        KeyAscii = Asc(e.KeyChar)
        If (KeyAscii > 26) Then
            If ((InStr(ValidKeys, Chr(KeyAscii)) = 0)) Then
                KeyAscii = 0
            End If
        End If
        e.Handled = (KeyAscii = 0)
    End Sub


    Private Sub txtValues4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        flgip = 4
        bytCntrIndex1 = 4
        Dim ValidKeys As String
        ValidKeys = "0123456789.-"
        If (KeyAscii > 26) Then
            If ((InStr(ValidKeys, Chr(KeyAscii)) = 0)) Then
                KeyAscii = 0
            End If
        End If
    End Sub
    Private Sub txtValues4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        bytCntrIndex1 = 4
        Dim ValidKeys As String
        ValidKeys = "0123456789.-"
        If (KeyAscii > 26) Then
            If ((InStr(ValidKeys, Chr(KeyAscii)) = 0)) Then
                KeyAscii = 0
            End If
        End If
    End Sub

    Dim Iput1 As Double
    ''' <summary>
    ''' Code of the last key typed into box 1 or 3, shared by all the handlers. A value of 0 means
    ''' the key was rejected.
    ''' </summary>
    Dim KeyAscii As Double
    Dim piMenuLeft, piMenuTop As Double
    Dim Iput2, z As Double
    Dim flag As Integer
    Dim Iput3 As Double
    Dim Iput4 As Double

    Private Sub funcSolve1()
        ' MenuItem1_Click solves only with an item selected, so one of these branches sets Iput1.
        ' The same holds in every funcSolve.
        If Me.ComboBox1.SelectedItem = "90%" Then
            Iput1 = 1.645

        ElseIf Me.ComboBox1.SelectedItem = "95%" Then
            Iput1 = 1.96
        ElseIf Me.ComboBox1.SelectedItem = "99%" Then
            Iput1 = 2.576

        End If

        ' MenuItem1_Click has checked that the text reads as a number.
        Iput2 = CDbl(txtValues1.Text)

        ' Example with "95%" and txtValues1 = 5: 1.96^2 = 3.8416, times 0.25 = 0.9604, divided by
        ' 0.05^2 = 0.0025, gives 384.16.
        txtValues2.Text = CStr((((Iput1 ^ 2) * 0.25) / ((Iput2 / 100) ^ 2)))
    End Sub

    ''' <summary>
    ''' Result = factor × txtValues3 / txtValues1, where the factor depends on the chosen group.
    ''' </summary>
    Private Sub funcSolve2()
        If Me.ComboBox1.SelectedItem = "Infant (LBW < 1 year)" Then
            Iput1 = 0.33

        ElseIf Me.ComboBox1.SelectedItem = "Infant (Term < 1 year)" Then
            Iput1 = 0.45
        ElseIf Me.ComboBox1.SelectedItem = "Child or Adolescent Girl" Then
            Iput1 = 0.55
        ElseIf Me.ComboBox1.SelectedItem = "Adolescent Boy" Then
            Iput1 = 0.7

        End If

        Iput2 = CDbl(txtValues1.Text)
        Iput3 = CDbl(txtValues3.Text)

        ' Example: "Infant (Term < 1 year)" (0.45) with txtValues3 = 50 and txtValues1 = 0.5 gives
        ' 22.5 / 0.5 = 45.
        txtValues2.Text = CStr(((Iput1 * Iput3) / Iput2))

    End Sub

    ''' <summary>
    ''' Result = (txtValues1 / 45) × txtValues3 divided by the factor for the chosen Hct range.
    ''' </summary>
    Private Sub funcSolve3()
        If Me.ComboBox1.SelectedItem = "Hct 41%-50%" Then
            Iput1 = 1

        ElseIf Me.ComboBox1.SelectedItem = "Hct 30%-40%" Then
            Iput1 = 1.5
        ElseIf Me.ComboBox1.SelectedItem = "Hct 20%-29%" Then
            Iput1 = 2
        ElseIf Me.ComboBox1.SelectedItem = "Hct 10%-19%" Then
            Iput1 = 2.5

        End If
        Iput2 = CDbl(txtValues1.Text)
        Iput3 = CDbl(txtValues3.Text)

        ' Example: txtValues1 = 90 and txtValues3 = 10 with "Hct 30%-40%" gives 2 × 10 / 1.5 ≈
        ' 13.33.
        txtValues2.Text = CStr(((Iput2 / 45) * Iput3 / Iput1))

    End Sub

    ''' <summary>
    ''' Fills two outputs: txtValues2 gets txtValues1 times the per-group factor, and txtValues4
    ''' scales that value by (txtValues3 − 30) / txtValues3.
    ''' </summary>
    Private Sub funcSolve4()
        If Me.ComboBox1.SelectedItem = "Premature Neonates" Then
            Iput1 = 95
        ElseIf Me.ComboBox1.SelectedItem = "Full Term Neonates" Then
            Iput1 = 85
        ElseIf Me.ComboBox1.SelectedItem = "Infants" Then
            Iput1 = 80
        ElseIf Me.ComboBox1.SelectedItem = "Adult Men" Then
            Iput1 = 75
        ElseIf Me.ComboBox1.SelectedItem = "Adult Women" Then
            Iput1 = 65
        End If
        Iput2 = CDbl(txtValues1.Text)
        Iput3 = CDbl(txtValues3.Text)

        txtValues2.Text = CStr(((Iput2 * Iput1)))
        ' Example: txtValues1 = 3 with "Infants" (80) gives 240 in txtValues2. With txtValues3 =
        ' 40, txtValues4 is 240 × 10 / 40 = 60.
        txtValues4.Text = CStr(((Iput2 * Iput1) * (Iput3 - 30)) / (Iput3))
    End Sub

    ''' <summary>
    ''' Clears all four boxes. This also fires TextChanged on boxes 2 and 3, which updates flgip.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        txtValues1.Text = ""
        txtValues2.Text = ""
        txtValues3.Text = ""
        txtValues4.Text = ""
    End Sub

    ''' <summary>
    ''' The form closes as soon as it loses activation, unless blnMsgBox is True.
    ''' </summary>
    Private Sub ClinicalCalcForm_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        If Not blnMsgBox Then Me.Close()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' No selection, or an input that is empty or does not read as a number, asks for the
        ' values. txtValues3 is an input in every mode but 1005.
        If ComboBox1.SelectedIndex < 0 Or Not IsNumeric(txtValues1.Text) Or (GlVal <> 1005 And Not IsNumeric(txtValues3.Text)) Then
            ShowMsgBox("Enter the values")
            Exit Sub
        End If
        ' A GlVal outside these four values passes validation but computes nothing.
        If GlVal = 1005 Then
            funcSolve1()
        ElseIf GlVal = 1004 Then
            funcSolve2()
        ElseIf GlVal = 1003 Then
            funcSolve3()
        ElseIf GlVal = 992 Then
            funcSolve4()
        End If
    End Sub

    ''' <summary>
    ''' The strings added here must match, character for character, the ones compared in the
    ''' funcSolve routines. Otherwise no branch sets Iput1, and it keeps whatever value it held
    ''' before.
    ''' </summary>
    Private Sub ClinicalCalcForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If GlVal = 1005 Then
            Me.ComboBox1.Items.Add("90%")
            Me.ComboBox1.Items.Add("95%")
            Me.ComboBox1.Items.Add("99%")
        ElseIf GlVal = 1004 Then
            Me.ComboBox1.Items.Add("Infant (LBW < 1 year)")
            Me.ComboBox1.Items.Add("Infant (Term < 1 year)")
            Me.ComboBox1.Items.Add("Child or Adolescent Girl")
            Me.ComboBox1.Items.Add("Adolescent Boy")
        ElseIf GlVal = 1003 Then
            Me.ComboBox1.Items.Add("Hct 41%-50%")
            Me.ComboBox1.Items.Add("Hct 30%-40%")
            Me.ComboBox1.Items.Add("Hct 20%-29%")
            Me.ComboBox1.Items.Add("Hct 10%-19%")
        ElseIf GlVal = 992 Then
            Me.ComboBox1.Items.Add("Premature Neonates")
            Me.ComboBox1.Items.Add("Full Term Neonates")
            Me.ComboBox1.Items.Add("Infants")
            Me.ComboBox1.Items.Add("Adult Men")
            Me.ComboBox1.Items.Add("Adult Women")
        End If

    End Sub
End Class
