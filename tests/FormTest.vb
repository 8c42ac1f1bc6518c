<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the connections as Sub Main does, on a fresh copy of the unit database; answers Yes or OK
''' to every message box, recording its caption; and closes the forms a test leaves open.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Private ReadOnly database As String = IO.Path.GetTempFileName()
    Private WithEvents answerTimer As New Timer With {.Interval = 100}
    Protected ReadOnly Captions As New List(Of String)

    Protected Sub New()
        IO.File.Copy("UnitConverterDB.xml", database, True)
        con.Open(database)
        con1.Open(database)
        answerTimer.Start()
    End Sub

    Private Sub answerTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles answerTimer.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList().Where(Function(f) f.Modal)
            Captions.Add(box.Text)
            box.Controls.OfType(Of Button)().First(Function(b) b.Text = "Yes" Or b.Text = "OK").PerformClick()
        Next
    End Sub

    ''' <summary>
    ''' The main window, shown, with text in its box.
    ''' </summary>
    Protected Shared Function OpenMain(ByVal text As String) As frmMxCalc
        Dim main As New frmMxCalc()
        main.Show()
        main.txtExpression.Text = text
        Return main
    End Function

    ''' <summary>
    ''' The converter as the main window's menu opens it, then activated.
    ''' </summary>
    Protected Shared Function OpenConverter(ByVal text As String) As frmUnitConvert
        OpenMain(text).MenuItem1.PerformClick()
        Dim converter As frmUnitConvert = OpenForm(Of frmUnitConvert)()
        Activate(converter)
        Return converter
    End Function

    Protected Shared Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    ''' <summary>
    ''' Raises Activated, which under xvfb-run, with no window manager, no form gets.
    ''' </summary>
    Protected Shared Sub Activate(ByVal form As Form)
        GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Picks the item shown as text, as a user does.
    ''' </summary>
    Protected Shared Sub Choose(ByVal list As ComboBox, ByVal text As String)
        list.SelectedIndex = list.FindStringExact(text)
    End Sub

    Protected Shared Function Texts(ByVal list As ComboBox) As String()
        Return list.Items.Cast(Of Object)().Select(Function(item) list.GetItemText(item)).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        answerTimer.Stop()
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            form.Dispose()
        Next
        IO.File.Delete(database)
    End Sub
End Class
