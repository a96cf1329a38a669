' Wraps OLE DB and Jet/DAO access to the application's database files, which live in the folder
' returned by AppHelpers.GetOfficeInstallFolder. A module-level connection and command are
' replaced by OpenConnection. The ExecuteSql, ExecuteScalar and GetDataSet overloads either work
' on a command the caller supplies or open, use and dispose their own connection. CompactDatabases
' and RelinkTables use COM engines to compact the main and link files and to point attached tables
' at the link file. Most errors are logged through AppHelpers.LogException, while ExecuteScalar
' rethrows them.
Imports System.Data.OleDb
Imports System.IO
Imports DAO
Imports JRO

Module Database2

    Private ReadOnly ProviderName As String = ""
    Private ReadOnly UserName As String = String.Empty
    Private ReadOnly Password As String = String.Empty

    ''' <summary>
    ''' Built once at module initialization with the default year and main file name; it is not
    ''' opened until OpenConnection runs.
    ''' </summary>
    Public SharedConnection As New OleDbConnection(BuildConnectionString())
    Public SharedCommand As New OleDbCommand

    ''' <summary>
    ''' year selects the folder passed to GetOfficeInstallFolder, and a Nothing fileName falls back
    ''' to AppSettings.MainDbFileName. The folder and file are joined with "]" and formatted
    ''' together with the credential and provider fields.
    ''' </summary>
    Public Function BuildConnectionString(Optional ByVal year As Integer = 2016, Optional ByVal fileName As String = Nothing) As String
        fileName = If(IsNothing(fileName), AppSettings.MainDbFileName, fileName)
        Return String.Format("", UserName, Password, AppHelpers.GetOfficeInstallFolder(year) & "]" & fileName, ProviderName)
    End Function

    ''' <summary>
    ''' Returns False and logs when the open fails. SharedCommand is bound to the new connection
    ''' only after Open succeeds, so callers should check the result before using it.
    ''' </summary>
    Public Function OpenConnection() As Boolean
        ' Disposes the previous shared objects first, so repeated calls do not leave connections
        ' open.
        CloseConnection()
        Try
            SharedConnection = New OleDbConnection(BuildConnectionString())
            SharedCommand = New OleDbCommand
            SharedConnection.Open()
            SharedCommand.Connection = SharedConnection
        Catch ex As Exception
            AppHelpers.LogException(ex)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' The field initializers ensure both objects exist even before the first OpenConnection call.
    ''' </summary>
    Public Sub CloseConnection()
        SharedCommand.Dispose()
        SharedConnection.Close()
        SharedConnection.Dispose()
    End Sub

    ''' <summary>
    ''' Compacts the main database and then the link database, each into a temporary file that then
    ''' overwrites the original. Returns True only when both passes finish; the first exception ends
    ''' the loop and is logged.
    ''' </summary>
    Public Function CompactDatabases() As Boolean

        Dim ret As Boolean = False
        Dim engine As JetEngine
        Try
            engine = New JetEngineClass
            Dim mdf(1) As String
            mdf(0) = AppSettings.MainDbFileName
            mdf(1) = AppSettings.LinkDbFileName

            For n As Integer = LBound(mdf) To UBound(mdf)

                Dim mdffile As String = AppHelpers.GetOfficeInstallFolder(2016) & "]" & mdf(n)
                Dim buffile As String = AppHelpers.GetOfficeInstallFolder(2016) & "]" & AppSettings.TempDbFileName

                ' The compact target must not already exist, so a temporary file left by an
                ' earlier failed run is removed first.
                If File.Exists(buffile) Then File.Delete(buffile)
                Dim str1 As String = String.Format("", ProviderName, mdffile)
                Dim str2 As String = String.Format("", ProviderName, buffile)
                engine.CompactDatabase(str1, str2)

                ' Overwriting puts the compacted copy in place of the original, and deleting the
                ' temporary lets the next pass reuse the same name.
                File.Copy(buffile, mdffile, True)
                File.Delete(buffile)

            Next

            ret = True

        Catch ex As Exception
            AppHelpers.LogException(ex)
        Finally
            ' Runs on failure too, so the JetEngine COM object is always released.
            AppHelpers.ReleaseComObject(engine)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Runs a non-query on the caller's command, keeping its connection and transaction. Failures
    ''' are logged and not rethrown, so the caller gets no signal that the statement failed.
    ''' </summary>
    Public Sub ExecuteSql(ByRef command As OleDbCommand, ByVal sql As String)
        Try
            command.CommandText = "" & sql & ""
            command.ExecuteNonQuery()
        Catch ex As Exception
            AppHelpers.LogException(ex)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Runs one statement on a private connection inside a transaction, and closes the connection
    ''' in every case. Because the inner overload logs its own errors, the rollback path is reached
    ''' only when opening, beginning or committing throws.
    ''' </summary>
    Public Sub ExecuteSql(ByVal sql As String)
        Dim connection As New OleDbConnection(BuildConnectionString())
        Dim command As New OleDbCommand
        Dim transaction As OleDbTransaction
        Try
            connection.Open()
            command.Connection = connection

            transaction = connection.BeginTransaction
            command.Transaction = transaction

            ExecuteSql(command, sql)
            transaction.Commit()

        Catch ex As Exception
            If Not IsNothing(transaction) Then transaction.Rollback()
            AppHelpers.LogException(ex)
        Finally
            command.Dispose()
            connection.Close()
            connection.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first column of the first row, or DBNull.Value when no row comes back.
    ''' Parameters already on the command are moved aside before execution and restored in Finally,
    ''' so a command the caller reuses keeps them.
    ''' </summary>
    Public Function ExecuteScalar(ByRef command As OleDbCommand, ByVal column As String, ByVal tableName As String, Optional ByVal condition As String = "") As Object
        Dim value As Object = DBNull.Value
        Dim parameters As OleDbParameterCollection = command.Parameters

        Dim reader As OleDbDataReader
        ' An empty array means nothing was saved, and the Finally block tests its length.
        Dim savedParameters As OleDbParameter() = New OleDbParameter((-1)) {}

        Try
            Dim sql As String = "" & column & "&Ńɖ͌яԡ" & tableName
            ' An empty condition adds nothing, so the query covers the whole table.
            If 0 <> condition.Length Then sql &= "" & condition
            command.CommandText = sql
            If parameters.Count <> 0 Then
                savedParameters = New OleDbParameter(parameters.Count - 1) {}
                For n As Integer = 0 To savedParameters.Length - 1
                    savedParameters(n) = parameters.Item(n)
                Next
                command.Parameters.Clear()
            End If

            reader = command.ExecuteReader()
            If reader.Read Then
                value = reader(0)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If Not IsNothing(reader) Then reader.Close()
            ' Restores only when something was saved and the collection is still empty, which
            ' avoids adding duplicates.
            If savedParameters.Length <> 0 AndAlso parameters.Count = 0 Then
                For I As Integer = 0 To savedParameters.Length - 1
                    parameters.Add(savedParameters(I))
                Next
            End If
        End Try
        Return value
    End Function

    ''' <summary>
    ''' Opens a connection to the given year's folder and file, delegates to the command overload
    ''' and disposes both objects in Finally; exceptions reach the caller.
    ''' </summary>
    Public Function ExecuteScalar(ByVal year As Integer, ByVal fileName As String, ByVal column As String, ByVal tableName As String, Optional ByVal condition As String = "") As Object
        Dim connection As New OleDbConnection(BuildConnectionString(year, fileName))
        Dim command As New OleDbCommand

        Try
            connection.Open()
            command.Connection = connection
            Return ExecuteScalar(command, column, tableName, condition)
        Catch ex As Exception
            Throw ex

        Finally
            command.Dispose()
            connection.Close()
            connection.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Shortcut for the main database in the 2016 install folder.
    ''' </summary>
    Public Function ExecuteScalar(ByVal column As String, ByVal tableName As String, Optional ByVal condition As String = "") As Object
        Return ExecuteScalar(2016, AppSettings.MainDbFileName, column, tableName, condition)
    End Function

    ''' <summary>
    ''' Opens the main database through DAO and points every attached table at the link database.
    ''' RefreshLink is called only when a table's Connect differs. If a table cannot be relinked, a
    ''' message shows its name and connect string, the loop stops and the result is False.
    ''' </summary>
    Public Function RelinkTables() As Boolean
        Dim db As Database
        Dim engine As DBEngine
        Dim td As TableDef
        Dim tableDefList As TableDefs

        Dim result As Boolean = True

        Try
            Dim mainDbPath As String = AppHelpers.GetOfficeInstallFolder(2016) & "]" & AppSettings.MainDbFileName
            Dim linkDbPath As String = AppHelpers.GetOfficeInstallFolder(2016) & "]" & AppSettings.LinkDbFileName

            engine = New DBEngineClass()
            db = engine.OpenDatabase(mainDbPath, , False)

            tableDefList = db.TableDefs

            For n As Integer = 0 To tableDefList.Count - 1
                ' Keeps the UI responsive while the loop walks the table definitions.
                Application.DoEvents()
                td = tableDefList.Item(n)
                If td.Attributes = TableDefAttributeEnum.dbAttachedTable Then
                    Try
                        Dim connect As String = "" & linkDbPath
                        If td.Connect <> connect Then
                            td.Connect = connect
                            td.RefreshLink()
                        End If
                    Catch ex As Exception
                        AppHelpers.ShowMessage("QŦɯ̢л" & td.Name & "" & "" & td.Connect & "" & "", MessageBoxIcon.Stop)
                        result = False
                        Exit For
                    End Try
                End If
            Next

            db.Close()
        Catch ex As Exception
            AppHelpers.LogException(ex)
            result = False
        Finally
            ' Releases the COM objects in reverse order of acquisition: the table def, the
            ' collection, the database, then the engine.
            AppHelpers.ReleaseComObject(td)
            AppHelpers.ReleaseComObject(tableDefList)
            AppHelpers.ReleaseComObject(db)
            AppHelpers.ReleaseComObject(engine)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Executes sql once only to count its result sets, adding a mapping named "1", "2" and so on
    ''' for each. For a batch with two result sets, mappings 1 and 2 are added and the loop stops
    ''' when NextResult returns False. The reader is then closed, because the connection allows only
    ''' one open reader, and Fill runs the same command again.
    ''' </summary>
    Public Function GetDataSet(ByRef command As OleDbCommand, ByRef adapter As OleDbDataAdapter, ByVal sql As String) As DataSet
        command.CommandText = sql
        adapter.SelectCommand = command

        Dim reader As Object = command.ExecuteReader
        Dim ds As New DataSet
        Dim index As Integer = 1
        Dim hasMore As Boolean = True

        adapter.TableMappings.Clear()

        While hasMore = True
            adapter.TableMappings.Add(CStr(index), CStr(index))
            hasMore = CType(reader, OleDbDataReader).NextResult()
            index = (index + 1)
        End While

        With CType(reader, OleDbDataReader)
            .Close()
            adapter.Fill(ds)
        End With

        Return ds
    End Function

    ''' <summary>
    ''' Wraps the caller's command in a temporary adapter and disposes the adapter afterwards.
    ''' </summary>
    Public Function GetDataSet(ByRef command As OleDbCommand, ByVal sql As String) As DataSet
        Dim adapter As New OleDbDataAdapter(command)
        Dim ds As DataSet = GetDataSet(command, adapter, sql)
        adapter.Dispose()
        Return ds
    End Function

    ''' <summary>
    ''' Opens a private connection to the main database and fills a DataSet. On failure the error is
    ''' logged and Nothing is returned.
    ''' </summary>
    Public Function GetDataSet(ByVal sql As String) As DataSet
        Dim ds As DataSet

        Dim connection As New OleDbConnection(BuildConnectionString())
        Dim command As New OleDbCommand

        Try
            connection.Open()
            command.Connection = connection
            Dim adapter As New OleDbDataAdapter(command)
            ds = GetDataSet(command, adapter, sql)
            adapter.Dispose()
        Catch ex As Exception
            AppHelpers.LogException(ex)
        Finally
            command.Dispose()
            connection.Close()
            connection.Dispose()
        End Try

        Return ds
    End Function

    ''' <summary>
    ''' Hands each table of ds to ScanTableColumns in order.
    ''' </summary>
    Public Sub ProcessAllTables(ByVal ds As DataSet)
        For n As Integer = 0 To ds.Tables.Count - 1
            ScanTableColumns(ds.Tables(n))
        Next
    End Sub

    Public Sub ScanTableColumns(ByVal table As DataTable)
        For n As Integer = 0 To table.Columns.Count - 1
            If n < table.Columns.Count - 1 Then
            End If
        Next

        For m As Integer = 0 To table.Rows.Count - 1
            For i As Integer = 0 To table.Columns.Count - 1
                If i < table.Columns.Count - 1 Then
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Calling the three Get methods makes the builder generate update, insert and delete commands
    ''' from its adapter's select command.
    ''' </summary>
    Public Sub GenerateCommands(ByVal builder As OleDbCommandBuilder)
        Dim updateCommand As OleDbCommand = builder.GetUpdateCommand()
        If updateCommand Is Nothing Then
        End If

        Dim insertCommand As OleDbCommand = builder.GetInsertCommand()
        If insertCommand Is Nothing Then
        End If

        Dim deleteCommand As OleDbCommand = builder.GetDeleteCommand()
        If deleteCommand Is Nothing Then
        End If
    End Sub

    ''' <summary>
    ''' Sorts a view of table on sortColumn and returns the position of key in that sorted view, not
    ''' in the table's own row order. Returns -1 when the key is absent or when Find throws.
    ''' </summary>
    Public Function FindRowIndex(ByVal table As DataTable, ByVal sortColumn As String, ByVal key As Object) As Integer
        Dim view As New DataView(table)
        Dim index As Integer
        Dim sortText As String = sortColumn
        Dim keyValue As Object = key

        index = -1
        view.Sort = sortColumn
        Try
            index = view.Find(key)
        Catch ex As Exception
        End Try
        Return index
    End Function

End Module
