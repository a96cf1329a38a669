' Stands in for the ComponentOne TrueDBGrid control (C1.Win.C1TrueDBGrid), which can't be had here.
' This file: ButtonClick, raised when a person clicks the button at the right end
' of a cell whose column shows one (DisplayColumn.Button), and SelChange, raised when the selection
' changes.
Option Strict Off
Option Explicit On

Namespace C1.Win.C1TrueDBGrid

    Partial Public Class C1TrueDBGrid

        Public Event ButtonClick(ByVal sender As Object, ByVal e As ColEventArgs)
        Public Event SelChange(ByVal sender As Object, ByVal e As CancelEventArgs)

        Private Sub View_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles View.CellMouseClick
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.ColumnIndex >= Columns.Count Then Exit Sub
            Dim dc As C1DisplayColumn = Columns(e.ColumnIndex).DisplayColumn
            If dc.Button AndAlso e.X >= View.Columns(e.ColumnIndex).Width - 16 Then
                RaiseEvent ButtonClick(Me, New ColEventArgs(e.ColumnIndex, dc))
            End If
        End Sub

        Private Sub View_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles View.SelectionChanged
            RaiseEvent SelChange(Me, New CancelEventArgs())
        End Sub

    End Class

End Namespace
