' Stand-in for System.Data.OleDb.OleDbSchemaGuid: the names of the schema sets that
' OleDbConnection.GetOleDbSchemaTable returns.
Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbSchemaGuid

        Public Shared ReadOnly Tables As Guid = Guid.NewGuid()

        Private Sub New()
        End Sub

    End Class

End Namespace
