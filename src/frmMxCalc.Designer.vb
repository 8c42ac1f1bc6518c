Partial Public Class frmMxCalc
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
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents txtExpression As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.txtExpression = New System.Windows.Forms.TextBox
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem2)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem3)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Unit Convertor|"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Help|"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "About"
        '
        'txtExpression
        '
        Me.txtExpression.Location = New System.Drawing.Point(0, 8)
        Me.txtExpression.Size = New System.Drawing.Size(240, 22)
        Me.txtExpression.Text = ""
        '
        'frmMxCalc
        '
        Me.ClientSize = New System.Drawing.Size(240, 40)
        Me.Controls.Add(Me.txtExpression)
        Me.Menu = Me.MainMenu1
        Me.Text = "MxCalc"

    End Sub
End Class
