''' <summary>
''' Adds a new unit for a property: its name and its factor, the number of these units in one base
''' unit of the property.
''' </summary>
Public Class frmNew

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim da As New InTheHand.Data.Adoce.AdoceDataAdapter("select * from tbProperty", con1)
        Dim ds As New DataSet("tbl_Category")
        da.Fill(ds, "tbl_Category")
        cbProperty.DisplayMember = "TypeName"
        cbProperty.ValueMember = "PropId"
        cbProperty.DataSource = ds.Tables("tbl_Category")
    End Sub

    ''' <summary>
    ''' Stores the unit, listed, under the ID that the converter reads the property's units by, with
    ''' the next free id, and closes the form.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If Len(Trim(txtUnitName.Text)) = 0 Or Not IsNumeric(txtFactor.Text) Then
            MsgBox("Enter a unit name and a numeric factor.", MsgBoxStyle.Exclamation, "MxCalc - CYVELOR Tech")
            Exit Sub
        End If
        Dim id As Integer = 1
        Dim rs As New InTheHand.AdoceNet.Recordset
        rs.Open("select * from tbUnits", con)
        While rs.EOF = False
            id = Math.Max(id, CInt(rs.Fields(0).Value) + 1)
            rs.MoveNext()
        End While
        rs.AddNew()
        rs.Fields(0).Value = id
        rs.Fields(1).Value = Trim(txtUnitName.Text)
        rs.Fields(2).Value = txtFactor.Text
        rs.Fields(3).Value = New frmUnitConvert().SID(cbProperty.SelectedValue.ToString)
        rs.Fields(4).Value = "0"
        rs.Update()
        rs.Close()
        Me.Close()
    End Sub
End Class
