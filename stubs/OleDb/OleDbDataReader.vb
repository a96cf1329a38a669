' Stand-in for System.Data.OleDb.OleDbDataReader: reads the result sets of a command, one
' after another, forward only. The results are held in memory as DataTables.
Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbDataReader

        Private ReadOnly _reader As DataTableReader

        Friend Sub New(ByVal results As DataTable())
            _reader = New DataTableReader(results)
        End Sub

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return _reader(ordinal)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return _reader(name)
            End Get
        End Property

        Public Function Read() As Boolean
            Return _reader.Read()
        End Function

        Public Function NextResult() As Boolean
            Return _reader.NextResult()
        End Function

        Public Sub Close()
            _reader.Close()
        End Sub

    End Class

End Namespace
