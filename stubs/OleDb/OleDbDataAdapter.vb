' Stand-in for System.Data.OleDb.OleDbDataAdapter: Fill and Update run through its commands
' (System.Data.Common.DbDataAdapter does the work); RowUpdating lets a command builder supply
' the commands Update needs.

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Event RowUpdating(ByVal sender As Object, ByVal e As RowUpdatingEventArgs)

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Protected Overrides Sub OnRowUpdating(ByVal value As RowUpdatingEventArgs)
            RaiseEvent RowUpdating(Me, value)
        End Sub

    End Class

End Namespace
