''' <summary>
''' The main window's help and About, and MainTest.
''' </summary>
Public Class ScreenTests
    Inherits FormTest

    <Fact>
    Public Sub EvaluatorHelpShowsItsFirstPageAndMoreHelpItsSecond()
        ' MenuItem2 of the main window opens the evaluator help. Its first page starts at
        ' "Supported Functions"; cmdHelp turns to the second, starting at "sqrt", and is then
        ' disabled.
        OpenMain("").MenuItem2.PerformClick()
        Dim help As frmHelp = OpenForm(Of frmHelp)()
        Assert.StartsWith("Supported Functions", help.txtHelp.Text)
        help.cmdHelp.PerformClick()
        Assert.StartsWith("sqrt", help.txtHelp.Text)
        Assert.False(help.cmdHelp.Enabled)
    End Sub

    <Fact>
    Public Sub AboutShowsTheSerialFromTheRegistryWithTwoCharactersReplaced()
        ' CreateSubKey opens the key under HKEY_CURRENT_USER or creates it. The old value is kept
        ' so that Finally restores it, or deletes the value when there was none.
        Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("CYVELORTech")
        Dim saved As Object = key.GetValue("CGEPSerial")
        Try
            key.SetValue("CGEPSerial", "ABCDEFGH")
            OpenMain("").MenuItem3.PerformClick()
            ' The fifth and sixth characters, E and F, must come back as 8 and 0, after the prefix
            ' "MxCalc - ".
            Assert.Equal("MxCalc - ABCD80GH", OpenForm(Of frmAbout)().txtserialz.Text)
        Finally
            If saved Is Nothing Then key.DeleteValue("CGEPSerial") Else key.SetValue("CGEPSerial", saved)
        End Try
    End Sub

    <Fact>
    Public Sub MainTestListsAndRunsTheSharedTestProcsOfItsAssembly()
        Dim lines As New List(Of String)
        ' MainTest writes each output line through the delegate it is given; here the lines
        ' collect in a list.
        Dim tests As New MainTest(AddressOf lines.Add)
        Dim names = Enumerable.Range(0, tests.NumTests).Select(Function(i) tests.GetTestName(i)).ToList()
        ' The 30 overloads plus the passing and throwing procs make 32, one over MainTest's limit,
        ' so 31 names remain. Names are class names, repeated once per method, and
        ' InstanceTestProc is not among them.
        Assert.Equal(31, names.Count)
        Assert.Equal({"OverloadedTestProcs", "PassingTestProc", "ThrowingTestProc"}, names.Distinct().OrderBy(Function(n) n))
        ' Running a test writes a begin marker, the proc's own lines, an end marker and then an
        ' empty line.
        tests.RunTest(names.IndexOf("PassingTestProc"))
        Assert.Equal({"****Begin PassingTestProc****", "ran", "****End PassingTestProc****", ""}, lines)
    End Sub

    <Fact>
    Public Sub MainTestReportsAThrowingTestProcAsAFailure()
        Dim lines As New List(Of String)
        Dim tests As New MainTest(AddressOf lines.Add)
        ' A thrown exception is reported as a FAILURE line between the markers, and the end marker
        ' is still written.
        tests.RunTest(Enumerable.Range(0, tests.NumTests).First(Function(i) tests.GetTestName(i) = "ThrowingTestProc"))
        Assert.Equal("****Begin ThrowingTestProc****", lines(0))
        Assert.StartsWith("FAILURE: ", lines(1))
        Assert.Equal("****End ThrowingTestProc****", lines(2))
    End Sub
End Class

Public Class PassingTestProc
    ''' <summary>
    ''' The shape MainTest calls: a Shared TestProc that takes a DisplayLineDelegate.
    ''' </summary>
    Public Shared Sub TestProc(ByVal show As MainTest.DisplayLineDelegate)
        show("ran")
    End Sub
End Class

Public Class ThrowingTestProc
    Public Shared Sub TestProc(ByVal show As MainTest.DisplayLineDelegate)
        Throw New InvalidOperationException("broken")
    End Sub
End Class

''' <summary>
''' Not Shared, so MainTest leaves it out.
''' </summary>
Public Class InstanceTestProc
    Public Sub TestProc(ByVal show As MainTest.DisplayLineDelegate)
    End Sub
End Class

''' <summary>
''' Thirty TestProcs, which with the two above pass MainTest's limit of 31, so one is left out.
''' </summary>
Public Class OverloadedTestProcs
    ''' <summary>
    ''' These are listed although none takes a DisplayLineDelegate, so MainTest finds Shared
    ''' TestProc methods by name, not by parameter type.
    ''' </summary>
    Public Shared Sub TestProc(ByVal value As Byte) : End Sub
    Public Shared Sub TestProc(ByVal value As SByte) : End Sub
    Public Shared Sub TestProc(ByVal value As Short) : End Sub
    Public Shared Sub TestProc(ByVal value As UShort) : End Sub
    Public Shared Sub TestProc(ByVal value As Integer) : End Sub
    Public Shared Sub TestProc(ByVal value As UInteger) : End Sub
    Public Shared Sub TestProc(ByVal value As Long) : End Sub
    Public Shared Sub TestProc(ByVal value As ULong) : End Sub
    Public Shared Sub TestProc(ByVal value As Single) : End Sub
    Public Shared Sub TestProc(ByVal value As Double) : End Sub
    Public Shared Sub TestProc(ByVal value As Decimal) : End Sub
    Public Shared Sub TestProc(ByVal value As Boolean) : End Sub
    Public Shared Sub TestProc(ByVal value As Char) : End Sub
    Public Shared Sub TestProc(ByVal value As String) : End Sub
    Public Shared Sub TestProc(ByVal value As Date) : End Sub
    Public Shared Sub TestProc(ByVal values As Byte()) : End Sub
    Public Shared Sub TestProc(ByVal values As SByte()) : End Sub
    Public Shared Sub TestProc(ByVal values As Short()) : End Sub
    Public Shared Sub TestProc(ByVal values As UShort()) : End Sub
    Public Shared Sub TestProc(ByVal values As Integer()) : End Sub
    Public Shared Sub TestProc(ByVal values As UInteger()) : End Sub
    Public Shared Sub TestProc(ByVal values As Long()) : End Sub
    Public Shared Sub TestProc(ByVal values As ULong()) : End Sub
    Public Shared Sub TestProc(ByVal values As Single()) : End Sub
    Public Shared Sub TestProc(ByVal values As Double()) : End Sub
    Public Shared Sub TestProc(ByVal values As Decimal()) : End Sub
    Public Shared Sub TestProc(ByVal values As Boolean()) : End Sub
    Public Shared Sub TestProc(ByVal values As Char()) : End Sub
    Public Shared Sub TestProc(ByVal values As String()) : End Sub
    Public Shared Sub TestProc(ByVal values As Date()) : End Sub
End Class
