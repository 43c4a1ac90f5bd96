''' <summary>
''' MxCalc's unit converter: a value in one unit of a property, converted to another of its units.
''' </summary>
Public Class frmUnitConvert

    ''' <summary>
    ''' The UValue of each unit in the two lists, in list order.
    ''' </summary>
    Private dblUValues As New List(Of Double)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub frmUnitConvert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BindShownProperties(cbProperty)
    End Sub

    Private Sub cbProperty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbProperty.SelectedIndexChanged
        lstUnitFrm.Items.Clear()
        lstUnitTo.Items.Clear()
        If cbProperty.SelectedIndex >= 0 Then
            dblUValues = ListShownUnits(cbProperty.SelectedValue, lstUnitFrm.Items, lstUnitTo.Items)
        End If
    End Sub

    ''' <summary>
    ''' Converts through the property's base unit: value * UValue(from) / UValue(to).
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If Not IsNumeric(txtInput.Text) Or lstUnitFrm.SelectedIndex < 0 Or lstUnitTo.SelectedIndex < 0 Then
            ShowMsgBox("Enter the values")
            Exit Sub
        End If
        txtOutput.Text = CStr(CDbl(txtInput.Text) * dblUValues(lstUnitFrm.SelectedIndex) / dblUValues(lstUnitTo.SelectedIndex))
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        txtInput.Text = ""
        txtOutput.Text = ""
    End Sub

    Private Sub frmUnitConvert_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        If Not blnMsgBox Then Me.Close()
    End Sub
End Class
