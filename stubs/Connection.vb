' Stand-in for InTheHand.AdoceNet.Connection, InTheHand's connection to an ADOCE (Pocket Access)
' database on Windows CE. Here the database is a DataSet XML file, read on Open and written back by
' Recordset.Update.
Imports System.Text.RegularExpressions

Namespace InTheHand.AdoceNet
    Public Class Connection
        Private fileName As String
        Friend Data As DataSet

        Public Sub Open(ByVal fileName As String)
            Me.fileName = fileName
            Data = New DataSet()
            Data.ReadXml(fileName)
        End Sub

        ''' <summary>
        ''' Runs "select * from table [where condition]": the condition filters the table's rows as a
        ''' DataView RowFilter expression.
        ''' </summary>
        Friend Function Query(ByVal sql As String) As DataView
            Dim m As Match = Regex.Match(sql, "^\s*select\s+\*\s+from\s+(\w+)(?:\s+where\s+(.*))?$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not m.Success Then Throw New NotSupportedException("Only select * from a table is supported: " & sql)
            Return New DataView(Data.Tables(m.Groups(1).Value), m.Groups(2).Value, "", DataViewRowState.CurrentRows)
        End Function

        Friend Sub Save()
            Data.WriteXml(fileName)
        End Sub
    End Class
End Namespace
