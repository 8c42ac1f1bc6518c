Partial Public Class frmNew
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbProperty As System.Windows.Forms.ComboBox
    Friend WithEvents txtUnitName As System.Windows.Forms.TextBox
    Friend WithEvents txtFactor As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbProperty = New System.Windows.Forms.ComboBox
        Me.txtUnitName = New System.Windows.Forms.TextBox
        Me.txtFactor = New System.Windows.Forms.TextBox
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Add"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(2, 8)
        Me.Label1.Size = New System.Drawing.Size(64, 20)
        Me.Label1.Text = "Property"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(2, 40)
        Me.Label2.Size = New System.Drawing.Size(64, 20)
        Me.Label2.Text = "Unit"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(2, 72)
        Me.Label3.Size = New System.Drawing.Size(64, 20)
        Me.Label3.Text = "Factor"
        '
        'cbProperty
        '
        Me.cbProperty.Location = New System.Drawing.Point(72, 8)
        Me.cbProperty.Size = New System.Drawing.Size(168, 22)
        '
        'txtUnitName
        '
        Me.txtUnitName.Location = New System.Drawing.Point(72, 40)
        Me.txtUnitName.Size = New System.Drawing.Size(168, 22)
        Me.txtUnitName.Text = ""
        '
        'txtFactor
        '
        Me.txtFactor.Location = New System.Drawing.Point(72, 72)
        Me.txtFactor.Size = New System.Drawing.Size(168, 22)
        Me.txtFactor.Text = ""
        '
        'frmNew
        '
        Me.ClientSize = New System.Drawing.Size(240, 104)
        Me.Controls.Add(Me.txtFactor)
        Me.Controls.Add(Me.txtUnitName)
        Me.Controls.Add(Me.cbProperty)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.MainMenu1
        Me.Text = "New Unit - MxCalc"

    End Sub
End Class
