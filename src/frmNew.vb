''' <summary>
''' Tools > New: adds a unit of the user's own to a property, sized by a unit it already has.
''' </summary>
Public Class frmNew

    ''' <summary>
    ''' The UValue of each unit in cbUnit, in list order.
    ''' </summary>
    Private dblUValues As New List(Of Double)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub frmNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BindShownProperties(cbProperty)
    End Sub

    Private Sub cbProperty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbProperty.SelectedIndexChanged
        cbUnit.Items.Clear()
        If cbProperty.SelectedIndex >= 0 Then
            dblUValues = ListShownUnits(cbProperty.SelectedValue, cbUnit.Items)
        End If
    End Sub

    ''' <summary>
    ''' One new unit is txtValue of the unit picked in cbUnit, so its UValue is that unit's times
    ''' txtValue.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If Len(Trim(txtUnitValue.Text)) = 0 Or Not IsNumeric(txtValue.Text) Or cbUnit.SelectedIndex < 0 Then
            ShowMsgBox("Enter the values")
            Exit Sub
        End If
        con.Execute("insert into tbUnits (UName, PropId, UValue, DF) values (?, ?, ?, '0')", Trim(txtUnitValue.Text), cbProperty.SelectedValue, dblUValues(cbUnit.SelectedIndex) * CDbl(txtValue.Text))
        ShowMsgBox("Unit Saved", MsgBoxStyle.OkOnly, "MediCalc - CYVELOR Tech")
    End Sub

    Private Sub frmNew_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        If Not blnMsgBox Then Me.Close()
    End Sub
End Class
