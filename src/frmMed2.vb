''' <summary>
''' Scores five clinical observations picked from drop-down lists and shows their total. Load fills
''' each list with three fixed texts. The calculate menu maps each selected text back to a score of
''' 0 to 2, writes the sum to the output box and switches to the second tab. The clear menu empties
''' that box. Focusing a non-empty output box copies the label and the value into the title.
''' </summary>
Public Class frmMed2
    Private flgip As Integer

    Private Sub frmMed2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The calculation matches selections by these exact texts, so any change of wording here
        ' must be repeated in the menu handler, or that field scores 0.
        Me.cboval0.Items.Add("Pale")          '0
        Me.cboval0.Items.Add("Blue")            '1
        Me.cboval0.Items.Add("Pink")            '2

        Me.cboval1.Items.Add("Absent")        '0
        Me.cboval1.Items.Add("< 100")        '1
        Me.cboval1.Items.Add("> 100")        '2

        Me.cboval2.Items.Add("Absent")      '0
        Me.cboval2.Items.Add("Grimace")           '1
        Me.cboval2.Items.Add("Cry Active")            '2

        Me.cboval3.Items.Add("Limp")      '0
        Me.cboval3.Items.Add("Some tone")        '1
        Me.cboval3.Items.Add("Active")        '2

        Me.cboval4.Items.Add("Absent")        '0
        Me.cboval4.Items.Add("Irregular")           '1
        Me.cboval4.Items.Add("Reg & Cry")           '2
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Each score starts at 0 and keeps it when its list has no selection, since no branch then
        ' matches; five untouched lists give a total of 0.
        Dim vali0, vali1, vali2, vali3, vali4 As Double
        If Me.cboval0.SelectedItem = "Pale" Then                  '0
            vali0 = 0
        ElseIf Me.cboval0.SelectedItem = "Blue" Then                           '1
            vali0 = 1
        ElseIf Me.cboval0.SelectedItem = "Pink" Then                        '2
            vali0 = 2
        End If

        If Me.cboval1.SelectedItem = "Absent" Then                            '0
            vali1 = 0
        ElseIf Me.cboval1.SelectedItem = "< 100" Then                        '1
            vali1 = 1
        ElseIf Me.cboval1.SelectedItem = "> 100" Then                          '2
            vali1 = 2
        End If

        If Me.cboval2.SelectedItem = "Absent" Then                               '0
            vali2 = 0
        ElseIf Me.cboval2.SelectedItem = "Grimace" Then                   '1
            vali2 = 1
        ElseIf Me.cboval2.SelectedItem = "Cry Active" Then           '2
            vali2 = 2
        End If

        If Me.cboval3.SelectedItem = "Limp" Then                                '0
            vali3 = 0
        ElseIf Me.cboval3.SelectedItem = "Some tone" Then               '1
            vali3 = 1
        ElseIf Me.cboval3.SelectedItem = "Active" Then             '2
            vali3 = 2
        End If

        If Me.cboval4.SelectedItem = "Absent" Then                      '0
            vali4 = 0
        ElseIf Me.cboval4.SelectedItem = "Irregular" Then            '1
            vali4 = 1
        ElseIf Me.cboval4.SelectedItem = "Reg & Cry" Then              '2
            vali4 = 2
        End If

        ' The total ranges from 0 to 10; for example Blue, < 100, Grimace, Some tone and Irregular
        ' each give 1, so the box shows 5.
        Me.txtValOP0.Text = vali0 + vali1 + vali2 + vali3 + vali4
        ' The result always ends on the second tab; only a run started from the first tab shows
        ' the hint first.
        If TabControl1.SelectedIndex = 0 Then
            ShowMsgBox("To see the full value please tap on the Labels next to the Output Value with Colored Background", , "MediCalc - CYVELOR Tech")
            TabControl1.SelectedIndex = 1
        Else
            TabControl1.SelectedIndex = 1
        End If
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' With the box empty, focusing it no longer updates the title.
        Me.txtValOP0.Text = ""
    End Sub

    ''' <summary>
    ''' The form closes when another window takes the activation, so selections are not kept. Its
    ''' own message box leaves it open.
    ''' </summary>
    Private Sub frmMed2_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        If Not blnMsgBox Then Me.Close()
    End Sub

    Private Sub txtValOP0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP0.GotFocus
        ' Skipping an empty box keeps the title from showing a bare label and equals sign.
        If Len(Me.txtValOP0.Text) > 0 Then
            Me.lblTitle.Text = Me.lblValO1.Text & "=" & Me.txtValOP0.Text
        End If
    End Sub
End Class
