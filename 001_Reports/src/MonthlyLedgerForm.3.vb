' Partial form code that sets up and drives two grids: the drpKamoku dropdown and the DataGrid
' detail grid. drpKamoku gets a fixed look, and its rows are renumbered to follow a chosen sort.
' DataGrid cells are coloured by weekday, edited through a date picker or calculator, and checked
' for empty required cells. Validation runs RenumberRows before the empty-cell scan, so numbers
' are rewritten before any message appears. Sequence numbers come from Max aggregates over the
' first table of _dataSet or the grid's source table, filtered by a date string built from
' TOOL_011 and DATE_FORMAT_SQLSERVER. RefreshAccountList keeps the last sort expression in
' _caption, so later calls without an argument reuse it.
Partial Public Class MonthlyLedgerForm
    Inherits System.Windows.Forms.Form

#Region " ローカル変数 "
    ' 入力チェックのメッセージ（隠されている）
    Private Const ERR_001 As String = ""
    ' 明細テーブルの採番に使う集計式と抽出条件（LedgerForm の同じ式）
    Private Const TOOL_000 As String = "Max(連番)"
    ''' <summary>
    ''' Appended after the date condition in NextNumberForRow when combined is True, so the Max only
    ''' counts 連番 values below the current row's own number.
    ''' </summary>
    Private Const TOOL_010 As String = " and 連番<"
    ''' <summary>
    ''' Aggregate used by NextNumberForDate; it is the same expression as TOOL_000.
    ''' </summary>
    Private Const TOOL_012 As String = "Max(連番)"
    ' 日付の抽出条件と日付書式（隠されている）
    Private Const TOOL_011 As String = ""
    ''' <summary>
    ''' Format that turns the date into text inside the Compute filter strings built by
    ''' NextNumberForDate and NextNumberForRow.
    ''' </summary>
    Private Const DATE_FORMAT_SQLSERVER As String = ""
#End Region

#Region " 各コントロールの初期化 "

    ''' <summary>
    ''' ドロップダウンの初期設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ConfigureAccountDropdown()
        ' Sets grid behaviour, font and heights first, then per-column captions and the
        ' value/display field pair, and finally header style, width and visibility for each column
        ' keyed on its DataField. Captions are set by index, so the dropdown must have at least
        ' six columns in design order.
        Dim da As New OleDb.OleDbDataAdapter
        Dim ds As New DataSet
        '------------------------------------------
        'ドロップダウン項目のスタイル
        '------------------------------------------
        With Me.drpKamoku
            '列の移動を禁止
            .AllowColMove = False
            '列のソートを許可
            .AllowSort = True
            '列の選択を禁止
            .AllowColSelect = False
            'フォント設定
            .Font = AppHelpers.CreateFont(13.0F, _
                                          "", _
                                          System.Drawing.FontStyle.Regular)
            '列ヘッダの高さ
            .ColumnCaptionHeight = 20
            'フッターを表示しない
            .ColumnFooters = False
            '行の高さ
            .RowHeight = 20
            '文字の表示位置を中央に設定
            .Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            '行間を詰める
            .AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None


            'ヘッダの表示名をセット
            .Columns(0).Caption = TextTransformer.TransformAndIntern("逡瑫")
            .Columns(1).Caption = TextTransformer.TransformAndIntern("匸匇")
            .Columns(2).Caption = TextTransformer.TransformAndIntern("秒矬嘌")
            .Columns(3).Caption = TextTransformer.TransformAndIntern("椘簡枅塖")
            .Columns(4).Caption = TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")
            .Columns(5).Caption = TextTransformer.TransformAndIntern("秕短儸儇")
            '値に対応する文字列を表示する
            .ValueTranslate = True
            'データを取るフィールド名
            .DataField = TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")
            'リストに表示するフィールド名
            .ListField = TextTransformer.TransformAndIntern("秒矬嘌")
        End With
        'デザイン時に設定した列情報を取得する
        For Each column As C1.Win.C1TrueDBGrid.C1DisplayColumn In Me.drpKamoku.DisplayColumns
            ' Every display column gets the same header style; the Select Case below then sets the
            ' width per field, and fields matching none of the cases keep their design-time width.
            With column
                'ヘッダーを中央揃え
                .HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                'ヘッダーの色
                .HeadingStyle.BackColor = AppHelpers.FromRgb(249, 143, 113)
                'ヘッダーの文字色
                .HeadingStyle.ForeColor = System.Drawing.Color.White
                Select Case .DataColumn.DataField
                    Case TextTransformer.TransformAndIntern("秔矪儹億倌")
                        .Width = 50
                        .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                    Case TextTransformer.TransformAndIntern("秒矬嘌")
                        .Width = 280
                    Case TextTransformer.TransformAndIntern("秗矫㋑㏩㒮㗋")
                        .Width = 150
                    ' These three fields are hidden and cannot be resized; one of them is the
                    ' DataField the dropdown writes back, another is the number column
                    ' RefreshAccountList rewrites.
                    Case TextTransformer.TransformAndIntern("逡瑫"), TextTransformer.TransformAndIntern("秔矪㊰㏾㓈"), TextTransformer.TransformAndIntern("秕短儸儇")
                        '非表示 ＋ サイズ変更不可
                        .Visible = False
                        .AllowSizing = False
                End Select
            End With
        Next
        Me.drpKamoku.ScaleRowCol(AppConstants.MSG_031, AppConstants.MSG_032)
    End Sub

    ''' <summary>
    ''' Only the date column is coloured, by day of week: Sunday pink, Saturday light blue, other
    ''' days light green; every other column keeps its style.
    ''' </summary>
    Private Sub ApplyDayCellStyle(ByRef g As UserControl.myC1TrueDBGrid, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs)
        With g.Columns
            Select Case g.Columns(e.Col).DataField

                Case TextTransformer.TransformAndIntern("衭砾眫旞懤")
                    ' If the helper returns the Nothing default here, that date is 1 January 0001,
                    ' a Monday, so the cell gets the weekday green.
                    Dim d As Date = AppHelpers.ToDateOrDefault(.Item(TextTransformer.TransformAndIntern("衭砾眫旞懤")).CellValue(e.Row), Nothing)

                    Select Case d.DayOfWeek()
                        Case System.DayOfWeek.Sunday                    '日曜日

                            e.CellStyle.BackColor = AppHelpers.FromRgb(255, 204, 204)
                        Case System.DayOfWeek.Saturday                 '土曜日

                            e.CellStyle.BackColor = AppHelpers.FromRgb(204, 255, 255)
                        Case Else
                            e.CellStyle.BackColor = AppHelpers.FromRgb(204, 255, 204)
                    End Select

            End Select
        End With
    End Sub

#End Region

#Region " コントロールの状態設定 "

    '-------------------------------------------------------------------------------
    ' フォーカスのあるコントロールに応じてヘルプを表示
    '-------------------------------------------------------------------------------
    Private Sub UpdateHeaderMessage(ByRef g As UserControl.myC1TrueDBGrid)
        ' The first colour is set up front, so the early returns below (grid not focused, or an
        ' unlisted column) leave the label in it; only the three input prompts switch to the
        ' second colour at the end.
        Me.HDR_MSG.ForeColor = System.Drawing.Color.FromName(TextTransformer.TransformAndIntern("Qŧɥ"))
        ' Any focus outside the given grid shows the date prompt.
        If Me.ActiveControl IsNot g Then
            Dim lbl As UserControl.myLabel = Me.HDR_MSG
            ReportHelpers.SetLabelStatus(lbl, "作業日付を選択してください。", False)
            Me.HDR_MSG = lbl
            Return
        End If
        Select Case g.Columns(g.Col).DataField
            Case TextTransformer.TransformAndIntern("兣厞眬嵷挊惤")
                Dim lbl As UserControl.myLabel = Me.HDR_MSG
                ReportHelpers.SetLabelStatus(lbl, "作業区分を選択してください。", False)
                Me.HDR_MSG = lbl
            Case TextTransformer.TransformAndIntern("摜袂㋣㏣")
                Dim lbl As UserControl.myLabel = Me.HDR_MSG
                ReportHelpers.SetLabelStatus(lbl, "運賃を入力してください。", False)
                Me.HDR_MSG = lbl
            Case TextTransformer.TransformAndIntern("倘撿篔痪㒰㗾㛈"), TextTransformer.TransformAndIntern("貿撿篔痪㒰㗾㛈")
                Dim lbl As UserControl.myLabel = Me.HDR_MSG
                ReportHelpers.SetLabelStatus(lbl, "金額を入力してください", False)
                Me.HDR_MSG = lbl
            ' Every unlisted column shows the key help text and keeps the colour set at the top.
            Case Else
                Dim lbl As UserControl.myLabel = Me.HDR_MSG
                ReportHelpers.SetLabelStatus(lbl, "Enter:確定　　F6:シート入力　　ESC:キー入力キャンセル", False)
                Me.HDR_MSG = lbl
                Return
        End Select
        Me.HDR_MSG.ForeColor = System.Drawing.Color.FromName(TextTransformer.TransformAndIntern("Fůɷͤ"))
    End Sub

    ''' <summary>
    ''' Returns False for every row; the argument is not read.
    ''' </summary>
    Private Function CanSelectRow(ByVal row As Integer) As Boolean
        Return False
    End Function

