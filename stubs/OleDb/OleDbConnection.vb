' Stand-in for System.Data.OleDb.OleDbConnection (the OLE DB provider's connection).
' There is no Jet engine here: Open fails for every connection string, an empty one with
' "not initialized", any other because its provider is not registered. A connection therefore
' stays closed, and whatever needs it open fails as the provider does.

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Throw NotOpen("ServerVersion")
            End Get
        End Property

        ' Open never succeeds here, so the connection is always closed.
        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return ConnectionState.Closed
            End Get
        End Property

        Public Overrides Sub Open()
            If String.IsNullOrEmpty(ConnectionString) Then
                Throw New InvalidOperationException("The ConnectionString property has not been initialized.")
            End If
            Dim provider As Object = Nothing
            Dim builder As New DbConnectionStringBuilder()
            builder.ConnectionString = ConnectionString
            builder.TryGetValue("Provider", provider)
            Throw New InvalidOperationException("The '" & CStr(provider) & "' provider is not registered on the local machine.")
        End Sub

        Public Overrides Sub Close()
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw NotOpen("ChangeDatabase")
        End Sub

        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            Throw NotOpen("GetOleDbSchemaTable")
        End Function

        Public Shadows Function BeginTransaction() As OleDbTransaction
            Return DirectCast(BeginDbTransaction(IsolationLevel.Unspecified), OleDbTransaction)
        End Function

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Throw NotOpen("BeginTransaction")
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand() With {.Connection = Me}
        End Function

        Friend Function NotOpen(ByVal method As String) As InvalidOperationException
            Return New InvalidOperationException(method & " requires an open and available Connection. The connection's current state is " & State.ToString().ToLowerInvariant() & ".")
        End Function

    End Class

End Namespace
