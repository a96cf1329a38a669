' Stand-in for System.Data.OleDb.OleDbCommand. It holds its text, connection, transaction and
' parameters; executing needs an open connection, and as none can be opened here (no Jet engine)
' every Execute fails with InvalidOperationException, as the provider's does on a closed connection.

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Every Prepare and Execute call builds its exception in NotOpen, which gives the
    ''' uninitialized-connection message when Connection is Nothing and otherwise the connection's
    ''' closed-state message, so no command text is ever run.
    ''' </summary>
    Public NotInheritable Class OleDbCommand
        Inherits DbCommand

        Private ReadOnly _parameters As New OleDbParameterCollection()

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean = True
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both

        Public Shadows Property Connection As OleDbConnection
        Public Shadows Property Transaction As OleDbTransaction

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return Connection
            End Get
            Set(ByVal value As DbConnection)
                Connection = DirectCast(value, OleDbConnection)
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return Transaction
            End Get
            Set(ByVal value As DbTransaction)
                Transaction = DirectCast(value, OleDbTransaction)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
            Throw NotOpen("Prepare")
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Throw NotOpen("ExecuteNonQuery")
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Throw NotOpen("ExecuteScalar")
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Throw NotOpen("ExecuteReader")
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Throw NotOpen("ExecuteReader")
        End Function

        Private Function NotOpen(ByVal method As String) As InvalidOperationException
            If Connection Is Nothing Then
                Return New InvalidOperationException(method & ": Connection property has not been initialized.")
            End If
            Return Connection.NotOpen(method)
        End Function

    End Class

End Namespace
