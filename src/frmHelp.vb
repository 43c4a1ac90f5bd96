''' <summary>
''' Help for the screen that opened it, chosen by strformName: "a" the main window, "e" Options.
''' </summary>
Public Class frmHelp

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Picks the help text by strformName, which the screen that opens this form sets first; any
    ''' value other than "a" or "e" leaves txtHelp's text as it was.
    ''' </summary>
    Private Sub frmHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If strformName = "a" Then
            ' Topics are joined with vbCrLf, the line break a TextBox shows, so each menu's help
            ' starts on a new line.
            txtHelp.Text = "Pick a group in the box at the top: its calculators are listed below, and picking one shows its title." & vbCrLf & _
                "Launch Calculator opens the picked calculator. Type the numbers (or tap a box and use the keypad, where the screen has one), then choose Calc for the results and Clear to empty the boxes." & vbCrLf & _
                "MxCalc: Converter changes a value from one unit of a property to another; Evaluator works out an arithmetic expression." & vbCrLf & _
                "Tools: New adds a unit of your own to a property; Options hides or shows properties and units." & vbCrLf & _
                "Help: About names the program and its maker; Contents shows this help."
        ElseIf strformName = "e" Then
            ' Help for the Options screen and its Show and Hide lists.
            txtHelp.Text = "Property lists the shown properties under Show and the hidden ones under Hide." & vbCrLf & _
                "Units asks for a property from the box, then lists its shown and hidden units." & vbCrLf & _
                "> hides the selected item, < shows the selected hidden item, >> hides them all and << shows them all. Each change is saved at once." & vbCrLf & _
                "Hidden properties and units are left out of the converter and of New."
        End If
    End Sub

    ''' <summary>
    ''' Closes on any loss of activation. It shows no message box, so unlike the calculators it need
    ''' not check blnMsgBox.
    ''' </summary>
    Private Sub frmHelp_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Me.Close()
    End Sub
End Class
