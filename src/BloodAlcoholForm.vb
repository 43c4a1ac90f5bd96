' Estimates blood alcohol content from four numeric fields (ounces, weight, percent, hours) and
' shows the figure with a one-line verdict on the form's second tab. An on-screen keypad types
' into whichever input field last took the focus or a key press. That field is tracked as 1 to 4
' in bytCntrIndex1, and the clear key removes its last character. Typed keys are limited to
' digits, '.', '-' and control codes in three of the fields, and the calculation runs only when
' all four fields read as numbers. The form closes itself whenever it loses activation, unless
' blnMsgBox is True.
Option Strict Off
Option Explicit On 
Public Class BloodAlcoholForm

#Region " Windows Form Designer generated code "

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

		End Sub

#End Region

    Dim Vwire As String
    ''' <summary>
    ''' Keypad target: 1 to 4 selects txtValues0 to txtValues3. It starts at 0, which matches none
    ''' of them, so keypad taps do nothing until a field has been focused, clicked or typed in.
    ''' </summary>
    Dim bytCntrIndex1 As Byte
    Dim Iput1 As Double
    ''' <summary>
    ''' Character code of the most recent KeyPress, set to 0 when that character was rejected.
    ''' </summary>
    Dim KeyAscii As Double
    Dim piMenuLeft As Double
    Dim piMenuTop As Double
    ''' <summary>
    ''' Field number, 1 to 4, of the input field last clicked or changed.
    ''' </summary>
    Dim flgip As Int32

    Private Sub BloodAlcoholForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BringToFront()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim ounces As String
        Dim weight As String
        Dim percent As String
        Dim hours As String
        Dim bacValue As String
        Dim analysis As String

        ounces = txtValues0.Text
        weight = txtValues1.Text
        percent = txtValues2.Text
        hours = txtValues3.Text
        analysis = ""
        ' An empty field, or one that does not read as a number, such as "1..2", is caught here,
        ' so the conversions below always succeed.
        If Not IsNumeric(ounces) Or Not IsNumeric(weight) Or Not IsNumeric(percent) Or Not IsNumeric(hours) Then
            ShowMsgBox("Enter the values")
            Exit Sub
        End If


        ' Worked example: 12 ounces at 5 percent for a 160 weight after 1 hour gives 12*5=60,
        ' 60*0.075=4.5, 4.5/160=0.028125, and 0.028125-0.015=0.013125. Because Option Strict is
        ' Off, the Double is stored as text, so each test below converts it back with CDbl.
        bacValue = ((CDbl(ounces) * CDbl(percent)) * 0.075 / CDbl(weight)) - (CDbl(hours) * 0.015)


        ' With the same inputs over 2 hours, 0.028125-0.03=-0.001875 lands here. The text is
        ' replaced with words only in this branch, which does no further CDbl on it.
        If (CDbl(bacValue) < 0) Then
            analysis = "There is a negligible amount of alcohol in your system.  You are not legally intoxicated."
            bacValue = "neglible amount"
        Else
            ' This is the text a NaN result converts to, as when 0 ounces are divided by 0 weight.
            ' Both 0.08 tests below are false for NaN, so the retry message is the one kept.
            If (bacValue = "NaN") Then
                analysis = "Please try again."
            End If

            ' A value of exactly 0.08 passes neither this test nor the next, so analysis stays
            ' empty. A value of exactly 0 is not negative, so it falls through to the "not legally
            ' intoxicated" message.
            If (CDbl(bacValue) > 0.08) Then
                analysis = "In MOST ¾ and possibly ALL states you would be considered intoxicated and arrested for DUI."
            End If
            If (CDbl(bacValue) < 0.08) Then
                analysis = "You are not legally intoxicated"
            End If

        End If


        txtValOP0.Text = bacValue
        txtValOP1.Text = analysis

        ' The hint appears only when the calculation is started from the input tab. The switch
        ' that follows then shows the results tab.
        If TabControl1.SelectedIndex = 0 Then
            ShowMsgBox("To see the full value please tap on the Labels next to the Output Value with Colored Background", , "MediCalc - CYVELOR Tech")

        End If

        TabControl1.SelectedIndex = 1

    End Sub

    Private Sub txtValOP0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP0.GotFocus
        If Len(txtValOP0.Text) > 0 Then
            ' Copies the label and the full result into the title bar, where text too long for the
            ' output box can be read.
            lblTitle.Text = lblValO1.Text & " = " & txtValOP0.Text
            txtValOP0.Focus()
        End If
    End Sub

    Private Sub cmdNumPad1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPad1.Click
        Call NumDisplay("1")
    End Sub

    Private Sub cmdNumPad2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPad2.Click
        Call NumDisplay("2")
    End Sub

    Private Sub cmdNumPad3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPad3.Click
        Call NumDisplay("3")
    End Sub

    Private Sub cmdNumPad4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPad4.Click
        Call NumDisplay("4")
    End Sub

    Private Sub cmdNumPad5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPad5.Click
        Call NumDisplay("5")
    End Sub

    Private Sub cmdNumPad6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPad6.Click
        Call NumDisplay("6")
    End Sub

    Private Sub cmdNumPad7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPad7.Click
        Call NumDisplay("7")
    End Sub

    Private Sub cmdNumPad8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPad8.Click
        Call NumDisplay("8")
    End Sub

    Private Sub cmdNumPad9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPad9.Click
        Call NumDisplay("9")
    End Sub

    Private Sub cmdNumPad0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPad0.Click
        Call NumDisplay("0")
    End Sub

    Private Sub cmdNumPadDot_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPadDot.Click
        Call NumDisplay(".")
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
    ''' This works like backspace on the keypad target, as in "12.5" becoming "12.".
    ''' </summary>
    Private Sub cmdNumPadC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNumPadC.Click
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
            If I = 4 Then
                txtValues3.Text = MidValBS(txtValues3.Text)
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

    Private Sub txtValues3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues3.GotFocus
        bytCntrIndex1 = 4
    End Sub

    Private Function MidValBS(ByVal strTxtVal As String) As String
        ' For empty or all-blank text the function returns without setting a value, so it returns
        ' Nothing.
        If Len(Trim$(strTxtVal)) > 0 Then
            MidValBS = Mid$(strTxtVal, 1, Len(strTxtVal) - 1)
        End If
    End Function

    Private Sub txtValues0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues0.Click
        Dim ValidKeys As String
        flgip = 1
        ' Clicking the field also makes it the keypad target, even when it already had the focus.
        bytCntrIndex1 = 1

        ValidKeys = "0123456789.-"
        ' This re-tests the KeyAscii left by the last KeyPress. The outcome only changes that
        ' field.
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    Private Sub txtValues0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues0.KeyPress
        Dim ValidKeys As String

        bytCntrIndex1 = 1
        ValidKeys = "0123456789.-"
        KeyAscii = Asc(e.KeyChar)
        ' Codes 26 and below, such as backspace (8), always pass. Any other character outside
        ' ValidKeys is marked handled, so the box never receives it.
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
        e.Handled = (KeyAscii = 0)
    End Sub

    ''' <summary>
    ''' Typing in this field also makes it the keypad target. A change made while it lacks the
    ''' focus, such as Clear's, leaves the target alone.
    ''' </summary>
    Private Sub txtValues1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues1.TextChanged
        Dim ValidKeys As String
        flgip = 2
        If txtValues1.Focused Then bytCntrIndex1 = 2
        ValidKeys = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    Private Sub txtValues2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues2.TextChanged
        Dim ValidKeys As String
        flgip = 3
        If txtValues2.Focused Then bytCntrIndex1 = 3
        ValidKeys = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    Private Sub txtValues2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues2.KeyPress
        Dim ValidKeys As String

        ' Same filter as txtValues0_KeyPress, but it targets the third field.
        bytCntrIndex1 = 3
        ValidKeys = "0123456789.-"
        KeyAscii = Asc(e.KeyChar)
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
        e.Handled = (KeyAscii = 0)
    End Sub

    Private Sub txtValues3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues3.TextChanged
        Dim ValidKeys As String
        flgip = 4
        If txtValues3.Focused Then bytCntrIndex1 = 4
        ValidKeys = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    Private Sub txtValues3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues3.KeyPress
        Dim ValidKeys As String

        ' Same filter as txtValues0_KeyPress, but it targets the fourth field.
        bytCntrIndex1 = 4
        ValidKeys = "0123456789.-"
        KeyAscii = Asc(e.KeyChar)
        If KeyAscii > 26 Then
            If InStr(ValidKeys, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
        e.Handled = (KeyAscii = 0)
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' Clearing the outputs as well keeps an old result from standing beside new inputs. The
        ' keypad target is left unchanged.
        txtValues0.Text = ""
        txtValues1.Text = ""
        txtValues2.Text = ""
        txtValues3.Text = ""
        txtValOP0.Text = ""
        txtValOP1.Text = ""
    End Sub

    Private Sub BloodAlcoholForm_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' Any loss of activation closes the form, for example switching to another window, except
        ' while blnMsgBox is True.
        If Not blnMsgBox Then Me.Close()
    End Sub

End Class
