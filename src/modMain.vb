''' <summary>
''' Values shared by the forms, and the start: Sub Main opens the unit database beside the exe and
''' runs the main window.
''' </summary>
Module modMain
    Public strformName As String
    Public valtxt As String
    Public rec1 As InTheHand.AdoceNet.Recordset
    Public rec2 As InTheHand.AdoceNet.Recordset
    Public con As New InTheHand.AdoceNet.Connection
    Public con1 As New InTheHand.Data.Adoce.AdoceConnection

    Public Sub Main()
        Dim db As String = IO.Path.Combine(Application.StartupPath, "UnitConverterDB.xml")
        con.Open(db)
        con1.Open(db)
        Application.Run(New frmMxCalc)
    End Sub
End Module