#End Region

#Region " 各コントロールの値設定 "

    ''' <summary>
    ''' ドロップダウンの値を生成
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RefreshAccountList(Optional ByVal strOrderBy As String = "")
        'ドロップダウンにデータを持たせる
        With Me.drpKamoku
            ' The source table is changed in place: its number column is rewritten to match the
            ' requested sort, and the default view is then sorted on that column.
            Dim dt As DataTable = .SourceTable

            'ソート(項目指定なし＝前のソート)
            If strOrderBy = String.Empty Then
                ' An empty argument reuses the stored sort expression in _caption; any other value
                ' replaces it, even when the table turns out to be empty below.
                strOrderBy = Me._caption
            Else
                '項目名を保存
                Me._caption = strOrderBy
            End If

            'デフォルトソート
            Dim dv As New DataView(dt, "", TextTransformer.TransformAndIntern("逡瑫"), DataViewRowState.CurrentRows)
            'データがなければ終了
            If dv.Count = 0 Then
                ' An empty table leaves numbers and sort as they were, and the row cursor is not
                ' moved.
                Return
            End If

            'テーブルデータをソート済みビューデータに更新
            dv = New DataView(dt, "", strOrderBy, DataViewRowState.CurrentRows)
            ' Example: sorting by a column whose values are C, A, B gives the rows holding A, B
            ' and C the numbers 1, 2 and 3.
            For i As Integer = 0 To dv.Count - 1
                dv.Item(i).Item(TextTransformer.TransformAndIntern("逡瑫")) = i + 1
            Next

            '先頭行にカーソルをセット
            .Row = 0
            '0:ドロップダウンに表示する列を指定
            dt.DefaultView.Sort = TextTransformer.TransformAndIntern("逡瑫")
        End With
    End Sub

