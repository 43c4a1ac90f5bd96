' Takes a highway heading, a wind direction and a speed from three numeric fields, and shows the
' wind's crosswind and along-road parts, the side it comes from and a gain or loss label. The
' on-screen keypad and backspace buttons edit whichever input box is targeted in bytCntrIndex1,
' which the GotFocus, Click, KeyPress and TextChanged handlers set. Key presses in the first and
' third boxes are limited to digits, dot, minus and control keys. One menu item computes the
' results and switches tabs, and another clears every box.
Option Explicit On 
Option Strict Off
Imports System.Math
Public Class frmAuto1

    Dim Vwire As String
    ''' <summary>
    ''' Keypad target: 1, 2 or 3 for txtValues0, txtValues1 or txtValues2. While it is 0, as before
    ''' any box has had the focus, the keypad and backspace buttons change nothing.
    ''' </summary>
    Dim bytCntrIndex1 As Byte
    Dim Iput1 As Double
    ''' <summary>
    ''' KeyAscii holds the code of the last key pressed in txtValues0 or txtValues2, and the Click
    ''' and TextChanged handlers check it again. flgip records which box was last clicked or
    ''' changed, as 1 to 3.
    ''' </summary>
    Dim KeyAscii As Double, piMenuLeft As Double, piMenuTop As Double, flgip As Integer

    Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim SUMW As String, SIGN As String, strValue1 As String
        Dim strValue2 As String, strValue3 As String

        strValue1 = txtValues0.Text
        strValue2 = txtValues1.Text
        strValue3 = txtValues2.Text

        ' Empty fields, and text that does not read as a number, such as "." or "-", are refused
        ' here, so CDbl below always succeeds.
        If Not IsNumeric(strValue1) Or Not IsNumeric(strValue2) Or Not IsNumeric(strValue3) Then
            ShowMsgBox("Highway heading, Wind direction and Speed are required")

        Else

            ' PI / 180 turns the degree difference into radians for Sin and Cos. For example,
            ' heading 0, wind 90 and speed 20 give about 20 crosswind and 0 along the road.
            ' Math.Round rounds halves to even, so 2.5 shows as 2.
            txtValOP1.Text = Math.Round(Abs((CDbl(strValue3) * Sin(PI / 180 * Abs(CDbl(strValue2) - CDbl(strValue1))))))
            ' The cosine part is the component along the road. With heading 0, wind 60 and speed
            ' 20 it is 10, and the sine part above is about 17.
            txtValOP3.Text = Math.Round(Abs((CDbl(strValue3) * Cos(PI / 180 * Abs(CDbl(strValue2) - CDbl(strValue1))))))

            ' SUMW and SIGN are Strings holding numbers; Option Strict Off lets the Double results
            ' turn into text here and back into numbers through CDbl below. For inputs from 0 to
            ' 360, SUMW, the plain gap, also runs from 0 to 360.
            SUMW = Abs(CDbl(strValue2) - CDbl(strValue1))
            ' Wind minus heading, folded into -180 to 180, so that its sign gives the side.
            ' Heading 350 with wind 10 gives 20, so "right".
            SIGN = ((CDbl(strValue2) - CDbl(strValue1) + 540) Mod 360) - 180
            ' Equal wind and heading give SIGN 0 and "none". Heading 10 with wind 350 gives 340 +
            ' 540 = 880, which is 160 after Mod 360, and -20 after the subtraction, so "left".
            If CDbl(SIGN) < 0 Then
                txtValOP0.Text = "left"
            ElseIf CDbl(SIGN) > 0 Then
                txtValOP0.Text = "right"
            ElseIf CDbl(SIGN) = 0 Then
                txtValOP0.Text = "none"
            ElseIf CDbl(SIGN) = 360 Then
                txtValOP0.Text = "none"
            ElseIf CDbl(SIGN) = 180 Then
                txtValOP0.Text = "none"
            End If
            ' Gain covers differences from 90 up to and including 270, meaning the wind comes
            ' from behind or straight across. Heading 10 with wind 200 differs by 190 and counts
            ' as a gain.
            If CDbl(SUMW) >= 90 And CDbl(SUMW) <= 270 Then
                txtValOP2.Text = "gain"
            ElseIf CDbl(SUMW) < 90 Then
                txtValOP2.Text = "loss"
            ElseIf CDbl(SUMW) > 270 Then
                txtValOP2.Text = "loss"
            End If

            ' The hint appears only when the calculation is run from the first tab. The form then
            ' moves to the second tab in every case.
            If TabControl1.SelectedIndex = 0 Then
                ShowMsgBox("To see the full value please tap on the Labels next to the Output Value with Colored Background", , "MediCalc - CYVELOR Tech")
            End If

            TabControl1.SelectedIndex = 1

        End If


    End Sub

    Private Sub txtValOP1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValOP1.GotFocus
        ' Puts the output's label and full value into lblTitle, so a value too wide for the box
        ' can still be read. An empty output leaves the title as it was.
        If Len(txtValOP1.Text) > 0 Then

            lblTitle.Text = lblValO1.Text & " = " & txtValOP1.Text

            txtValOP1.Focus()
        End If
    End Sub

    Private Sub txtValOP3_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValOP3.GotFocus
        If Len(txtValOP3.Text) > 0 Then

            lblTitle.Text = lblValO2.Text & " = " & txtValOP3.Text

            txtValOP3.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Each digit and dot button appends its character through NumDisplay to the box chosen by
    ''' bytCntrIndex1.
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
        Next
    End Function

    ''' <summary>
    ''' Backspace for the targeted box: MidValBS drops its last character, so "12.5" becomes "12.".
    ''' </summary>
    Private Sub cmdNumPadC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPadC.Click
        Dim J As Integer
        For J = bytCntrIndex1 To bytCntrIndex1
            If J = 1 Then
                txtValues0.Text = MidValBS(txtValues0.Text)
            End If
            If J = 2 Then
                txtValues1.Text = MidValBS(txtValues1.Text)
            End If
            If J = 3 Then
                txtValues2.Text = MidValBS(txtValues2.Text)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Giving a box the focus aims the keypad at it. These three handlers keep the mapping of 1, 2
    ''' and 3 to the three boxes.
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
    ''' <summary>
    ''' Returns the text without its last character. Blank or whitespace-only text skips the
    ''' assignment, so the function returns Nothing.
    ''' </summary>
    Private Function MidValBS(ByVal strTxtVal As String) As String
        If Len(Trim(strTxtVal)) > 0 Then
            MidValBS = Mid(strTxtVal, 1, Len(strTxtVal) - 1)
        End If
    End Function

    ''' <summary>
    ''' A click makes this box the keypad target, as focus does, and then checks the stored KeyAscii
    ''' again. Only the field can change; the box text is not touched.
    ''' </summary>
    Private Sub txtValues0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues0.Click
        flgip = 1
        bytCntrIndex1 = 1
        Dim ValidKeys As String
        ValidKeys = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Codes up to 26 are control keys, such as backspace (8), and pass through. Any other
    ''' character outside the list is set to 0, and e.Handled then keeps it out of the box, so
    ''' typing "a" (97) adds nothing.
    ''' </summary>
    Private Sub txtValues0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues0.KeyPress
        bytCntrIndex1 = 1
        Dim ValidKeys As String
        ValidKeys = "0123456789.-"
        KeyAscii = Asc(e.KeyChar)
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
        e.Handled = (KeyAscii = 0)
    End Sub

    ''' <summary>
    ''' Runs the same check on the stored KeyAscii as the Click handler does; the box text itself is
    ''' left unchanged.
    ''' </summary>
    Private Sub txtValues1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues1.TextChanged
        flgip = 2
        ' A text change made while this box has the focus makes it the keypad target.
        If txtValues1.Focused Then bytCntrIndex1 = 2
        Dim ValidKeys As String
        ValidKeys = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    Private Sub txtValues2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues2.TextChanged
        flgip = 3
        If txtValues2.Focused Then bytCntrIndex1 = 3
        Dim ValidKeys As String
        ValidKeys = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same filter as txtValues0_KeyPress, applied to the third box.
    ''' </summary>
    Private Sub txtValues2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues2.KeyPress
        bytCntrIndex1 = 3
        Dim ValidKeys As String
        ValidKeys = "0123456789.-"
        KeyAscii = Asc(e.KeyChar)
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
        e.Handled = (KeyAscii = 0)
    End Sub

    ''' <summary>
    ''' Clears the three inputs and the four outputs. bytCntrIndex1 keeps its value, so the keypad
    ''' still writes to the last targeted box.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        txtValues0.Text = ""
        txtValues1.Text = ""
        txtValues2.Text = ""

        txtValOP0.Text = ""
        txtValOP1.Text = ""
        txtValOP2.Text = ""
        txtValOP3.Text = ""
    End Sub

    Private Sub TabPage1_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage1.EnabledChanged

    End Sub

    ''' <summary>
    ''' The form closes when another window takes the activation, so entered values are not kept.
    ''' Its own message box leaves it open.
    ''' </summary>
    Private Sub frmAuto1_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate

        If Not blnMsgBox Then Me.Close()
    End Sub
End Class
