' Saves and lays out five grids on the form. DB_UPDATE pushes pending grid edits into their bound
' tables, then inside one OleDb transaction on Database2's shared connection walks the five data
' sets in a fixed order, sending each row whose marker column equals 1 as positional parameters to
' ExecuteNonQuery, and commits only if every pass finishes. SUB_Formatting fixes the setup order:
' TBL1_Create loads and binds GRD1's table, DispStyle styles its columns, then the other grids are
' loaded, configured and formatted. The data set fields filled during loading are the same ones
' DB_UPDATE reads and accepts.
Partial Public Class GridForm2
    Inherits System.Windows.Forms.Form

    '============================================================================================
    Public Function DB_UPDATE() As Boolean

        ' Points at the table chosen for the current pass of the outer loop; the row loop below
        ' reads whatever table the Select Case left here.
        Dim BYVAL_tTBL As System.Data.DataTable

        Dim BYVAL_prmt As System.Data.OleDb.OleDbParameterCollection
        ' As a local reference it stays Nothing until BeginTransaction returns, and the Catch
        ' block relies on that to decide whether a rollback is possible.
        Dim BYVAL_TRN As System.Data.OleDb.OleDbTransaction

        ' The result stays False on every path except a successful commit.
        DB_UPDATE = False

        ' Each grid's Update commits a cell edit still in progress, so that value is in the bound
        ' DataTable before its rows are read below.
        GRD1.Update()
        DetailGrid.Update()
        SecondaryGrid.Update()
        DetailGrid4.Update()
        DetailGrid5.Update()

        Try
            ' The connection must be open before BeginTransaction; the Finally block closes it on
            ' every exit, including the Exit Function in Catch.
            Database2.OpenConnection()
            BYVAL_TRN = Database2.SharedConnection.BeginTransaction()
            ' OleDb requires a command on a connection with a pending transaction to carry that
            ' transaction, so every ExecuteSql and ExecuteNonQuery call below runs inside it.
            Database2.SharedCommand.Transaction = BYVAL_TRN

            ' Alias for the shared command's parameter list, which is cleared and refilled for
            ' every saved row.
            BYVAL_prmt = Database2.SharedCommand.Parameters

            ' One pass per data set, always in the order base, second, third, adjust, fifth; a
            ' failure in any pass abandons the later ones.
            For I As Integer = 1 To 5

                Select Case (I)

                    '----------------------------------------------------------------------
                    Case 1
                        '----------------------------------------------------------------------

                        Database2.ExecuteSql(Database2.SharedCommand, "^Ńɘ潼羒揼ِݝ࠳")
                        ' The command text is emptied right after ExecuteSql, so the row loop that
                        ' follows works only with what is set on the shared command at that point.
                        Database2.SharedCommand.CommandText = ""

                        BYVAL_tTBL = _baseDataSet.Tables(0)

                        ' Row 0 takes row 16's value before saving, so this table needs at least
                        ' 17 rows; with fewer, the indexer throws, the transaction rolls back and
                        ' the method returns False.
                        BYVAL_tTBL.Rows(0)("佘俛镠剉") = BYVAL_tTBL.Rows(16)("佘俛镠剉")
                        Exit Select


                    '----------------------------------------------------------------------
                    Case 2
                        '----------------------------------------------------------------------
                        Database2.ExecuteSql(Database2.SharedCommand, "^Ńɘ潼羒揼ِݝ࠴")
                        Database2.SharedCommand.CommandText = ""

                        BYVAL_tTBL = _dataSet2.Tables(0)
                        Exit Select


                    '----------------------------------------------------------------------
                    Case 3
                        '----------------------------------------------------------------------
                        Database2.ExecuteSql(Database2.SharedCommand, "^Ńɘ潼羒揼ِݝ࠲")
                        Database2.SharedCommand.CommandText = ""

                        BYVAL_tTBL = _dataSet3.Tables(0)
                        Exit Select


                    '----------------------------------------------------------------------
                    Case 4
                        '----------------------------------------------------------------------
                        Database2.ExecuteSql(Database2.SharedCommand, "^Ńɘ潼羒揼ِݝ࠵")
                        Database2.SharedCommand.CommandText = ""

                        BYVAL_tTBL = _adjustDataSet.Tables(0)
                        Exit Select

                    '----------------------------------------------------------------------
                    Case 5
                        '----------------------------------------------------------------------
                        Database2.ExecuteSql(Database2.SharedCommand, "^Ńɘ潼羒揼ِݝ࠷")
                        Database2.SharedCommand.CommandText = ""

                        BYVAL_tTBL = _dataSet5.Tables(0)


                End Select

                '----------------------------------------------------------------------
                For BYVAL_J As Integer = 1 To BYVAL_tTBL.Rows.Count
                    ' The marker is converted with a default of 0, and only a value of exactly 1
                    ' is saved; the blank rows added in TBL1_Create carry 2, so they are always
                    ' skipped.
                    If AppHelpers.ToDecimalOrDefault(BYVAL_tTBL.Rows(BYVAL_J - 1)("リㆶ㋸㏊圸圇"), 0) <> 1 Then
                        Continue For
                    End If

                    ' Cleared per row so parameters from the previous row do not pile up ahead of
                    ' this row's values.
                    BYVAL_prmt.Clear()
                    For BYVAL_K As Integer = 1 To BYVAL_tTBL.Columns.Count
                        ' The marker column and any column matching the Like pattern are left out;
                        ' every other column becomes an unnamed parameter in table column order,
                        ' so that order must match the order of placeholders in the command.
                        If BYVAL_tTBL.Columns(BYVAL_K - 1).ColumnName = "リㆶ㋸㏊圸圇" Then
                        ElseIf BYVAL_tTBL.Columns(BYVAL_K - 1).ColumnName Like ".Ŝ党䱌" Then
                        Else
                            BYVAL_prmt.Add("", AppHelpers.ValueOrDbNull(BYVAL_tTBL.Rows(BYVAL_J - 1).Item(BYVAL_K - 1)))
                        End If
                    Next BYVAL_K
                    ' One execution per qualifying row; an exception here jumps to Catch and rolls
                    ' back every row already sent in all passes.
                    Database2.SharedCommand.ExecuteNonQuery()

                Next BYVAL_J

            Next I

            ' Reached only after all five passes ran without an exception, so the row states of
            ' every data set are reset together.
            _baseDataSet.AcceptChanges()
            _dataSet2.AcceptChanges()
            _dataSet3.AcceptChanges()
            _adjustDataSet.AcceptChanges()
            _dataSet5.AcceptChanges()

            BYVAL_TRN.Commit()
            ' The only line that sets the result to True.
            DB_UPDATE = True

        Catch ex As Exception
            ' If OpenConnection or BeginTransaction threw, no transaction exists and there is
            ' nothing to roll back.
            If IsNothing(BYVAL_TRN) Then
            Else
                BYVAL_TRN.Rollback()
            End If
            ' The exception is logged and not rethrown; callers learn of the failure only through
            ' the False result.
            AppHelpers.LogException(ex)

            Exit Function
        Finally

            ' Runs after both the commit path and the Exit Function in Catch.
            Database2.CloseConnection()
        End Try
    End Function


    '============================================================================================
    Private Sub MOVE_LAST()

        ' Moves each of the five grids to its last row, in the same order DB_UPDATE updates them.
        GRD1.MoveLast()
        DetailGrid.MoveLast()
        SecondaryGrid.MoveLast()
        DetailGrid4.MoveLast()
        DetailGrid5.MoveLast()

    End Sub

    '============================================================================================
    Private Sub SUB_Formatting()

        'データテーブルを作成
        TBL1_Create()
        ' DispStyle looks up GRD1's columns by name, so it must run after TBL1_Create has bound
        ' the table that defines them.
        DispStyle()
        ' Each loader is followed by its configure step, so the configure step sees the columns
        ' its data brought in.
        LoadPrimaryGrid()
        ConfigurePrimaryGrid()
        LoadSecondaryGrid()
        ConfigureGrid3()
        LoadGrid4Data()
        ConfigureGrid4()
        LoadGrid5Data()
        ApplyGridLayout()

        ' Shared formats are applied last, once all five grids have data and per-grid settings.
        ApplyGridFormats(GRD1)
        ApplyGridFormats(DetailGrid)
        ApplyGridFormats(SecondaryGrid)
        ApplyGridFormats(DetailGrid4)
        ApplyGridFormats(DetailGrid5)

    End Sub

    '============================================================================================

    Private Sub TBL1_Create()

        Try
            ' Opened here and closed in Finally on both the success and the error path.
            Database2.OpenConnection()

            Dim SQLTxt As String
            Dim Wrk_DA As System.Data.OleDb.OleDbDataAdapter
            Dim WTBL1 As System.Data.DataSet
            Dim tWTBL1 As System.Data.DataTable
            Dim WRow1 As System.Data.DataRow

            ' 条件追加2014/1/14
            SQLTxt = "SELECT *" _
                        & " FROM mt10h" _
                        & " WHERE 5 = '1'" _
                        & " ORDER BY 4 ASC"
            '----------------------------------------------------------------------
            Wrk_DA = New System.Data.OleDb.OleDbDataAdapter
            ' The adapter passed in is kept in _dataAdapter1 below, so the fill and later use
            ' share one adapter.
            WTBL1 = Database2.GetDataSet(Database2.SharedCommand, Wrk_DA, SQLTxt)

            '----------------------------------------------------------------------
            tWTBL1 = WTBL1.Tables(0)

            'ブランク行を追加-----------------------------
            WRow1 = tWTBL1.NewRow
            ' Marker 2 keeps this added row out of DB_UPDATE; the copy from row 0 needs the query
            ' to return at least one row, or the exception leaves GRD1 unbound and both fields
            ' unchanged.
            WRow1("リㆶ㋸㏊圸圇") = 2
            WRow1("严ㅱ騇") = "3ĳ"
            WRow1("佘俛镠剉") = tWTBL1.Rows(0)("佘俛镠剉")
            WRow1("") = "`"
            tWTBL1.Rows.Add(WRow1)


            '----------------------------------------------------------------------
            'GroupbyのためのGorwのセット分空白行-------------------------------------
            WRow1 = tWTBL1.NewRow
            ' The second added row sets only the marker and one text column; its other columns
            ' stay null.
            WRow1("リㆶ㋸㏊圸圇") = 2
            WRow1("严ㅱ騇") = "3Ĵ"

            ' Row and sort filters are then reset, so DefaultView shows rows in table order, which
            ' the fixed indexes 10 to 15 below depend on.
            tWTBL1.Rows.Add(WRow1)
            '2012/08/02 SELECT文の並び変えたため 修正----------------
            tWTBL1.DefaultView.RowFilter = ""
            ' -------------------------------------------------------------
            tWTBL1.DefaultView.Sort = ""


            '-------------------------------------------------------------------
            ' GroupHideのために空白行セット
            '-------------------------------------------------------------------
            tWTBL1.Rows(10)("") = "㎠"
            ' Rows 10 to 15 are reached by index, so the table needs at least 16 rows, the two
            ' added rows included.
            tWTBL1.Rows(11)("") = "㎠"
            tWTBL1.Rows(12)("") = "㎠"

            tWTBL1.Rows(13)("") = "頯纼"
            tWTBL1.Rows(14)("") = "頯纼"
            tWTBL1.Rows(15)("") = "頯纼"

            ' 2013/06/6追加
            tWTBL1.Rows(13)("又筮鏋͜坚䩌") = "頯纼"
            ' Rows 13 to 15 get the same string in a second column as well.
            tWTBL1.Rows(14)("又筮鏋͜坚䩌") = "頯纼"
            tWTBL1.Rows(15)("又筮鏋͜坚䩌") = "頯纼"


            '2012/08/02 ソートをかけるため追加----------------
            tWTBL1.Rows(13)("") = System.DBNull.Value
            ' The empty-named column of rows 13 to 15 ends as DBNull, while rows 10 to 12 keep the
            ' string written above.
            tWTBL1.Rows(14)("") = System.DBNull.Value
            tWTBL1.Rows(15)("") = System.DBNull.Value
            '--------------------------------------------------------
            tWTBL1.Rows(13)("") = System.DBNull.Value
            tWTBL1.Rows(14)("") = System.DBNull.Value
            tWTBL1.Rows(15)("") = System.DBNull.Value

            'データバインド-----------------------------------------------------------------
            GRD1.SetDataBinding(tWTBL1.DefaultView, "")

            ' Both fields are assigned only after every step above succeeded; on an exception they
            ' keep their earlier values.
            _dataAdapter1 = Wrk_DA
            _baseDataSet = WTBL1

            Exit Sub
        Catch ex As Exception
            AppHelpers.LogException(ex)
            Exit Sub
        Finally
            Database2.CloseConnection()
        End Try

    End Sub

    '============================================================================================
    Private Sub DispStyle()

        Dim BYVAL_Col As C1.Win.C1TrueDBGrid.C1DisplayColumn
        Dim BYVAL_Split As C1.Win.C1TrueDBGrid.Split
        Dim BYVAL_FetchCol As C1.Win.C1TrueDBGrid.C1DisplayColumn


        ' Every setting in this block applies to GRD1 alone.
        With GRD1
            '---------------------------------------------------------------------------------

            '表示設定----------------------------------------------------------------------------
            .AllowAddNew = False                 '新規行の追加を許可しない
            .AllowDelete = False                 '行の削除を許可しない
            .AllowColMove = False                                        '列の移動を許可しない
            .AllowSort = False                                          ' ソートを不許可（列見出しクリックを無効）
            .AllowColSelect = False                                     '列選択を許可しない
            .AllowHorizontalSplit = False                            ' 分割後の上下スプリッタ移動を許可しない
            .AllowVerticalSplit = False                              ' 分割後の左右スプリッタ移動を許可しない
            .RecordSelectors = False                                 '行ヘッダを表示しない
            .BorderStyle = System.Windows.Forms.BorderStyle.None 'グリッドの罫線設定
            .RowDivider.Color = System.Drawing.Color.Black        '行の罫線色を指定
            .HScrollBar.Style = C1.Win.C1TrueDBGrid.ScrollBarStyleEnum.None   '水平方向のスクロールバー
            .VScrollBar.Style = C1.Win.C1TrueDBGrid.ScrollBarStyleEnum.None   '垂直方向のスクロールバー
            '入力設定----------------------------------------------------------------------------
            .WrapCellPointer = True                                    ' 行の端での折り返し
            .TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.GridNavigation    'Tab押下時、セル移動
            '外観設定----------------------------------------------------------------------------
            .FlatStyle = C1.Win.C1TrueDBGrid.FlatModeEnum.System 'フラットスタイルを取得または設定
            ' The font is set before row and caption heights, and all of them precede the
            ' ScaleRowCol call at the end.
            .Font = AppHelpers.CreateFont(11.25!, "ＭＳ Ｐゴシック", System.Drawing.FontStyle.Regular)
            .ColumnHeaders = True                        '列見出し表示
            .Splits(0).ColumnCaptionHeight = 41           ' 見出し領域の高さ。列のヘッダーが複数行のテキストを表示される場合に必要
            .ColumnFooters = False                               ' フッター非表示
            .Splits(0).ColumnFooterHeight = 20            ' フッター領域の高さ
            .RowHeight = 23                            ' 1行の高さ
            .Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center     'セルの垂直位置を指定

            '各列の設定---------------------------------------------------------------------------


            .AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None '行の高さサイズ

            '見出しの設定-------------------------------------------------------------------------
            .Columns("望颕鏓魌").Caption = "釓饌"
            ' Columns are looked up by name; a name missing from the table loaded by TBL1_Create
            ' throws here.
            .Columns("貭姱鏓魌").Caption = "貭姱鏓魌"
            .Columns("宲侈澊辺").Caption = "宴侊"
            .Columns("亏桮澊辺").Caption = "争桬"
            .Columns("涌趸嘊褉").Caption = "涌趸嘊褉"
            .Columns("望昨鏓魌").Caption = "釓饌"
            .Columns("佘俛镠剉").NumberFormat = ""
            .Columns("反筩鏎").NumberFormat = ""
            .Columns("望颕杲鋎").NumberFormat = ""
            ' The same format string goes to the six columns styled below at width 76 or 84.
            .Columns("望颕鏓魌").NumberFormat = "&ĨȠ̡б"
            .Columns("貭姱鏓魌").NumberFormat = "&ĨȠ̡б"
            .Columns("宲侈澊辺").NumberFormat = "&ĨȠ̡б"
            .Columns("亏桮澊辺").NumberFormat = "&ĨȠ̡б"
            .Columns("涌趸嘊褉").NumberFormat = "&ĨȠ̡б"
            .Columns("望昨杲鋎").NumberFormat = ""
            .Columns("望昨鏓魌").NumberFormat = "&ĨȠ̡б"
            ' Input method editing is turned off for the same ten columns that receive number
            ' formats above.
            .CellImeMode("佘俛镠剉") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("反筩鏎") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("望颕杲鋎") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("望颕鏓魌") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("貭姱鏓魌") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("宲侈澊辺") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("亏桮澊辺") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("涌趸嘊褉") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("望昨杲鋎") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("望昨鏓魌") = System.Windows.Forms.ImeMode.Disable
            ' -------------------------------------------------------------

            '-------------------------------------------------------------------------------------
            'ヘッダの表示設定
            '-------------------------------------------------------------------------------------
            For Each BYVAL_Col In .Splits(0).DisplayColumns
                ' Every display column of split 0 first gets the common heading and border style;
                ' the Select Case below then overrides it per data field.
                With BYVAL_Col
                    .HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center   'ヘッダの表示位置設定

                    .HeadingStyle.BackColor = AppHelpers.FromRgb(0, 98, 196) 'ヘッダの背景色
                    .HeadingStyle.ForeColor = Color.White          'ヘッダの前景(文字)色
                    .HeadingStyle.Borders.Color = Color.Black    'ヘッダ罫線の色設定
                    .HeadingStyle.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat ' ヘッダの下枠ON
                    ' Each column draws only a right border and no left one, so neighbouring
                    ' columns share a single line; the 59-wide column instead draws its left
                    ' border and drops its right.
                    .HeadingStyle.Borders.Left = 0
                    .HeadingStyle.Borders.Top = 1
                    .HeaderDivider = True

                    .AllowSizing = False '各カラムのサイズ変更不許可
                    .ColumnDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.None
                    .ColumnDivider.Color = Color.Black          ' 列の縦線の色を黒に設定
                    .Style.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat ' 黒の罫線表示
                    .Style.Borders.Color = Color.Black
                    .Style.Borders.Right = 1
                    .Style.Borders.Left = 0

                    '各列の設定-----------------------------------------------------------
                    ' 列により個別設定
                    ' マスタIDや削除フラグ等非表示項目
                    Select Case .DataColumn.DataField
                        ' Hidden columns stay in the bound table; the marker column DB_UPDATE
                        ' filters on is one of them.
                        Case "严ㅱ騇", "匹匄嘌", "秒矬嘌", "リㆶ㋸㏊圸圇"
                            .Visible = False
                            ' 注文№
                        Case "佘俛镠剉"
                            .Width = 59
                            .HeadingStyle.Borders.Left = 1
                            .Style.Borders.Left = 1
                            .Style.Borders.Right = 0
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far

                            '行番号
                        Case "", "又筮鏋͜坚䩌"
                            ' The empty-named column that TBL1_Create writes to gets this narrow
                            ' width, and AllowFocus off makes Tab navigation pass over it.
                            .Width = 38
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Near
                            .AllowFocus = False

                            'ロット№
                        Case "反筩鏎"
                            .Width = 58
                            .Style.Borders.Right = 0
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far
                        Case "望颕杲鋎", "望昨杲鋎"
                            .Width = 58
                            .HeadingStyle.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Bottom 'ヘッダの表示位置設定
                            .Style.Borders.Right = 0
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far
                            '品目コード
                        Case "", ""
                            .Width = 22
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Near
                            .AllowFocus = False

                            '品番
                        Case "望颕鏓魌", "宲侈澊辺", "亏桮澊辺", "涌趸嘊褉", "望昨鏓魌"
                            ' Bottom-aligned headings in this group and the 58-wide group line
                            ' their captions up at the bottom of the 41-pixel caption area.
                            .Width = 76
                            .HeadingStyle.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Bottom 'ヘッダの表示位置設定
                        Case "貭姱鏓魌"
                            .Width = 84
                    End Select

                    '---------------------------------------------------------------------
                End With
            Next

            '全列のFetchStyleを有効にする
            For Each BYVAL_Split In .Splits
                ' FetchStyle is set on every split, not only split 0, so the grid raises its
                ' FetchCellStyle event for each cell it draws.
                For Each BYVAL_FetchCol In BYVAL_Split.DisplayColumns
                    BYVAL_FetchCol.FetchStyle = True
                Next
            Next

            .Refresh()
            ' Runs last, after every width and height in this method has been set.
            .ScaleRowCol(AppSettings.RowScale, AppSettings.ColumnScale)
        End With
    End Sub


End Class
