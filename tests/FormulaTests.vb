''' <summary>
''' The formula screen, opened by Launch for every calculator that has no screen of its own.
''' </summary>
Public Class FormulaTests

    <Fact>
    Sub BodyMassIndexComputesFromItsFormula()
        ' Launch starts from a fresh database and disposes earlier screens, so exactly one
        ' frmFormulaDisp1 is open for it to return.
        Dim frm = Launch(Of frmFormulaDisp1)("Dosing and Body", "Body Mass Index")
        Assert.Equal("Weight (kg)", frm.lblValues1.Text)
        Assert.Equal("BMI (kg/m2)", frm.lblValO1.Text)
        frm.txtValues1.Text = "70"
        frm.txtValues2.Text = "1.75"
        ' After Butfrmd2 is pressed, the title is expected to carry the second input's label and
        ' value.
        frm.Butfrmd2.PerformClick()
        Assert.Equal("Height (m) = 1.75", frm.lblTitle.Text)
        ' An empty list means Calc showed no message box.
        Assert.Empty(ClickMenu(frm, "Calc"))
        ' 70 / 1.75² = 70 / 3.0625 = 22.857…, which rounds to 22.86 at the two places compared.
        Assert.Equal(22.86, CDbl(frm.txtValOP1.Text), 2)
    End Sub

    <Fact>
    Sub TwoOutputsTakeTheirUnitsFromDropIndex()
        Dim frm = Launch(Of frmFormulaDisp1)("Blood and Kidney", "Creatinine Clearance - Cockcroft-Gault")
        Assert.Equal("Creatinine (mg/dl)", frm.lblValues3.Text)
        Assert.Equal("CrCl women (ml/min)", frm.lblValO2.Text)
        frm.txtValues1.Text = "40"
        frm.txtValues2.Text = "72"
        frm.txtValues3.Text = "1"
        ClickMenu(frm, "Calc")
        ' With 40, 72 and 1, (140 − 40) × 72 / (72 × 1) gives 100, and the women's figure is 0.85
        ' of that, 85.
        Assert.Equal("100", frm.txtValOP1.Text)
        Assert.Equal("85", frm.txtValOP2.Text)
        ClickMenu(frm, "Clear")
        ' Joining the two texts lets one assertion check that Clear emptied both an output and an
        ' input.
        Assert.Equal("", frm.txtValOP1.Text & frm.txtValues1.Text)
    End Sub

    <Fact>
    Sub EmptyInputOrZeroDivisorAsksForTheValues()
        Dim frm = Launch(Of frmFormulaDisp1)("Clinical Scores", "Mean Arterial Pressure")
        frm.txtValues1.Text = "120"
        ' Only one input is filled, so Calc must show the prompt and leave the output blank.
        Assert.Equal({"Enter the values"}, ClickMenu(frm, "Calc"))
        Assert.Equal("", frm.txtValOP1.Text)
        frm = Launch(Of frmFormulaDisp1)("Blood and Kidney", "Creatinine Clearance - Cockcroft-Gault")
        frm.txtValues1.Text = "60"
        frm.txtValues2.Text = "80"
        ' A creatinine of 0 would be a zero divisor, and it is expected to bring the same prompt
        ' instead of a result.
        frm.txtValues3.Text = "0"
        Assert.Equal({"Enter the values"}, ClickMenu(frm, "Calc"))
    End Sub

End Class
