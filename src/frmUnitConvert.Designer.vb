Partial Class frmUnitConvert
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cbProperty As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstUnitFrm As System.Windows.Forms.ListBox
    Friend WithEvents lstUnitTo As System.Windows.Forms.ListBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtInput As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtOutput As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.lblTitle = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cbProperty = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lstUnitFrm = New System.Windows.Forms.ListBox
        Me.lstUnitTo = New System.Windows.Forms.ListBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtInput = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtOutput = New System.Windows.Forms.TextBox
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem3)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Calc  |"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "Clear   |"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(2, 2)
        Me.lblTitle.Size = New System.Drawing.Size(236, 20)
        Me.lblTitle.Text = "Unit Converter"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(-29, 24)
        Me.Panel1.Size = New System.Drawing.Size(298, 3)
        '
        'cbProperty
        '
        Me.cbProperty.Location = New System.Drawing.Point(0, 30)
        Me.cbProperty.Size = New System.Drawing.Size(240, 22)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(4, 56)
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.Text = "From"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(124, 56)
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        Me.Label2.Text = "To"
        '
        'lstUnitFrm
        '
        Me.lstUnitFrm.Location = New System.Drawing.Point(0, 74)
        Me.lstUnitFrm.Size = New System.Drawing.Size(118, 106)
        '
        'lstUnitTo
        '
        Me.lstUnitTo.Location = New System.Drawing.Point(122, 74)
        Me.lstUnitTo.Size = New System.Drawing.Size(118, 106)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(-29, 184)
        Me.Panel2.Size = New System.Drawing.Size(298, 3)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(4, 192)
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.Text = "Value"
        '
        'txtInput
        '
        Me.txtInput.Location = New System.Drawing.Point(100, 190)
        Me.txtInput.Size = New System.Drawing.Size(138, 22)
        Me.txtInput.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(4, 218)
        Me.Label4.Size = New System.Drawing.Size(90, 20)
        Me.Label4.Text = "Result"
        '
        'txtOutput
        '
        Me.txtOutput.Location = New System.Drawing.Point(100, 216)
        Me.txtOutput.Size = New System.Drawing.Size(138, 22)
        Me.txtOutput.Text = ""
        '
        'frmUnitConvert
        '
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cbProperty)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstUnitFrm)
        Me.Controls.Add(Me.lstUnitTo)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtInput)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtOutput)
        Me.Menu = Me.MainMenu1
        Me.Text = "Converter - MediCalc"

    End Sub

End Class
