''' <summary>
''' The evaluator, the help and About, opened from the main window's menus and from Options.
''' </summary>
Public Class MenuScreenTests

    <Fact>
    Sub EvaluatorWorksOutExpressions()
        Dim frm = FromMenu(Of frmMxCalc)(OpenMain(), "Evaluator")
        frm.txtExpression.Text = "2*(3+4)"
        ClickMenu(frm, "Calc")
        ' A whole-number result shows no decimals: 2 × 7 = 14.
        Assert.Equal("14", frm.txtResult.Text)
        frm.txtExpression.Text = "7/2"
        ClickMenu(frm, "Calc")
        ' 7 / 2 gives 3.5, so the division is not done on integers.
        Assert.Equal("3.5", frm.txtResult.Text)
        frm.txtExpression.Text = "7/(2"
        ' An unclosed parenthesis brings the prompt instead of a result.
        Assert.Equal({"Enter the values"}, ClickMenu(frm, "Calc"))
        ClickMenu(frm, "Clear")
        Assert.Equal("", frm.txtExpression.Text & frm.txtResult.Text)
    End Sub

    <Fact>
    Sub HelpFitsTheScreenThatOpensIt()
        Dim frmMain = OpenMain()
        Dim frm = FromMenu(Of frmHelp)(frmMain, "Contents")
        Assert.Equal("Main Menu", frm.LblTitle.Text)
        Assert.Contains("Launch Calculator", frm.txtHelp.Text)
        Dim frmOptions = FromMenu(Of frmoption)(frmMain, "Options")
        ClickMenu(frmOptions, "Help")
        ' The help screen opened from the main window may still be open, so Last picks the one
        ' that Options just opened.
        frm = Application.OpenForms.OfType(Of frmHelp).Last()
        Assert.Equal("Options", frm.LblTitle.Text)
        Assert.Contains(">> hides them all", frm.txtHelp.Text)
        Assert.Equal("MediCalc v 1.2", FromMenu(Of frmAbout)(frmMain, "About").Label1.Text)
    End Sub

End Class
