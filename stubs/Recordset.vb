' Stand-in for InTheHand.AdoceNet.Recordset, InTheHand's ADOCE recordset on Windows CE: a cursor
' over the rows of a Connection's query, with AddNew and Update to store a new row.
Namespace InTheHand.AdoceNet
    Public Class Recordset
        Private connection As Connection
        Private view As DataView
        Private position As Integer
        Private newRow As DataRow

        Public Sub Open(ByVal source As String, ByVal activeConnection As Connection)
            connection = activeConnection
            view = activeConnection.Query(source)
            position = 0
        End Sub

        Public ReadOnly Property EOF() As Boolean
            Get
                Return position >= view.Count
            End Get
        End Property

        Public Sub MoveNext()
            position = position + 1
        End Sub

        ''' <summary>
        ''' The field of the current row, or of the row that AddNew began.
        ''' </summary>
        Public ReadOnly Property Fields(ByVal index As Integer) As Field
            Get
                If newRow IsNot Nothing Then Return New Field(newRow, index)
                Return New Field(view(position).Row, index)
            End Get
        End Property

        Public Sub AddNew()
            newRow = view.Table.NewRow()
        End Sub

        Public Sub Update()
            view.Table.Rows.Add(newRow)
            newRow = Nothing
            connection.Save()
        End Sub

        Public Sub Close()
            view = Nothing
            newRow = Nothing
        End Sub
    End Class

    Public Class Field
        Private row As DataRow
        Private index As Integer

        Friend Sub New(ByVal row As DataRow, ByVal index As Integer)
            Me.row = row
            Me.index = index
        End Sub

        Public Property Value() As Object
            Get
                Return row(index)
            End Get
            Set(ByVal value As Object)
                row(index) = value
            End Set
        End Property
    End Class
End Namespace
