' Lets the user reorder, insert and delete rows in a grid backed by the first table of
' _gridDataSet, and open an info window. Loading the form calls ResetGridPositions. Moving a row
' swaps cell values between the current row and its neighbour, using a spare DataRow as temporary
' storage. The handlers then call HandleRefreshRequest, put the cursor back and give the grid
' focus.
Partial Public Class GridForm
    Inherits System.Windows.Forms.Form

#Region " フィールド "
#End Region
#Region " フォームロード "
    Private Sub ReloadGridData(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ResetGridPositions()
    End Sub
#End Region
#Region " 行移動 "
    Private Sub MoveRowUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLineUp.Click
        'LV から、上へ移動
        '前処理
        Dim AnsLastNo As String = AppHelpers.ToStringOrDefault(Grid.Columns(0).Value, "")
        Dim DTB As DataTable = _gridDataSet.Tables(0)
        Dim IntMyCol, IntMyRow As Integer
        'DataRow 移動元
        Dim myDR As DataRow
        Dim iLL, iMax As Integer
        '現在位置
        IntMyCol = Grid.Col
        IntMyRow = Grid.Row
        '上のなら
        If IntMyRow > 0 Then
            'LVとデータテーブルのデータを入れ替える
            'まず移動元行成分のデータセット
            myDR = _gridDataSet.Tables(0).NewRow
            'LVからデータセットへ（移動元）
            For iLL = 1 To DTB.Columns.Count
                ' Every column, including index 0, is saved here, but only index 1 onward is
                ' written back. Column 0 therefore stays with its grid position. With 4 columns,
                ' indices 0 to 3 are saved and 1 to 3 are swapped.
                myDR(iLL - 1) = Grid(IntMyRow, iLL - 1)
            Next

            'LVの一つ上の物をLVへコピー
            For iLL = 2 To DTB.Columns.Count
                ' The current row is overwritten from the row above before the saved values go
                ' into that upper row.
                Grid(IntMyRow, iLL - 1) = Grid(IntMyRow - 1, iLL - 1)
            Next
            'そして最後にデータセットからLV（移動先）へ
            For iMax = 2 To DTB.Columns.Count
                Grid(IntMyRow - 1, iMax - 1) = myDR(iMax - 1)
            Next
            HandleRefreshRequest(Grid, e)
            Grid.Col = IntMyCol
            ' The cursor follows the moved row and keeps its column.
            Grid.Row = IntMyRow - 1

        End If
        Grid.Select()
        DTB = Nothing
    End Sub

    Private Sub MoveRowDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLineDown.Click
        'LV から、下へ移動
        '前処理
        Dim AnsLastNo As String = AppHelpers.ToStringOrDefault(Grid.Columns(0).Value, "")
        Dim DTB As DataTable = _gridDataSet.Tables(0)
        Dim IntMyCol, IntMyRow As Integer
        'DataRow 移動元
        Dim myDR As DataRow
        Dim Col, ColMax As Integer
        '現在位置
        IntMyCol = Grid.Col
        IntMyRow = Grid.Row
        '下のなら
        If IntMyRow < Grid.RowCount - 1 Then
            'LVとデータテーブルのデータを入れ替える
            'まず移動元行成分のデータセット
            myDR = _gridDataSet.Tables(0).NewRow
            'LVからデータセットへ（移動元）
            For Col = 1 To DTB.Columns.Count
                myDR(Col - 1) = Grid(IntMyRow, Col - 1)
            Next

            'LVの一つ下の物をLVへコピー
            For Col = 2 To DTB.Columns.Count
                ' This mirrors MoveRowUp. The RowCount - 1 guard keeps IntMyRow + 1 inside the
                ' grid.
                Grid(IntMyRow, Col - 1) = Grid(IntMyRow + 1, Col - 1)
            Next
            'そして最後にデータセットからLV（移動先）へ
            For ColMax = 2 To DTB.Columns.Count
                Grid(IntMyRow + 1, ColMax - 1) = myDR(ColMax - 1)
            Next
            HandleRefreshRequest(Grid, e)
            Grid.Col = IntMyCol
            Grid.Row = IntMyRow + 1

        End If
        Grid.Select()
        DTB = Nothing
    End Sub
#End Region
#Region " 行挿入・削除 "
    Private Sub InsertRow(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLineInsert.Click
        ' If CheckGridState fails, the status is cleared and nothing is inserted.
        Dim blm As Boolean = CheckGridState()
        If blm = False Then
            ClearStatus()
            Exit Sub
        End If
        Dim DTB As DataTable = _gridDataSet.Tables(0)
        Dim IntMyCol, IntMyRow As Integer
        Dim myDR As DataRow
        Dim ail, ai As Integer
        IntMyCol = Grid.Col
        IntMyRow = Grid.Row
        If AppHelpers.ShowYesNoMessageDefaultNo("", MessageBoxIcon.Question) = DialogResult.Yes Then
            myDR = _gridDataSet.Tables(0).NewRow()
            ' The new row gets its KINOU_SEQ before being appended. The shift loop below then
            ' moves values down one place to open a gap at the cursor.
            myDR("KINOU_SEQ") = GetNextRowNumber()

            DTB.Rows.Add(myDR)

            '一つ上から一つ下へコピー
            For ail = Grid.EndRowNo - 1 To IntMyRow Step -1
                For ai = 2 To DTB.Columns.Count
                    DTB.DefaultView(ail + 1)(ai - 1) = DTB.DefaultView(ail)(ai - 1)
                Next
            Next
            For ai = 2 To DTB.Columns.Count
                ' Only columns from index 1 onward are cleared, so column 0 keeps its value.
                DTB.DefaultView(IntMyRow)(ai - 1) = DBNull.Value
            Next
            Grid(IntMyRow, "") = False
            Grid(IntMyRow, 1) = False
            HandleRefreshRequest(Grid, e)
        End If
        Grid.Select()
        DTB = Nothing
    End Sub
    Private Sub DeleteRow(ByVal sender As Object, ByVal e As EventArgs) Handles btnLineDelete.Click
        ' The grid's own DeleteWithEvent handles the deletion and any checks.
        Grid.DeleteWithEvent()
        Grid.Select()
    End Sub
#End Region
#Region " ヘルプ表示 "
    Private Sub ResetCache(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHelp.Click

        InfoForm.ShowOrActivate()

    End Sub
#End Region
End Class
