Option Explicit On 
Option Strict On

Imports System
Imports System.Diagnostics
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports Microsoft.Win32

''' <summary>
''' About screen. On load it shows the licence serial from the registry with two of its characters
''' replaced.
''' </summary>
Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim m As System.Reflection.MethodInfo

    Protected Sub ShowResultLine(ByVal line As String)
    End Sub

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim frmlic As New frmLicense
        Dim i As String
        Dim ser As String
        i = CStr(registry.GetStringValue("CYVELORTech", "CGEPSerial", ser))
        ' The third- and fourth-last characters are replaced with "80" and the rest is kept, so
        ' "ABCDEFGH" shows as "MxCalc - ABCD80GH". ser needs at least four characters, because a
        ' shorter or empty one gives Mid a negative length and it throws.
        txtserialz.Text = "MxCalc - " & Mid(ser, 1, Len(ser) - 4) & "80" + Mid(ser, Len(ser) - 1, 2)
    End Sub
End Class

Public Class MainTest
#Region "Public Types"

    ''' The MainTest class runs tests in classes that are marked with 
    ''' the TestClass attribute. An individual test is identified by a method
    ''' in the class with the signature TestProc(DisplayLine txtbox).

    ''' To add another test class, just add another class to this file.
    ''' It will be automatically discovered, entered into the test list,
    ''' and made available to this application at runtime.

    ''' <summary>
    ''' DisplayLineDelegate takes a string and displays it in a multiline textbox
    ''' in this Mainboard sample application.
    ''' </summary>
    Public Delegate Sub DisplayLineDelegate(ByVal txt As String)
#End Region

#Region "Member Data"
    Public m_showLine As DisplayLineDelegate = Nothing
    Protected Class TestInfo
        Public Sub New()
            m_name = Nothing : m_methInfo = Nothing
        End Sub
        Public m_name As String
        Public m_methInfo As System.Reflection.MethodInfo
    End Class
    'just an array of the methods we've found in the objects we've found.
    'note that this has to have a specific length. It would be better to make it
    'an array list, but i wanted to do something a little different this time around.
    'modify this constant if you want to handle more or less tests.
    Const MAX_TESTCASES As Int32 = 31
    ''' <summary>
    ''' Sized MAX_TESTCASES + 1, giving 32 slots, though at most 31 are filled. Slots from NumTests
    ''' upward stay Nothing.
    ''' </summary>
    Protected m_tests() As TestInfo = Nothing
    Private m_numTests As Integer = 0
#End Region

#Region "Implementation"

    ''' <summary>
    ''' Accessor function for the number of tests found by this object
    ''' </summary>
    ''' <value>The number of tests found in the loaded assembly</value>
    Public ReadOnly Property NumTests() As Int32
        Get
            Return m_numTests
        End Get
    End Property

    ''' <summary>
    ''' Contructor for this class
    ''' </summary>
    ''' <param name="showLineFunc">
    ''' A pointer to a function that displays the results in a place visible to 
    ''' the application user.
    ''' </param>
    Public Sub New(ByVal showLineFunc As DisplayLineDelegate)

        m_numTests = 0


        'iterate over all of the types in the current assembly - this can include compiled in test cases
        m_tests = New TestInfo(MAX_TESTCASES + 1) {}


        ' GetTypes lists every type in this assembly, including the forms and nested classes. Only
        ' classes with a matching TestProc are kept.
        Dim types() As System.Type = System.Reflection.Assembly.GetExecutingAssembly().GetTypes()
        Dim t As System.Type
        Dim mInfo As System.Reflection.MethodInfo
        For Each t In types

            'only want to look at classes
            If Not t.IsClass Then
                Continue For
            End If

            'fill up an array with the info I need, so I can verify they're ok before throwing them
            'into the loader
            Dim temp() As System.Reflection.MethodInfo = t.GetMethods()
            ' GetMethods with no flags returns public methods only, both static and instance,
            ' including inherited ones.
            For Each mInfo In temp

                'look for a function called TestProc
                If String.Compare(mInfo.Name, "TestProc") <> 0 Then
                    ' String.Compare here is case-sensitive, so the name must be exactly TestProc.
                    Continue For
                End If

                'have a method called TestProc.  
                Dim parms() As System.Reflection.ParameterInfo = mInfo.GetParameters()

                'check to see if it's a public static function, which is what my signature requires
                If Not mInfo.IsStatic OrElse Not mInfo.IsPublic OrElse parms.Length <> 1 Then
                    'nope, look at the next function
                    Continue For
                End If


                'if I get to this point, everything has checked out, so will drop the whole thing in here
                'so, check against the max test sizes and put it in the array if everything's ok
                If m_numTests = MAX_TESTCASES Then
                    ' Reaching the limit ends the search in this class, so at most 31 tests are
                    ' kept and later classes add none.
                    Exit For
                End If

                m_tests(m_numTests) = New TestInfo()
                m_tests(m_numTests).m_methInfo = mInfo
                ' Entries are named after the class, not the method, so a class with several
                ' qualifying TestProc overloads gives entries with the same name.
                m_tests(m_numTests).m_name = t.Name()
                m_numTests = m_numTests + 1
            Next
        Next

        'setting up the showLine function
        m_showLine = showLineFunc
    End Sub

    ''' <summary>
    ''' Runs the test at the given index in the list.
    ''' </summary>
    ''' <param name="index">the index of the requested test.
    ''' index should be > 0 and less than numTests before calling this.
    ''' </param>
    Public Sub RunTest(ByVal index As Integer)

        'index is too low or too high
        Debug.Assert(Not (index < 0 OrElse index >= m_numTests))

        ' The assert above runs only in debug builds. Otherwise an index from NumTests to 31 hits
        ' a Nothing slot and throws NullReferenceException, and one below 0 or above 31 throws
        ' IndexOutOfRangeException, both before the Try.
        m_showLine(String.Format("****Begin {0}****", m_tests(index).m_name))

        Try
            'now calls all of the tests with the showLine callback being passed.
            Dim parms() As Object = {m_showLine}
            ' The target is ignored because TestProc must be Shared. The single argument is the
            ' delegate, so the parameter must accept DisplayLineDelegate, or Invoke throws
            ' ArgumentException and it is reported as a failure below.
            m_tests(index).m_methInfo.Invoke(Me, parms)
        Catch excp As Exception
            ' An exception thrown inside the test arrives wrapped in TargetInvocationException, so
            ' the innermost exception's message is shown, the failure's own.
            m_showLine(String.Format("FAILURE: {0}", excp.GetBaseException().Message))
        End Try

        'puts a end-of-line marker at the end of this test, so we can see when and where
        'things ended.
        m_showLine(String.Format("****End {0}****", m_tests(index).m_name))

        ' The empty line separates the output of consecutive runs.
        m_showLine("")
    End Sub

    ''' <summary>
    ''' Returns the class name, with the same index rules as RunTest.
    ''' </summary>
    Public Function GetTestName(ByVal index As Integer) As String

        'index is too low or too high
        Debug.Assert(Not (index < 0 OrElse index >= m_numTests))

        Return (m_tests(index).m_name)
    End Function

#End Region

End Class
