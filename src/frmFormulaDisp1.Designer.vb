Partial Class frmFormulaDisp1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lblTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblValues1 As System.Windows.Forms.Label
    Friend WithEvents txtValues1 As System.Windows.Forms.TextBox
    Friend WithEvents Butfrmd1 As System.Windows.Forms.Button
    Friend WithEvents lblValues2 As System.Windows.Forms.Label
    Friend WithEvents txtValues2 As System.Windows.Forms.TextBox
    Friend WithEvents Butfrmd2 As System.Windows.Forms.Button
    Friend WithEvents lblValues3 As System.Windows.Forms.Label
    Friend WithEvents txtValues3 As System.Windows.Forms.TextBox
    Friend WithEvents Butfrmd3 As System.Windows.Forms.Button
    Friend WithEvents lblValues4 As System.Windows.Forms.Label
    Friend WithEvents txtValues4 As System.Windows.Forms.TextBox
    Friend WithEvents Butfrmd4 As System.Windows.Forms.Button
    Friend WithEvents lblValues5 As System.Windows.Forms.Label
    Friend WithEvents txtValues5 As System.Windows.Forms.TextBox
    Friend WithEvents Butfrmd5 As System.Windows.Forms.Button
    Friend WithEvents lblValues6 As System.Windows.Forms.Label
    Friend WithEvents txtValues6 As System.Windows.Forms.TextBox
    Friend WithEvents Butfrmd6 As System.Windows.Forms.Button
    Friend WithEvents lblValues7 As System.Windows.Forms.Label
    Friend WithEvents txtValues7 As System.Windows.Forms.TextBox
    Friend WithEvents Butfrmd7 As System.Windows.Forms.Button
    Friend WithEvents lblValues8 As System.Windows.Forms.Label
    Friend WithEvents txtValues8 As System.Windows.Forms.TextBox
    Friend WithEvents Butfrmd8 As System.Windows.Forms.Button
    Friend WithEvents lblValO1 As System.Windows.Forms.Label
    Friend WithEvents txtValOP1 As System.Windows.Forms.TextBox
    Friend WithEvents lblValO2 As System.Windows.Forms.Label
    Friend WithEvents txtValOP2 As System.Windows.Forms.TextBox
    Friend WithEvents lblValO3 As System.Windows.Forms.Label
    Friend WithEvents txtValOP3 As System.Windows.Forms.TextBox
    Friend WithEvents lblValO4 As System.Windows.Forms.Label
    Friend WithEvents txtValOP4 As System.Windows.Forms.TextBox
    Friend WithEvents lblValO5 As System.Windows.Forms.Label
    Friend WithEvents txtValOP5 As System.Windows.Forms.TextBox
    Friend WithEvents lblValO6 As System.Windows.Forms.Label
    Friend WithEvents txtValOP6 As System.Windows.Forms.TextBox
    Friend WithEvents lblValO7 As System.Windows.Forms.Label
    Friend WithEvents txtValOP7 As System.Windows.Forms.TextBox
    Friend WithEvents lblValO8 As System.Windows.Forms.Label
    Friend WithEvents txtValOP8 As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lblTitle = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblValues1 = New System.Windows.Forms.Label
        Me.txtValues1 = New System.Windows.Forms.TextBox
        Me.Butfrmd1 = New System.Windows.Forms.Button
        Me.lblValues2 = New System.Windows.Forms.Label
        Me.txtValues2 = New System.Windows.Forms.TextBox
        Me.Butfrmd2 = New System.Windows.Forms.Button
        Me.lblValues3 = New System.Windows.Forms.Label
        Me.txtValues3 = New System.Windows.Forms.TextBox
        Me.Butfrmd3 = New System.Windows.Forms.Button
        Me.lblValues4 = New System.Windows.Forms.Label
        Me.txtValues4 = New System.Windows.Forms.TextBox
        Me.Butfrmd4 = New System.Windows.Forms.Button
        Me.lblValues5 = New System.Windows.Forms.Label
        Me.txtValues5 = New System.Windows.Forms.TextBox
        Me.Butfrmd5 = New System.Windows.Forms.Button
        Me.lblValues6 = New System.Windows.Forms.Label
        Me.txtValues6 = New System.Windows.Forms.TextBox
        Me.Butfrmd6 = New System.Windows.Forms.Button
        Me.lblValues7 = New System.Windows.Forms.Label
        Me.txtValues7 = New System.Windows.Forms.TextBox
        Me.Butfrmd7 = New System.Windows.Forms.Button
        Me.lblValues8 = New System.Windows.Forms.Label
        Me.txtValues8 = New System.Windows.Forms.TextBox
        Me.Butfrmd8 = New System.Windows.Forms.Button
        Me.lblValO1 = New System.Windows.Forms.Label
        Me.txtValOP1 = New System.Windows.Forms.TextBox
        Me.lblValO2 = New System.Windows.Forms.Label
        Me.txtValOP2 = New System.Windows.Forms.TextBox
        Me.lblValO3 = New System.Windows.Forms.Label
        Me.txtValOP3 = New System.Windows.Forms.TextBox
        Me.lblValO4 = New System.Windows.Forms.Label
        Me.txtValOP4 = New System.Windows.Forms.TextBox
        Me.lblValO5 = New System.Windows.Forms.Label
        Me.txtValOP5 = New System.Windows.Forms.TextBox
        Me.lblValO6 = New System.Windows.Forms.Label
        Me.txtValOP6 = New System.Windows.Forms.TextBox
        Me.lblValO7 = New System.Windows.Forms.Label
        Me.txtValOP7 = New System.Windows.Forms.TextBox
        Me.lblValO8 = New System.Windows.Forms.Label
        Me.txtValOP8 = New System.Windows.Forms.TextBox
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 246)
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lblTitle)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.lblValues1)
        Me.TabPage1.Controls.Add(Me.txtValues1)
        Me.TabPage1.Controls.Add(Me.Butfrmd1)
        Me.TabPage1.Controls.Add(Me.lblValues2)
        Me.TabPage1.Controls.Add(Me.txtValues2)
        Me.TabPage1.Controls.Add(Me.Butfrmd2)
        Me.TabPage1.Controls.Add(Me.lblValues3)
        Me.TabPage1.Controls.Add(Me.txtValues3)
        Me.TabPage1.Controls.Add(Me.Butfrmd3)
        Me.TabPage1.Controls.Add(Me.lblValues4)
        Me.TabPage1.Controls.Add(Me.txtValues4)
        Me.TabPage1.Controls.Add(Me.Butfrmd4)
        Me.TabPage1.Controls.Add(Me.lblValues5)
        Me.TabPage1.Controls.Add(Me.txtValues5)
        Me.TabPage1.Controls.Add(Me.Butfrmd5)
        Me.TabPage1.Controls.Add(Me.lblValues6)
        Me.TabPage1.Controls.Add(Me.txtValues6)
        Me.TabPage1.Controls.Add(Me.Butfrmd6)
        Me.TabPage1.Controls.Add(Me.lblValues7)
        Me.TabPage1.Controls.Add(Me.txtValues7)
        Me.TabPage1.Controls.Add(Me.Butfrmd7)
        Me.TabPage1.Controls.Add(Me.lblValues8)
        Me.TabPage1.Controls.Add(Me.txtValues8)
        Me.TabPage1.Controls.Add(Me.Butfrmd8)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(232, 220)
        Me.TabPage1.Text = "Input"
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(-4, 0)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.Text = ""
        Me.lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(-6, 30)
        Me.Panel2.Size = New System.Drawing.Size(298, 3)
        '
        'lblValues1
        '
        Me.lblValues1.Location = New System.Drawing.Point(4, 36)
        Me.lblValues1.Size = New System.Drawing.Size(110, 20)
        '
        'txtValues1
        '
        Me.txtValues1.Location = New System.Drawing.Point(116, 36)
        Me.txtValues1.Size = New System.Drawing.Size(98, 22)
        Me.txtValues1.Text = ""
        '
        'Butfrmd1
        '
        Me.Butfrmd1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Butfrmd1.Location = New System.Drawing.Point(215, 36)
        Me.Butfrmd1.Size = New System.Drawing.Size(17, 20)
        Me.Butfrmd1.Text = "="
        '
        'lblValues2
        '
        Me.lblValues2.Location = New System.Drawing.Point(4, 59)
        Me.lblValues2.Size = New System.Drawing.Size(110, 20)
        '
        'txtValues2
        '
        Me.txtValues2.Location = New System.Drawing.Point(116, 59)
        Me.txtValues2.Size = New System.Drawing.Size(98, 22)
        Me.txtValues2.Text = ""
        '
        'Butfrmd2
        '
        Me.Butfrmd2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Butfrmd2.Location = New System.Drawing.Point(215, 59)
        Me.Butfrmd2.Size = New System.Drawing.Size(17, 20)
        Me.Butfrmd2.Text = "="
        '
        'lblValues3
        '
        Me.lblValues3.Location = New System.Drawing.Point(4, 82)
        Me.lblValues3.Size = New System.Drawing.Size(110, 20)
        '
        'txtValues3
        '
        Me.txtValues3.Location = New System.Drawing.Point(116, 82)
        Me.txtValues3.Size = New System.Drawing.Size(98, 22)
        Me.txtValues3.Text = ""
        '
        'Butfrmd3
        '
        Me.Butfrmd3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Butfrmd3.Location = New System.Drawing.Point(215, 82)
        Me.Butfrmd3.Size = New System.Drawing.Size(17, 20)
        Me.Butfrmd3.Text = "="
        '
        'lblValues4
        '
        Me.lblValues4.Location = New System.Drawing.Point(4, 105)
        Me.lblValues4.Size = New System.Drawing.Size(110, 20)
        '
        'txtValues4
        '
        Me.txtValues4.Location = New System.Drawing.Point(116, 105)
        Me.txtValues4.Size = New System.Drawing.Size(98, 22)
        Me.txtValues4.Text = ""
        '
        'Butfrmd4
        '
        Me.Butfrmd4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Butfrmd4.Location = New System.Drawing.Point(215, 105)
        Me.Butfrmd4.Size = New System.Drawing.Size(17, 20)
        Me.Butfrmd4.Text = "="
        '
        'lblValues5
        '
        Me.lblValues5.Location = New System.Drawing.Point(4, 128)
        Me.lblValues5.Size = New System.Drawing.Size(110, 20)
        '
        'txtValues5
        '
        Me.txtValues5.Location = New System.Drawing.Point(116, 128)
        Me.txtValues5.Size = New System.Drawing.Size(98, 22)
        Me.txtValues5.Text = ""
        '
        'Butfrmd5
        '
        Me.Butfrmd5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Butfrmd5.Location = New System.Drawing.Point(215, 128)
        Me.Butfrmd5.Size = New System.Drawing.Size(17, 20)
        Me.Butfrmd5.Text = "="
        '
        'lblValues6
        '
        Me.lblValues6.Location = New System.Drawing.Point(4, 151)
        Me.lblValues6.Size = New System.Drawing.Size(110, 20)
        '
        'txtValues6
        '
        Me.txtValues6.Location = New System.Drawing.Point(116, 151)
        Me.txtValues6.Size = New System.Drawing.Size(98, 22)
        Me.txtValues6.Text = ""
        '
        'Butfrmd6
        '
        Me.Butfrmd6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Butfrmd6.Location = New System.Drawing.Point(215, 151)
        Me.Butfrmd6.Size = New System.Drawing.Size(17, 20)
        Me.Butfrmd6.Text = "="
        '
        'lblValues7
        '
        Me.lblValues7.Location = New System.Drawing.Point(4, 174)
        Me.lblValues7.Size = New System.Drawing.Size(110, 20)
        '
        'txtValues7
        '
        Me.txtValues7.Location = New System.Drawing.Point(116, 174)
        Me.txtValues7.Size = New System.Drawing.Size(98, 22)
        Me.txtValues7.Text = ""
        '
        'Butfrmd7
        '
        Me.Butfrmd7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Butfrmd7.Location = New System.Drawing.Point(215, 174)
        Me.Butfrmd7.Size = New System.Drawing.Size(17, 20)
        Me.Butfrmd7.Text = "="
        '
        'lblValues8
        '
        Me.lblValues8.Location = New System.Drawing.Point(4, 197)
        Me.lblValues8.Size = New System.Drawing.Size(110, 20)
        '
        'txtValues8
        '
        Me.txtValues8.Location = New System.Drawing.Point(116, 197)
        Me.txtValues8.Size = New System.Drawing.Size(98, 22)
        Me.txtValues8.Text = ""
        '
        'Butfrmd8
        '
        Me.Butfrmd8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Butfrmd8.Location = New System.Drawing.Point(215, 197)
        Me.Butfrmd8.Size = New System.Drawing.Size(17, 20)
        Me.Butfrmd8.Text = "="
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Controls.Add(Me.lblValO1)
        Me.TabPage2.Controls.Add(Me.txtValOP1)
        Me.TabPage2.Controls.Add(Me.lblValO2)
        Me.TabPage2.Controls.Add(Me.txtValOP2)
        Me.TabPage2.Controls.Add(Me.lblValO3)
        Me.TabPage2.Controls.Add(Me.txtValOP3)
        Me.TabPage2.Controls.Add(Me.lblValO4)
        Me.TabPage2.Controls.Add(Me.txtValOP4)
        Me.TabPage2.Controls.Add(Me.lblValO5)
        Me.TabPage2.Controls.Add(Me.txtValOP5)
        Me.TabPage2.Controls.Add(Me.lblValO6)
        Me.TabPage2.Controls.Add(Me.txtValOP6)
        Me.TabPage2.Controls.Add(Me.lblValO7)
        Me.TabPage2.Controls.Add(Me.txtValOP7)
        Me.TabPage2.Controls.Add(Me.lblValO8)
        Me.TabPage2.Controls.Add(Me.txtValOP8)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(232, 220)
        Me.TabPage2.Text = "Output"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(-4, 0)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(-6, 30)
        Me.Panel1.Size = New System.Drawing.Size(298, 3)
        '
        'lblValO1
        '
        Me.lblValO1.Location = New System.Drawing.Point(2, 36)
        Me.lblValO1.Size = New System.Drawing.Size(126, 20)
        '
        'txtValOP1
        '
        Me.txtValOP1.Location = New System.Drawing.Point(132, 36)
        Me.txtValOP1.Size = New System.Drawing.Size(98, 22)
        Me.txtValOP1.Text = ""
        '
        'lblValO2
        '
        Me.lblValO2.Location = New System.Drawing.Point(2, 59)
        Me.lblValO2.Size = New System.Drawing.Size(126, 20)
        '
        'txtValOP2
        '
        Me.txtValOP2.Location = New System.Drawing.Point(132, 59)
        Me.txtValOP2.Size = New System.Drawing.Size(98, 22)
        Me.txtValOP2.Text = ""
        '
        'lblValO3
        '
        Me.lblValO3.Location = New System.Drawing.Point(2, 82)
        Me.lblValO3.Size = New System.Drawing.Size(126, 20)
        '
        'txtValOP3
        '
        Me.txtValOP3.Location = New System.Drawing.Point(132, 82)
        Me.txtValOP3.Size = New System.Drawing.Size(98, 22)
        Me.txtValOP3.Text = ""
        '
        'lblValO4
        '
        Me.lblValO4.Location = New System.Drawing.Point(2, 105)
        Me.lblValO4.Size = New System.Drawing.Size(126, 20)
        '
        'txtValOP4
        '
        Me.txtValOP4.Location = New System.Drawing.Point(132, 105)
        Me.txtValOP4.Size = New System.Drawing.Size(98, 22)
        Me.txtValOP4.Text = ""
        '
        'lblValO5
        '
        Me.lblValO5.Location = New System.Drawing.Point(2, 128)
        Me.lblValO5.Size = New System.Drawing.Size(126, 20)
        '
        'txtValOP5
        '
        Me.txtValOP5.Location = New System.Drawing.Point(132, 128)
        Me.txtValOP5.Size = New System.Drawing.Size(98, 22)
        Me.txtValOP5.Text = ""
        '
        'lblValO6
        '
        Me.lblValO6.Location = New System.Drawing.Point(2, 151)
        Me.lblValO6.Size = New System.Drawing.Size(126, 20)
        '
        'txtValOP6
        '
        Me.txtValOP6.Location = New System.Drawing.Point(132, 151)
        Me.txtValOP6.Size = New System.Drawing.Size(98, 22)
        Me.txtValOP6.Text = ""
        '
        'lblValO7
        '
        Me.lblValO7.Location = New System.Drawing.Point(2, 174)
        Me.lblValO7.Size = New System.Drawing.Size(126, 20)
        '
        'txtValOP7
        '
        Me.txtValOP7.Location = New System.Drawing.Point(132, 174)
        Me.txtValOP7.Size = New System.Drawing.Size(98, 22)
        Me.txtValOP7.Text = ""
        '
        'lblValO8
        '
        Me.lblValO8.Location = New System.Drawing.Point(2, 197)
        Me.lblValO8.Size = New System.Drawing.Size(126, 20)
        '
        'txtValOP8
        '
        Me.txtValOP8.Location = New System.Drawing.Point(132, 197)
        Me.txtValOP8.Size = New System.Drawing.Size(98, 22)
        Me.txtValOP8.Text = ""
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
        'frmFormulaDisp1
        '
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.MainMenu1
        Me.Text = "Formula - MediCalc"

    End Sub

End Class
