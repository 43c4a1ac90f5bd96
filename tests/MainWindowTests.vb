''' <summary>
''' Checks the main window on a database opened through Module2.OpenDatabase. Opening the same file
''' twice must leave tbGroup at five rows. The group combo must list four groups in a fixed order.
''' Choosing a group and then a calculator must fill the calculator list and the display label.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Sub OpensAnExistingDatabaseWithoutMakingItAgain()
        Dim strPath As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".db")
        Module2.OpenDatabase(strPath)
        Module2.OpenDatabase(strPath)
        Dim rec As New InTheHand.AdoceNet.Recordset
        rec.Open("select count(*) from tbGroup", Module2.con)
        Assert.Equal(5L, rec.Fields(0).Value)
    End Sub

    <Fact>
    Sub ListsOnlyListedGroupsAndTheirCalculators()
        Dim frm As frmMain = OpenMain()
        Dim groups = frm.cbGroup.Items.Cast(Of Data.DataRowView).Select(Function(r) r("GrpName").ToString()).ToList()
        ' tbGroup holds five rows yet only four names are expected, so the combo shows part of the
        ' table.
        Assert.Equal({"Clinical Scores", "Blood and Kidney", "Dosing and Body", "Travel"}, groups)

        PickGroup(frm, "Dosing and Body")
        Dim calcs = frm.lstMain.Items.Cast(Of Data.DataRowView).Select(Function(r) r("Title").ToString()).ToList()
        Assert.Contains("Premeal Insulin Bolus", calcs)
        ' APGAR Score lies in another group, so the list must hold only the chosen group's
        ' calculators.
        Assert.DoesNotContain("APGAR Score", calcs)

        PickCalculator(frm, "Premeal Insulin Bolus")
        Assert.Equal("Premeal Insulin Bolus", frm.lblDisplay.Text)
    End Sub

End Class
