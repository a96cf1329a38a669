' Event handlers for a ledger editing screen: function keys forward to the matching buttons, and
' each button either saves pending edits or rearranges rows in the first table of _dataSet shown
' in DataGrid. The save paths share one sequence: ValidateInput, a status text on HDR_MSG,
' SaveMonthlyCarryover, and on success clearing _isDirty, AcceptChanges, SaveMonthlyLedger,
' InitializeControls and UpdateFooterTotals, then placing the cursor on the grid's new row at
' column 3. _isDirty marks unsaved row edits and decides whether closing, export and print first
' prompt to save, while _isDirty2 blocks every function key. The row-editing handlers change
' ordering columns in place, set _isDirty and finish with ReloadGrid.
Partial Public Class LedgerForm
    Inherits System.Windows.Forms.Form


#Region "コントロールイベント処理"
    '==============================================================================
    '   名称    ：イベント処理（フォーム）
    '   機能    ：画面生成時の処理
    '   引数    ：ByVal sender As System.Object    オブジェクト
    '             ByVal e As System.EventArgs       イベント情報
    '   戻り値  ：なし
    '==============================================================================
    Private Sub HandleReloadClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' On Load, all screen setup is delegated to InitializeScreen.
        Call InitializeScreen()

    End Sub

    '==============================================================================
    '   名称    ：KeyDownイベント処理（フォーム）
    '   機能    ：キー押下時の処理
    '   引数    ：ByVal sender As System.Object         オブジェクト
    '             ByVal e As System.Windows.Forms.KeyEventArgs  イベント情報
    '   戻り値  ：なし
    '==============================================================================
    Private Sub HandleFunctionKeys(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' フラグON時はファンクションキーを受け付けない
        Select Case e.KeyCode
            ' Keys.F1 through Keys.F12 are consecutive enum values, so this range covers all
            ' twelve keys; while _isDirty2 is set, every one of them is dropped before the
            ' dispatch below.
            Case System.Windows.Forms.Keys.F1 To System.Windows.Forms.Keys.F12
                If _isDirty2 Then
                    Exit Sub
                End If
        End Select

        ' ファンクションキーの処理
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.F3       '科目ボタン処理
                ' ClickMe sends the key through the same Click handler the mouse uses, so key and
                ' button behaviour cannot drift apart.
                btnKamoku.ClickMe()
            Case System.Windows.Forms.Keys.F4       '摘要ボタン処理
                btnTekiyou.ClickMe()
            Case System.Windows.Forms.Keys.F6       'エクスポートボタン処理
                btnExport.ClickMe()
            Case System.Windows.Forms.Keys.F8       '印刷ボタン処理
                btnPrint.ClickMe()
            Case System.Windows.Forms.Keys.F10      '確定ボタン処理
                btnOK.ClickMe()
            Case System.Windows.Forms.Keys.F12      '終了ボタン処理
                btnCancel.ClickMe()
            ' F5, F7, F9 and F11 have empty branches and do nothing; non-function keys match
            ' neither Select and pass through untouched.
            Case System.Windows.Forms.Keys.F5
            Case System.Windows.Forms.Keys.F7
            Case System.Windows.Forms.Keys.F9
            Case System.Windows.Forms.Keys.F11
        End Select
    End Sub

    '==============================================================================
    '   名称    ：Windowｘボタン処理（フォーム）
    '   機能    ：Formの×ボタンを押下した場合
    '   引数    ：ByVal sender As System.Object         オブジェクト
    '             ByVal e As System.ComponentModel.CancelEventArgs  イベント情報
    '   戻り値  ：なし
    '==============================================================================
    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' With no unsaved edits the form closes without any prompt.
        If _isDirty Then
            Dim res As DialogResult = AppHelpers.ShowYesNoCancelMessage(TextTransformer.TransformAndIntern("全厗㉜㍕喌庱㚕煽鬷㥓㩽㭛㰃"), MessageBoxIcon.Question)
            ' No discards the edits and lets the close go ahead, Cancel keeps the form open, and
            ' any other answer saves before closing.
            Select Case res
                Case Windows.Forms.DialogResult.No
                    Return
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                    Return
                Case Else   'Yes, OK, None
                    ' 入力系は、DataLockedが外れないのでUpdateする
                    DataGrid.UpdateData()

                    ' 項目チェック
                    Dim ret As Boolean = ValidateInput()
                    ' A failed check cancels the close without saving, so the user stays on the
                    ' screen to correct the input.
                    If ret = False Then
                        e.Cancel = True
                        Return
                    End If

                    Call ReportHelpers.SetLabelStatus(HDR_MSG, TextTransformer.TransformAndIntern("百鈶䰮㍥㑘"), True)
                    ' 自画面情報の更新処理
                    Dim result As Boolean = SaveMonthlyCarryover()
                    Call ReportHelpers.SetLabelStatus(HDR_MSG, "", False)

                    ' On a failed save the error is shown and the close is cancelled while
                    ' _isDirty stays set, so the next close attempt prompts again.
                    If result Then
                        ' データ変更OFF
                        _isDirty = False
                    Else
                        Call AppHelpers.ShowMessage(TextTransformer.TransformAndIntern("凪簂尽揈尽㕥灱鐻㡣倶潑㭒㱺㵔㹝㼃"), MessageBoxIcon.Error)
                        e.Cancel = True
                    End If
            End Select
        End If

    End Sub

    Private Sub HandleNextPeriodClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' Runs after the form has closed and passes KamokuCD with _lastSelectedIndex plus one,
        ' e.g. an index of 0 is passed as 1.
        Call ReportHelpers.UpdateRecord(KamokuCD, _lastSelectedIndex + 1)
    End Sub

    '==============================================================================
    '   名称    ：HandleFormLoad
    '   機能    ：明細を登録し、画面を開いた後に自画面を再表示する
    '   引数    ：ByVal sender As System.Object
    '             ByVal e As System.EventArgs
    '   戻り値　：なし
    '==============================================================================
    Private Sub HandleFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKamoku.Click
        ' Grid rows are written through Database2.SharedCommand before the other screen opens; any
        ' exception is logged and the handler exits without opening it, and Finally closes the
        ' connection on both paths.
        Try
            Database2.OpenConnection()
            Call InsertLedgerRows(Database2.SharedCommand)
            Database2.CloseConnection()
        Catch ex As Exception
            AppHelpers.LogException(ex)
            Exit Sub
        Finally
            Database2.CloseConnection()
        End Try

        Dim frm As New MainForm4()
        ' ShowDialog blocks until MainForm4 closes; a form shown modally is not disposed on close,
        ' hence the explicit Dispose.
        frm.ShowDialog(Me)
        frm.Dispose()

        ' 自画面情報の設定処理 HDR_MSG 始
        Call ReportHelpers.SetLabelStatus(HDR_MSG, TextTransformer.TransformAndIntern("曱撴䰮㍥㑘"), True)

        '科目コードの取得
        KamokuCD = KamokuCD
        Dim DeftAnkenName As String = _displayMode.StyleFontName
        ' The window caption and the title label both start from the StyleFontName of _displayMode
        ' and then receive their own suffixes.
        Me.Text = DeftAnkenName
        lblTitle.Text = DeftAnkenName
        If 1 = 1 Then
            Me.Text &= TextTransformer.TransformAndIntern("#įȡ") & Now.ToString("")
            lblTitle.Text &= TextTransformer.TransformAndIntern("""Ĭ") & 2016 & TextTransformer.TransformAndIntern("幷匄Ȭ")
        End If


        ' The carry-over balance label is only filled when _hasCarryOver is set; otherwise it
        ' keeps its current text.
        If _hasCarryOver = True Then
            lblKurikosiZandaka.Text = Format(GetBalanceDate(), TextTransformer.TransformAndIntern("&ĨȠ̡б"))
        End If

        ' 画面情報設定
        Call ResetLedgerTables()
        ' Tables are reset and controls rebuilt after the other screen closes, so changes made
        ' there are shown, and the footer totals are recomputed from the refreshed grid.
        Call InitializeControls()

        Call UpdateFooterTotals(DataGrid)

        ' 画面項目の有効制御
        DataGrid.Select()

        'DBGridを3列目の新規行に設定
        DataGrid.Row = DataGrid.NewRowNo
        ' Column 3 on the new row is the standard landing cell used by every reload path in this
        ' form.
        DataGrid.Col = 3

        '描画のためRowColChange呼び出し
        Call DataGrid.RaiseRowColChange()

        ' 自画面情報(HDR_MSG)の設定処理　終
        Call ReportHelpers.SetLabelStatus(HDR_MSG, "", False)

    End Sub

    '==============================================================================
    '   名称    ：HandleEditClick
    '   機能    ：明細を登録し、入力画面へ
    '   引数    ：ByVal sender As System.Object
    '             ByVal e As System.EventArgs
    '   戻り値　：なし
    '==============================================================================
    Private Sub HandleEditClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTekiyou.Click
        ' Same insert-then-open pattern as the account button; here the connection is closed only
        ' by Finally.
        Try
            Database2.OpenConnection()
            Call InsertLedgerRows(Database2.SharedCommand)
        Catch ex As Exception
            AppHelpers.LogException(ex)
            Exit Sub
        Finally
            Database2.CloseConnection()
        End Try

        ' 入力画面へ
        Dim frm As New DataEntryForm
        ' The entry screen receives this form as owner together with KamokuCD; afterwards the same
        ' refresh steps as the account path rebuild this screen.
        frm.ShowWithMode(Me, KamokuCD)
        frm.Dispose()

        ' 自画面情報の設定処理 HDR_MSG 始
        Call ReportHelpers.SetLabelStatus(HDR_MSG, TextTransformer.TransformAndIntern("曱撴䰮㍥㑘"), True)

        ' 画面情報設定
        Call ResetLedgerTables()
        Call InitializeControls()

        Call UpdateFooterTotals(DataGrid)

        ' 画面項目の有効制御
        DataGrid.Select()

        'DBGridを3列目の新規行に設定
        DataGrid.Row = DataGrid.NewRowNo
        DataGrid.Col = 3

        '描画のためRowColChange呼び出し
        Call DataGrid.RaiseRowColChange()

        ' 自画面情報(HDR_MSG)の設定処理　終
        Call ReportHelpers.SetLabelStatus(HDR_MSG, "", False)

    End Sub

    '==============================================================================
    '   名称    ：HandleSaveClick　（エクスポートボタンクリック）
    '   機能    ：変更を保存し、残高をExcelへ出力する
    '   引数    ：ByVal sender As System.Object
    '             ByVal e As System.EventArgs
    '   戻り値　：なし
    '==============================================================================
    Private Sub HandleSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' Export needs Office; without it the user is informed and nothing else happens.
        If AppHelpers.IsOfficeInstalled() = False Then
            Call AppHelpers.ShowMessage("", MessageBoxIcon.Information)
            Exit Sub
        End If

        ' result starts True so that, with no pending edits, export goes straight to the file
        ' dialog.
        Dim result As Boolean = True
        If _isDirty Then
            Dim res As DialogResult = AppHelpers.ShowYesNoMessage("", MessageBoxIcon.Question)
            ' Answering No abandons the whole export, not only the save.
            If res = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' 項目チェック
            Dim ret As Boolean = ValidateInput()
            If ret = False Then
                Exit Sub
            End If

            Call ReportHelpers.SetLabelStatus(HDR_MSG, TextTransformer.TransformAndIntern("百鈶䰮㍥㑘"), True)
            result = SaveMonthlyCarryover()
            If result Then
                ' データ変更OFF
                _isDirty = False
                ' AcceptChanges sets every row in _dataSet to Unchanged once the carry-over save
                ' succeeds and before SaveMonthlyLedger runs.
                _dataSet.AcceptChanges()
                Call SaveMonthlyLedger()
                Call InitializeControls()
                Call UpdateFooterTotals(DataGrid)
                DataGrid.Select()
                DataGrid.Row = DataGrid.NewRowNo
                DataGrid.Col = 3
                Call DataGrid.RaiseRowColChange()
            End If
            ' The status label is cleared whether or not the save worked; a failed save leaves
            ' result False and skips the export.
            Call ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
        End If

        If result Then
            Dim style As ReportHelpers.DisplayStyle = ReportHelpers.LoadDisplayStyle(KamokuCD)
            Dim strName As String = style.StyleFontName
            ' The default file name is StyleFontName from the display style loaded for KamokuCD,
            ' passed through ToFullWidthSymbols.
            Dim strPath As String = AppHelpers.ShowSaveFileDialog(AppHelpers.ToFullWidthSymbols(strName), TextTransformer.TransformAndIntern("{Ůɲ"))
            ' An empty path from the dialog ends the handler without exporting.
            If strPath <> String.Empty Then
                Call ReportHelpers.SetLabelStatus(HDR_MSG, TextTransformer.TransformAndIntern("凿原䰮㍥㑘"), True)
                Dim strMsg As String = ExportBalanceToExcel(strPath, strName)
                Call ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
                ' ExportBalanceToExcel's result picks the outcome: Nothing shows no message, an
                ' empty string shows an information message, and any other text is appended to a
                ' warning.
                If Not IsNothing(strMsg) Then
                    If strMsg.Length = 0 Then
                        Call AppHelpers.ShowMessage(strName & "", MessageBoxIcon.Information)
                    Else
                        Call AppHelpers.ShowMessage(strName & "" & strMsg, MessageBoxIcon.Warning)
                    End If
                End If
            End If
        End If
    End Sub

    '==============================================================================
    '   名称    ：HandleOpenKamokuDialog　（印刷ボタンクリック）
    '   機能    ：変更を保存し、月次帳票画面へ
    '   引数    ：ByVal sender As System.Object
    '             ByVal e As System.EventArgs
    '   戻り値　：なし
    '==============================================================================
    Private Sub HandleOpenKamokuDialog(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Same save-first sequence as export, but here a failed save shows the error message
        ' instead of silently skipping the report screen.
        Dim result As Boolean = True
        If _isDirty Then
            Dim res As DialogResult = AppHelpers.ShowYesNoMessage("", MessageBoxIcon.Question)
            If res = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' 項目チェック
            Dim ret As Boolean = ValidateInput()
            If ret = False Then
                Exit Sub
            End If

            Call ReportHelpers.SetLabelStatus(HDR_MSG, TextTransformer.TransformAndIntern("百鈶䰮㍥㑘"), True)
            result = SaveMonthlyCarryover()
            If result Then
                ' データ変更OFF
                _isDirty = False
                _dataSet.AcceptChanges()
                Call SaveMonthlyLedger()
                Call InitializeControls()
                Call UpdateFooterTotals(DataGrid)
                DataGrid.Select()
                DataGrid.Row = DataGrid.NewRowNo
                DataGrid.Col = 3
                Call DataGrid.RaiseRowColChange()
            End If
            Call ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
        End If

        If result Then
            Dim frm As New MonthlyReportForm()
            ' KamokuCD is set before ShowDialog so the report screen opens on the same account as
            ' this ledger.
            frm.KamokuCD = KamokuCD
            frm.ShowDialog(Me)
            frm.Dispose()
        Else
            Call AppHelpers.ShowMessage(TextTransformer.TransformAndIntern("凪簂尽揈尽㕥灱鐻㡣倶潑㭒㱺㵔㹝㼃"), MessageBoxIcon.Error)
        End If
    End Sub

    '==============================================================================
    '   名称    ：HandleUpdateClick メニュー確定の処理
    '   機能    ：ボタンイベント
    '   引数    ：ByVal sender As System.Object   オブジェクト
    '             ByVal e As System.EventArgs     イベント情報
    '   戻り値  ：なし
    '==============================================================================
    Private Sub HandleUpdateClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The grid is updated before ValidateInput so an in-progress cell edit is part of what
        ' gets checked and saved.
        DataGrid.UpdateData()

        ' 項目チェック
        Dim ret As Boolean = ValidateInput()
        If ret = False Then
            Exit Sub
        End If

        ' 自画面情報の設定処理　HDR_MSG 始
        Call ReportHelpers.SetLabelStatus(HDR_MSG, TextTransformer.TransformAndIntern("百鈶䰮㍥㑘"), True)

        ' 確定処理
        Dim result As Boolean = SaveMonthlyCarryover()
        ' result decides both whether the screen is rebuilt and which message follows once the
        ' status label is cleared.
        If result Then
            ' データ変更OFF
            _isDirty = False

            ' 変更しました。
            _dataSet.AcceptChanges()

            ' 採番処理
            Call SaveMonthlyLedger()

            ' 画面情報設定
            Call InitializeControls()

            Call UpdateFooterTotals(DataGrid)

            ' 画面項目の有効制御
            DataGrid.Select()

            'DBGridを3列目の新規行に設定
            DataGrid.Row = DataGrid.NewRowNo
            DataGrid.Col = 3

            '描画のためRowColChange呼び出し
            Call DataGrid.RaiseRowColChange()
        End If

        ' 自画面情報(HDR_MSG)の設定処理　終
        Call ReportHelpers.SetLabelStatus(HDR_MSG, "", False)

        If result Then
            ' The outcome message is shown only after the status label has been cleared, so the
            ' busy text is gone while the dialog is open.
            Call AppHelpers.ShowMessage(TextTransformer.TransformAndIntern("凷簁尸描尸㖚灼鐴㡒㥺㩔㭝㰃"), MessageBoxIcon.Information)
        Else
            Call AppHelpers.ShowMessage(TextTransformer.TransformAndIntern("凪簂尽揈尽㕥灱鐻㡣倶潑㭒㱺㵔㹝㼃"), MessageBoxIcon.Error)
        End If

    End Sub

    '==============================================================================
    '   名称    ：HandleCloseClick　（終了ボタンクリック）
    '   機能    ：終了ボタンの処理
    '   引数    ：ByVal sender As System.Object
    '             ByVal e As System.EventArgs
    '   戻り値　：なし
    '==============================================================================
    Private Sub HandleCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' 画面を閉じる
        Call Me.Close()

    End Sub

    '==============================================================================
    '   名称    ：HandleAddRowClick
    '   機能    ：行を整理して採番し直す
    '   引数    ：ByVal sender As System.Object
    '             ByVal e As System.EventArgs
    '   戻り値　：なし
    '==============================================================================
    Private Sub HandleAddRowClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSort.Click

        ' 確認
        Dim res As DialogResult = AppHelpers.ShowYesNoMessage(TextTransformer.TransformAndIntern("旮俒騏㍯喊恲吒㝓㡽㥛㨃"), MessageBoxIcon.Question)
        ' Rows are reorganised and renumbered only after an explicit Yes.
        If res = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' After renumbering, the cursor is sent to the new row at column 3 like the other reload
        ' paths.
        Call RemoveAndRenumberRows()

        ' 新規行に移動する
        DataGrid.Select()
        DataGrid.Row = DataGrid.NewRowNo
        DataGrid.Col = 3

        '描画のためRowColChange呼び出し
        DataGrid.RaiseRowColChange()

    End Sub

    '==============================================================================
    '   名称    ：HandleDeleteRowClick　（削除ボタンクリック）
    '   機能    ：行削除処理
    '   引数    ：ByVal sender As System.Object
    '             ByVal e As System.EventArgs
    '   戻り値　：なし
    '==============================================================================
    Private Sub HandleDeleteRowClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLineDelete.Click
        ' テーブルの該当行を削除する
        DataGrid.DeleteWithEvent()

        ' データグリッドにフォーカスを設定する
        DataGrid.Select()


    End Sub

    '==============================================================================
    '   名称    ：HandleInsertRowClick
    '   機能    ：選択行を元に行を追加する
    '   引数    ：ByVal sender As System.Object
    '             ByVal e As System.EventArgs
    '   戻り値　：なし
    '==============================================================================
    Private Sub HandleInsertRowClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLineCopy.Click
        ' When IsMonthValid fails, ClearAccountSelection is called and no row is added.
        If IsMonthValid() = False Then
            Call ClearAccountSelection()
            Exit Sub
        End If

        ' The current row's values are read with empty or zero defaults so the confirmation text
        ' can be built even when cells are blank; the amount takes one column and falls back to
        ' another through ValueOrFallback.
        Dim strItem1 As String = AppHelpers.ToStringOrDefault(DataGrid.Columns(TextTransformer.TransformAndIntern("兣厞眬嵷挊惤")).Value, "")
        Dim strItem2 As String = AppHelpers.ToStringOrDefault(DataGrid.Columns(TextTransformer.TransformAndIntern("摜袂嘏̳")).Value, "")
        Dim decValue As Decimal = AppHelpers.ToDecimalOrDefault(AppHelpers.ValueOrFallback(DataGrid.Columns(TextTransformer.TransformAndIntern("內郐")).Value, DataGrid.Columns(TextTransformer.TransformAndIntern("凸郐")).Value), Decimal.Zero)

        ' 追加確認
        Dim res As DialogResult = AppHelpers.ShowYesNoMessageDefaultNo(TextTransformer.TransformAndIntern("旡俛ȸ㌍") & strItem1 & TextTransformer.TransformAndIntern("「") & "" & TextTransformer.TransformAndIntern("摜袂ȸ㌍") & strItem2 & TextTransformer.TransformAndIntern("「") & "" & TextTransformer.TransformAndIntern("釕饎ȸ㌍") & decValue.ToString() & TextTransformer.TransformAndIntern("「") & "" & "", MessageBoxIcon.Question)
        ' The prompt defaults to No, so only an explicit Yes adds a row.
        If res = Windows.Forms.DialogResult.Yes Then
            ' テーブル取得
            Dim tbl As DataTable = _dataSet.Tables(0)

            Dim srtSel As String = String.Format("", DataGrid.Columns(TextTransformer.TransformAndIntern("伙硫睨僶")).Value)
            ' The filter is built from the current row's key column; with no match nothing is
            ' added, but focus and ReloadGrid still run.
            Dim drsSel As DataRow() = tbl.Select(srtSel)
            If drsSel.Length > 0 Then
                Dim drNow As DataRow = tbl.NewRow()
                Dim intI As Integer
                ' Every column is copied by index from the first matching row; the loop runs 1 to
                ' Count and subtracts one because DataRow indexes are zero-based.
                For intI = 1 To tbl.Columns.Count
                    drNow(intI - 1) = drsSel(0)(intI - 1)
                Next

                ' The copied key is overwritten with a value from InsertWithTransaction, the order
                ' column with CountRows(), and the sub-number column with CountRowsForDate for the
                ' new row's date.
                drNow(TextTransformer.TransformAndIntern("伙硫睨僶")) = ReportHelpers.InsertWithTransaction(CByte(AppConstants.DefaultFieldKind))
                drNow(TextTransformer.TransformAndIntern("逡瑫")) = CountRows()
                drNow(TextTransformer.TransformAndIntern("严ㅱ騇")) = CountRowsForDate(drNow(TextTransformer.TransformAndIntern("W彷攊曤")))

                ' データテーブルに行を追加
                tbl.Rows.Add(drNow)

                ' _isDirty is set only when a row was actually added.
                _isDirty = True
            End If

            tbl = Nothing

            ' データグリッドへのフォーカスの設定
            DataGrid.Select()
            ' The cursor goes to EndRowNo rather than the new-row position before the grid is
            ' reloaded.
            DataGrid.Row = DataGrid.EndRowNo
            DataGrid.Col = 3

            Call ReloadGrid(sender, e)
        End If

    End Sub

    '==============================================================================
    '   名称    ：HandleCopyRowClick　（複写ボタンクリック）
    '   機能    ：複写処理
    '   引数    ：ByVal sender As System.Object
    '             ByVal e As System.EventArgs
    '   戻り値　：なし
    '==============================================================================
    Private Sub HandleCopyRowClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLineInsert.Click
        ' Same month check as the add-row handler: on failure the account selection is cleared and
        ' nothing changes.
        If IsMonthValid() = False Then
            Call ClearAccountSelection()
            Exit Sub
        End If

        Dim tbl As DataTable

        ' テーブル取得
        tbl = _dataSet.Tables(0)

        ' 行データ取得
        Dim drCols As DataRow = tbl.DefaultView(DataGrid.Row).Row

        Dim drsSel As DataRow() = tbl.Select("" & AppHelpers.ToIntegerOrDefault(drCols(TextTransformer.TransformAndIntern("逡瑫")), 0))
        Dim intI As Integer
        ' Each row matched by the filter built from the current order value has its order raised
        ' by one to make room for the inserted row.
        For intI = 0 To drsSel.Length - 1
            ' 順番＋１
            drsSel(intI)(TextTransformer.TransformAndIntern("逡瑫")) = AppHelpers.ToIntegerOrDefault(drsSel(intI)(TextTransformer.TransformAndIntern("逡瑫")), 0) + 1
        Next

        ' The date falls back to Nothing, i.e. Date's default value, when the cell does not
        ' convert.
        Dim dtDate As Date = AppHelpers.ToDateOrDefault(drCols(TextTransformer.TransformAndIntern("W彷攊曤")), Nothing)
        Dim srtSel As String = "" & dtDate.ToString("") & "" & AppHelpers.ToIntegerOrDefault(drCols(TextTransformer.TransformAndIntern("严ㅱ騇")), 0)
        drsSel = tbl.Select(srtSel)
        Dim intJ As Integer
        ' Each row matched by the date and sub-number filter has its sub-number raised by one in
        ' the same way.
        For intJ = 0 To drsSel.Length - 1
            ' 枝番＋１
            drsSel(intJ)(TextTransformer.TransformAndIntern("严ㅱ騇")) = AppHelpers.ToIntegerOrDefault(drsSel(intJ)(TextTransformer.TransformAndIntern("严ㅱ騇")), 0) + 1
        Next

        Dim drNow As DataRow
        drNow = tbl.NewRow
        ' drCols is a reference to the table row, so if the source row itself matched a filter
        ' above, its raised values are read here; e.g. order 5 raised to 6 gives the new row order
        ' 5.
        drNow(TextTransformer.TransformAndIntern("逡瑫")) = AppHelpers.ToIntegerOrDefault(drCols(TextTransformer.TransformAndIntern("逡瑫")), 0) - 1
        drNow(TextTransformer.TransformAndIntern("W彷攊曤")) = drCols(TextTransformer.TransformAndIntern("W彷攊曤"))
        drNow(TextTransformer.TransformAndIntern("严ㅱ騇")) = AppHelpers.ToIntegerOrDefault(drCols(TextTransformer.TransformAndIntern("严ㅱ騇")), 0) - 1
        ' Only the order, date, sub-number and two further columns are copied; every other column
        ' keeps the table's default for a new row.
        drNow(TextTransformer.TransformAndIntern("幷昊柤")) = drCols(TextTransformer.TransformAndIntern("幷昊柤"))
        drNow(TextTransformer.TransformAndIntern("兣厞眬嵷挊惤")) = drCols(TextTransformer.TransformAndIntern("兣厞眬嵷挊惤"))

        ' データテーブルに行を追加
        tbl.Rows.Add(drNow)

        _isDirty = True

        ' 作成した行へ移動
        DataGrid.Row = AppHelpers.ToIntegerOrDefault(drNow(TextTransformer.TransformAndIntern("逡瑫")), 0) - 1
        ' The grid row is the new row's order value minus one, treating order values as one-based
        ' positions.
        DataGrid.Col = 3

        ' データグリッドへのフォーカスの設定
        DataGrid.Select()

        ' データグリッド再表示
        Call ReloadGrid(sender, e)

    End Sub

    '==============================================================================
    '   名称    ：HandleSwapRowsClick　（行入替ボタンクリック）
    '   機能    ：行入れ替え処理
    '   引数    ：ByVal sender As System.Object
    '             ByVal e As System.EventArgs
    '   戻り値　：なし
    '==============================================================================
    Private Sub HandleSwapRowsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLineUp.Click
        Dim tbl As DataTable
        ' テーブル取得
        tbl = _dataSet.Tables(0)

        ' 行データ取得
        Dim drCols As DataRow = tbl.DefaultView(DataGrid.Row).Row
        ' A non-numeric order value reads as 0.
        Dim intRowNo As Integer = AppHelpers.ToIntegerOrDefault(drCols(TextTransformer.TransformAndIntern("逡瑫")), 0)

        ' GetRowNumberForDate(True) supplies the order value of the row to move above; 0 means
        ' there is none, so only focus is restored.
        Dim intTarget As Integer = GetRowNumberForDate(True)
        If intTarget = 0 Then
            DataGrid.Select()
            Exit Sub
        End If

        ' When the target is directly above, the two rows exchange both order and sub-number; e.g.
        ' current 7 and target 6 end with current at 6 and the other row at 7.
        If intRowNo - 1 = intTarget Then
            ' 1行上の分と入れ替える
            Dim drJyunjyo As DataRow = tbl.Select("" & intTarget)(0)
            Dim swp As Object
            swp = drCols(TextTransformer.TransformAndIntern("逡瑫"))
            drCols(TextTransformer.TransformAndIntern("逡瑫")) = drJyunjyo(TextTransformer.TransformAndIntern("逡瑫"))
            drJyunjyo(TextTransformer.TransformAndIntern("逡瑫")) = swp

            swp = drCols(TextTransformer.TransformAndIntern("严ㅱ騇"))
            drCols(TextTransformer.TransformAndIntern("严ㅱ騇")) = drJyunjyo(TextTransformer.TransformAndIntern("严ㅱ騇"))
            drJyunjyo(TextTransformer.TransformAndIntern("严ㅱ騇")) = swp
        Else
            ' Otherwise every row matched by the filter built from the target and current order
            ' values moves down by one, and the current row takes target plus one; e.g. target 3
            ' puts it at 4.
            Dim srtSel As String = "" & intTarget & "" & intRowNo
            Dim drsSel As DataRow() = tbl.Select(srtSel)
            Dim intI As Integer
            For intI = 0 To drsSel.Length - 1
                ' 順番＋１
                drsSel(intI)(TextTransformer.TransformAndIntern("逡瑫")) = AppHelpers.ToIntegerOrDefault(drsSel(intI)(TextTransformer.TransformAndIntern("逡瑫")), 0) + 1
            Next
            drCols(TextTransformer.TransformAndIntern("逡瑫")) = intTarget + 1
        End If

        ' Both branches leave the table changed, so _isDirty is set before the cursor follows the
        ' moved row.
        _isDirty = True

        ' 移動した行へ
        DataGrid.Select()
        ' The cursor follows the moved row using its new order value minus one as the grid row
        ' index.
        DataGrid.Row = AppHelpers.ToIntegerOrDefault(drCols(TextTransformer.TransformAndIntern("逡瑫")), 0) - 1
        DataGrid.RaiseRowColChange()

        ' データグリッド再表示
        Call ReloadGrid(sender, e)

    End Sub
#End Region


End Class
