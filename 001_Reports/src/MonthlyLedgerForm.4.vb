' Opens a cell's list automatically when the user leaves a slip-number column by keyboard and the
' next column in the same row is still empty. OnGridKeyDown runs first and records this in two
' flags, and OnRowColChange then reads them after the move and sends Alt+Down. Both flags are
' cleared after every move and on every mouse press.
Option Explicit On

Partial Public Class MonthlyLedgerForm
    Inherits System.Windows.Forms.Form

    Private Sub OnGridKeyDown(
            ByVal sender As System.Object,
            ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGrid.KeyDown
        With DirectCast(sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid)
            ' Any key other than Right, Enter or Tab, or any other column, clears the flag, so a
            ' flag left by an earlier key never carries over.
            If (e.KeyData = Keys.Right OrElse e.KeyData = Keys.Enter OrElse e.KeyData = Keys.Tab) AndAlso
                    .Columns(.Col).DataField = "MEM_TORI_DEN_NO" AndAlso
                    IsDBNull(.Item(.Row, "MEM_DEN_BI")) Then
                _enterCellNull = True
            Else
                _enterCellNull = False
            End If
            ' The same test one column earlier: leaving MEM_UCH_DEN_NO while MEM_TORI_DEN_NO is
            ' DBNull sets _isPrinting.
            If (e.KeyData = Keys.Right OrElse e.KeyData = Keys.Enter OrElse e.KeyData = Keys.Tab) AndAlso
                    .Columns(.Col).DataField = "MEM_UCH_DEN_NO" AndAlso
                    IsDBNull(.Item(.Row, "MEM_TORI_DEN_NO")) Then
                _isPrinting = True
            Else
                _isPrinting = False
            End If
        End With
    End Sub

    Private Sub OnRowColChange(
            ByVal sender As System.Object,
            ByVal e As UserControl.myC1TrueDBGrid.RowColChangeEventArgs) Handles DataGrid.RowColChange
        With DirectCast(sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid)
            If _enterCellNull Then
                ' The move must go from the slip column to the expected next column. Otherwise
                ' nothing is passed to SendKey.
                If .Columns(e.LastCol).DataField = "MEM_TORI_DEN_NO" Then
                    ' For example, Tab from MEM_TORI_DEN_NO that lands on MEM_DEN_BI sends
                    ' Alt+Down, and a move landing on any other column sends nothing.
                    If .Columns(.Col).DataField = "MEM_DEN_BI" Then
                        KeyboardHelper.SendKey(Keys.Alt Or Keys.Down)
                    End If
                End If
            End If
            ' Cleared after every move, so one keystroke triggers SendKey at most once.
            _enterCellNull = False
            If _isPrinting Then
                If .Columns(e.LastCol).DataField = "MEM_UCH_DEN_NO" Then
                    If .Columns(.Col).DataField = "MEM_TORI_DEN_NO" Then
                        KeyboardHelper.SendKey(Keys.Alt Or Keys.Down)
                    End If
                End If
            End If
            _isPrinting = False
        End With
    End Sub

    ''' <summary>
    ''' A click can change the cell without a key, so clearing both flags here stops the next
    ''' RowColChange from sending Alt+Down.
    ''' </summary>
    Private Sub OnGridMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid.MouseDown
        _enterCellNull = False
        _isPrinting = False
    End Sub

End Class
