Partial Public Class frmHelp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents txtHelp As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents butOk As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.LblTitle = New System.Windows.Forms.Label
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.txtHelp = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.butOk = New System.Windows.Forms.Button
        '
        'LblTitle
        '
        Me.LblTitle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblTitle.Location = New System.Drawing.Point(0, 2)
        Me.LblTitle.Size = New System.Drawing.Size(248, 20)
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdHelp
        '
        Me.cmdHelp.Location = New System.Drawing.Point(122, 266)
        Me.cmdHelp.Size = New System.Drawing.Size(118, 24)
        Me.cmdHelp.Text = "More Help"
        '
        'txtHelp
        '
        Me.txtHelp.Location = New System.Drawing.Point(0, 26)
        Me.txtHelp.Multiline = True
        Me.txtHelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHelp.Size = New System.Drawing.Size(240, 232)
        Me.txtHelp.Text = ""
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(-6, 24)
        Me.Panel1.Size = New System.Drawing.Size(264, 3)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(-22, 260)
        Me.Panel2.Size = New System.Drawing.Size(276, 3)
        '
        'butOk
        '
        Me.butOk.Location = New System.Drawing.Point(0, 266)
        Me.butOk.Size = New System.Drawing.Size(118, 24)
        Me.butOk.Text = "OK"
        '
        'frmHelp
        '
        Me.ClientSize = New System.Drawing.Size(240, 293)
        Me.Controls.Add(Me.butOk)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtHelp)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.LblTitle)
        Me.Text = "Help - MxCalc"

    End Sub
    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
End Class
