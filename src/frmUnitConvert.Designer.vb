Option Strict Off
Partial Public Class frmUnitConvert
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents cbProperty As System.Windows.Forms.ComboBox
    Friend WithEvents txtInput As System.Windows.Forms.TextBox
    Friend WithEvents txtOutput As System.Windows.Forms.TextBox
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
    Friend WithEvents cmdNumPad1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lstUnitFrm As System.Windows.Forms.ComboBox
    Friend WithEvents lstUnitTo As System.Windows.Forms.ComboBox
    Friend WithEvents lblConstant As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cbConstant As System.Windows.Forms.ComboBox
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdBackspc As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbProperty = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.txtInput = New System.Windows.Forms.TextBox
        Me.txtOutput = New System.Windows.Forms.TextBox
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
        Me.cmdNumPad1 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lstUnitFrm = New System.Windows.Forms.ComboBox
        Me.lstUnitTo = New System.Windows.Forms.ComboBox
        Me.lblConstant = New System.Windows.Forms.Label
        Me.cbConstant = New System.Windows.Forms.ComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmdBackspc = New System.Windows.Forms.Button
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(2, 2)
        Me.Label1.Size = New System.Drawing.Size(236, 24)
        Me.Label1.Text = "Unit Convertor"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cbProperty
        '
        Me.cbProperty.Location = New System.Drawing.Point(72, 72)
        Me.cbProperty.Size = New System.Drawing.Size(168, 22)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(2, 168)
        Me.Label2.Size = New System.Drawing.Size(64, 20)
        Me.Label2.Text = "Unit From"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(2, 200)
        Me.Label3.Size = New System.Drawing.Size(64, 20)
        Me.Label3.Text = "Unit To"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem2)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem3)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem4)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem5)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Clear|"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Swap|"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "Evaluator|"
        '
        'MenuItem4
        '
        Me.MenuItem4.Text = "New|"
        '
        'MenuItem5
        '
        Me.MenuItem5.Text = "Help"
        '
        'txtInput
        '
        Me.txtInput.Location = New System.Drawing.Point(72, 104)
        Me.txtInput.Size = New System.Drawing.Size(168, 22)
        Me.txtInput.Text = ""
        '
        'txtOutput
        '
        Me.txtOutput.Location = New System.Drawing.Point(0, 36)
        Me.txtOutput.Size = New System.Drawing.Size(238, 22)
        Me.txtOutput.Text = ""
        '
        'cmdNumPad2
        '
        Me.cmdNumPad2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPad2.Location = New System.Drawing.Point(18, 136)
        Me.cmdNumPad2.Size = New System.Drawing.Size(16, 22)
        Me.cmdNumPad2.Text = "2"
        '
        'cmdNumPad3
        '
        Me.cmdNumPad3.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPad3.Location = New System.Drawing.Point(36, 136)
        Me.cmdNumPad3.Size = New System.Drawing.Size(16, 22)
        Me.cmdNumPad3.Text = "3"
        '
        'cmdNumPad4
        '
        Me.cmdNumPad4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPad4.Location = New System.Drawing.Point(54, 136)
        Me.cmdNumPad4.Size = New System.Drawing.Size(16, 22)
        Me.cmdNumPad4.Text = "4"
        '
        'cmdNumPad5
        '
        Me.cmdNumPad5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPad5.Location = New System.Drawing.Point(72, 136)
        Me.cmdNumPad5.Size = New System.Drawing.Size(16, 22)
        Me.cmdNumPad5.Text = "5"
        '
        'cmdNumPad6
        '
        Me.cmdNumPad6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPad6.Location = New System.Drawing.Point(90, 136)
        Me.cmdNumPad6.Size = New System.Drawing.Size(16, 22)
        Me.cmdNumPad6.Text = "6"
        '
        'cmdNumPad7
        '
        Me.cmdNumPad7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPad7.Location = New System.Drawing.Point(108, 136)
        Me.cmdNumPad7.Size = New System.Drawing.Size(16, 22)
        Me.cmdNumPad7.Text = "7"
        '
        'cmdNumPad8
        '
        Me.cmdNumPad8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPad8.Location = New System.Drawing.Point(126, 136)
        Me.cmdNumPad8.Size = New System.Drawing.Size(16, 22)
        Me.cmdNumPad8.Text = "8"
        '
        'cmdNumPad9
        '
        Me.cmdNumPad9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPad9.Location = New System.Drawing.Point(144, 136)
        Me.cmdNumPad9.Size = New System.Drawing.Size(16, 22)
        Me.cmdNumPad9.Text = "9"
        '
        'cmdNumPad0
        '
        Me.cmdNumPad0.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPad0.Location = New System.Drawing.Point(162, 136)
        Me.cmdNumPad0.Size = New System.Drawing.Size(16, 22)
        Me.cmdNumPad0.Text = "0"
        '
        'cmdNumPadDot
        '
        Me.cmdNumPadDot.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPadDot.Location = New System.Drawing.Point(180, 136)
        Me.cmdNumPadDot.Size = New System.Drawing.Size(16, 22)
        Me.cmdNumPadDot.Text = "."
        '
        'cmdNumPad1
        '
        Me.cmdNumPad1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNumPad1.Location = New System.Drawing.Point(0, 136)
        Me.cmdNumPad1.Size = New System.Drawing.Size(16, 22)
        Me.cmdNumPad1.Text = "1"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(2, 72)
        Me.Label4.Size = New System.Drawing.Size(64, 20)
        Me.Label4.Text = "Property"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(2, 106)
        Me.Label5.Size = New System.Drawing.Size(64, 20)
        Me.Label5.Text = "Input"
        '
        'lstUnitFrm
        '
        Me.lstUnitFrm.Location = New System.Drawing.Point(72, 168)
        Me.lstUnitFrm.Size = New System.Drawing.Size(168, 22)
        '
        'lstUnitTo
        '
        Me.lstUnitTo.Location = New System.Drawing.Point(72, 200)
        Me.lstUnitTo.Size = New System.Drawing.Size(168, 22)
        '
        'lblConstant
        '
        Me.lblConstant.Location = New System.Drawing.Point(2, 234)
        Me.lblConstant.Size = New System.Drawing.Size(64, 20)
        Me.lblConstant.Text = "Constant"
        '
        'cbConstant
        '
        Me.cbConstant.Location = New System.Drawing.Point(72, 234)
        Me.cbConstant.Size = New System.Drawing.Size(168, 22)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(0, 30)
        Me.Panel1.Size = New System.Drawing.Size(264, 2)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(0, 64)
        Me.Panel2.Size = New System.Drawing.Size(258, 3)
        '
        'cmdBackspc
        '
        Me.cmdBackspc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdBackspc.Location = New System.Drawing.Point(198, 136)
        Me.cmdBackspc.Size = New System.Drawing.Size(40, 22)
        Me.cmdBackspc.Text = "<-"
        '
        'frmUnitConvert
        '
        Me.Controls.Add(Me.cmdBackspc)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cbConstant)
        Me.Controls.Add(Me.lblConstant)
        Me.Controls.Add(Me.lstUnitTo)
        Me.Controls.Add(Me.lstUnitFrm)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdNumPad1)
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
        Me.Controls.Add(Me.txtOutput)
        Me.Controls.Add(Me.txtInput)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbProperty)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Menu = Me.MainMenu1
        Me.Text = "Unit Convertor - MxCalc"

    End Sub

End Class
