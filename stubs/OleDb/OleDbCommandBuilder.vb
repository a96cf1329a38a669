' Stand-in for System.Data.OleDb.OleDbCommandBuilder: builds an adapter's INSERT, UPDATE and
' DELETE commands from its SELECT command (System.Data.Common.DbCommandBuilder does the work),
' with OLE DB's positional "?" parameters.

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbCommandBuilder
        Inherits DbCommandBuilder

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            DataAdapter = adapter
        End Sub

        Protected Overrides Sub ApplyParameterInfo(ByVal parameter As DbParameter, ByVal row As DataRow, ByVal statementType As StatementType, ByVal whereClause As Boolean)
        End Sub

        Protected Overloads Overrides Function GetParameterName(ByVal parameterOrdinal As Integer) As String
            Return "p" & parameterOrdinal
        End Function

        Protected Overloads Overrides Function GetParameterName(ByVal parameterName As String) As String
            Return "@" & parameterName
        End Function

        Protected Overrides Function GetParameterPlaceholder(ByVal parameterOrdinal As Integer) As String
            Return "?"
        End Function

        ' Called with the old adapter (still held) to unhook it, and with the new one to hook it.
        Protected Overrides Sub SetRowUpdatingHandler(ByVal adapter As DbDataAdapter)
            Dim oleDbAdapter As OleDbDataAdapter = DirectCast(adapter, OleDbDataAdapter)
            If adapter Is DataAdapter Then
                RemoveHandler oleDbAdapter.RowUpdating, AddressOf OnRowUpdating
            Else
                AddHandler oleDbAdapter.RowUpdating, AddressOf OnRowUpdating
            End If
        End Sub

        Private Sub OnRowUpdating(ByVal sender As Object, ByVal e As RowUpdatingEventArgs)
            RowUpdatingHandler(e)
        End Sub

    End Class

End Namespace
