' Stand-in for InTheHand.Data.Adoce, InTheHand's ADO.NET provider over ADOCE (Pocket Access) on
' Windows CE: its connection opens the same DataSet XML file as InTheHand.AdoceNet.Connection.
Namespace InTheHand.Data.Adoce
    Public Class AdoceConnection
        Inherits InTheHand.AdoceNet.Connection
    End Class

    Public Class AdoceDataAdapter
        Private selectCommand As String
        Private connection As AdoceConnection

        Public Sub New(ByVal selectCommand As String, ByVal connection As AdoceConnection)
            Me.selectCommand = selectCommand
            Me.connection = connection
        End Sub

        ''' <summary>
        ''' Adds the query's rows to dataSet as a new table named srcTable.
        ''' </summary>
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Dim table As DataTable = connection.Query(selectCommand).ToTable(srcTable)
            dataSet.Tables.Add(table)
            Return table.Rows.Count
        End Function
    End Class
End Namespace