#End Region

#Region " データチェック "

    ''' <summary>
    ''' グリッドの状態をチェックする
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ValidateEntries() As Boolean
        ' Row numbers are rewritten before the required-cell scan, so the grid is checked in its
        ' renumbered state.
        RenumberRows()

        'グリッドの入力チェック
        If Not CheckRequiredCells() Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' グリッドの入力チェックを行う
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CheckRequiredCells() As Boolean

        'グリッドのチェック
        If Not FindEmptyCell() Then
            ' Focus moves to the grid before the message, so after the dialog closes the cursor
            ' sits on the cell FindEmptyCell selected.
            Me.DataGrid.Focus()
            AppHelpers.ShowMessage(ERR_001, MessageBoxIcon.Exclamation)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' グリッドの入力チェックを行う
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function FindEmptyCell() As Boolean

        ' Returns True when no required cell is DBNull, including for an empty grid; on the first
        ' DBNull it moves the grid cursor to that row and column and returns False.
        Dim row As Integer

        With Me.DataGrid

            ' Rows are scanned top to bottom and, within a row, four fields in fixed order.
            ' Example: if row 2 is empty in the third field and row 0 in the fourth, the cursor
            ' goes to row 0, fourth field.
            For row = 0 To .RowCount - 1

                Dim NG_dbKBN1 As Boolean = IsDBNull(.Item(row, TextTransformer.TransformAndIntern("幷昊柤")))
                If NG_dbKBN1 Then
                    .Row = row
                    ' Looking the column up by field and then calling IndexOf turns the field name
                    ' into the column index that Col needs.
                    .Col = .Columns.IndexOf(.Columns(TextTransformer.TransformAndIntern("幷昊柤")))
                    Return False
                End If

                Dim NG_dbKeihi As Boolean = IsDBNull(.Item(row, TextTransformer.TransformAndIntern("倘撿篔痪㒰㗾㛈")))
                If NG_dbKeihi Then
                    .Row = row
                    .Col = .Columns.IndexOf(.Columns(TextTransformer.TransformAndIntern("倘撿篔痪㒰㗾㛈")))
                    Return False
                End If

                Dim NG_dbKingaku As Boolean = IsDBNull(.Item(row, TextTransformer.TransformAndIntern("貿撿篔痪㒰㗾㛈")))
                If NG_dbKingaku Then
                    .Row = row
                    .Col = .Columns.IndexOf(.Columns(TextTransformer.TransformAndIntern("貿撿篔痪㒰㗾㛈")))
                    Return False
                End If

                Dim NG_dbBikou As Boolean = IsDBNull(.Item(row, TextTransformer.TransformAndIntern("釓饌")))
                If NG_dbBikou Then
                    .Row = row
                    .Col = .Columns.IndexOf(.Columns(TextTransformer.TransformAndIntern("釓饌")))
                    Return False
                End If
            Next
        End With

        Return True
    End Function

