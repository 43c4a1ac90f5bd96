Partial Class ClinicalCalcForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents cmdNumPad1 As System.Windows.Forms.Button
    Friend WithEvents cmdNumPad2 As System.Windows.Forms.Button
    Friend WithEvents cmdNumPad3 As System.Windows.Forms.Button
    Friend WithEvents cmdNumPad4 As System.Windows.Forms.Button
    Friend WithEvents cmdNumPad5 As System.Windows.Forms.Button
    Friend WithEvents cmdNumPad6 As System.Windows.Forms.Button
    Friend WithEvents cmdNumPad7 As System.Windows.Forms.Button
    Friend WithEvents cmdNumPad8 As System.Windows.Forms.Button
    Friend WithEvents cmdNumPad9 As System.Windows.Forms.Button
    Friend WithEvents cmdNumPad0 As System.Windows.Forms.Button
    Friend WithEvents cmdNumPadDot As System.Windows.Forms.Button
    Friend WithEvents cmdNumPadC As System.Windows.Forms.Button
    Friend WithEvents txtValues1 As System.Windows.Forms.TextBox
    Friend WithEvents lblvalues1 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents txtValues2 As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents lblvalues2 As System.Windows.Forms.Label
    Friend WithEvents lblvalues3 As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtValues3 As System.Windows.Forms.TextBox
    Friend WithEvents lblvalues4 As System.Windows.Forms.Label
    Friend WithEvents lblvalues5 As System.Windows.Forms.Label
    Friend WithEvents txtValues4 As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblvalues1 = New System.Windows.Forms.Label
        Me.lblvalues2 = New System.Windows.Forms.Label
        Me.txtValues1 = New System.Windows.Forms.TextBox
        Me.lblvalues3 = New System.Windows.Forms.Label
        Me.cmdNumPad1 = New System.Windows.Forms.Button
        Me.cmdNumPad2 = New System.Windows.Forms.Button
        Me.cmdNumPad3 = New System.Windows.Forms.Button
        Me.cmdNumPad4 = New System.Windows.Forms.Button
        Me.cmdNumPad5 = New System.Windows.Forms.Button
        Me.cmdNumPad6 = New System.Windows.Forms.Button
        Me.cmdNumPad7 = New System.Windows.Forms.Button
        Me.cmdNumPad8 = New System.Windows.Forms.Button
        Me.cmdNumPad9 = New System.Windows.Forms.Button
        Me.cmdNumPad0 = New System.Windows.Forms.Button
        Me.cmdNumPadDot = New System.Windows.Forms.Button
        Me.cmdNumPadC = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.txtValues2 = New System.Windows.Forms.TextBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.txtValues3 = New System.Windows.Forms.TextBox
        Me.lblvalues4 = New System.Windows.Forms.Label
        Me.lblvalues5 = New System.Windows.Forms.Label
        Me.txtValues4 = New System.Windows.Forms.TextBox
        '
        'lblvalues1
        '
        Me.lblvalues1.Location = New System.Drawing.Point(4, 32)
        Me.lblvalues1.Size = New System.Drawing.Size(134, 30)
        '
        'lblvalues2
        '
        Me.lblvalues2.Location = New System.Drawing.Point(4, 66)
        Me.lblvalues2.Size = New System.Drawing.Size(134, 30)
        '
        'txtValues1
        '
        Me.txtValues1.Location = New System.Drawing.Point(140, 66)
        Me.txtValues1.Text = ""
        '
        'lblvalues3
        '
        Me.lblvalues3.Location = New System.Drawing.Point(4, 166)
        Me.lblvalues3.Size = New System.Drawing.Size(134, 30)
        '
        'cmdNumPad1
        '
        Me.cmdNumPad1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPad1.Location = New System.Drawing.Point(0, 246)
        Me.cmdNumPad1.Size = New System.Drawing.Size(17, 20)
        Me.cmdNumPad1.Text = "1"
        '
        'cmdNumPad2
        '
        Me.cmdNumPad2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPad2.Location = New System.Drawing.Point(18, 246)
        Me.cmdNumPad2.Size = New System.Drawing.Size(17, 20)
        Me.cmdNumPad2.Text = "2"
        '
        'cmdNumPad3
        '
        Me.cmdNumPad3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPad3.Location = New System.Drawing.Point(36, 246)
        Me.cmdNumPad3.Size = New System.Drawing.Size(17, 20)
        Me.cmdNumPad3.Text = "3"
        '
        'cmdNumPad4
        '
        Me.cmdNumPad4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPad4.Location = New System.Drawing.Point(54, 246)
        Me.cmdNumPad4.Size = New System.Drawing.Size(17, 20)
        Me.cmdNumPad4.Text = "4"
        '
        'cmdNumPad5
        '
        Me.cmdNumPad5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPad5.Location = New System.Drawing.Point(72, 246)
        Me.cmdNumPad5.Size = New System.Drawing.Size(17, 20)
        Me.cmdNumPad5.Text = "5"
        '
        'cmdNumPad6
        '
        Me.cmdNumPad6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPad6.Location = New System.Drawing.Point(90, 246)
        Me.cmdNumPad6.Size = New System.Drawing.Size(17, 20)
        Me.cmdNumPad6.Text = "6"
        '
        'cmdNumPad7
        '
        Me.cmdNumPad7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPad7.Location = New System.Drawing.Point(108, 246)
        Me.cmdNumPad7.Size = New System.Drawing.Size(17, 20)
        Me.cmdNumPad7.Text = "7"
        '
        'cmdNumPad8
        '
        Me.cmdNumPad8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPad8.Location = New System.Drawing.Point(126, 246)
        Me.cmdNumPad8.Size = New System.Drawing.Size(17, 20)
        Me.cmdNumPad8.Text = "8"
        '
        'cmdNumPad9
        '
        Me.cmdNumPad9.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPad9.Location = New System.Drawing.Point(144, 246)
        Me.cmdNumPad9.Size = New System.Drawing.Size(17, 20)
        Me.cmdNumPad9.Text = "9"
        '
        'cmdNumPad0
        '
        Me.cmdNumPad0.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPad0.Location = New System.Drawing.Point(162, 246)
        Me.cmdNumPad0.Size = New System.Drawing.Size(17, 20)
        Me.cmdNumPad0.Text = "0"
        '
        'cmdNumPadDot
        '
        Me.cmdNumPadDot.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPadDot.Location = New System.Drawing.Point(180, 246)
        Me.cmdNumPadDot.Size = New System.Drawing.Size(17, 20)
        Me.cmdNumPadDot.Text = "."
        '
        'cmdNumPadC
        '
        Me.cmdNumPadC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPadC.Location = New System.Drawing.Point(198, 246)
        Me.cmdNumPadC.Size = New System.Drawing.Size(41, 20)
        Me.cmdNumPadC.Text = "<-"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem3)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem4)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Calc  |"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "Save    |"
        '
        'MenuItem4
        '
        Me.MenuItem4.Text = "Clear   |"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Help"
        '
        'txtValues2
        '
        Me.txtValues2.Location = New System.Drawing.Point(140, 166)
        Me.txtValues2.Text = ""
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(2, 2)
        Me.lblTitle.Size = New System.Drawing.Size(236, 20)
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(-29, 24)
        Me.Panel1.Size = New System.Drawing.Size(298, 3)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(-29, 145)
        Me.Panel2.Size = New System.Drawing.Size(298, 3)
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(140, 32)
        '
        'txtValues3
        '
        Me.txtValues3.Location = New System.Drawing.Point(140, 100)
        Me.txtValues3.Text = ""
        Me.txtValues3.Visible = False
        '
        'lblvalues4
        '
        Me.lblvalues4.Location = New System.Drawing.Point(4, 100)
        Me.lblvalues4.Size = New System.Drawing.Size(134, 30)
        Me.lblvalues4.Visible = False
        '
        'lblvalues5
        '
        Me.lblvalues5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblvalues5.Location = New System.Drawing.Point(4, 200)
        Me.lblvalues5.Size = New System.Drawing.Size(134, 30)
        Me.lblvalues5.Visible = False
        '
        'txtValues4
        '
        Me.txtValues4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtValues4.Location = New System.Drawing.Point(140, 200)
        Me.txtValues4.Text = ""
        Me.txtValues4.Visible = False
        '
        'ClinicalCalcForm
        '
        Me.Controls.Add(Me.txtValues4)
        Me.Controls.Add(Me.lblvalues5)
        Me.Controls.Add(Me.lblvalues4)
        Me.Controls.Add(Me.txtValues3)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtValues2)
        Me.Controls.Add(Me.cmdNumPadC)
        Me.Controls.Add(Me.cmdNumPadDot)
        Me.Controls.Add(Me.cmdNumPad0)
        Me.Controls.Add(Me.cmdNumPad9)
        Me.Controls.Add(Me.cmdNumPad8)
        Me.Controls.Add(Me.cmdNumPad7)
        Me.Controls.Add(Me.cmdNumPad6)
        Me.Controls.Add(Me.cmdNumPad5)
        Me.Controls.Add(Me.cmdNumPad4)
        Me.Controls.Add(Me.cmdNumPad3)
        Me.Controls.Add(Me.cmdNumPad2)
        Me.Controls.Add(Me.cmdNumPad1)
        Me.Controls.Add(Me.lblvalues3)
        Me.Controls.Add(Me.txtValues1)
        Me.Controls.Add(Me.lblvalues2)
        Me.Controls.Add(Me.lblvalues1)
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Menu = Me.MainMenu1

    End Sub

End Class
