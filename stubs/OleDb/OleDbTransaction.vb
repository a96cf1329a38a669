' Stand-in for System.Data.OleDb.OleDbTransaction: begun on an open connection, usable until
' it is committed or rolled back.

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbTransaction
        Inherits DbTransaction

        Private _connection As OleDbConnection
        Private ReadOnly _isolationLevel As IsolationLevel

        Friend Sub New(ByVal connection As OleDbConnection, ByVal isolationLevel As IsolationLevel)
            _connection = connection
            _isolationLevel = isolationLevel
        End Sub

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return _isolationLevel
            End Get
        End Property

        ''' <summary>
        ''' Commit and Rollback only mark the transaction finished; unlike the library's, nothing is
        ''' written or undone on the connection.
        ''' </summary>
        Public Overrides Sub Commit()
            Complete()
        End Sub

        Public Overrides Sub Rollback()
            Complete()
        End Sub

        Private Sub Complete()
            If _connection Is Nothing Then
                Throw New InvalidOperationException("This OleDbTransaction has completed; it is no longer usable.")
            End If
            _connection = Nothing
        End Sub

    End Class

End Namespace
