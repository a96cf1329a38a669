' Supports a data-entry form built from two-dimensional arrays of grids, dropdowns, data sets and
' adapters: it renumbers dropdown rows into a chosen order, checks that required grid cells are
' filled, looks up codes through Database2.ExecuteScalar and saves every data set in one OleDb
' transaction. Validation walks _grids and, at the first row lacking 年月範囲終点 or 薬品コードID, switches
' the outer and inner tabs and focuses that cell. Saving runs per-row commands for rows whose
' 薬品コードID changed, then lets a command-builder adapter send the data set's changes on the same
' shared command. The three grid event handlers share _isClosing: KeyDown sets it, RowColChange
' consumes it to send Alt+Down, and MouseDown clears it.
Imports C1.Win.C1TrueDBGrid


Partial Public Class DataEntryForm
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' 指定した明細行順位にしたがって並べ変える
    ''' </summary>
    Private Sub RenumberAndSort(ByVal sortExpression As String, ByVal rowIndex As Integer, ByVal colIndex As Integer)

        ' Row and column arguments are 1-based, so both are reduced by one to index the zero-based
        ' _dropdowns array.
        Dim dropdown As UserControl.myC1TrueDBDropdown = _dropdowns(rowIndex - 1, colIndex - 1)
        Dim table As DataTable = dropdown.SourceTable

        ' This view exists only to count current rows; deleted rows are excluded by
        ' DataViewRowState.CurrentRows.
        Dim view As DataView = _
            New DataView(table, _
                        "", _
                        "順番Key", _
                        DataViewRowState.CurrentRows)
        Dim rowCount As Integer = view.Count
        Dim emptyCount As Integer = 0

        ' An empty table is left untouched, so dropdown.Row and the default sort are not changed.
        If rowCount <> emptyCount Then
            ' Rows are walked in sortExpression order and numbered from 1, so three rows sorted as
            ' C, A, B receive 順番Key 1, 2, 3 in that order.
            view = New DataView(table, "", sortExpression, DataViewRowState.CurrentRows)

            For i As Integer = 0 To view.Count - 1
                view.Item(i).Item("順番Key") = i + 1
            Next
            ' Moves the dropdown back to its first row after the renumbering.
            dropdown.Row = 0

            Dim defaultView As DataView = table.DefaultView
            ' The table's default view is sorted on the new numbers so controls bound to it show
            ' the new order.
            defaultView.Sort = "順番Key"

        End If

    End Sub


    ''' <summary>
    ''' 指定した医療機関付の医師が存在するか
    ''' </summary>
    Private Function IsKeyMissing(ByVal code As Integer) As Boolean

        ' Returns True as soon as this lookup yields a non-null value, so True means a value was
        ' found and the owner check below is skipped.
        If IsDBNull(Database2.ExecuteScalar("0", "医師コード", "" & code.ToString & "")) Then

        Else
            Return True
        End If

        ' The second lookup runs only when the form has an owner whose Name is "0".
        If (Me.Owner IsNot Nothing) Then
            If Me.Owner.Name = "0" Then
                If IsDBNull(Database2.ExecuteScalar("0", "", "" & code.ToString & "")) Then
                Else
                    Return True
                End If
            Else
            End If

        Else
        End If
        ' Reached only when every lookup that ran returned DBNull.
        Return False
    End Function


    ''' <summary>
    ''' 指定した所属番号以降で同一機関の医師が存在するか
    ''' </summary>
    ''' <param name="code">所属番号</param>
    ''' <param name="facilityNo">機関番号</param>
    ''' <param name="columnCount">Arrayの列数</param>
    Private Function IsCellKeyMissing(ByVal code As Integer, ByVal facilityNo As Integer, ByVal columnCount As Integer) As Boolean

        ' The lookup condition is the code followed by a facilityNo clause. With code 12 and
        ' facilityNo 3, the string begins with "12" and ends with "3".
        Dim condition As String = "" & code
        If columnCount = 1 Then
            condition = condition & "/C＇☩＇=" & facilityNo
        Else
            condition = condition & "/C＇☩＇=" & facilityNo
        End If

        ' A non-null scalar gives False, and DBNull gives True.
        If IsDBNull(Database2.ExecuteScalar("0", "医師コード", condition)) Then
        Else
            Return False
        End If

        Return True
    End Function


    ''' <summary>
    ''' 各医師レコードの紹介元登録数が格納されたカレントの全DataSet
    ''' </summary>
    Private Function CheckAnyChanges() As Boolean

        ' The result is exactly that of HasPendingChanges: True only when every grid passes the
        ' required-cell check.
        If HasPendingChanges() = False Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' 確定レコードが1レコードのとき呼びだし
    ''' </summary>
    Private Function HasIncompleteRows(ByRef dataSet As DataSet) As Boolean

        '日付・処方コードIDのNULLチェック

        For i As Integer = 0 To (dataSet.Tables(0).Rows.Count - 1)
            Dim row As DataRow = dataSet.Tables(0).Rows(i)
            Dim state As DataRowState = row.RowState

            ' Deleted rows are skipped because reading their current field values throws
            ' DeletedRowInaccessibleException.
            Select Case state
                Case DataRowState.Deleted

                Case Else
                    Dim current As DataRow = row
                    ' Returns False at the first live row whose 年月範囲終点 or 薬品コードID is DBNull. An
                    ' empty table, or one holding only deleted rows, gives True. Unlike the grid
                    ' overload, this overload moves no cursor.
                    If IsDBNull(current.Item("年月範囲終点")) = True Then
                        Return False
                    Else
                        If IsDBNull(row.Item("薬品コードID")) = True Then
                            Return False
                        Else
                        End If
                    End If
            End Select
            row = Nothing
        Next

        Return True
    End Function

    ''' <summary>
    ''' 参照用のmyC1TrueDBGridオブジェクトをもとにRowsオブジェクトの全行を検査
    ''' </summary>
    Private Function HasIncompleteRows(ByRef grid As UserControl.myC1TrueDBGrid) As Boolean

        '日付・処方コードIDのNULLチェック

        With grid
            ' Rows are read through the grid, so the check follows the grid's displayed rows
            ' rather than the DataTable's row order.
            For i As Integer = 0 To (.RowCount - 1)

                ' 年月範囲終点 is tested first, so a row missing both values puts the cursor on the date
                ' column.
                If IsDBNull(.Item(i, "年月範囲終点")) = True Then
                    ' Row and Col are left on the empty cell so that HasPendingChanges can focus
                    ' the grid with the cursor already on it.
                    .Row = i
                    .Col = .Columns.IndexOf(.Columns("年月範囲終点"))
                    Return False

                Else
                    If IsDBNull(.Item(i, "薬品コードID")) = True Then
                        .Row = i
                        .Col = .Columns.IndexOf(.Columns("薬品コードID"))
                        Return False

                    Else
                    End If

                End If
            Next
        End With

        Return True
    End Function

    ''' <summary>
    ''' 全グリッドの入力チェック（未入力の行があればそのセルへ移動して False）
    ''' </summary>
    Private Function HasPendingChanges() As Boolean
        ' The first index of _grids selects both the page of tabTab1 and which of these inner tab
        ' controls receives the second index.
        Dim innerTabs() As UserControl.myTabControl = {tabTab2, tabTab3, tabTab4, tabTab5}

        For i As Integer = LBound(_grids, 1) To UBound(_grids, 1)
            For j As Integer = LBound(_grids, 2) To UBound(_grids, 2)
                ' Stops at the first grid with an incomplete row, so only that grid is brought
                ' into view and later grids are not checked.
                If HasIncompleteRows(_grids(i, j)) = False Then
                    tabTab1.SelectedIndex = i
                    innerTabs(i).SelectedIndex = j
                    _grids(i, j).Select()
                    Return False
                End If
            Next
        Next

        Return True
    End Function

    ''' <summary>
    ''' 席数チェック（登録できる行数の上限）
    ''' </summary>
    Private Function mfm(ByVal grid As UserControl.myC1TrueDBGrid) As Boolean
        ' The result comes entirely from ReportHelpers.ValidateGridRows, given this grid and the
        ' transformed text.
        Return ReportHelpers.ValidateGridRows(TextTransformer.TransformAndIntern(""), grid)
    End Function

    ''' <summary>
    ''' 登録
    ''' </summary>
    Private Function SaveAllInTransaction() As Boolean
        ' Starts as Nothing so the Catch block can tell whether BeginTransaction was reached
        ' before rolling back.
        Dim transaction As OleDb.OleDbTransaction = Nothing
        Dim result As Boolean = False

        Try

            Database2.OpenConnection()
            transaction = Database2.SharedConnection.BeginTransaction
            ' OleDb refuses to execute a command on a connection with a pending transaction unless
            ' the command's Transaction is set, so the shared command must be enlisted here.
            Database2.SharedCommand.Transaction = transaction

            ' Indices 1 to 4 and 1 to 2 are 1-based, and UpdateTable subtracts one from each, so
            ' all eight data sets are saved together.
            For iI As Integer = 1 To 4
                For iJ As Integer = 1 To 2
                    UpdateTable(Database2.SharedCommand, iI, iJ)
                Next iJ
            Next iI

            ' The commit happens only after all eight updates succeed. Any exception rolls back
            ' every one of them.
            transaction.Commit()
            result = True

        Catch ex As Exception
            If IsNothing(transaction) Then
            Else
                transaction.Rollback()
            End If
            ' The exception is logged and not rethrown, so the caller sees only a False result.
            AppHelpers.LogException(ex)

        Finally
            ' The connection is closed on success and on failure.
            Database2.CloseConnection()

        End Try

        Return result
    End Function

    ''' <summary>
    ''' DB更新
    ''' </summary>
    Private Sub UpdateTable(ByRef command As System.Data.OleDb.OleDbCommand, ByVal tableIndex As Integer, ByVal kindIndex As Integer)
        Dim builder As System.Data.OleDb.OleDbCommandBuilder
        Dim sql As String = ""
        Dim adapter As System.Data.OleDb.OleDbDataAdapter = _dataAdapters(tableIndex - 1, kindIndex - 1)
        Dim dataSet As DataSet = _dataSets(tableIndex - 1, kindIndex - 1)

        ' Per-row commands run before the adapter update, on the same command and transaction.
        ExecuteRowUpdates(command, dataSet.Tables(0))

        command.CommandText = sql
        ' The adapter's select command is the shared, transaction-enlisted command. The command
        ' builder derives its insert, update and delete commands from it.
        adapter.SelectCommand = command
        builder = New System.Data.OleDb.OleDbCommandBuilder(adapter)

        ' Sends the data set's added, modified and deleted rows through the builder-generated
        ' commands.
        adapter.Update(dataSet)
    End Sub

    Private Sub ExecuteRowUpdates(ByRef command As System.Data.OleDb.OleDbCommand, ByRef table As DataTable)


        Dim sql As String = ""
        sql = sql & ""
        sql = sql & ""
        sql = sql & ""
        Dim parameters As OleDb.OleDbParameterCollection = command.Parameters
        ' Only modified rows are visited; added and deleted rows are left to the adapter update.
        Dim view As DataView = New DataView(table, "", "", DataViewRowState.ModifiedCurrent)

        For i As Integer = 0 To (view.Count - 1)
            ' Both the current and the Original version of 薬品コードID pass through ToIntegerOrDefault
            ' with a default of 0 before they are compared. A row whose ID went from 5 to 8 runs a
            ' command, while one still at 5 is skipped.
            Dim current As Integer = AppHelpers.ToIntegerOrDefault(view.Item(i).Item("薬品コードID"), 0)
            Dim original As Integer = AppHelpers.ToIntegerOrDefault(view.Item(i).Row.Item("薬品コードID", DataRowVersion.Original), 0)

            If current = original Then
            Else
                Dim kind As Integer = AppHelpers.ToIntegerOrDefault(view.Item(i).Item("得意先ID"), 0)

                ' A 得意先ID of 1 selects the first command text; any other value, including the
                ' default 0, selects the second.
                If kind = 1 Then
                    command.CommandText = sql.Replace("", "")
                Else
                    command.CommandText = sql.Replace("", "")
                End If

                ' The parameter collection belongs to the shared command, and OleDb binds
                ' parameters by position, so it is cleared before each row's two values are added
                ' in order.
                parameters.Clear()
                parameters.Add("", AppHelpers.ValueOrDbNull(view.Item(i).Item("薬品コードID")))
                parameters.Add("", AppHelpers.ValueOrDbNull(view.Item(i).Item("得意先ID")))

                command.ExecuteNonQuery()
            End If

        Next i

        ' Cleared again so that the adapter, which reuses this command afterward, does not inherit
        ' the last row's parameters.
        parameters.Clear()

    End Sub


    ''' <summary>
    ''' 得意先IDの最大値＋1を返す
    ''' </summary>
    Private Function CountRows() As Integer
        Dim maxValue As Integer = 0
        For i As Integer = LBound(_dataSets, 1) To UBound(_dataSets, 1)
            For j As Integer = LBound(_dataSets, 2) To UBound(_dataSets, 2)
                ' Deleted rows are included, read through their original values, so IDs of rows
                ' removed but not yet saved still count toward the maximum.
                Dim view As DataView = New DataView(_dataSets(i, j).Tables(0), "", "", DataViewRowState.Unchanged _
                                                                                    Or DataViewRowState.Added _
                                                                                    Or DataViewRowState.Deleted _
                                                                                    Or DataViewRowState.ModifiedCurrent)
                For k As Integer = 0 To view.Count - 1
                    Dim value As Integer = AppHelpers.ToIntegerOrDefault(view.Item(k).Item("得意先ID"), 0)
                    If maxValue < value Then
                        maxValue = value
                    End If
                Next
            Next
        Next

        ' For IDs 3 and 7 across all data sets this returns 8. With no rows at all it returns 1.
        Return maxValue + 1
    End Function

    Private Function CountSourceRows(ByRef grid As UserControl.myC1TrueDBGrid) As Integer

        Dim table As DataTable = grid.SourceTable
        ' Compute returns DBNull for an empty table, and the default of 0 then makes the result 1.
        Return AppHelpers.ToIntegerOrDefault(table.Compute("Max(紹介元件数)", ""), 0) + 1
    End Function


    ''' <summary>
    ''' 指定されたmyC1TrueDBGrid配列の添字を返す（オーバーロード）
    ''' </summary>
    Private Function FindCellPosition(ByRef grid As UserControl.myC1TrueDBGrid) As Point
        Dim position As Point
        For i As Integer = LBound(_grids, 1) To UBound(_grids, 1)
            For j As Integer = LBound(_grids, 2) To UBound(_grids, 2)
                '比較はnameプロパティを用いる
                If _grids(i, j).Name = grid.Name Then
                    position = New Point(i, j)
                    Return position
                End If
            Next
        Next

    End Function

    ''' <summary>
    ''' 指定されたC1TrueDBDropdown配列の添字を返す（オーバーロード）
    ''' </summary>
    Private Function FindCellPosition(ByRef dropdown As UserControl.myC1TrueDBDropdown) As Point
        Dim position As Point
        For i As Integer = LBound(_dropdowns, 1) To UBound(_dropdowns, 1)
            For j As Integer = LBound(_dropdowns, 2) To UBound(_dropdowns, 2)
                '比較はnameプロパティを用いる
                If _dropdowns(i, j).Name = dropdown.Name Then
                    position = New Point(i, j)
                    Return position
                End If
            Next
        Next

    End Function

    Private Sub OnGridKeyDown(ByVal sender As Object, _
                  ByVal e As System.Windows.Forms.KeyEventArgs) _
                  Handles GRD1.KeyDown, GRD2.KeyDown, GRD3.KeyDown, GRD4.KeyDown, _
                          GRD5.KeyDown, GRD6.KeyDown, GRD7.KeyDown, GRD8.KeyDown
        Dim grid As C1TrueDBGrid = DirectCast(sender, C1TrueDBGrid)

        ' KeyData includes modifier keys, so Shift+Tab and other modified keys fall into Case Else
        ' and clear the flag.
        Select Case e.KeyData
            Case Keys.Right, _
                Keys.Enter, _
                Keys.Tab

                ' The flag is set only when Right, Enter or Tab is pressed in the 年月範囲終点 column
                ' while the row's 薬品コードID is still empty.
                If grid.Columns(grid.Col).DataField = "年月範囲終点" _
                        AndAlso IsDBNull(grid.Item(grid.Row, "薬品コードID")) = True Then
                    _isClosing = True
                Else
                    _isClosing = False
                End If
            Case Else
                _isClosing = False
        End Select
        grid = Nothing

    End Sub

    ''' <summary>
    ''' 日付項目から薬品の場合、処方コードID欄であればAlt+↓キー入力を代行
    ''' </summary>
    Private Sub OnRowColChange(ByVal sender As Object, _
                     ByVal e As UserControl.myC1TrueDBGrid.RowColChangeEventArgs) _
                     Handles GRD1.RowColChange, GRD2.RowColChange, GRD3.RowColChange, GRD4.RowColChange, _
                             GRD5.RowColChange, GRD6.RowColChange, GRD7.RowColChange, GRD8.RowColChange
        Dim grid As C1TrueDBGrid = DirectCast(sender, C1TrueDBGrid)

        If _isClosing = True Then
            With grid
                ' Alt+Down is sent only when the move went from the 年月範囲終点 column to the 薬品コードID
                ' column.
                If .Columns(e.LastCol).DataField = "年月範囲終点" Then
                    If .Columns(.Col).DataField = "薬品コードID" Then
                        KeyboardHelper.PressKey(Keys.Alt Or Keys.Down)
                    End If
                End If
            End With
        End If
        ' The flag is cleared after every move, so one key press can trigger at most one simulated
        ' keystroke.
        _isClosing = False
        grid = Nothing
    End Sub
    ''' <summary>
    ''' マウスクリックされた場合キー入力の代行を解除
    ''' </summary>
    Private Sub OnGridMouseDown(ByVal sender As Object, _
                    ByVal e As System.Windows.Forms.MouseEventArgs) _
                    Handles GRD1.MouseDown, GRD2.MouseDown, GRD3.MouseDown, GRD4.MouseDown, _
                            GRD5.MouseDown, GRD6.MouseDown, GRD7.MouseDown, GRD8.MouseDown
        ' Clears the flag before a mouse-driven cell change so that RowColChange sends no
        ' keystroke for a click.
        _isClosing = False
    End Sub

End Class
