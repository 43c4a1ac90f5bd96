''' <summary>
''' Each calculator screen opened from the main window's list, computing from typed input through
''' its Calc menu, with the examples that the screens' own comments give.
''' </summary>
Public Class CalculatorTests

    ''' <summary>
    ''' The prompt that the blood alcohol screen shows after a successful Calc; its test expects
    ''' exactly this one prompt, where the clinical screen must show none.
    ''' </summary>
    Private Const strHint As String = "To see the full value please tap on the Labels next to the Output Value with Colored Background"

    ''' <summary>
    ''' Clicks the form's Calc menu item and returns what ClickMenu collects; the tests compare that
    ''' list with prompt texts, so an empty list means Calc showed no message box.
    ''' </summary>
    Private Shared Function Calc(ByVal frm As Form) As List(Of String)
        Return ClickMenu(frm, "Calc")
    End Function

    ''' <summary>
    ''' Reads a non-public member by name through reflection. Visual Basic compiles controls
    ''' declared WithEvents as properties, so GetProperty finds them; an unknown name makes
    ''' GetProperty return Nothing, and GetValue then throws NullReferenceException. The result is
    ''' Object, so callers reach .Text late-bound.
    ''' </summary>
    Private Shared Function Field(ByVal frm As Form, ByVal strName As String) As Object
        Return frm.GetType().GetProperty(strName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)
    End Function

    ''' <summary>
    ''' Fills the input boxes in order from txtValues0: the k-th value, counting from zero, goes
    ''' into txtValues k, so Type(frm, "12", "160") sets txtValues0 and txtValues1. An empty string
    ''' empties a box, which the tests use to leave one field blank.
    ''' </summary>
    Private Shared Sub Type(ByVal frm As Form, ByVal ParamArray strValues() As String)
        For k As Integer = 0 To strValues.Length - 1
            Field(frm, "txtValues" & k).Text = strValues(k)
        Next
    End Sub

    ''' <summary>
    ''' Each row gives the group and title, the choice for ComboBox1, the texts for txtValues1 and
    ''' txtValues3, the result expected in txtValues2, and the expected title and first labels.
    ''' </summary>
    <Theory>
    <InlineData("Clinical Scores", "Survey Sample Size", "95%", "5", "", 384.16, "Survey Sample Size", "ConfLevel")>
    <InlineData("Blood and Kidney", "Schwartz Estimate - CRCL", "Infant (Term < 1 year)", "10", "70", 3.15, "Schwartz Estimate - CRCL", "proportionality constant")>
    <InlineData("Blood and Kidney", "Reticulocyte Production Index", "Hct 30%-40%", "30", "90", 40, "Reticulocyte Production Index", "Maturation")>
    Sub ClinicalCalcFormComputesEachMode(ByVal strGroup As String, ByVal strTitle As String, ByVal strChoice As String, ByVal strValue1 As String, ByVal strValue3 As String, ByVal dblResult As Double, ByVal strLabelTitle As String, ByVal strLabel1 As String)
        Dim frm = Launch(Of ClinicalCalcForm)(strGroup, strTitle)
        Assert.Equal(strLabelTitle, frm.lblTitle.Text)
        Assert.Equal(strLabel1, frm.lblvalues1.Text)
        frm.ComboBox1.SelectedItem = strChoice
        frm.txtValues1.Text = strValue1
        frm.txtValues3.Text = strValue3
        ' No message may appear, and the result must match to two decimal places, because
        ' Assert.Equal rounds both doubles to that precision before comparing them.
        Assert.Empty(Calc(frm))
        Assert.Equal(dblResult, CDbl(frm.txtValues2.Text), 2)
    End Sub

    <Fact>
    Sub ClinicalCalcFormGivesBloodVolumeAndAllowableLoss()
        ' This calculator shows a fourth box and five choices; with Adult Men, 70 and 45, both
        ' results are compared as exact text.
        Dim frm = Launch(Of ClinicalCalcForm)("Blood and Kidney", "Blood loss - Maximum Allowable")
        Assert.True(frm.txtValues4.Visible)
        Assert.Equal(5, frm.ComboBox1.Items.Count)
        frm.ComboBox1.SelectedItem = "Adult Men"
        frm.txtValues1.Text = "70"
        frm.txtValues3.Text = "45"
        Calc(frm)
        Assert.Equal("5250", frm.txtValues2.Text)
        Assert.Equal("1750", frm.txtValues4.Text)
    End Sub

    <Fact>
    Sub BloodAlcoholGivesLevelAndAnalysis()
        Dim frm = Launch(Of BloodAlcoholForm)("Blood and Kidney", "Blood Alcohol Level Content")
        Type(frm, "12", "160", "5", "1")
        ' A successful Calc here shows the hint prompt and no other, then switches TabControl1 to
        ' its second page.
        Assert.Equal({strHint}, Calc(frm))
        Assert.Equal(0.013, CDbl(frm.txtValOP0.Text), 3)
        Assert.Equal("You are not legally intoxicated", frm.txtValOP1.Text)
        Assert.Equal(1, frm.TabControl1.SelectedIndex)
    End Sub

    <Fact>
    Sub ApgarAddsTheFiveRatings()
        ' Five combo ratings and no typed values; the total is compared as exact text.
        Dim frm = Launch(Of frmMed2)("Clinical Scores", "APGAR Score")
        frm.cboval0.SelectedItem = "Pink"
        frm.cboval1.SelectedItem = "> 100"
        frm.cboval2.SelectedItem = "Grimace"
        frm.cboval3.SelectedItem = "Some tone"
        frm.cboval4.SelectedItem = "Irregular"
        Calc(frm)
        Assert.Equal("7", frm.txtValOP0.Text)
    End Sub

    <Fact>
    Sub GfrGivesTheMdrdEstimate()
        Dim frm = Launch(Of GfrCalculatorForm)("Blood and Kidney", "GFR Estimation - MDRD Equation")
        frm.cboval0.SelectedItem = "Female"
        frm.cboval1.SelectedItem = "Black"
        Type(frm, "1", "1", "1", "1")
        Calc(frm)
        Assert.Equal(152.86, CDbl(frm.txtValOP0.Text), 2)
    End Sub

    <Fact>
    Sub PeldGivesTheScore()
        Dim frm = Launch(Of PeldScoreForm)("Clinical Scores", "PELD Score in Liver Disease")
        frm.cboval0.SelectedItem = "> 2 years old"
        frm.cboval1.SelectedItem = "Normal"
        Type(frm, "3.5", "1", "1")
        Calc(frm)
        Assert.Equal(-8.61, CDbl(frm.txtValOP0.Text), 2)
    End Sub

    <Fact>
    Sub KappaGivesAgreementAndKappa()
        Dim frm = Launch(Of frmkappa)("Clinical Scores", "Kappa measurement")
        ' The first three outputs are compared as exact text, so a change in their formatting,
        ' such as 0.7 becoming 0.70, fails the test; only the fourth is compared as a number, to
        ' three places.
        Type(frm, "20", "5", "10", "15")
        Calc(frm)
        Assert.Equal("50", frm.txtValOP0.Text)
        Assert.Equal("0.7", frm.txtValOP1.Text)
        Assert.Equal("0.505", frm.txtValOP2.Text)
        Assert.Equal(0.394, CDbl(frm.txtValOP3.Text), 3)
    End Sub

    <Fact>
    Sub InsulinGivesInitialRequirements()
        Dim frm = Launch(Of frmInsulin)("Dosing and Body", "Initial insulin requirements")
        ' Initial requirements hides txtValues1 and needs only txtValues0 and the insulin choice;
        ' its four outputs are compared as exact text.
        Assert.False(frm.txtValues1.Visible)
        frm.cboval0.SelectedItem = "Humalog"
        frm.txtValues0.Text = "50"
        Calc(frm)
        Assert.Equal({"0.8335", "6.6665", "36", "10"}, {frm.txtValOP0.Text, frm.txtValOP1.Text, frm.txtValOP2.Text, frm.txtValOP3.Text})
    End Sub

    <Fact>
    Sub InsulinOutputTapShowsItsFullValue()
        Dim frm = Launch(Of frmInsulin)("Dosing and Body", "Initial insulin requirements")
        frm.cboval0.SelectedItem = "Humalog"
        frm.txtValues0.Text = "50"
        Calc(frm)
        ' Focusing an output box and pumping messages with Application.DoEvents lets the focus
        ' events run, and these must copy that output's label and full value into lblTitle.
        frm.txtValOP1.Focus()
        Application.DoEvents()
        Assert.Equal("Pre-meal Bolus(units) = 6.6665", frm.lblTitle.Text)
    End Sub

    <Fact>
    Sub InsulinGivesPremealBolus()
        Dim frm = Launch(Of frmInsulin)("Dosing and Body", "Premeal Insulin Bolus")
        ' Premeal Bolus reuses frmInsulin with txtValues3 shown and txtValOP1 hidden, so the
        ' visible fields depend on the launched title.
        Assert.True(frm.txtValues3.Visible)
        Assert.False(frm.txtValOP1.Visible)
        frm.cboval0.SelectedItem = "Humalog"
        Type(frm, "50", "200", "100", "60")
        Calc(frm)
        Assert.Equal(8.78, CDbl(frm.txtValOP0.Text), 2)
    End Sub

    <Fact>
    Sub CrosswindGivesSideSpeedAndGain()
        Dim frm = Launch(Of frmAuto1)("Travel", "Highway Crosswind")
        ' Types a heading and wind direction with speed 20 into the same form, runs Calc and
        ' returns the four outputs as text; each call overwrites the previous inputs.
        Dim Crosswind = Function(strHeading As String, strWind As String) As String()
                            Type(frm, strHeading, strWind, "20")
                            Calc(frm)
                            Return {frm.txtValOP0.Text, frm.txtValOP1.Text, frm.txtValOP2.Text, frm.txtValOP3.Text}
                        End Function
        Assert.Equal({"right", "20", "loss", "3"}, Crosswind("0", "80"))
        Assert.Equal({"right", "7", "loss", "19"}, Crosswind("350", "10"))
        Assert.Equal({"right", "20", "gain", "0"}, Crosswind("0", "90"))
    End Sub

    <Fact>
    Sub EmptyOrUnreadableFieldsAskForTheValues()
        ' Each screen must refuse empty boxes and a number it cannot read, such as 1..2, with a
        ' message, and leave its outputs empty; the crosswind screen uses its own message.
        Dim frmAlcohol = Launch(Of BloodAlcoholForm)("Blood and Kidney", "Blood Alcohol Level Content")
        Assert.Equal({"Enter the values"}, Calc(frmAlcohol))
        Assert.Equal("", frmAlcohol.txtValOP0.Text)
        Type(frmAlcohol, "1..2", "160", "5", "1")
        Assert.Equal({"Enter the values"}, Calc(frmAlcohol))
        Dim frmGfr = Launch(Of GfrCalculatorForm)("Blood and Kidney", "GFR Estimation - MDRD Equation")
        Assert.Equal({"Enter the values"}, Calc(frmGfr))
        frmGfr.cboval0.SelectedItem = "Female"
        frmGfr.cboval1.SelectedItem = "Black"
        Type(frmGfr, "1", "", "1", "1")
        Assert.Equal({"Enter the values"}, Calc(frmGfr))
        Assert.Equal("", frmGfr.txtValOP0.Text)
        Dim frmPeld = Launch(Of PeldScoreForm)("Clinical Scores", "PELD Score in Liver Disease")
        Assert.Equal({"Enter the values"}, Calc(frmPeld))
        frmPeld.cboval0.SelectedItem = "> 2 years old"
        frmPeld.cboval1.SelectedItem = "Normal"
        Type(frmPeld, "3.5", "1..2", "1")
        Assert.Equal({"Enter the values"}, Calc(frmPeld))
        Dim frmInsulin = Launch(Of frmInsulin)("Dosing and Body", "Initial insulin requirements")
        Assert.Equal({"Enter the values"}, Calc(frmInsulin))
        frmInsulin = Launch(Of frmInsulin)("Dosing and Body", "Premeal Insulin Bolus")
        frmInsulin.cboval0.SelectedItem = "Humalog"
        Type(frmInsulin, "", "200", "100", "60")
        Assert.Equal({"Enter the values"}, Calc(frmInsulin))
        Dim frmCrosswind = Launch(Of frmAuto1)("Travel", "Highway Crosswind")
        ' The crosswind screen refuses a lone dot as well as empty boxes.
        Assert.Equal({"Highway heading, Wind direction and Speed are required"}, Calc(frmCrosswind))
        Type(frmCrosswind, ".", "10", "20")
        Assert.Equal({"Highway heading, Wind direction and Speed are required"}, Calc(frmCrosswind))
        Dim frmKappa = Launch(Of frmkappa)("Clinical Scores", "Kappa measurement")
        Type(frmKappa, "20", "5", "", "15")
        Assert.Equal({"Enter the values"}, Calc(frmKappa))
        Dim frmClinical = Launch(Of ClinicalCalcForm)("Blood and Kidney", "Reticulocyte Production Index")
        frmClinical.txtValues1.Text = "30"
        frmClinical.txtValues3.Text = "90"
        ' Both numbers are typed but no ComboBox1 choice is made, and Calc still asks for the
        ' values, so the choice is required as much as the boxes.
        Assert.Equal({"Enter the values"}, Calc(frmClinical))
        frmClinical.ComboBox1.SelectedItem = "Hct 30%-40%"
        frmClinical.txtValues3.Text = ""
        Assert.Equal({"Enter the values"}, Calc(frmClinical))
        Assert.Equal("", frmClinical.txtValues2.Text)
    End Sub

    <Fact>
    Sub TypedLettersAreRefused()
        ' Raises KeyPress as typing would, by invoking Control's protected OnKeyPress through
        ' reflection; Handled set to True by the screen's handler means the key is refused.
        Dim Refuses = Function(txt As TextBox, chrKey As Char) As Boolean
                          Dim args As New KeyPressEventArgs(chrKey)
                          GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(txt, {args})
                          Return args.Handled
                      End Function
        Dim frmClinical = Launch(Of ClinicalCalcForm)("Clinical Scores", "Survey Sample Size")
        Assert.True(Refuses(frmClinical.txtValues1, "a"c))
        Assert.False(Refuses(frmClinical.txtValues1, "7"c))
        Assert.True(Refuses(Launch(Of BloodAlcoholForm)("Blood and Kidney", "Blood Alcohol Level Content").txtValues0, "a"c))
        Assert.True(Refuses(Launch(Of frmAuto1)("Travel", "Highway Crosswind").txtValues0, "a"c))
        Assert.True(Refuses(Launch(Of frmkappa)("Clinical Scores", "Kappa measurement").txtValues0, "a"c))
    End Sub

    <Fact>
    Sub ClearOrSolveLeavesTheKeypadOnTheFocusedField()
        ' Puts 160 in txtValues1, focuses txtValues0, clicks Clear, then presses keypad 5; getting
        ' "5" back from txtValues0 shows the keypad still writes to the box that had focus before
        ' Clear.
        Dim KeypadAfterClear = Function(frm As Form) As String
                                  Field(frm, "txtValues1").Text = "160"
                                  Field(frm, "txtValues0").Focus()
                                  Application.DoEvents()
                                  ClickMenu(frm, "Clear")
                                  Field(frm, "cmdNumPad5").PerformClick()
                                  Return Field(frm, "txtValues0").Text
                              End Function
        Assert.Equal("5", KeypadAfterClear(Launch(Of BloodAlcoholForm)("Blood and Kidney", "Blood Alcohol Level Content")))
        Assert.Equal("5", KeypadAfterClear(Launch(Of PeldScoreForm)("Clinical Scores", "PELD Score in Liver Disease")))
        Assert.Equal("5", KeypadAfterClear(Launch(Of frmInsulin)("Dosing and Body", "Premeal Insulin Bolus")))
        ' Calc must not move the keypad's target either: a 5 before Calc and a 5 after it both
        ' land in txtValues1, giving 55.
        Dim frmClinical = Launch(Of ClinicalCalcForm)("Clinical Scores", "Survey Sample Size")
        frmClinical.ComboBox1.SelectedItem = "95%"
        frmClinical.txtValues1.Focus()
        Application.DoEvents()
        frmClinical.cmdNumPad5.PerformClick()
        Calc(frmClinical)
        frmClinical.cmdNumPad5.PerformClick()
        Assert.Equal("55", frmClinical.txtValues1.Text)
    End Sub

    <Fact>
    Sub KeypadWritesToTheFocusedFieldAndBacksSpace()
        ' Keys go one at a time to the focused txtValues2, and C removes the last character, so 4
        ' . 5 C 7 leaves 4.7 while txtValues0 stays empty.
        Dim frm = Launch(Of frmkappa)("Clinical Scores", "Kappa measurement")
        frm.txtValues2.Focus()
        Application.DoEvents()
        frm.cmdNumPad4.PerformClick()
        frm.cmdNumPadDot.PerformClick()
        frm.cmdNumPad5.PerformClick()
        frm.cmdNumPadC.PerformClick()
        frm.cmdNumPad7.PerformClick()
        Assert.Equal("4.7", frm.txtValues2.Text)
        Assert.Equal("", frm.txtValues0.Text)
    End Sub

End Class
