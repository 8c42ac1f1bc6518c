''' <summary>
''' Main window: a box for a value or an expression, and a menu that opens the unit converter with
''' the box's text as valtxt, the evaluator help and About.
''' </summary>
Public Class frmMxCalc

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        valtxt = txtExpression.Text
        Dim frmUnitConvertForm As New frmUnitConvert()
        frmUnitConvertForm.Show()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        strformName = "PSE"
        Dim frmHelp As New frmHelp
        frmHelp.LblTitle.Text = "Expression Evaluator"
        frmHelp.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim frmAboutForm As New frmAbout()
        frmAboutForm.Show()
    End Sub
End Class
