Partial Class frmNew
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbProperty As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtUnitValue As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbUnit As System.Windows.Forms.ComboBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.lblTitle = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbProperty = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtUnitValue = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtValue = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbUnit = New System.Windows.Forms.ComboBox
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Save   |"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(2, 2)
        Me.lblTitle.Size = New System.Drawing.Size(236, 20)
        Me.lblTitle.Text = "New Unit"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(-29, 24)
        Me.Panel1.Size = New System.Drawing.Size(298, 3)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 34)
        Me.Label1.Size = New System.Drawing.Size(94, 20)
        Me.Label1.Text = "Property"
        '
        'cbProperty
        '
        Me.cbProperty.Location = New System.Drawing.Point(100, 32)
        Me.cbProperty.Size = New System.Drawing.Size(138, 22)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(4, 64)
        Me.Label2.Size = New System.Drawing.Size(94, 20)
        Me.Label2.Text = "New unit name"
        '
        'txtUnitValue
        '
        Me.txtUnitValue.Location = New System.Drawing.Point(100, 62)
        Me.txtUnitValue.Size = New System.Drawing.Size(138, 22)
        Me.txtUnitValue.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(4, 94)
        Me.Label3.Size = New System.Drawing.Size(94, 30)
        Me.Label3.Text = "One new unit equals"
        '
        'txtValue
        '
        Me.txtValue.Location = New System.Drawing.Point(100, 92)
        Me.txtValue.Size = New System.Drawing.Size(138, 22)
        Me.txtValue.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(4, 128)
        Me.Label4.Size = New System.Drawing.Size(94, 20)
        Me.Label4.Text = "of this unit"
        '
        'cbUnit
        '
        Me.cbUnit.Location = New System.Drawing.Point(100, 126)
        Me.cbUnit.Size = New System.Drawing.Size(138, 22)
        '
        'frmNew
        '
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbProperty)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtUnitValue)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtValue)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cbUnit)
        Me.Menu = Me.MainMenu1
        Me.Text = "New Unit - MediCalc"

    End Sub

End Class
