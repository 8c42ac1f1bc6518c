' Converts a number typed on an on-screen keypad between units of a chosen physical property,
' reading unit factors and named constants from database tables through recordsets on the
' connection con. Activating the form binds cbProperty to tbProperty; choosing a property fills
' both unit lists and the constant list; changing either unit, picking a constant or swapping
' units runs calc. calc handles the temperature properties with fixed offset formulas and passes
' every other property to DoConvert, which divides by the source unit's factor and multiplies by
' the target's. SID maps some property IDs onto others before every table lookup, so several
' properties share one set of unit rows.
Option Strict Off
Partial Public Class frmUnitConvert

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Bracket counts and expression length are filled by BracketChecker, and ExpString starts with
    ''' 101 slots that BracketChecker re-dimensions to the length of valtxt.
    ''' </summary>
    Dim OpenBracketsNo%, CloseBracketsNo%, ExpLen%
    Dim ExpString(100) As String

    ''' <summary>
    ''' Returns the property ID whose unit rows should be used; for example "1040" gives "1015",
    ''' while an ID not listed, such as "1500", comes back unchanged.
    ''' </summary>
    Public Function SID(ByVal strUID As String) As String
        If strUID = "1040" Or strUID = "1111" Then
            Return "1015"
        ElseIf strUID = "1109" Or strUID = "1020" Then
            Return "1012"
        ElseIf strUID = "1023" Or strUID = "1024" Or strUID = "1056" Or strUID = "1064" Or strUID = "1141" Then
            Return "1021"
        ElseIf strUID = "1127" Then
            Return "1114"
        ElseIf strUID = "1090" Then
            Return "1022"
        Else
            Return strUID
        End If

    End Function
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Dim frmNewForm As New frmNew()
        frmNewForm.Show()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Swapping is skipped unless the input holds a number, so an empty or non-numeric entry
        ' leaves both selections as they are.
        If Len(Trim(txtInput.Text)) = 0 Or Not IsNumeric(txtInput.Text) Then Exit Sub
        Dim x As Integer
        Dim y As Integer
        x = lstUnitTo.SelectedIndex
        y = lstUnitFrm.SelectedIndex
        ' Passing the To index first and the From index second is what swaps them; with From at 2
        ' and To at 5, To becomes 2 and From becomes 5.
        Call SwapUnits(x, y)
        Call calc()
    End Sub

    Private Sub SwapUnits(ByVal a As Integer, ByVal b As Integer)
        ' Each assignment raises that list's SelectedIndexChanged handler, which clears the output
        ' and runs calc, so calc runs once per assignment before the caller's own call.
        lstUnitTo.SelectedIndex = b
        lstUnitFrm.SelectedIndex = a
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click

        Me.Close()

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Only the visible text is reset here; the unit and constant lists stay empty until a
        ' property is chosen again.
        cbProperty.Text = "Select a Property"
        txtInput.Text = ""
        txtOutput.Text = ""
        lstUnitFrm.Items.Clear()
        lstUnitTo.Items.Clear()
        cbConstant.Items.Clear()

    End Sub

    Private Sub cmdNumPad1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad1.Click
        ' Each digit key appends its own caption, so the button text decides what gets typed.
        txtInput.Text = txtInput.Text + cmdNumPad1.Text

    End Sub

    Private Sub cmdNumPad2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad2.Click
        txtInput.Text = txtInput.Text + cmdNumPad2.Text
    End Sub

    Private Sub cmdNumPad3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad3.Click
        txtInput.Text = txtInput.Text + cmdNumPad3.Text

    End Sub

    Private Sub cmdNumPad4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad4.Click
        txtInput.Text = txtInput.Text + cmdNumPad4.Text

    End Sub

    Private Sub cmdNumPad5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad5.Click
        txtInput.Text = txtInput.Text + cmdNumPad5.Text

    End Sub

    Private Sub cmdNumPad6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad6.Click
        txtInput.Text = txtInput.Text + cmdNumPad6.Text

    End Sub

    Private Sub cmdNumPad7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad7.Click
        txtInput.Text = txtInput.Text + cmdNumPad7.Text

    End Sub

    Private Sub cmdNumPad8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad8.Click
        txtInput.Text = txtInput.Text + cmdNumPad8.Text

    End Sub

    Private Sub cmdNumPad9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad9.Click
        txtInput.Text = txtInput.Text + cmdNumPad9.Text

    End Sub

    Private Sub cmdNumPad0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPad0.Click
        txtInput.Text = txtInput.Text + cmdNumPad0.Text

    End Sub

    Private Sub cmdNumPadDot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumPadDot.Click
        ' A second dot is appended without checking, and IsNumeric or CDbl later rejects the
        ' malformed number.
        txtInput.Text = txtInput.Text + "."

    End Sub

    Private Sub frmUnitConvert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A non-empty, non-numeric valtxt is treated as an expression and the user is asked
        ' whether to evaluate it; answering No leaves the input box empty, while a numeric or
        ' empty valtxt is copied straight in.
        If Not IsNumeric(valtxt) And Len(valtxt) > 0 Then
            If MsgBox("Do you want to evaluate the expression ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                BracketChecker()
                txtInput.Text = valtxt
            End If
        Else
            txtInput.Text = valtxt
        End If

        strformName = "f"

        cbProperty.Text = "Select a Property"

    End Sub


    Function DoConvert(ByVal InData As Single, _
                    ByVal FromIndex As String, _
                    ByVal ToIndex As String _
                    ) As Single
        Dim fromf As Single
        Dim tof As Single
        Dim ToData As Single
        ' SelectedValue is the PropId column bound in the Activated handler; with no property
        ' selected this throws, and calc's Catch swallows it.
        Dim propID As String = cbProperty.SelectedValue.ToString
        rec1 = New InTheHand.AdoceNet.Recordset
        rec2 = New InTheHand.AdoceNet.Recordset
        ' Doubling single quotes keeps a unit name containing an apostrophe inside the SQL string
        ' literal.
        rec1.Open("select * from tbUnits where UName = '" & Replace(FromIndex, "'", "''") & "'  and  PropID ='" & Replace(SID(propID), "'", "''") & "'", con)
        ' The third column of tbUnits holds the unit's factor, so the result is InData times the
        ' target factor over the source factor; with factors 1 and 100, an input of 2 gives 200.
        fromf = rec1.Fields(2).Value
        rec2.Open("select * from tbUnits where UName = '" & Replace(ToIndex, "'", "''") & "'  and  PropID ='" & Replace(SID(propID), "'", "''") & "'", con)
        tof = rec2.Fields(2).Value
        'The conversion itself!

        ToData = Math.Round(((InData * tof) / fromf), 15)
        ' When either unit name has no row, reading Fields(2) throws before this point, and calc's
        ' empty Catch leaves the output as the caller cleared it.
        rec1.Close()
        rec2.Close()
        Return ToData
    End Function

    Private Sub lstUnitTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtOutput.Text = ""
    End Sub

    Private Sub txtOutput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOutput.TextChanged

    End Sub


    Private Sub lstUnitFrm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        txtOutput.Text = ""

    End Sub

    Private Sub cmdCalc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)


    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cbConstant_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbConstant.SelectedIndexChanged

        Dim unit As String
        ' Option Strict Off lets the selected Object go into a String without a cast.
        unit = Me.cbConstant.SelectedItem

        rec1 = New InTheHand.AdoceNet.Recordset
        rec1.Open("select * from ConstUnitConverter where ConstantName= '" & Replace(unit, "'", "''") & "'", con)
        ' The third column of ConstUnitConverter is the constant's value; it replaces the input,
        ' and calc is then called directly because no handler here reacts to txtInput changing.
        txtInput.Text = rec1.Fields(2).Value
        rec1.Close()
        calc()

    End Sub

    Private Sub cbProperty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbProperty.SelectedIndexChanged

        Dim propID As String = cbProperty.SelectedValue.ToString
        rec1 = New InTheHand.AdoceNet.Recordset
        rec1.Open("select * from tbUnits where PropId= '" & Replace(SID(propID), "'", "''") & "'", con)

        ' All three lists are cleared before the loop, so rows from the previous property never
        ' mix with the new ones.
        lstUnitFrm.Items.Clear()
        lstUnitTo.Items.Clear()
        cbConstant.Items.Clear()

        While rec1.EOF = False

            'the condition added to vaoid multiple items with same name.but no effecet in combo. bcos it take only one item
            If rec1.Fields(4).Value = "0" Then
                ' Both lists get identical items in identical order, which SwapUnits depends on.
                lstUnitFrm.Items.Add(rec1.Fields(1).Value)
                lstUnitTo.Items.Add(rec1.Fields(1).Value)
            End If

            rec1.MoveNext()
            If Err.Number > 0 Then
                MsgBox("No unit available for this property. To add new unit for this property go to 'Tools' -> 'New'.")
                Exit Sub

            End If

        End While
        Try
            rec2 = New InTheHand.AdoceNet.Recordset
            ' Constants are looked up with the same mapped ID as the units, so a property that SID
            ' redirects shows the constants of its target property.
            rec2.Open("select * from ConstUnitConverter where PropId= '" & Replace(SID(propID), "'", "''") & "'", con)
            While rec2.EOF = False
                cbConstant.Items.Add(rec2.Fields(1).Value)
                rec2.MoveNext()

            End While
            rec1.Close()
            rec2.Close()
        Catch
        End Try

    End Sub


    Private Sub lstUnitFrm_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstUnitFrm.SelectedIndexChanged

        ' Clearing first means that when calc cannot produce a value, because a selection is
        ' missing or the input is not a number, the output stays blank.
        txtOutput.Text = ""
        Call calc()

    End Sub

    Private Sub lstUnitTo_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstUnitTo.SelectedIndexChanged

        txtOutput.Text = ""
        Call calc()

    End Sub
    Private Sub calc()
        Try
            Dim propID As String = cbProperty.SelectedValue.ToString
            ' All three must be present; Len of an unselected item is 0, so a conversion only
            ' happens once both units are chosen and some input exists.
            If Len(lstUnitFrm.SelectedItem) > 0 And Len(lstUnitTo.SelectedItem) > 0 And Len(txtInput.Text) > 0 Then
                ' Temperature scales differ by an offset as well as a factor, which the single
                ' ratio in DoConvert cannot express, so these properties use explicit formulas
                ' keyed on the unit names.
                If propID = "1021" Or propID = "1015" Or propID = "1017" Or propID = "1020" Then
                    If lstUnitTo.Text = "Fahrenheit" Or lstUnitTo.Text = "ºF" Then
                        If lstUnitFrm.Text = "Fahrenheit" Or lstUnitFrm.Text = "ºF" Then
                            txtOutput.Text = txtInput.Text
                        ElseIf lstUnitFrm.Text = "Celsius" Or lstUnitFrm.Text = "ºC" Then
                            ' For example 100 Celsius gives 100 * 1.8 + 32 = 212.
                            txtOutput.Text = CDbl(Trim(txtInput.Text)) * 1.8 + 32
                        ElseIf lstUnitFrm.Text = "Rankine" Or lstUnitFrm.Text = "ºR" Then
                            txtOutput.Text = CDbl(Trim(txtInput.Text)) - 459.67
                        ElseIf lstUnitFrm.Text = "Kelvin" Or lstUnitFrm.Text = "ºK" Then
                            txtOutput.Text = CDbl(Trim(txtInput.Text)) * 1.8 - 459.67
                        End If
                    ElseIf lstUnitTo.Text = "Celsius" Or lstUnitTo.Text = "ºC" Then
                        If lstUnitFrm.Text = "Celsius" Or lstUnitFrm.Text = "ºC" Then
                            txtOutput.Text = txtInput.Text
                        ElseIf lstUnitFrm.Text = "Fahrenheit" Or lstUnitFrm.Text = "ºF" Then
                            txtOutput.Text = (CDbl(Trim(txtInput.Text)) - 32) / 1.8
                        ElseIf lstUnitFrm.Text = "Rankine" Or lstUnitFrm.Text = "ºR" Then
                            ' Rankine is zero at absolute zero, so subtracting 491.67 (the Rankine
                            ' value of 0 ºC) and dividing by 1.8 gives Celsius; 491.67 ºR gives 0.
                            txtOutput.Text = (CDbl(Trim(txtInput.Text)) - 491.67) / 1.8
                        ElseIf lstUnitFrm.Text = "Kelvin" Or lstUnitFrm.Text = "ºK" Then
                            ' For example 300 Kelvin gives 300 - 273.15 = 26.85.
                            txtOutput.Text = CDbl(Trim(txtInput.Text)) - 273.15
                        End If

                    ElseIf lstUnitTo.Text = "Rankine" Or lstUnitTo.Text = "ºR" Then
                        If lstUnitFrm.Text = "Rankine" Or lstUnitFrm.Text = "ºR" Then
                            txtOutput.Text = Trim(txtInput.Text)
                        ElseIf lstUnitFrm.Text = "Fahrenheit" Or lstUnitFrm.Text = "ºF" Then
                            txtOutput.Text = CDbl(Trim(txtInput.Text)) + 459.67
                        ElseIf lstUnitFrm.Text = "Celsius" Or lstUnitFrm.Text = "ºC" Then
                            txtOutput.Text = CDbl(Trim(txtInput.Text)) * 1.8 + 491.67
                        ElseIf lstUnitFrm.Text = "Kelvin" Or lstUnitFrm.Text = "ºK" Then
                            txtOutput.Text = CDbl(Trim(txtInput.Text)) * 1.8
                        End If

                    ElseIf lstUnitTo.Text = "Kelvin" Or lstUnitTo.Text = "ºK" Then
                        If lstUnitFrm.Text = "Kelvin" Or lstUnitFrm.Text = "ºK" Then
                            txtOutput.Text = Trim(txtInput.Text)
                        ElseIf lstUnitFrm.Text = "Fahrenheit" Or lstUnitFrm.Text = "ºF" Then
                            txtOutput.Text = (CDbl(Trim(txtInput.Text)) + 459.67) / 1.8
                        ElseIf lstUnitFrm.Text = "Celsius" Or lstUnitFrm.Text = "ºC" Then
                            txtOutput.Text = CDbl(Trim(txtInput.Text)) + 273.15
                        ElseIf lstUnitFrm.Text = "Rankine" Or lstUnitFrm.Text = "ºR" Then
                            txtOutput.Text = CDbl(Trim(txtInput.Text)) / 1.8
                        End If
                    End If
                Else
                    ' Every non-temperature property goes through the database factors; CDbl
                    ' throws on non-numeric input, and the Catch below leaves the output
                    ' unchanged.
                    txtOutput.Text = DoConvert(CDbl(txtInput.Text), lstUnitFrm.SelectedItem, lstUnitTo.SelectedItem) 'and We can Finally Call the Patronizing Conversion Routine then...
                End If
            End If
        Catch
        End Try
    End Sub

    Private Sub MenuItem5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        strformName = "f"
        Dim frmHelp As New frmHelp
        frmHelp.LblTitle.Text = "Unit Conversion"
        frmHelp.Show()
    End Sub

    Private Sub cmdBackspc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackspc.Click
        If Len(txtInput.Text) > 0 Then
            ' The length check is needed because Mid rejects a negative length; "12.5" becomes
            ' "12.".
            txtInput.Text = Mid(txtInput.Text, 1, Len(txtInput.Text) - 1)
        End If
    End Sub

    Private Sub frmUnitConvert_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The property table is re-read and re-bound each time the form is activated, with
        ' TypeName shown and PropId returned as SelectedValue for the other handlers.
        Dim da As New InTheHand.Data.Adoce.AdoceDataAdapter("select * from tbProperty", con1)
        Dim ds As New DataSet("tbl_Category")
        da.Fill(ds, "tbl_Category")
        cbProperty.DisplayMember = "TypeName"
        cbProperty.ValueMember = "PropId"
        cbProperty.DataSource = ds.Tables("tbl_Category")
    End Sub

    Private Sub frmUnitConvert_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
    End Sub

    Private Sub frmUnitConvert_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        ' Regaining focus replaces whatever was typed on the keypad with valtxt.
        txtInput.Text = valtxt
    End Sub

    ''' <summary>
    ''' Counts "(" and ")" in valtxt and warns when the totals differ; nesting order is not checked.
    ''' ExpString is sized to valtxt, one character an entry.
    ''' </summary>
    Private Sub BracketChecker()
        Dim charPos, entry As Integer
        ExpLen = Len(valtxt)
        ' ReDim gives ExpLen + 1 slots, while the loop below fills only indexes 0 to ExpLen - 1,
        ' so the last slot stays Nothing.
        ReDim ExpString(ExpLen)
        For charPos = 1 To ExpLen
            If Mid(valtxt, charPos, 1) = "(" Then OpenBracketsNo = OpenBracketsNo + 1

        Next charPos
        For charPos = 1 To ExpLen

            If Mid(valtxt, charPos, 1) = ")" Then CloseBracketsNo = CloseBracketsNo + 1

        Next charPos

        charPos = 1 : entry = 0
        While charPos <= ExpLen
            ' Mid is 1-based and ExpString is 0-based, so character charPos lands in entry charPos
            ' - 1.
            ExpString(entry) = Mid(valtxt, charPos, 1)
            charPos = charPos + 1
            entry = entry + 1
        End While

        ' Only the totals are compared; "(2+3" gives one open and no close bracket and triggers
        ' the warning, while ")(" passes.
        If OpenBracketsNo > CloseBracketsNo Then
            MsgBox("Unequal number of Open and Close Parentheses", MsgBoxStyle.Exclamation, "MxCalc - CYVELOR Tech")
        ElseIf CloseBracketsNo > OpenBracketsNo Then
            MsgBox("Unequal number of Open and Close Parentheses", MsgBoxStyle.Exclamation, "MxCalc - CYVELOR Tech")
        End If

    End Sub
End Class
