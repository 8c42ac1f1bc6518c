''' <summary>
''' The unit converter, opened from the main window.
''' </summary>
Public Class ConverterTests
    Inherits FormTest

    ''' <summary>
    ''' Length units in the converter's order; a later test compares against them again to show that
    ''' a refused new unit left the list unchanged.
    ''' </summary>
    Private Shared ReadOnly LengthUnits() As String = {"Meter", "Kilometer", "Centimeter", "Foot"}

    ''' <summary>
    ''' Chooses the property, types the input and picks both units.
    ''' </summary>
    Private Shared Sub Convert(ByVal converter As frmUnitConvert, ByVal propertyName As String, ByVal input As String, ByVal fromUnit As String, ByVal toUnit As String)
        ' Choose sets SelectedIndex from FindStringExact, so a text missing from a list gives -1
        ' and clears the selection instead of failing. The property goes first because the unit
        ' lists follow it.
        Choose(converter.cbProperty, propertyName)
        converter.txtInput.Text = input
        Choose(converter.lstUnitFrm, fromUnit)
        Choose(converter.lstUnitTo, toUnit)
    End Sub

    <Fact>
    Public Sub OpeningListsThePropertiesAndTheFirstPropertysUnitsButNotHiddenOnes()
        Dim converter = OpenConverter("")
        Assert.Equal({"Length", "Temperature", "Temperature Interval"}, Texts(converter.cbProperty))
        Assert.Equal(LengthUnits, Texts(converter.lstUnitFrm))
        Assert.Equal(LengthUnits, Texts(converter.lstUnitTo))
        Assert.Equal({"Marathon (km)"}, Texts(converter.cbConstant))
    End Sub

    <Fact>
    Public Sub AMappedPropertyListsItsTargetsUnitsAndConvertsThemByFactor()
        Dim converter = OpenConverter("")
        ' Temperature Interval shows Temperature's four units but converts by factor: 1 Kelvin of
        ' interval reads 1.8 Fahrenheit, while the temperature formula would turn 1 K into -457.87
        ' °F.
        Convert(converter, "Temperature Interval", "1", "Kelvin", "Fahrenheit")
        Assert.Equal({"Celsius", "Fahrenheit", "Kelvin", "Rankine"}, Texts(converter.lstUnitFrm))
        Assert.Empty(Texts(converter.cbConstant))
        Assert.Equal("1.8", converter.txtOutput.Text)
    End Sub

    <Fact>
    Public Sub UnitsConvertByTheirTableFactors()
        Dim converter = OpenConverter("")
        Convert(converter, "Length", "2", "Kilometer", "Meter")
        Assert.Equal("2000", converter.txtOutput.Text)
    End Sub

    ''' <summary>
    ''' Rows pair known fixed points, such as 100 °C = 212 °F, or absolute zero as 0 K, -459.67 °F
    ''' and 0 °R, both ways. The last four rows convert a unit to itself and must leave 5 unchanged.
    ''' </summary>
    <Theory>
    <InlineData("Celsius", "Fahrenheit", 100, 212)>
    <InlineData("Fahrenheit", "Celsius", 212, 100)>
    <InlineData("Celsius", "Kelvin", 0, 273.15)>
    <InlineData("Kelvin", "Celsius", 273.15, 0)>
    <InlineData("Fahrenheit", "Rankine", 0, 459.67)>
    <InlineData("Rankine", "Fahrenheit", 459.67, 0)>
    <InlineData("Kelvin", "Rankine", 1, 1.8)>
    <InlineData("Rankine", "Kelvin", 1.8, 1)>
    <InlineData("Celsius", "Rankine", 0, 491.67)>
    <InlineData("Rankine", "Celsius", 491.67, 0)>
    <InlineData("Kelvin", "Fahrenheit", 0, -459.67)>
    <InlineData("Fahrenheit", "Kelvin", 32, 273.15)>
    <InlineData("Celsius", "Celsius", 5, 5)>
    <InlineData("Fahrenheit", "Fahrenheit", 5, 5)>
    <InlineData("Kelvin", "Kelvin", 5, 5)>
    <InlineData("Rankine", "Rankine", 5, 5)>
    Public Sub TemperaturesConvertFromTheFromUnitToTheToUnitByFormula(ByVal fromUnit As String, ByVal toUnit As String, ByVal input As Double, ByVal expected As Double)
        Dim converter = OpenConverter("")
        Convert(converter, "Temperature", CStr(input), fromUnit, toUnit)
        ' Precision 9 rounds both values to nine decimal places, so floating-point residue such as
        ' 273.15000000000003 still passes.
        Assert.Equal(expected, CDbl(converter.txtOutput.Text), 9)
    End Sub

    <Fact>
    Public Sub PickingAConstantPutsItsValueInTheInputAndConvertsIt()
        Dim converter = OpenConverter("")
        ' The input is left blank so that the constant alone fills it: 42.195 km, converted to
        ' meters, reads 42195.
        Convert(converter, "Length", "", "Kilometer", "Meter")
        Choose(converter.cbConstant, "Marathon (km)")
        Assert.Equal("42.195", converter.txtInput.Text)
        Assert.Equal("42195", converter.txtOutput.Text)
    End Sub

    <Fact>
    Public Sub TheKeypadAppendsToTheInputAndBackspaceRemovesTheLastCharacter()
        Dim converter = OpenConverter("")
        For Each key In {converter.cmdNumPad1, converter.cmdNumPad2, converter.cmdNumPad3, converter.cmdNumPad4, converter.cmdNumPad5, converter.cmdNumPad6, converter.cmdNumPad7, converter.cmdNumPad8, converter.cmdNumPad9, converter.cmdNumPad0, converter.cmdNumPadDot}
            key.PerformClick()
        Next
        Assert.Equal("1234567890.", converter.txtInput.Text)
        converter.cmdBackspc.PerformClick()
        Assert.Equal("1234567890", converter.txtInput.Text)
    End Sub

    <Fact>
    Public Sub BackspaceOnEmptyInputLeavesItEmpty()
        Dim converter = OpenConverter("")
        converter.cmdBackspc.PerformClick()
        Assert.Equal("", converter.txtInput.Text)
    End Sub

    <Fact>
    Public Sub SwapExchangesTheUnitsAndConvertsAgain()
        Dim converter = OpenConverter("")
        Convert(converter, "Length", "2", "Kilometer", "Meter")
        ' MenuItem2 swaps the units and converts again, so 2 Meter to Kilometer reads 0.002.
        converter.MenuItem2.PerformClick()
        Assert.Equal("Meter", converter.lstUnitFrm.Text)
        Assert.Equal("Kilometer", converter.lstUnitTo.Text)
        Assert.Equal("0.002", converter.txtOutput.Text)
    End Sub

    <Fact>
    Public Sub SwapOnBlankInputLeavesTheUnits()
        Dim converter = OpenConverter("")
        Convert(converter, "Length", "", "Kilometer", "Meter")
        converter.MenuItem2.PerformClick()
        Assert.Equal("Kilometer", converter.lstUnitFrm.Text)
        Assert.Equal("Meter", converter.lstUnitTo.Text)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheInputOutputAndLists()
        Dim converter = OpenConverter("")
        Convert(converter, "Length", "2", "Kilometer", "Meter")
        ' MenuItem1 empties all three lists as well as both texts, so units cannot be picked until
        ' a property is chosen again.
        converter.MenuItem1.PerformClick()
        Assert.Equal("", converter.txtInput.Text)
        Assert.Equal("", converter.txtOutput.Text)
        Assert.Empty(Texts(converter.lstUnitFrm))
        Assert.Empty(Texts(converter.lstUnitTo))
        Assert.Empty(Texts(converter.cbConstant))
    End Sub

    <Fact>
    Public Sub EvaluatorClosesTheConverterBackToTheMainWindow()
        Dim converter = OpenConverter("")
        converter.MenuItem3.PerformClick()
        Assert.True(converter.IsDisposed)
        Assert.NotNull(OpenForm(Of frmMxCalc)())
    End Sub

    <Fact>
    Public Sub NewAddsAUnitUnderTheMappedIdThatTheConverterThenListsAndConverts()
        Dim converter = OpenConverter("")
        ' MenuItem4 opens frmNew, which stores the unit under the ID that frmUnitConvert.SID gives
        ' for the chosen property, so a Temperature Interval unit lands where the converter reads
        ' that property's units.
        converter.MenuItem4.PerformClick()
        Dim frmNewForm As frmNew = OpenForm(Of frmNew)()
        Choose(frmNewForm.cbProperty, "Temperature Interval")
        frmNewForm.txtUnitName.Text = "Millikelvin"
        frmNewForm.txtFactor.Text = "1000"
        frmNewForm.MenuItem1.PerformClick()
        Assert.True(frmNewForm.IsDisposed)
        ' Raises Activated again, as on returning to the converter, before the property is chosen
        ' and the new unit is looked for.
        Activate(converter)
        ' By frmNew's meaning of the factor, 1000 Millikelvin make one base unit of the property,
        ' and 2 Kelvin must read 2000.
        Convert(converter, "Temperature Interval", "2", "Kelvin", "Millikelvin")
        Assert.Contains("Millikelvin", Texts(converter.lstUnitFrm))
        Assert.Equal("2000", converter.txtOutput.Text)
        Assert.Empty(Captions)
    End Sub

    <Fact>
    Public Sub NewRefusesAnEmptyNameOrANonNumericFactorAndStoresNothing()
        Dim converter = OpenConverter("")
        converter.MenuItem4.PerformClick()
        Dim frmNewForm As frmNew = OpenForm(Of frmNew)()
        ' The first click has a factor but no name, and the second has a name but the factor
        ' "far". Each is refused with one message box, hence two captions, and the form stays
        ' open.
        frmNewForm.txtFactor.Text = "1000"
        frmNewForm.MenuItem1.PerformClick()
        frmNewForm.txtUnitName.Text = "Mile"
        frmNewForm.txtFactor.Text = "far"
        frmNewForm.MenuItem1.PerformClick()
        Assert.Equal(2, Captions.Count)
        Assert.False(frmNewForm.IsDisposed)
        Activate(converter)
        ' The Length list is unchanged, so neither refused click stored a unit.
        Assert.Equal(LengthUnits, Texts(converter.lstUnitFrm))
    End Sub

    <Fact>
    Public Sub HelpShowsTheOnePageConversionHelp()
        ' MenuItem5 opens frmHelp on the conversion help, which has one page, so the more-help
        ' button is disabled from the start.
        OpenConverter("").MenuItem5.PerformClick()
        Dim help As frmHelp = OpenForm(Of frmHelp)()
        Assert.Equal("Unit Conversion", help.LblTitle.Text)
        Assert.StartsWith("Unit Conversion Help", help.txtHelp.Text)
        Assert.False(help.cmdHelp.Enabled)
    End Sub

    <Fact>
    Public Sub ANumberFromTheMainWindowStartsTheInput()
        Dim converter = OpenConverter("12")
        Assert.Equal("12", converter.txtInput.Text)
        Assert.Empty(Captions)
    End Sub

    <Fact>
    Public Sub AnExpressionAsksToEvaluateThenWarnsOfUnequalParenthesesAndShowsIt()
        ' "(2+3" is not a number, so the converter first asks whether to evaluate it, and the
        ' FormTest timer answers Yes. The second box, Captions(1), warns of the unequal
        ' parentheses. The text stays in the input as typed.
        Dim converter = OpenConverter("(2+3")
        Assert.Equal(2, Captions.Count)
        Assert.Equal("MxCalc - CYVELOR Tech", Captions(1))
        Assert.Equal("(2+3", converter.txtInput.Text)
    End Sub

    <Fact>
    Public Sub AnExpressionLongerThan101CharactersIsCheckedAndShown()
        ' Twenty copies of "(2+3)" joined by nineteen plus signs give 20 × 5 + 19 = 119
        ' characters. The parentheses balance, so only the box asking to evaluate appears.
        Dim expression As String = String.Join("+", Enumerable.Repeat("(2+3)", 20))
        Dim converter = OpenConverter(expression)
        Assert.Equal(1, Captions.Count)
        Assert.Equal(expression, converter.txtInput.Text)
    End Sub

    <Fact>
    Public Sub ABalancedExpressionGivesNoWarning()
        Dim converter = OpenConverter("(2+3)")
        Assert.Equal(1, Captions.Count)
        Assert.Equal("(2+3)", converter.txtInput.Text)
    End Sub
End Class
