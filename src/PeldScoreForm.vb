' Calculates a score from three numeric entries and two list choices: the natural logarithms of
' the entries plus two fixed terms, multiplied by ten and shown in an output field on the second
' tab. The three input fields can be filled by typing, where KeyPress filters the characters, or
' with on-screen keypad buttons. The keypad writes to whichever field bytCntrIndex1 names, and
' that index is set when a field gets focus, is clicked, is typed in or changes while focused.
' Menu items run the calculation or clear the fields, and the form closes itself whenever it is
' deactivated unless blnMsgBox is set.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Public Class PeldScoreForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Picks the field the keypad buttons write to: 1, 2 or 3 for txtValues0, txtValues1 and
    ''' txtValues2. It stays 0 until one of those fields is focused, clicked or typed in, and the
    ''' keypad changes nothing while it is 0.
    ''' </summary>
    Dim bytCntrIndex1 As Byte
    ''' <summary>
    ''' Holds the character code of the last key seen by a KeyPress handler, set to 0 when a filter
    ''' rejects the key; the other filter handlers read whatever value is left here.
    ''' </summary>
    Dim KeyAscii As Double
    Dim piMenuLeft As Double
    Dim piMenuTop As Double

    Dim flgip As Integer

    Private Sub PeldScoreForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' No item is preselected, so the calculation refuses to run until the user picks an entry
        ' in each list.
        cboval0.Items.Add("> 2 years old")
        cboval0.Items.Add("< 1 year old")
        cboval0.Items.Add("2 years old and on transplant list prior to first birthday")
        cboval1.Items.Add("Normal")
        cboval1.Items.Add("Growth failure")

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' The terms are held as strings: with Option Strict Off the numeric assignments convert
        ' implicitly, and a missing or unmatched selection leaves the term Nothing.
        Dim strAgeTerm As String
        ' These must match the item text added in PeldScoreForm_Load exactly, or the age term stays
        ' Nothing and the user is asked to enter values. Both the under-one and
        ' transplant-list choices add 0.436.
        If cboval0.SelectedItem = "> 2 years old" Then
            strAgeTerm = 0
        ElseIf cboval0.SelectedItem = "< 1 year old" Then
            strAgeTerm = 0.436
        ElseIf cboval0.SelectedItem = "2 years old and on transplant list prior to first birthday" Then
            strAgeTerm = 0.436
        End If
        Dim strGrowthTerm As String
        If cboval1.SelectedItem = "Normal" Then
            strGrowthTerm = 0
        ElseIf cboval1.SelectedItem = "Growth failure" Then
            strGrowthTerm = 0.667
        End If
        Dim strv0 As String = txtValues0.Text
        Dim strv1 As String = txtValues1.Text
        Dim strv2 As String = txtValues2.Text
        ' Unselected combos, and fields that are empty or do not read as a number, are caught
        ' here, so CDbl below always succeeds.
        If strAgeTerm = Nothing Or strGrowthTerm = Nothing Or Not IsNumeric(strv0) Or Not IsNumeric(strv1) Or Not IsNumeric(strv2) Then
            ShowMsgBox("Enter the values")
        Else
            ' The natural logarithms of txtValues1, txtValues2 and txtValues0 are weighted 0.48,
            ' 1.857 and -0.687, the two terms are added, and the sum is multiplied by 10. E.g. 1,
            ' 1 and 2 in fields 0, 1 and 2 with "< 1 year old" and Normal give 10 * (1.857 *
            ' 0.6931 + 0.436) ≈ 17.23. A zero entry gives an infinite result and a negative one
            ' gives NaN, since IsNumeric accepts both.
            txtValOP0.Text = 10 * (0.48 * Math.Log(CDbl(strv1)) + 1.857 * Math.Log(CDbl(strv2)) - 0.687 * Math.Log(CDbl(strv0)) + CDbl(strAgeTerm) + CDbl(strGrowthTerm))
            ' The hint appears only when the calculation is started from the first tab, and the
            ' second tab is shown afterwards either way.
            If TabControl1.SelectedIndex = 0 Then
                ShowMsgBox("To see the full value please tap on the Labels next to the Output Value with Colored Background", , "MediCalc - CYVELOR Tech")
            End If
            TabControl1.SelectedIndex = 1
        End If
    End Sub

    Private Sub txtValOP0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP0.GotFocus
        ' Focusing the output copies the label caption and the full result text into lblTitle; an
        ' empty output leaves the title unchanged.
        If VB.Len(txtValOP0.Text) > 0 Then
            lblTitle.Text = lblValO1.Text & " = " & txtValOP0.Text
            txtValOP0.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each digit button and the dot button pass one character to NumDisplay, which appends it to
    ''' the current target field.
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

    ''' <summary>
    ''' Appends strNV to the field chosen by bytCntrIndex1. The loop runs exactly once for that
    ''' index, and any value other than 1 to 3 changes nothing. No character check is made here, so
    ''' a second dot can be entered and is later rejected by IsNumeric.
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
        Next
    End Function

    ''' <summary>
    ''' Acts as a backspace, removing the last character of the target field through MidValBS.
    ''' </summary>
    Private Sub cmdNumPadC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPadC.Click
        Dim I As Integer
        For I = bytCntrIndex1 To bytCntrIndex1
            If I = 1 Then
                txtValues0.Text = MidValBS(txtValues0.Text)
            End If
            If I = 2 Then
                txtValues1.Text = MidValBS(txtValues1.Text)
            End If
            If I = 3 Then
                txtValues2.Text = MidValBS(txtValues2.Text)
            End If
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

    ''' <summary>
    ''' Returns the text without its last character, e.g. "12.5" becomes "12.". Text that is empty
    ''' or only spaces returns Nothing, which leaves the field empty.
    ''' </summary>
    Private Function MidValBS(ByVal strTxtVal As String) As String
        If Len(Trim(strTxtVal)) > 0 Then
            MidValBS = Mid(strTxtVal, 1, Len(strTxtVal) - 1)
        End If
    End Function

    ''' <summary>
    ''' Clicking the first field makes it the keypad target.
    ''' </summary>
    Private Sub txtValues0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues0.Click
        flgip = 1
        bytCntrIndex1 = 1
        '   To filter numbers, minus and decimal
        Dim ValidKeys As String = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    Private Sub txtValues0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues0.KeyPress
        bytCntrIndex1 = 1
        '   To filter numbers, minus and decimal
        Dim ValidKeys As String = "0123456789.-"
        ' Keys with codes up to 26, such as Backspace (8), pass unfiltered. Any other character
        ' outside ValidKeys, e.g. "a" (97), sets KeyAscii to 0 and is swallowed through e.Handled.
        KeyAscii = Asc(e.KeyChar)
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
        e.Handled = (KeyAscii = 0)
    End Sub

    ''' <summary>
    ''' TextChanged also fires when the keypad or Clear writes to this field. Only a change made
    ''' while the field has the focus moves the keypad target here.
    ''' </summary>
    Private Sub txtValues1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues1.TextChanged
        flgip = 2
        If txtValues1.Focused Then bytCntrIndex1 = 2
        '   To filter numbers, minus and decimal
        Dim ValidKeys As String = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    Private Sub txtValues2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues2.TextChanged
        flgip = 3
        If txtValues2.Focused Then bytCntrIndex1 = 3
        '   To filter numbers, minus and decimal
        Dim ValidKeys As String = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    Private Sub txtValues2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues2.KeyPress
        ' Same filter as txtValues0_KeyPress, and it makes the third field the keypad target.
        bytCntrIndex1 = 3
        '   To filter numbers, minus and decimal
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
    ''' Empties the three inputs and the result; the list selections and the keypad target stay as
    ''' they were.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        txtValues0.Text = ""
        txtValues1.Text = ""
        txtValues2.Text = ""
        txtValOP0.Text = ""
    End Sub

    Private Sub PeldScoreForm_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' Any loss of activation closes the form, except while blnMsgBox is True.
        If Not blnMsgBox Then Me.Close()
    End Sub
End Class
'--End of Form
