''' <summary>
''' Shows help text in the txtHelp box, chosen by the shared strformName value that is set before
''' the form opens. Load fills the box with either unit-conversion help when the value is "f" or the
''' first page of expression-function help when it is "PSE", and it enables cmdHelp only in the
''' "PSE" case. Clicking cmdHelp then swaps in a second, longer page of further functions, operators
''' and precedence rules, and disables itself, so the two pages can only be read in that order.
''' Losing focus or pressing butOk closes the form, so each new opening starts again from Load with
''' the first page.
''' </summary>
Public Class frmHelp

    ''' <summary>
    ''' InitializeComponent must run here, before Load, so that txtHelp and cmdHelp exist when the
    ''' handlers below write to them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Shows the second page of the "PSE" help; the button can only be reached once Load has
    ''' enabled it in that mode.
    ''' </summary>
    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ' Rechecking the mode means the button never replaces the unit-conversion text, even if it
        ' were somehow enabled while strformName is "f".
        If strformName = "PSE" Then
            txtHelp.Text = ""
            ' The whole page is one concatenated string whose lines are joined with CrLf, the
            ' break a multiline TextBox shows as a new line; a doubled CrLf leaves an empty line
            ' between sections, as after "Statistical functions" and "Supported Operators".
            txtHelp.Text = "sqrt - Returns a positive square root. If number is negative, SQR Returns an error." + ControlChars.CrLf + "x^3 - Returns the cube of the number." + ControlChars.CrLf + "3.rt - Returns a positive square root. If number is negative, SQR Returns an error." + ControlChars.CrLf + "x^y - Returns the Exponentiation of 'x' with respect to 'y'." + ControlChars.CrLf + "Statistical functions" + ControlChars.CrLf + ControlChars.CrLf + "studt" + ControlChars.CrLf + "chi" + ControlChars.CrLf + "anorm" + ControlChars.CrLf + "astudt" + ControlChars.CrLf + "achisq" + ControlChars.CrLf + "nPr" + ControlChars.CrLf + "nCr" + ControlChars.CrLf + "x! - Returns the factorial of a nonnegative number. The factorial of a number is equal to 1*2*3** number. If number is not an integer, it is truncated." + ControlChars.CrLf + "rand - it Returns the random number" + ControlChars.CrLf + "Functions Supported in the MxCalc Expression Evaluator" + ControlChars.CrLf + "Trigonometry function" + ControlChars.CrLf + ControlChars.CrLf + "Sin" + ControlChars.CrLf + "Cos" + ControlChars.CrLf + "Tan" + ControlChars.CrLf + "asin" + ControlChars.CrLf + "acos" + ControlChars.CrLf + "atan" + ControlChars.CrLf + "cot" + ControlChars.CrLf + "sec" + ControlChars.CrLf + "csc" + ControlChars.CrLf + "acot" + ControlChars.CrLf + "asec" + ControlChars.CrLf + "acsc" + ControlChars.CrLf + ControlChars.CrLf + "Hyperbolic Trigonometry Functions" + ControlChars.CrLf + ControlChars.CrLf + "sinH" + ControlChars.CrLf + "cosH" + ControlChars.CrLf + "tanH" + ControlChars.CrLf + "asinH" + ControlChars.CrLf + "acosH" + ControlChars.CrLf + "atanH" + ControlChars.CrLf + "cotH" + ControlChars.CrLf + "SecH" + ControlChars.CrLf + "cscH" + ControlChars.CrLf + "acotH" + ControlChars.CrLf + "asecH" + ControlChars.CrLf + "acscH" + ControlChars.CrLf + ControlChars.CrLf + "General Functions" + ControlChars.CrLf + ControlChars.CrLf + "deg" + ControlChars.CrLf + "grad" + ControlChars.CrLf + "rad" + ControlChars.CrLf + "Exp" + ControlChars.CrLf + "Log" + ControlChars.CrLf + "log10" + ControlChars.CrLf + "log2" + ControlChars.CrLf + "fact" + ControlChars.CrLf + "abs" + ControlChars.CrLf + "sgn" + ControlChars.CrLf + "Sqr" + ControlChars.CrLf + "Rnd" + ControlChars.CrLf + "int" + ControlChars.CrLf + ControlChars.CrLf + "Supported Operators" + ControlChars.CrLf + ControlChars.CrLf + "To perform basic mathematical operations such as addition, subtraction, or multiplication; combine numbers; and produce numeric results, use the following arithmetic operators." + ControlChars.CrLf + "Arithmetic operator  Meaning Example" + ControlChars.CrLf + "+ (plus sign) Addition 2+2" + ControlChars.CrLf + "– (minus sign)  Subtraction" + ControlChars.CrLf + "Negation  2–1 –1" + ControlChars.CrLf + "* (asterisk) Multiplication  2*3" + ControlChars.CrLf + "/ ( forward slash ) Division  4/2" + ControlChars.CrLf + " ^ ( caret ) Exponentiation 4^3 (ie..4*4*4)" + ControlChars.CrLf + ControlChars.CrLf + "Operator Precedence" + ControlChars.CrLf + ControlChars.CrLf + "Operations are performed in a specific order. If you combine several operators in a single formula, the expression evaluator performs the operations in the order shown in the following table. If a formula contains operators with the same precedence, the like operators are evaluated from left to right. To change the order of operator precedence, enclose one or more calculations in arentheses. Operations within parentheses are always performed first. Precedence" + ControlChars.CrLf + "- Negation (as in - 1)" + ControlChars.CrLf + "^ Exponentiation" + ControlChars.CrLf + "* Multiplication and / division" + ControlChars.CrLf + "+ and - Addition and subtraction" + ControlChars.CrLf + "To avoid errors, please make sure that you match all open and close parentheses. Make sure all parentheses are part of a matching pair. Enter all required arguments. Some functions have required arguments. Also, make sure you have not entered too many arguments." + ControlChars.CrLf + ControlChars.CrLf + ""
            ' Disabling the button after the swap means there is no way back to the first page
            ' except closing the form and letting Load run again.
            cmdHelp.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Hide keeps the form instance and its current text alive, unlike Close, which the other
    ''' handlers use and which ends the form.
    ''' </summary>
    Private Sub Form_OKClick()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Closing on deactivation makes the form act like a popup: any click on another window
    ''' dismisses it, and whichever page was showing is lost.
    ''' </summary>
    Private Sub frmHelp_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any strformName other than "f" or "PSE" changes nothing here, leaving txtHelp and cmdHelp as
    ''' the designer set them.
    ''' </summary>
    Private Sub frmHelp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If strformName = "f" Then
            txtHelp.Text = ""
            txtHelp.Text = "Unit Conversion Help" + ControlChars.CrLf + ControlChars.CrLf + "This module of unit converter offers a very comprehensive collection of properties with respective units. A very usefull utility to Convert Values from one unit to another." + ControlChars.CrLf + ControlChars.CrLf + "Following are the steps for Converting Values :-" + ControlChars.CrLf + ControlChars.CrLf + "1. Choose a property from the list." + ControlChars.CrLf + ControlChars.CrLf + "2. Enter the value and Choose a unit from the 'From Value'" + ControlChars.CrLf + ControlChars.CrLf + "3. Choose a unit from the 'To Value' and tap Calculate to see the conversion." + ControlChars.CrLf + ControlChars.CrLf + "4. If any constants are available for the physical property, they show up in the Constants list." + ControlChars.CrLf + ControlChars.CrLf + "You can use the Swap button to swap the value entered in 'From Value' with the value entered in 'To Value'." + ControlChars.CrLf + ControlChars.CrLf + "Note : Properties marked as Hidden will not be displayed in the List. Same goes with the Units."
            ' Unit-conversion help fits on a single page, so the button that leads to a second
            ' page is switched off.
            cmdHelp.Enabled = False
        ElseIf strformName = "PSE" Then
            txtHelp.Text = ""
            txtHelp.Text = "Supported Functions" + ControlChars.CrLf + ControlChars.CrLf + "Trigonometric Functions" + ControlChars.CrLf + ControlChars.CrLf + "sin - Returns the sine of the given angle." + ControlChars.CrLf + "cos - Returns the cosine of the given angle." + ControlChars.CrLf + "tan - Returns the tangent of the given angle" + ControlChars.CrLf + "acos - Returns the inverse hyperbolic cosine of any real number. Number must be greater than or equal to 1. The inverse hyperbolic cosine is the value whose hyperbolic cosine is number, so ACOSH(COSH(number)) equals number." + ControlChars.CrLf + "atan - Returns the arctangent of a number. The arctangent is the angle whose tangent is number." + ControlChars.CrLf + "acot - Returns the arccotangent of a number. The arccotangent is the angle whose tangent is number." + ControlChars.CrLf + "sinh - Returns the hyperbolic sine of a real number." + ControlChars.CrLf + "cosh - Returns the hyperbolic cosine of a real number" + ControlChars.CrLf + "tanh - Returns the hyperbolic tangent of a real number" + ControlChars.CrLf + "asinh - Returns the inverse hyperbolic sine of a real number. The inverse hyperbolic sine is the value whose hyperbolic sine is number, so ASINH(SINH(number)) equals number." + ControlChars.CrLf + "acosh - Returns the inverse hyperbolic cosine of a number. Number must be greater than or equal to 1. The inverse hyperbolic cosine is the value whose hyperbolic cosine is number, so ACOSH(COSH(number)) equals number." + ControlChars.CrLf + "atanh - Returns the inverse hyperbolic tangent of a number. Number must be between - 1 and 1 (excluding - 1 and 1). The inverse hyperbolic tangent is the value whose hyperbolic tangent is number, so ATANH(TANH(number))equals number." + ControlChars.CrLf + "Mathematical functions" + ControlChars.CrLf + ControlChars.CrLf + "ln - Returns the logarithm of a number to the natural base 'e'." + ControlChars.CrLf + "log - Returns the logarithm of a number to the base 10." + ControlChars.CrLf + "abs - Returns the absolute value of a number. The absolute value of a number is the number without its sign." + ControlChars.CrLf + "e[x] - Returns e raised to the power of number. The constant e equals 2.71828182845904, the base of the natural logarithm. To calculate powers of other bases, use the exponentiation operator (^). EXP is the inverse of log, the natural logarithm of number.)." + ControlChars.CrLf + "alog - Returns the inverse logarithm of a number to the base 10." + ControlChars.CrLf + "1/x - Returns the inverse of a number." + ControlChars.CrLf + "x^2 - Returns the square of the number." + ControlChars.CrLf
            ' The button is enabled explicitly so the "PSE" first page always offers the second
            ' page, whatever state the designer gave the button.
            cmdHelp.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Like deactivation, this closes the form rather than hiding it, so reopening it rebuilds the
    ''' text from Load.
    ''' </summary>
    Private Sub butOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOk.Click
        Me.Close()
    End Sub
End Class
