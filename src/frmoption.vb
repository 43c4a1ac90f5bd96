' Lets the user move database rows between a visible list and a hidden list by setting their DF
' flag to '0' or '1', in one of two modes chosen by radio buttons. In property mode rows come from
' tbProperty; in unit mode a property combo box picks which tbUnits rows are shown. The lists are
' filled through data adapters on con1, while the hide and show buttons write through the shared
' recordset rec1 on con. After each write, the mode's fill handler is called again so both lists
' reflect the new flags. bytflgIndex records the current mode, and each button reads it to decide
' which table to update.
Option Strict Off
Option Explicit On
Imports InTheHand.Data.Adoce
Imports InTheHand.AdoceNet
Public Class frmoption

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Current mode: 3 while property rows are listed and 0 while unit rows are listed. The radio
    ''' handlers set it, and the four buttons branch on it.
    ''' </summary>
    Private bytflgIndex As Byte
    Private i As Integer

    Private Sub frmoption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Load Properties
        rButProperty.Enabled = True
        rButProperty.Checked = True
        ' The handler is called directly so the lists are filled even if setting Checked raises no
        ' CheckedChanged event; if the event does fire, the lists are simply loaded twice.
        rButProperty_CheckedChanged(sender, e)
        cbProperty1.Visible = False
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        strformName = "e"
        Dim Fhelp As New frmHelp
        Fhelp.LblTitle.Text = "Options"
        ' Showing the help form deactivates this form, so frmoption_Deactivate closes it unless
        ' blnMsgBox is True.
        Fhelp.Show()
    End Sub

    Private Sub cbProperty1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbProperty1.SelectedIndexChanged
        'To Populate Units for Selected property :: use Property ID
        Dim strUID As String
        ' The combo's ValueMember is PropId, so this is the selected property's id, not a unit id,
        ' despite the variable name.
        strUID = cbProperty1.SelectedValue.ToString
        ' In property mode this handler only moves focus; it fills the lists only while the unit
        ' radio button is checked.
        If rbutUnit.Checked Then
            ' The property id goes through NormalizeUnitId first, so some properties list the
            ' units of another property id (for example "1111" queries units of "1015").
            Dim da As New AdoceDataAdapter("select * from tbUnits  where PropID='" & Replace(NormalizeUnitId(strUID), "'", "''") & "' and DF='0'", con1)
            Dim da1 As AdoceDataAdapter
            Dim ds As New DataSet("tbl_Category")
            da.Fill(ds, "tbl_Category")
            VisibleList.DataSource = ds.Tables("tbl_Category")
            VisibleList.DisplayMember = "UName"
            VisibleList.ValueMember = "UID"
            ' Both lists use the same PropID filter and differ only in DF, so each unit row
            ' appears in exactly one of them.
            da1 = New AdoceDataAdapter("select * from tbUnits  where PropID='" & Replace(NormalizeUnitId(strUID), "'", "''") & "' and DF='1'", con1)
            Dim ds1 As New DataSet("tbl_Category")
            da1.Fill(ds1, "tbl_Category")
            HiddenList.DataSource = ds1.Tables("tbl_Category")
            HiddenList.DisplayMember = "UName"
            HiddenList.ValueMember = "UID"

        End If

        Label1.Focus()

    End Sub

    Private Sub cmdHideSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHideSel.Click
        Dim strID As String
        Try
            If bytflgIndex = 3 Then 'property
                ' If nothing is selected, SelectedValue is Nothing and ToString throws; the Catch
                ' turns that into the NoData message.
                strID = VisibleList.SelectedValue.ToString
                rec1 = New Recordset
                rec1.Open("select * from tbProperty where PropID='" & Replace(strID, "'", "''") & "'", con, LockType.Optimistic, CommandType.Text)
                ' The field is written by position because the query is select *. For the row to
                ' move lists, this position must be the DF column that the list queries filter on.
                rec1.Fields(2).Value = "1"
                rec1.Update()
                rec1.Close()
                ' Rebinding reloads both lists from the database, so the row shows up in
                ' HiddenList.
                rButProperty_CheckedChanged(sender, e)
            End If
            If bytflgIndex = 0 Then 'unit
                strID = VisibleList.SelectedValue.ToString
                rec1 = New Recordset
                rec1.Open("select * from tbUnits where UID='" & Replace(strID, "'", "''") & "'", con, LockType.Optimistic, CommandType.Text)
                ' tbUnits uses position 4 for the same flag, and the refresh call rebuilds the
                ' unit lists for the current combo selection.
                rec1.Fields(4).Value = "1"
                rec1.Update()
                rec1.Close()
                cbProperty1_SelectedIndexChanged(sender, e)
            End If
        Catch
            NoData()
        End Try

    End Sub

    Private Sub cmdShowSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowSel.Click
        Dim strID1 As String
        Try
            If bytflgIndex = 3 Then
                ' Reads from HiddenList because this button makes a hidden row visible again by
                ' writing "0".
                strID1 = HiddenList.SelectedValue.ToString
                rec1 = New Recordset
                rec1.Open("select * from tbProperty where PropID='" & Replace(strID1, "'", "''") & "'", con, LockType.Optimistic, CommandType.Text)
                rec1.Fields(2).Value = "0"
                rec1.Update()
                rec1.Close()
                rButProperty_CheckedChanged(sender, e)
            End If
            If bytflgIndex = 0 Then
                strID1 = HiddenList.SelectedValue.ToString()
                rec1 = New Recordset
                rec1.Open("select * from tbUnits where UID='" & Replace(strID1, "'", "''") & "'", con, LockType.Optimistic, CommandType.Text)
                rec1.Fields(4).Value = "0"
                rec1.Update()
                rec1.Close()
                cbProperty1_SelectedIndexChanged(sender, e)
            End If
        Catch
            NoData()
        End Try

    End Sub

    Private Sub cmdHideAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHideAll.Click
        Dim strID3 As String
        Try
            If bytflgIndex = 3 Then
                rec1 = New Recordset
                rec1.Open("select * from tbProperty ", con, LockType.Optimistic, CommandType.Text)
                ' Each row is updated and saved one at a time; on an empty table the loop body
                ' never runs and the lists are just reloaded.
                While Not rec1.EOF
                    rec1.Fields(2).Value = "1"
                    rec1.Update()
                    rec1.MoveNext()
                End While
                rec1.Close()
                rButProperty_CheckedChanged(sender, e)

            End If
            If bytflgIndex = 0 Then
                ' Option Strict Off lets the Object value become a String here. As in the list
                ' lookup, this id is passed through NormalizeUnitId.
                strID3 = cbProperty1.SelectedValue()
                rec1 = New Recordset
                rec1.Open("select * from tbUnits where PropID= '" & Replace(NormalizeUnitId(strID3), "'", "''") & "'", con, LockType.Optimistic, CommandType.Text)
                While Not rec1.EOF
                    rec1.Fields(4).Value = "1"
                    rec1.Update()
                    rec1.MoveNext()
                End While
                rec1.Close()
                cbProperty1_SelectedIndexChanged(sender, e)
            End If
        Catch
            NoData()
        End Try


    End Sub

    Private Sub cmdShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowAll.Click
        Dim strID2 As String
        Try
            If bytflgIndex = 3 Then

                rec1 = New Recordset
                rec1.Open("select * from tbProperty ", con, LockType.Optimistic, CommandType.Text)
                While Not rec1.EOF
                    rec1.Fields(2).Value = "0"
                    rec1.Update()
                    rec1.MoveNext()
                End While
                rec1.Close()
                rButProperty_CheckedChanged(sender, e)
            End If
            If bytflgIndex = 0 Then
                ' As in cmdHideAll, the Object value is converted to String implicitly, and it is
                ' Nothing if the combo has no selection.
                strID2 = cbProperty1.SelectedValue()
                rec1 = New Recordset
                rec1.Open("select * from tbUnits where PropID= '" & Replace(NormalizeUnitId(strID2), "'", "''") & "'", con, LockType.Optimistic, CommandType.Text)
                While Not rec1.EOF
                    rec1.Fields(4).Value = "0"
                    rec1.Update()
                    rec1.MoveNext()
                End While
                rec1.Close()
                cbProperty1_SelectedIndexChanged(sender, e)

            End If
        Catch
            NoData()
        End Try

    End Sub
    Private Sub rButProperty_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rButProperty.CheckedChanged
        cbProperty1.Visible = False
        bytflgIndex = 3
        Dim da As AdoceDataAdapter
        Dim dsMain As DataSet
        ' Reads use con1 through adapters, while writes use con through rec1, so both connections
        ' must see the same tables for a refresh to show the changes.
        da = New AdoceDataAdapter("Select * From tbProperty where DF='0'", con1)
        dsMain = New DataSet("tbl_Category")
        da.Fill(dsMain, "tbl_Category")
        VisibleList.DataSource = dsMain.Tables("tbl_Category")
        VisibleList.DisplayMember = "TypeName"
        VisibleList.ValueMember = "PropId"
        Dim da1 As AdoceDataAdapter
        Dim dsMain1 As DataSet
        da1 = New AdoceDataAdapter("Select * From tbProperty where DF='1'", con1)
        ' Each list gets its own DataSet, so the two bindings never share a table.
        dsMain1 = New DataSet("tbl_Category")
        da1.Fill(dsMain1, "tbl_Category")
        HiddenList.DataSource = dsMain1.Tables("tbl_Category")
        HiddenList.DisplayMember = "TypeName"
        HiddenList.ValueMember = "PropId"


    End Sub

    Private Sub rbutUnit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbutUnit.CheckedChanged

        ' The flag is set before the combo is bound, because binding raises SelectedIndexChanged,
        ' which fills the unit lists.
        bytflgIndex = 0
        cbProperty1.Visible = True

        ShowMsgBox("Select a Property from the list Below", , "MxCalc - Example Labs")
        Dim da As AdoceDataAdapter
        Dim dsMain As DataSet
        ' There is no DF filter here, so hidden properties can still be picked to manage their
        ' units.
        da = New AdoceDataAdapter("Select * From tbProperty", con1)
        dsMain = New DataSet("tbl_Category")
        da.Fill(dsMain, "tbl_Category")
        ' DisplayMember and ValueMember are set before DataSource, so when binding raises
        ' SelectedIndexChanged, SelectedValue already yields PropId rather than a row object.
        cbProperty1.DisplayMember = "TypeName"
        cbProperty1.ValueMember = "PropId"
        cbProperty1.DataSource = dsMain.Tables("tbl_Category")
    End Sub
    ''' <summary>
    ''' Maps certain ids to a fixed replacement and returns every other id unchanged: "1040" or
    ''' "1111" gives "1015", "1090" gives "1022", and "1015" stays "1015".
    ''' </summary>
    Public Function NormalizeUnitId(ByVal strUID As String) As String
        'Search For Property id of selected UnitId
        If strUID = "1040" Or strUID = "1111" Then
            Return "1015"
        ElseIf strUID = "1109" Or strUID = "1020" Then
            Return "1012"
        ElseIf strUID = "1023" Or strUID = "1024" Or strUID = "1056" Or strUID = "1064" Or strUID = "1141" Then
            Return "1021"
        ElseIf strUID = "1127" Then
            Return "1114"
        ElseIf strUID = "1090" Then
            Return "1022"
        Else
            Return strUID
        End If

    End Function
    ''' <summary>
    ''' Shared failure message used by all four buttons' Catch blocks.
    ''' </summary>
    Public Sub NoData()
        ShowMsgBox("No Data For This Operation")
    End Sub
    Private Sub frmoption_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' Closes the form whenever it loses activation, except while blnMsgBox is True, so a
        ' deactivation that happens while that flag is set leaves the form open.
        If Not blnMsgBox Then Close()
    End Sub
End Class