#End Region

#Region " F1キー押下処理 "

    ''' <summary>
    ''' F1 handler for column col of DataGrid: for two fields it first settles the edit state, then
    ''' opens a date picker or a calculator beside the cell and writes the chosen value back as cell
    ''' text. Other fields do nothing.
    ''' </summary>
    Private Sub EditCell(ByVal col As Integer)
        Dim r As Rectangle
        Dim changed As Boolean
        Dim datePicker As DatePickerForm
        Dim calc As CalculatorForm

        With Me.DataGrid
            'セルの位置を取得
            r = .Splits(.SplitIndex).GetCellBounds(.Row, col)
            ' Cell bounds are converted to screen coordinates because the pop-up forms are
            ' positioned on the screen, not inside the grid.
            r = .RectangleToScreen(r)

            Select Case .Columns(col).DataField
                Case TextTransformer.TransformAndIntern("兣厞眬嵷挊惤"), TextTransformer.TransformAndIntern("釓饌")
                    '編集状態を確定
                    If .EditActive Then
                        ' Ending the edit may be refused; if the edit is still active afterwards,
                        ' no dialog is opened.
                        .EditActive = False
                        If .EditActive Then
                            Return
                        End If
                    Else
                        ' With no edit active, EditActivate serves as a check that the cell can be
                        ' edited; DataChanged is saved before it and restored after ending the
                        ' edit, so this check alone does not mark the grid as changed.
                        changed = .DataChanged
                        If Not .EditActivate() Then
                            Return
                        End If
                        .EditActive = False
                        .DataChanged = changed
                    End If

                    Select Case .Columns(col).DataField
                        Case TextTransformer.TransformAndIntern("兣厞眬嵷挊惤")
                            '日付選択
                            datePicker = New DatePickerForm(AppHelpers.ToDateOrDefault(.Columns(TextTransformer.TransformAndIntern("幷昊柤")).Value, Nothing))
                            ' The date picker starts from the date in another field of the current
                            ' row, not from this cell's own value.
                            AppHelpers.PositionFormNearRect(datePicker, r)
                            datePicker.ShowDialog()
                            If datePicker.DialogResult = System.Windows.Forms.DialogResult.OK Then
                                ' Both branches write the value the same way: reopen the edit, set
                                ' Text, close the edit, then send Enter, the key the help text
                                ' names for confirming input.
                                .EditActivate()
                                .Columns(col).Text = datePicker.SelectedDay.ToString(TextTransformer.TransformAndIntern("Nĭɥ"))
                                .EditActive = False
                                KeyboardHelper.SendKey(Keys.Enter)
                            End If
                            ' Each dialog is disposed whatever its result, since a form shown with
                            ' ShowDialog is not disposed when it closes.
                            datePicker.Dispose()
                        Case TextTransformer.TransformAndIntern("釓饌")
                            '電卓入力
                            calc = New CalculatorForm
                            AppHelpers.PositionFormNearRect(calc, r)
                            ' The calculator starts from the cell's current value, with
                            ' Decimal.Zero as the fallback for the conversion.
                            calc.ValueInit = AppHelpers.ToDecimalOrDefault(.Columns(col).Value, Decimal.Zero)
                            calc.ShowDialog()
                            If calc.DialogResult = System.Windows.Forms.DialogResult.OK Then
                                .EditActivate()
                                .Columns(col).Text = calc.ValueCalc.ToString()
                                .EditActive = False
                                KeyboardHelper.SendKey(Keys.Enter)
                            End If
                            calc.Dispose()
                    End Select
            End Select
        End With
    End Sub

#End Region

#Region " 新規ID採番 "

    ''' <summary>
    ''' SEQ+表示項目(作業区分)の新しい採番を取得する。
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function NextSequenceNumber() As Integer

        'データテーブルを取得
        Dim tb As DataTable = Me._dataSet.Tables(0)
        'データテーブルから表示項目が最大のものを抽出
        Return AppHelpers.ToIntegerOrDefault(tb.Compute(TOOL_000, ""), 0) + 1
    End Function

    ''' <summary>
    ''' SEQ+表示項目(作業区分)の新しい採番を取得する。
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function NextNumberForDate(ByVal dbKOUJYO_CD As Object) As Integer
        ' Next number among rows of the first _dataSet table that share the given date: the Max of
        ' 連番 under the date filter, plus 1. Example: rows for that date numbered 1 to 4 give 5; no
        ' matching row gives 1 when the helper maps the DBNull Max to 0.
        Dim s As String
        If IsDBNull(dbKOUJYO_CD) Then
            ' A DBNull date leaves the function without a Return, so it yields Integer's default
            ' 0.
            Exit Function
        End If
        s = TOOL_011 & CType(dbKOUJYO_CD, Date).ToString(DATE_FORMAT_SQLSERVER) & TextTransformer.TransformAndIntern("""")

        '現在の作業日付工場CDに対してのSEQ採番
        Dim NewSeq As Integer = AppHelpers.ToIntegerOrDefault(Me._dataSet.Tables(0).Compute(TOOL_012, s), 0)


        'データテーブルから表示項目が最大のものを抽出
        Return NewSeq + 1
    End Function


    ''' <summary>
    ''' SEQ+表示項目(作業区分)の新しい採番を取得する。
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function NextNumberForRow(ByVal combined As Boolean) As Integer
        '仮SEQ
        Dim sKariSeq As Integer
        '明細データ時の工事費用計算式
        Dim sKoumuhiCalc As String


        'データテーブルを取得
        Dim tb As DataTable = Me.DataGrid.SourceTable

        'データテーブルから選択作業区分の工場CDを取得
        With Me.DataGrid
            ' The current row is read through the source table's DefaultView, so Row must be a
            ' view index, and the date field of that row must hold a Date for the cast.
            Dim row As Integer
            Dim dr As DataRow
            Dim dbKOUJYO_CD As Date
            Dim strKOUJYO_CD As String

            row = .Row
            dr = tb.DefaultView(row).Row
            '工場CD取得
            dbKOUJYO_CD = CType(dr(TextTransformer.TransformAndIntern("W彷攊曤")), Date)
            '工場CD格納
            strKOUJYO_CD = dbKOUJYO_CD.ToString(DATE_FORMAT_SQLSERVER)
            'SEQ格納
            sKariSeq = AppHelpers.ToIntegerOrDefault(dr(TextTransformer.TransformAndIntern("逡瑫")), 0)

            'データテーブルから作業区分選択区分のSEQ+工事コードの最大を取得
            '工場CDのSEQを返す
            sKoumuhiCalc = TOOL_011 & strKOUJYO_CD & TextTransformer.TransformAndIntern("""")
        End With

        ' When combined is True, the Max covers only rows of the same date whose 連番 is below this
        ' row's number. Example: same-date numbers 1, 3 and 6 with own number 6 give 3.
        If combined Then
            sKoumuhiCalc = sKoumuhiCalc & TOOL_010 & sKariSeq.ToString
        Else
            sKoumuhiCalc = sKoumuhiCalc & "" & sKariSeq.ToString
        End If

        ' Unlike NextSequenceNumber and NextNumberForDate, no 1 is added here, so the result is an
        ' existing number, or 0 when the helper maps a DBNull Max to its default.
        Return AppHelpers.ToIntegerOrDefault(tb.Compute(TOOL_000, sKoumuhiCalc), 0)

    End Function
#End Region

#Region " ファンクション "

    ''' <summary>
    ''' Runs first in ValidateEntries; rows left in the first _dataSet table are then numbered 1 to
    ''' n into the same field RefreshAccountList numbers.
    ''' </summary>
    Private Sub RenumberRows()
        '明細部品データの中で空の行があった場合は削除
        '主部品
        Dim dt As DataTable = Me._dataSet.Tables(0)

        Dim dr() As DataRow = dt.Select("")

        Dim i As Integer

        For i = 0 To dr.Length - 1

            dt.Rows.Remove(dr(i))
        Next
        'SEQ採番
        Dim dvs As New DataView(dt, "", TextTransformer.TransformAndIntern("Z彼攏曣ЩԤ䠥㝱逇"), DataViewRowState.CurrentRows)
        'SEQ挿入
        For i = 0 To dvs.Count - 1
            ' Writing through the sorted view gives 1 to the first row in the view's sort order;
            ' only CurrentRows are numbered.
            dvs(i)(TextTransformer.TransformAndIntern("逡瑫")) = i + 1
        Next
    End Sub

#End Region

#Region " F11キー押下処理 "

    ''' <summary>
    ''' F11 check: the month comes from MonthComboBox, with 0 when it does not convert to an
    ''' integer; values up to 12 are passed on, and anything larger becomes 0. Example: 4 passes 4,
    ''' 13 passes 0.
    ''' </summary>
    Private Function ValidateMonthSelection() As Boolean
        '月を取得
        Dim lTuki As Integer = AppHelpers.ToIntegerOrDefault(Me.MonthComboBox.SelectedValue, 0)
        '年度：月
        Dim lNendo As Integer
        If lTuki <= 12 Then
            lNendo = AppHelpers.ToIntegerOrDefault(Me.MonthComboBox.SelectedValue, 0)
        End If

        ' The result is exactly what ReportHelpers.ValidateGridRows returns for DataGrid and that
        ' value.
        ValidateMonthSelection = ReportHelpers.ValidateGridRows( _
        TextTransformer.TransformAndIntern("仑謰䴟穩"), _
        Me.DataGrid, _
        lNendo, _
        AppConstants.MSG_025 _
        )

    End Function

#End Region

#Region " F12キー押下処理 "

    Private Sub ResetMessage()
        ' F12 handler: passes to ReportHelpers.ShowWarning the same transformed text that the F11
        ' check uses.
        Call ReportHelpers.ShowWarning(TextTransformer.TransformAndIntern("仑謰䴟穩"))
    End Sub

#End Region

End Class
