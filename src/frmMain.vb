''' <summary>
''' Drives the main menu of calculators. On load it binds cbGroup to the tbGroup rows whose GrpDF is
''' '0'; choosing a group rebinds lstMain to that group's tbMain rows, and choosing an entry puts
''' text from its tbMain row into lblDisplay. cmdLaunch then opens a form for the selected ID: a
''' dedicated or relabelled form for a fixed set of IDs, or, for any other ID, frmFormulaDisp1 laid
''' out from the row's input names, output names and unit list. The flap11 string keeps the
''' application open across child forms. Each handler that opens a form sets it to "1" first,
''' Activated resets it to 0, and Deactivate exits the application while it is still 0. The handlers
''' also write shared variables such as value, GlVal, strformName and the unit arrays.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Chooses the table that lstMain_SelectedIndexChanged reads. Any value other than 5 selects
    ''' tbMain, including the initial Nothing, which converts to 0. cbGroup's handler resets it to
    ''' "0".
    ''' </summary>
    Private flap As String
    ''' <summary>
    ''' Exit guard read by frmMain_Deactivate. While it is "0", losing activation closes the
    ''' application, so every handler that opens another form sets it to "1" first.
    ''' frmMain_Activated sets it back to "0" when this form regains focus.
    ''' </summary>
    Dim flap11 As String = "0"
    Public Val1 As Integer
    Public BVal1 As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Lists only groups whose GrpDF is '0'. DisplayMember and ValueMember are set before
    ''' DataSource, so the binding and any SelectedIndexChanged it raises already show GrpName and
    ''' yield GID as SelectedValue.
    ''' </summary>
    Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim da As New InTheHand.Data.Adoce.AdoceDataAdapter("Select * From tbGroup where GrpDF='0'", con1)
        Dim ds As New DataSet("tbl_Category")
        da.Fill(ds, "tbl_Category")
        cbGroup.DisplayMember = "GrpName"
        cbGroup.ValueMember = "GID"
        cbGroup.DataSource = ds.Tables("tbl_Category")
    End Sub
    Private Sub cbGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGroup.SelectedIndexChanged
        ' flap is reset before lstMain is rebound. Any selection change raised by the rebinding
        ' then makes lstMain_SelectedIndexChanged read from tbMain rather than tbConstMenu.
        flap = "0"

        Dim obj As String

        obj = cbGroup.SelectedValue.ToString
        ' Apostrophes in the group ID are doubled so the value stays inside the quoted SQL
        ' literal. GID is matched as text.
        Dim da As New InTheHand.Data.Adoce.AdoceDataAdapter("select * from tbMain where GID='" & Replace(obj, "'", "''") & "'", con1)
        Dim ds As New DataSet("tbl_Category")
        da.Fill(ds, "tbl_Category")
        lstMain.DisplayMember = "Title"
        lstMain.ValueMember = "ID"
        lstMain.DataSource = ds.Tables("tbl_Category")
        ' After binding, the shown text becomes a prompt. The prompt is not blank, so cmdLaunch's
        ' blank-group check passes while it is displayed.
        cbGroup.Text = "Select a Group"

    End Sub

    ''' <summary>
    ''' Opens the form for the selected calculator. Any error, such as a missing database row, is
    ''' swallowed by the empty Catch, so the click then does nothing.
    ''' </summary>
    Private Sub cmdLaunch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLaunch.Click
        ' Set first so that showing any calculator form, which deactivates this one, does not
        ' trigger the exit in frmMain_Deactivate.
        flap11 = "1"

        Try

            ' lblDisplay is filled by lstMain_SelectedIndexChanged and cleared when the list has
            ' no selection, so an empty label means no calculator is chosen. Exit Try jumps past
            ' End Try, which ends the handler.
            If Len(lblDisplay.Text) = 0 Then
                MsgBox("No Items Selected", MsgBoxStyle.OkOnly, _
                         "MediCalc - CYVELOR Tech")
                Exit Try
            Else
                ' value holds the selected ID for the Case Else branch, which uses it to read the
                ' tbMain row again.
                value = lstMain.SelectedValue.ToString
            End If

            If Len(Trim(cbGroup.Text)) = 0 Then
                ' The button pressed is ignored; OK and Cancel both just leave the handler.
                MsgBox("Group is not Selected", MsgBoxStyle.OkCancel, _
                         "MediCalc - CYVELOR Tech")
                Exit Try
            End If

            Dim idvalue As String
            idvalue = lstMain.SelectedValue.ToString
            ' The Case labels are numbers, so the ID string is compared numerically and "1005"
            ' matches Case 1005. An ID that is not a number raises a conversion error, which ends
            ' the handler through the empty Catch.
            Select Case idvalue

                ' IDs 1005, 1004, 1003 and 992 share ClinicalCalcForm and differ only in captions
                ' and in how many extra field pairs they make visible. GlVal is set before the
                ' form is created, and the captions are applied after Show.
                Case 1005
                    GlVal = 1005
                    Dim frm443 As New ClinicalCalcForm
                    frm443.Show()
                    frm443.Text = "Survey Sample Size - MediCalc"
                    frm443.lblTitle.Text = "Survey Sample Size"
                    frm443.lblvalues1.Text = "ConfLevel"
                    frm443.lblvalues2.Text = "ConfInterval (%)"
                    frm443.lblvalues3.Text = "SampleSize"

                Case 1004
                    GlVal = 1004
                    Dim frm443 As New ClinicalCalcForm
                    frm443.Show()
                    ' 1004 and 1003 add one pair, lblvalues4 with txtValues3, to the three
                    ' captions that 1005 uses.
                    frm443.lblvalues4.Visible = True
                    frm443.txtValues3.Visible = True
                    frm443.Text = "Schwartz Estimate - CRCL - MediCalc"
                    frm443.lblTitle.Text = "Schwartz Estimate - CRCL"
                    frm443.lblvalues1.Text = "proportionality constant"
                    frm443.lblvalues2.Text = "Serum Creatinine (mg/dl)"
                    frm443.lblvalues4.Text = "Height(cm)"
                    frm443.lblvalues3.Text = "CrCl (ml/min)"

                Case 1003
                    GlVal = 1003
                    Dim frm443 As New ClinicalCalcForm
                    frm443.Show()
                    frm443.lblvalues4.Visible = True
                    frm443.txtValues3.Visible = True
                    frm443.Text = "Reticulocyte Production Index - MediCalc"
                    frm443.lblTitle.Text = "Reticulocyte Production Index"
                    frm443.lblvalues1.Text = "Maturation"
                    frm443.lblvalues2.Text = "Hct (%)"
                    frm443.lblvalues4.Text = "Retic (%)"
                    frm443.lblvalues3.Text = "RPI"

                Case 992
                    GlVal = 992
                    Dim frm443 As New ClinicalCalcForm
                    frm443.Show()
                    ' 992 adds two pairs, lblvalues4/txtValues3 and lblvalues5/txtValues4, giving
                    ' five captions in all.
                    frm443.lblvalues4.Visible = True
                    frm443.txtValues3.Visible = True
                    frm443.lblvalues5.Visible = True
                    frm443.txtValues4.Visible = True
                    frm443.Text = "Blood loss - Maximum Allowable - MediCalc"
                    frm443.lblTitle.Text = "Blood loss - Maximum Allowable"
                    frm443.lblvalues1.Text = "average blood volume"
                    frm443.lblvalues2.Text = "Weight (kg)"
                    frm443.lblvalues4.Text = "Current Hct (%)"
                    frm443.lblvalues3.Text = "Estimated blood volume (ml)"
                    frm443.lblvalues5.Text = "Allowable blood loss (ml)"
                ' IDs 991, 990, 996, 1002, 999 and 1001 open their own forms. Apart from GlVal,
                ' nothing on those forms is set from here.
                Case 991
                    GlVal = 991
                    Dim frm441 As New BloodAlcoholForm
                    frm441.Show()
                Case 990
                    GlVal = 990
                    Dim frm442 As New frmMed2
                    frm442.Show()
                    '3 standar not using the standard layout
                Case 996
                    GlVal = 996
                    Dim frm445 As New GfrCalculatorForm
                    frm445.Show()
                Case 1002
                    GlVal = 1002
                    Dim frm444 As New PeldScoreForm
                    frm444.Show()
                Case 999
                    GlVal = 999
                    Dim frm446 As New frmkappa
                    frm446.Show()
                Case 1001
                    GlVal = 1001
                    Dim frm447 As New frmAuto1
                    frm447.Show()
                ' 1010 and 1012 both use frmInsulin and make visible only the controls each layout
                ' needs. 1010 shows two input captions and four outputs (lblValO1 to lblValO4 with
                ' txtValOP0 to txtValOP3). 1012 shows five input captions and a single output.
                Case 1010
                    GlVal = 1010
                    Dim frm1010 As New frmInsulin
                    frm1010.Show()
                    frm1010.lblValues1.Visible = True
                    frm1010.lblValues2.Visible = True
                    frm1010.cboval0.Visible = True
                    frm1010.txtValues0.Visible = True
                    frm1010.lblValO1.Visible = True
                    frm1010.lblValO2.Visible = True
                    frm1010.lblValO3.Visible = True
                    frm1010.lblValO4.Visible = True
                    frm1010.txtValOP0.Visible = True
                    frm1010.txtValOP1.Visible = True
                    frm1010.txtValOP2.Visible = True
                    frm1010.txtValOP3.Visible = True
                    frm1010.Text = "Initial insulin requirements - MediCalc"
                    frm1010.Label1.Text = "Initial insulin requirements"
                    frm1010.lblTitle.Text = "Initial insulin requirements"
                    frm1010.lblValues1.Text = "Insulin Type"
                    frm1010.lblValues2.Text = "Insulin dose(units/day)"
                    frm1010.lblValO1.Text = "Basal rate(units/hour)"
                    frm1010.lblValO2.Text = "Pre-meal Bolus(units)"
                    frm1010.lblValO3.Text = "Decreased blood glucose(mg/dl)"
                    frm1010.lblValO4.Text = "carbohydrate (grams)"

                Case 1012
                    GlVal = 1012
                    Dim frm1012 As New frmInsulin
                    frm1012.Show()
                    frm1012.lblValues1.Visible = True
                    frm1012.lblValues2.Visible = True
                    frm1012.lblValues3.Visible = True
                    frm1012.lblValues4.Visible = True
                    frm1012.lblValues5.Visible = True
                    frm1012.cboval0.Visible = True
                    frm1012.txtValues0.Visible = True
                    frm1012.txtValues1.Visible = True
                    frm1012.txtValues2.Visible = True
                    frm1012.txtValues3.Visible = True
                    frm1012.lblValO1.Visible = True
                    frm1012.txtValOP0.Visible = True
                    frm1012.Text = "Premeal Insulin Bolus - MediCalc"
                    frm1012.Label1.Text = "Premeal Insulin Bolus"
                    frm1012.lblTitle.Text = "Premeal Insulin Bolus"
                    frm1012.lblValues1.Text = "Insulin Type"
                    frm1012.lblValues2.Text = "Total daily insulin dose"
                    frm1012.lblValues3.Text = "Premeal blood sugar(mg/dl)"
                    frm1012.lblValues4.Text = "Target blood sugar(mg/dl)"
                    frm1012.lblValues5.Text = "carbohydrate to be eaten(grams)"
                    frm1012.lblValO1.Text = "Bolus to give(units)"
                Case Else

                    ' Any other ID is laid out in frmFormulaDisp1 from its tbMain row. strformName
                    ' is "a" while the units are loaded and becomes "b" once the display form has
                    ' been created.
                    strUnitsCSV = ""
                    strformName = "a"
                    Dim strUnitID As String

                    rec1 = New InTheHand.AdoceNet.Recordset
                    rec1.Open("select * from tbMain where ID =  '" & Replace(value, "'", "''") & "'", con)

                    ' Column 37 holds the comma-separated unit IDs. Their order decides which
                    ' arrUnitID and arrUnitName slot each unit lands in, and the captions below
                    ' read those slots.
                    strUnitsCSV = CType(rec1.Fields(37).Value, String)
                    rec1.Close()


                    Dim x As Integer
                    Dim temp As String
                    x = 1

                    z = 0
                    ' A trailing comma is appended so the last ID is also ended by a comma;
                    ' without it the final token would never be stored.
                    strUnitsCSV = strUnitsCSV + ","

                    ' Scans one character at a time, building strUnitID until a comma and then
                    ' filling slot z. For example, "3,9999,7" becomes "3,9999,7,". Slot 0 gets
                    ' unit 3 and its UName, slot 1 is skipped, slot 2 gets unit 7, and z ends at
                    ' 3.
                    Do While x <= Len(Trim(strUnitsCSV))

                        temp = Mid(strUnitsCSV, x, 1)

                        If temp = "," Then
                            ' 9999 marks a position with no unit. z still advances so later IDs
                            ' keep their positions, but that slot's ID and name are not written.
                            If strUnitID = "9999" Then
                                z = z + 1
                                x = x + 1
                                strUnitID = ""

                            Else
                                arrUnitID(z) = CType(strUnitID, Long)
                                rec2 = New InTheHand.AdoceNet.Recordset
                                ' The explicit column list makes Fields(1) the unit's UName. One
                                ' lookup is made per stored ID.
                                rec2.Open("Select UID,UName from tbUnits where UID = '" & Replace(strUnitID, "'", "''") & "' ", con)


                                arrUnitName(z) = CType(rec2.Fields(1).Value, String)
                                rec2.Close()
                                z = z + 1
                                x = x + 1
                                strUnitID = ""
                            End If

                        Else
                            ' strUnitID starts unset, and VB string concatenation treats Nothing
                            ' as empty, so the first character begins the token.
                            strUnitID = strUnitID + Mid(strUnitsCSV, x, 1)
                            x = x + 1

                        End If
                    Loop


                    Dim frmd01 As New frmFormulaDisp1
                    frmd01.Show()
                    'Assign Units in their textboxes
                    rec3 = New InTheHand.AdoceNet.Recordset
                    ' Reads the same tbMain row again for layout. Column 2 fills the title labels,
                    ' columns 5 to 12 name up to eight inputs, columns 21 to 28 name up to eight
                    ' outputs, and column 3 gives DropIndex.
                    rec3.Open("Select * from tbMain where ID = '" & Replace(value, "'", "''") & "'", con)
                    Dim DropIndex As Integer
                    ' DropIndex is the first arrUnitName slot the outputs read, while inputs
                    ' always read slots 0 to 7. With DropIndex 3, output 1 shows slot 3's unit and
                    ' output 2 shows slot 4's.
                    DropIndex = CType(rec3.Fields(3).Value, Integer)

                    strformName = "b"
                    lngColNo = 0
                    frmd01.lblTitle.Text = CType(rec3.Fields(2).Value, String)
                    frmd01.Label1.Text = CType(rec3.Fields(2).Value, String)

                    ' Module2.x becomes 351 when column 3 is at most 3 and 117 otherwise; the two
                    ' later branches give the same value.
                    If CType(rec3.Fields(3).Value, Integer) <= 3 Then
                        Module2.x = 351
                    ElseIf CType(rec3.Fields(3).Value, Integer) <= 6 Then
                        Module2.x = 117
                    Else
                        Module2.x = 117
                    End If


                    ' Every input, output and button is hidden and every text cleared first, so
                    ' only the rows whose names are filled in below appear.
                    frmd01.txtValues1.Visible = False
                    frmd01.txtValues2.Visible = False
                    frmd01.txtValues3.Visible = False
                    frmd01.txtValues4.Visible = False
                    frmd01.txtValues5.Visible = False
                    frmd01.txtValues6.Visible = False
                    frmd01.txtValues7.Visible = False
                    frmd01.txtValues8.Visible = False


                    frmd01.lblValues1.Visible = False
                    frmd01.lblValues2.Visible = False
                    frmd01.lblValues3.Visible = False
                    frmd01.lblValues4.Visible = False
                    frmd01.lblValues5.Visible = False
                    frmd01.lblValues6.Visible = False
                    frmd01.lblValues7.Visible = False
                    frmd01.lblValues8.Visible = False

                    frmd01.txtValOP1.Visible = False
                    frmd01.txtValOP2.Visible = False
                    frmd01.txtValOP3.Visible = False
                    frmd01.txtValOP4.Visible = False
                    frmd01.txtValOP5.Visible = False
                    frmd01.txtValOP6.Visible = False
                    frmd01.txtValOP7.Visible = False
                    frmd01.txtValOP8.Visible = False
                    frmd01.Butfrmd1.Visible = False
                    frmd01.Butfrmd2.Visible = False
                    frmd01.Butfrmd3.Visible = False
                    frmd01.Butfrmd4.Visible = False
                    frmd01.Butfrmd5.Visible = False
                    frmd01.Butfrmd6.Visible = False
                    frmd01.Butfrmd7.Visible = False
                    frmd01.Butfrmd8.Visible = False


                    frmd01.lblValO1.Visible = False
                    frmd01.lblValO2.Visible = False
                    frmd01.lblValO3.Visible = False
                    frmd01.lblValO4.Visible = False
                    frmd01.lblValO5.Visible = False
                    frmd01.lblValO6.Visible = False
                    frmd01.lblValO7.Visible = False
                    frmd01.lblValO8.Visible = False

                    frmd01.txtValues1.Text = ""
                    frmd01.txtValues2.Text = ""
                    frmd01.txtValues3.Text = ""
                    frmd01.txtValues4.Text = ""
                    frmd01.txtValues5.Text = ""
                    frmd01.txtValues6.Text = ""
                    frmd01.txtValues7.Text = ""
                    frmd01.txtValues8.Text = ""

                    frmd01.txtValOP1.Text = ""
                    frmd01.txtValOP2.Text = ""
                    frmd01.txtValOP3.Text = ""
                    frmd01.txtValOP4.Text = ""
                    frmd01.txtValOP5.Text = ""
                    frmd01.txtValOP6.Text = ""
                    frmd01.txtValOP7.Text = ""
                    frmd01.txtValOP8.Text = ""

                    frmd01.lblValO1.Text = ""
                    frmd01.lblValO2.Text = ""
                    frmd01.lblValO3.Text = ""
                    frmd01.lblValO4.Text = ""
                    frmd01.lblValO5.Text = ""
                    frmd01.lblValO6.Text = ""
                    frmd01.lblValO7.Text = ""
                    frmd01.lblValO8.Text = ""

                    frmd01.lblValues1.Text = ""
                    frmd01.lblValues2.Text = ""
                    frmd01.lblValues3.Text = ""
                    frmd01.lblValues4.Text = ""
                    frmd01.lblValues5.Text = ""
                    frmd01.lblValues6.Text = ""
                    frmd01.lblValues7.Text = ""
                    frmd01.lblValues8.Text = ""

                    I = 0

                    ' A DBNull or empty column gives an empty string, which VB treats as equal to
                    ' Nothing, so that input stays hidden. A name between 26 and 49 trimmed
                    ' characters long gets a label height of 28. The caption is the name followed
                    ' by the slot's unit in brackets. For example, "Dose" with unit "mg" shows
                    ' "Dose (mg)", and a slot left Nothing shows "Dose ()".
                    If rec3.Fields(5).Value.ToString <> Nothing Then

                        If Len(Trim(CType(rec3.Fields(5).Value, String))) > 25 And Len(Trim(CType(rec3.Fields(5).Value, String))) < 50 Then
                            frmd01.lblValues1.Height = 28
                        End If
                        frmd01.lblValues1.Text = rec3.Fields(5).Value & " (" & arrUnitName(0) & ")"

                        frmd01.lblValues1.Visible = True
                        frmd01.txtValues1.Visible = True
                        frmd01.Butfrmd1.Visible = True
                    End If

                    If rec3.Fields(6).Value.ToString <> Nothing Then
                        If Len(Trim(CType(rec3.Fields(6).Value, String))) > 25 And Len(Trim(CType(rec3.Fields(6).Value, String))) < 50 Then
                            frmd01.lblValues2.Height = 28
                        End If
                        frmd01.lblValues2.Text = rec3.Fields(6).Value & " (" & arrUnitName(1) & ")"
                        frmd01.lblValues2.Visible = True
                        frmd01.txtValues2.Visible = True
                        frmd01.Butfrmd2.Visible = True
                    End If

                    If rec3.Fields(7).Value.ToString <> Nothing Then
                        If Len(Trim(CType(rec3.Fields(7).Value, String))) > 25 And Len(Trim(CType(rec3.Fields(7).Value, String))) < 50 Then
                            frmd01.lblValues3.Height = 28
                        End If
                        frmd01.lblValues3.Text = rec3.Fields(7).Value & " (" & arrUnitName(2) & ")"
                        frmd01.lblValues3.Visible = True
                        frmd01.txtValues3.Visible = True
                        frmd01.Butfrmd3.Visible = True
                    End If

                    If rec3.Fields(8).Value.ToString <> Nothing Then
                        If Len(Trim(CType(rec3.Fields(8).Value, String))) > 25 And Len(Trim(CType(rec3.Fields(8).Value, String))) < 50 Then
                            frmd01.lblValues4.Height = 28
                        End If
                        frmd01.lblValues4.Text = rec3.Fields(8).Value & " (" & arrUnitName(3) & ")"
                        frmd01.lblValues4.Visible = True
                        frmd01.txtValues4.Visible = True
                        frmd01.Butfrmd4.Visible = True
                    End If

                    If rec3.Fields(9).Value.ToString <> Nothing Then

                        If Len(Trim(CType(rec3.Fields(9).Value, String))) > 25 And Len(Trim(CType(rec3.Fields(9).Value, String))) < 50 Then
                            frmd01.lblValues5.Height = 28
                        End If
                        frmd01.lblValues5.Text = rec3.Fields(9).Value & " (" & arrUnitName(4) & ")"
                        frmd01.lblValues5.Visible = True
                        frmd01.txtValues5.Visible = True
                        frmd01.Butfrmd5.Visible = True
                    End If

                    ' The sixth input has no length check, so its label keeps its designed height
                    ' whatever the name's length.
                    If rec3.Fields(10).Value.ToString <> Nothing Then
                        frmd01.lblValues6.Text = rec3.Fields(10).Value & " (" & arrUnitName(5) & ")"
                        frmd01.lblValues6.Visible = True
                        frmd01.txtValues6.Visible = True
                        frmd01.Butfrmd6.Visible = True
                    End If

                    If rec3.Fields(11).Value.ToString <> Nothing Then
                        If Len(Trim(CType(rec3.Fields(11).Value, String))) > 25 And Len(Trim(CType(rec3.Fields(11).Value, String))) < 50 Then
                            frmd01.lblValues7.Height = 28
                        End If
                        frmd01.lblValues7.Text = rec3.Fields(11).Value & " (" & arrUnitName(6) & ")"
                        frmd01.lblValues7.Visible = True
                        frmd01.txtValues7.Visible = True
                        frmd01.Butfrmd7.Visible = True
                    End If

                    If rec3.Fields(12).Value.ToString <> Nothing Then
                        If Len(Trim(CType(rec3.Fields(12).Value, String))) > 25 And Len(Trim(CType(rec3.Fields(12).Value, String))) < 50 Then
                            frmd01.lblValues8.Height = 28
                        End If
                        frmd01.lblValues8.Text = rec3.Fields(12).Value & " (" & arrUnitName(7) & ")"
                        frmd01.lblValues8.Visible = True
                        frmd01.txtValues8.Visible = True
                        frmd01.Butfrmd8.Visible = True
                    End If


                    'Assign first property text to 1st valoutput,,,,2nd to second, and so on

                    If rec3.Fields(21).Value.ToString <> Nothing Then

                        ' Outputs follow the same empty-column rule, but they get no height change
                        ' and no button. Their units come from slot DropIndex onward.
                        frmd01.lblValO1.Text = rec3.Fields(21).Value & " (" & arrUnitName(DropIndex) & ")"

                        frmd01.lblValO1.Visible = True
                        frmd01.txtValOP1.Visible = True
                    End If

                    If rec3.Fields(22).Value.ToString <> Nothing Then
                        frmd01.lblValO2.Text = rec3.Fields(22).Value & " (" & arrUnitName(DropIndex + 1) & ")"

                        frmd01.lblValO2.Visible = True
                        frmd01.txtValOP2.Visible = True
                    End If

                    If rec3.Fields(23).Value.ToString <> Nothing Then
                        frmd01.lblValO3.Text = rec3.Fields(23).Value & " (" & arrUnitName(DropIndex + 2) & ")"

                        frmd01.lblValO3.Visible = True
                        frmd01.txtValOP3.Visible = True
                    End If

                    If rec3.Fields(24).Value.ToString <> Nothing Then
                        frmd01.lblValO4.Text = rec3.Fields(24).Value & " (" & arrUnitName(DropIndex + 3) & ")"

                        frmd01.lblValO4.Visible = True
                        frmd01.txtValOP4.Visible = True
                    End If


                    If rec3.Fields(25).Value.ToString <> Nothing Then
                        frmd01.lblValO5.Text = rec3.Fields(25).Value & " (" & arrUnitName(DropIndex + 4) & ")"

                        frmd01.lblValO5.Visible = True
                        frmd01.txtValOP5.Visible = True
                    End If

                    If rec3.Fields(26).Value.ToString <> Nothing Then
                        frmd01.lblValO6.Text = rec3.Fields(26).Value & " (" & arrUnitName(DropIndex + 5) & ")"

                        frmd01.lblValO6.Visible = True
                        frmd01.txtValOP6.Visible = True
                    End If

                    If rec3.Fields(27).Value.ToString <> Nothing Then
                        frmd01.lblValO7.Text = rec3.Fields(27).Value & " (" & arrUnitName(DropIndex + 6) & ")"
                        frmd01.lblValO7.Visible = True
                        frmd01.txtValOP7.Visible = True
                    End If


                    If rec3.Fields(28).Value.ToString <> Nothing Then
                        frmd01.lblValO8.Text = rec3.Fields(28).Value & " (" & arrUnitName(DropIndex + 7) & ")"
                        frmd01.lblValO8.Visible = True
                        frmd01.txtValOP8.Visible = True
                    End If

                    rec3.Close()

                    'Re-Initialize 
                    z = 0
                    ' Clears slots 0 to 16 after the display is built, so the arrays need at least
                    ' 17 elements. This keeps a 9999 slot in the next launch from showing a unit
                    ' left over from this one. An error earlier in this branch skips the reset.
                    Do
                        arrUnitName(z) = Nothing
                        arrUnitID(z) = 0
                        z = z + 1

                    Loop While z <= 16

            End Select

        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Returns -1 when Dir finds a file matching sFileName and 0 otherwise, since True and False
    ''' convert to -1 and 0 for the Integer result. On Error Resume Next lets a failing Dir fall
    ''' through to the second test. Dir accepts patterns, so a wildcard name returns -1 when any
    ''' file matches.
    ''' </summary>
    Function FileExists(ByVal sFileName As String) As Integer
        On Error Resume Next
        Dim k As Integer
        If Dir(sFileName) <> "" Then
            FileExists = True
            k = Len(sFileName)
        Else
            FileExists = False
        End If
        k = Len(sFileName)
        ' = binds tighter than Or, so this reads Err.Number Or (k = 0). A nonzero error code or an
        ' empty name forces 0; for example, "" gives 0 whatever the first Dir returned.
        If Err.Number Or k = 0 Then
            FileExists = False
        ElseIf Dir(sFileName) <> "" Then
            FileExists = True
        End If
    End Function

    ''' <summary>
    ''' Keeps lblDisplay in step with the list. cmdLaunch tests that label to decide whether a
    ''' calculator is selected.
    ''' </summary>
    Private Sub lstMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMain.SelectedIndexChanged
        Dim obj As String
        ' A group with no calculators leaves the list empty, with no selected value.
        If lstMain.SelectedValue Is Nothing Then
            lblDisplay.Text = ""
            Exit Sub
        End If
        obj = lstMain.SelectedValue.ToString

        ' The row comes from tbConstMenu only when flap converts to 5, which also sets
        ' bytCntrIndex to 2. Otherwise it comes from tbMain, and in both cases Fields(2) of the
        ' matched row fills lblDisplay.
        If CType(flap, Double) <> 5 Then
            rec1 = New InTheHand.AdoceNet.Recordset
            rec1.Open("select * from tbMain where ID =  '" & Replace(obj, "'", "''") & "'", con)
            lblDisplay.Text = rec1.Fields(2).ToString
        Else
            rec1 = New InTheHand.AdoceNet.Recordset
            rec1.Open("select * from tbConstMenu where ID =  '" & Replace(obj, "'", "''") & "'", con)
            lblDisplay.Text = rec1.Fields(2).ToString
            bytCntrIndex = 2

        End If
        rec1.Close()

    End Sub

    ''' <summary>
    ''' Opens frmNew and resets its fields after Show, so whatever its own loading put there is
    ''' replaced. The two value boxes are emptied, the unit list cleared and the property box given
    ''' a prompt.
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        flap11 = "1"

        Dim frmN As New frmNew
        frmN.Show()
        frmN.txtUnitValue.Text = ""
        frmN.txtValue.Text = ""
        frmN.cbProperty.Text = "Select a Property"
        frmN.cbUnit.Items.Clear()
    End Sub

    ''' <summary>
    ''' flap11 is set before the form is created, as in every handler here that opens a window.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        flap11 = "1"
        Dim frmO As New frmoption
        frmO.Show()
    End Sub

    ''' <summary>
    ''' Opens the unit converter, then empties its input and output boxes and both unit lists and
    ''' sets a prompt in the property box.
    ''' </summary>
    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        flap11 = "1"

        Dim frmCu As New frmUnitConvert
        frmCu.Show()
        frmCu.txtInput.Text = ""
        frmCu.txtOutput.Text = ""
        frmCu.lstUnitFrm.Items.Clear()
        frmCu.lstUnitTo.Items.Clear()
        frmCu.cbProperty.Text = " Select a Property"
    End Sub

    ''' <summary>
    ''' Exits the whole application when this form loses activation while flap11 is "0", that is,
    ''' when focus moves away without one of this form's handlers having opened a window. Converting
    ''' to Double compares numerically, so "0" and the 0 stored by Activated both count.
    ''' </summary>
    Private Sub frmMain_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate

        If CType(flap11, Double) = 0 Then
            Application.Exit()

        End If


    End Sub

    ''' <summary>
    ''' Exits directly, whatever flap11 holds.
    ''' </summary>
    Private Sub MenuItem4_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Application.Exit()

    End Sub

    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' The Integer 0 is stored as the string "0", which re-enables the exit in
        ' frmMain_Deactivate each time this form returns to the front.
        flap11 = 0
    End Sub

    Private Sub MenuItem8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        flap11 = "1"
        ' strformName is set to "a" before frmHelp is created, and the title is set before Show.
        strformName = "a"
        Dim frmh As New frmHelp
        frmh.LblTitle.Text = "Main Menu"
        frmh.Show()
    End Sub

    Private Sub MenuItem7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        flap11 = "1"

        Dim frmh As New frmAbout
        frmh.Show()
    End Sub


    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        flap11 = "1"
    End Sub

    ''' <summary>
    ''' Opens frmMxCalc after setting the guard, so the deactivation this causes does not close the
    ''' application.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        flap11 = "1"

        Dim frmh As New frmMxCalc
        frmh.Show()
    End Sub
End Class
