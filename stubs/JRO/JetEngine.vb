' Stand-in for JRO's JetEngine (Jet and Replication Objects, JRO.JetEngine / JRO.JetEngineClass).
' CompactDatabase writes the source database, compacted, to a new file; with no Jet engine here
' the copy is byte for byte. Like the real one it fails when a connection string names no data
' source, when the source is missing and when the destination already exists.

Namespace JRO

    Public Class JetEngine

        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
            Dim source As String = DataSourceOf(SourceConnection)
            Dim destination As String = DataSourceOf(Destconnection)
            If Not File.Exists(source) Then Throw New COMException("Could not find file '" & source & "'.")
            If File.Exists(destination) Then Throw New COMException("Database '" & destination & "' already exists.")
            File.Copy(source, destination)
        End Sub

        Private Shared Function DataSourceOf(ByVal connection As String) As String
            Dim builder As New DbConnectionStringBuilder()
            Dim value As Object = Nothing
            builder.ConnectionString = connection
            If Not builder.TryGetValue("Data Source", value) OrElse CStr(value).Length = 0 Then
                Throw New COMException("The connection string '" & connection & "' names no data source.")
            End If
            Return CStr(value)
        End Function

    End Class

    Public Class JetEngineClass
        Inherits JetEngine
    End Class

End Namespace
