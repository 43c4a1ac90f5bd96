''' <summary>
''' The converter, Tools > New and Tools > Options, opened from the main window's menus, working on
''' tbProperty and tbUnits.
''' </summary>
Public Class UnitTests

    ''' <summary>
    ''' Opens the converter from the main menu and checks its prompt, which starts with a space
    ''' unlike the one frmNew shows. It then picks the property and both units by their text, enters
    ''' the value and presses Calc. The form is returned so callers can read the output or the unit
    ''' lists.
    ''' </summary>
    Private Shared Function Convert(ByVal frmMain As frmMain, ByVal strProperty As String, ByVal strValue As String, ByVal strFrom As String, ByVal strTo As String) As frmUnitConvert
        Dim frm = FromMenu(Of frmUnitConvert)(frmMain, "Converter")
        Assert.Equal(" Select a Property", frm.cbProperty.Text)
        frm.cbProperty.SelectedIndex = frm.cbProperty.FindStringExact(strProperty)
        frm.lstUnitFrm.SelectedItem = strFrom
        frm.lstUnitTo.SelectedItem = strTo
        frm.txtInput.Text = strValue
        ClickMenu(frm, "Calc")
        Return frm
    End Function

    ''' <summary>
    ''' With Nothing the Options screen stays in the mode that lists properties; otherwise it
    ''' switches to units mode and picks the property whose units VisibleList then shows.
    ''' </summary>
    Private Shared Function Options(ByVal frmMain As frmMain, ByVal strUnitsOf As String) As frmoption
        Dim frm = FromMenu(Of frmoption)(frmMain, "Options")
        If strUnitsOf IsNot Nothing Then
            ' Checking the radio button runs inside Messages so any message box it raises is
            ' closed instead of blocking, and the texts are dropped.
            Messages(Sub() frm.rbutUnit.Checked = True)
            frm.cbProperty1.SelectedIndex = frm.cbProperty1.FindStringExact(strUnitsOf)
        End If
        Return frm
    End Function

    ''' <summary>
    ''' Bound lists hold DataRowView rows whose second column is the name, and plain lists hold the
    ''' strings themselves.
    ''' </summary>
    Private Shared Function Names(ByVal items As IEnumerable) As List(Of String)
        Return items.Cast(Of Object).Select(Function(item) If(TypeOf item Is Data.DataRowView, CType(item, Data.DataRowView)(1), item).ToString()).ToList()
    End Function

    <Fact>
    Sub ConvertsKilogramsToPounds()
        Dim frm = Convert(OpenMain(), "Mass", "2", "kg", "lb")
        ' 2 kg is about 4.40925 lb, which rounds to 4.409 at the three places compared.
        Assert.Equal(4.409, CDbl(frm.txtOutput.Text), 3)
        ' Options offers Weight for the mass units, but Weight is not a converter property itself.
        Assert.DoesNotContain("Weight", Names(frm.cbProperty.Items))
    End Sub

    <Fact>
    Sub ConverterAndNewAskForTheValues()
        Dim frmMain = OpenMain()
        Dim frmConvert = FromMenu(Of frmUnitConvert)(frmMain, "Converter")
        frmConvert.cbProperty.SelectedIndex = frmConvert.cbProperty.FindStringExact("Mass")
        frmConvert.lstUnitFrm.SelectedItem = "kg"
        frmConvert.txtInput.Text = "2"
        ' No target unit is picked, so Calc must show the prompt and leave the output empty.
        Assert.Equal({"Enter the values"}, ClickMenu(frmConvert, "Calc"))
        Assert.Equal("", frmConvert.txtOutput.Text)
        Dim frmAdd = FromMenu(Of frmNew)(frmMain, "New")
        frmAdd.cbProperty.SelectedIndex = frmAdd.cbProperty.FindStringExact("Mass")
        frmAdd.cbUnit.SelectedItem = "lb"
        frmAdd.txtValue.Text = "14"
        ' No name is typed for the new unit, so Save is refused with the prompt.
        Assert.Equal({"Enter the values"}, ClickMenu(frmAdd, "Save"))
        ' The refused Save added nothing, so Mass still lists only kg, g and lb.
        Assert.Equal(3, Convert(frmMain, "Mass", "1", "kg", "g").lstUnitFrm.Items.Count)
    End Sub

    <Fact>
    Sub NewUnitIsListedAndConverts()
        Dim frmMain = OpenMain()
        Dim frmAdd = FromMenu(Of frmNew)(frmMain, "New")
        Assert.Equal("Select a Property", frmAdd.cbProperty.Text)
        frmAdd.cbProperty.SelectedIndex = frmAdd.cbProperty.FindStringExact("Mass")
        frmAdd.txtUnitValue.Text = "stone"
        frmAdd.cbUnit.SelectedItem = "lb"
        frmAdd.txtValue.Text = "14"
        ' The new unit is defined as 14 lb, so 1 stone must convert to 14 lb, checked to nine
        ' places.
        Assert.Equal({"Unit Saved"}, ClickMenu(frmAdd, "Save"))
        Assert.Equal(14, CDbl(Convert(frmMain, "Mass", "1", "stone", "lb").txtOutput.Text), 9)
        ' The unit saved under Mass is listed under Weight in units mode.
        Assert.Contains("stone", Names(Options(frmMain, "Weight").VisibleList.Items))
    End Sub

    <Fact>
    Sub HiddenPropertiesAndUnitsLeaveTheConverterUntilShownAgain()
        Dim frmMain = OpenMain()
        Dim frm = Options(frmMain, Nothing)
        frm.VisibleList.SelectedIndex = frm.VisibleList.FindStringExact("Volume")
        ' Hiding a selected item shows no message box.
        Assert.Empty(Messages(Sub() frm.cmdHideSel.PerformClick()))
        Assert.Contains("Volume", Names(frm.HiddenList.Items))
        ' Each call opens a new Options screen, and FromMenu returns the newest.
        frm = Options(frmMain, "Mass")
        frm.VisibleList.SelectedIndex = frm.VisibleList.FindStringExact("g")
        Assert.Empty(Messages(Sub() frm.cmdHideSel.PerformClick()))
        Dim frmConvert = Convert(frmMain, "Mass", "1", "kg", "lb")
        Assert.DoesNotContain("Volume", Names(frmConvert.cbProperty.Items))
        ' With g hidden, only kg and lb remain, in their original order.
        Assert.Equal({"kg", "lb"}, Names(frmConvert.lstUnitFrm.Items))

        frm = Options(frmMain, Nothing)
        ' Properties and units are restored separately, so both Show All presses are needed before
        ' Volume and g return.
        Assert.Empty(Messages(Sub() frm.cmdShowAll.PerformClick()))
        frm = Options(frmMain, "Mass")
        Assert.Empty(Messages(Sub() frm.cmdShowAll.PerformClick()))
        frmConvert = Convert(frmMain, "Mass", "1", "kg", "lb")
        Assert.Contains("Volume", Names(frmConvert.cbProperty.Items))
        ' g comes back in its old place between kg and lb.
        Assert.Equal({"kg", "g", "lb"}, Names(frmConvert.lstUnitFrm.Items))
    End Sub

    <Fact>
    Sub UnitsModeListsThePickedPropertysUnits()
        Dim frm = Options(OpenMain(), "Length")
        Assert.Equal({"m", "cm", "in"}, Names(frm.VisibleList.Items))
        frm.cbProperty1.SelectedIndex = frm.cbProperty1.FindStringExact("Weight")
        Assert.Equal({"kg", "g", "lb"}, Names(frm.VisibleList.Items))
    End Sub

    <Fact>
    Sub HideAllAndShowAllOnWeightActOnTheMassUnits()
        Dim frmMain = OpenMain()
        Dim frm = Options(frmMain, "Weight")
        ' Hiding every unit listed under Weight hides the mass units, and the converter is then
        ' expected to drop Mass from its properties.
        Assert.Empty(Messages(Sub() frm.cmdHideAll.PerformClick()))
        Assert.Equal({"kg", "g", "lb"}, Names(frm.HiddenList.Items))
        Assert.DoesNotContain("Mass", Names(FromMenu(Of frmUnitConvert)(frmMain, "Converter").cbProperty.Items))
        Assert.Empty(Messages(Sub() frm.cmdShowAll.PerformClick()))
        Assert.Equal({"kg", "g", "lb"}, Names(frm.VisibleList.Items))
    End Sub

    <Fact>
    Sub ButtonWithNothingSelectedHasNoData()
        Dim frm = Options(OpenMain(), Nothing)
        ' ShowSel with nothing selected must report that there is no data.
        Assert.Equal({"No Data For This Operation"}, Messages(Sub() frm.cmdShowSel.PerformClick()))
    End Sub

End Class
