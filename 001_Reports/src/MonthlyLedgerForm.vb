' Lets the user edit one month's ledger rows, held in the first table of _dataSet and shown in
' DataGrid, with MonthComboBox choosing the month that is loaded. Row handlers (copy, insert, move
' up, move down) change the sequence column and the per-date number column only in memory and set
' _changePending. Saving happens only through ReloadAllData, always after ValidateEntries. Export,
' print, apply, month change and close share one sequence: ask when _changePending is set,
' validate, save, then on success AcceptChanges, RebuildMonthData, InitializeData and place the
' grid on NewRowNo at column 3. _lastSelectedIndex keeps the last committed month so a cancelled
' or failed save can put the combo box back, and it is passed to ReportHelpers.UpdateRecord when
' the form closes.
Partial Public Class MonthlyLedgerForm
    Inherits System.Windows.Forms.Form

#Region "Private メンバ変数"
    '----------------------------------------------
    '終了／中止確認メッセージ有／無
    '----------------------------------------------
#End Region

#Region "Private イベントハンドラ"
    '-----------------------------------------------------------------------------
    '       機能：フォームロードのイベント処理
    '     引数：イベント発生オブジェクト, イベント
    '     戻値：
    '-----------------------------------------------------------------------------
    Private Sub OnRefreshClick(ByVal [sender] As Object, ByVal e As EventArgs) Handles MyBase.Load

        '画面初期化
        Call InitializeView()
    End Sub

    '-----------------------------------------------------------------------------
    '       機能：キーダウンのイベント処理
    '     引数：イベント発生オブジェクト, イベント
    '     戻値：
    '-----------------------------------------------------------------------------
    Private Sub OnShortcutKeyDown(ByVal [sender] As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        ' Function keys are ignored while _isColumnEditing is True, so a shortcut cannot start a
        ' save, export or close in the middle of a cell edit; other keys go on to the second
        ' Select.
        Select Case e.KeyCode
            Case Keys.F1 To Keys.F12
                '列編集中はファンクションキーを無効にする
                If _isColumnEditing = True Then Exit Sub
        End Select

        ' Each mapped key calls ClickMe on its button, so the key runs exactly the same handler as
        ' a click; function keys not listed here do nothing.
        Select Case e.KeyCode
            Case Keys.F3
                '科目検索
                btnKamoku.ClickMe()
            Case Keys.F6
                'EXCELエクスポート
                btnExport.ClickMe()
            Case Keys.F8
                '印刷
                btnPrint.ClickMe()
            Case Keys.F10
                '更新
                btnOK.ClickMe()
            Case Keys.F12
                '戻る
                btnCancel.ClickMe()
        End Select
    End Sub

    '-----------------------------------------------------------------------------
    '       機能：フォームクロース中（終了確認メッセージ）のイベント処理
    '     引数：イベント発生オブジェクト, イベント
    '     戻値：
    '-----------------------------------------------------------------------------
    Private Sub OnFormClosing(ByVal [sender] As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Dim [Result] As DialogResult
        Dim isSaved As Boolean
        ' Only pending changes prompt. No lets the close go ahead and drops the edits, Cancel
        ' keeps the form open, and every other result (Yes) validates and saves first.
        If _changePending = True Then
            [Result] = AppHelpers.ShowYesNoCancelMessage(StringDecoder.TransformAndIntern("全厗㉜㍕喌庱㚕煽鬷㥓㩽㭛㰃"), MessageBoxIcon.Question)
            Select Case [Result]
                Case DialogResult.No
                    Exit Sub
                Case DialogResult.Cancel
                    e.Cancel = True
                    Exit Sub
                Case Else
                    ' The grid data is updated before validation, the same order OnApplyClick uses
                    ' through GRD_UpdateData.
                    DataGrid.UpdateData()    'データ更新
                    '入力チェック
                    If ValidateEntries() = False Then
                        ' Setting e.Cancel keeps the form open so the user can correct the entries
                        ' that failed validation.
                        e.Cancel = True
                        Exit Sub
                    End If
                    '更新処理
                    ReportHelpers.SetLabelStatus(HDR_MSG, StringDecoder.TransformAndIntern("百鈶䰮㍥㑘"), True)
                    ' The status label is shown while ReloadAllData runs and is cleared whatever
                    ' the result; the returned Boolean decides whether the close may continue.
                    isSaved = ReloadAllData()
                    ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
                    If isSaved = True Then
                        ' Only the flag is cleared on success; no AcceptChanges or grid reload
                        ' follows because the form goes on closing.
                        _changePending = False
                    Else
                        AppHelpers.ShowMessage(StringDecoder.TransformAndIntern("挾柯䴒穦擈崽㙥煱鬻㥣匶湑㱒㵺㹔㽝" & ChrW(&H2003)), MessageBoxIcon.Error)
                        ' A failed save shows the error and cancels the close, so the unsaved
                        ' edits stay on screen.
                        e.Cancel = True
                    End If
            End Select
        End If
    End Sub

    '-----------------------------------------------------------------------------
    '       機能：フォームクローズ後のイベント処理
    '     引数：イベント発生オブジェクト, イベント
    '     戻値：
    '-----------------------------------------------------------------------------
    Private Sub OnPrintRequested(ByVal [sender] As Object, ByVal e As EventArgs) Handles Me.Closed

        ' Runs after the form has closed and passes the report id and the one-based position of
        ' the last committed month entry, e.g. a _lastSelectedIndex of 0 is sent as 1.
        ReportHelpers.UpdateRecord(AppSettings.ReportId, _lastSelectedIndex + 1)
    End Sub

    '-----------------------------------------------------------------------------
    '       機能：編集のイベント処理
    '     引数：イベント発生オブジェクト, イベント
    '     戻値：
    '-----------------------------------------------------------------------------
    Private Sub OnEditClick(ByVal [sender] As Object, ByVal e As EventArgs) Handles btnKamoku.Click

        Dim [dlg] As MainForm4
        Dim Exc As Exception

        ' AddRowParameters fills Database2.SharedCommand on an open connection. Any exception is
        ' only logged, and Finally closes the connection whether or not it failed, so the dialog
        ' below opens either way.
        Try
            Call Database2.OpenConnection()
            Call AddRowParameters(Database2.SharedCommand)

        Catch Exc

            AppHelpers.LogException(Exc)

        Finally
            Call Database2.CloseConnection()
        End Try

        ' MainForm4 is shown modally and disposed right after it returns, so its result is not
        ' read here.
        [dlg] = New MainForm4
        [dlg].ShowDialog(Me)
        [dlg].Dispose()

        ' After the dialog the data is reloaded (ExecuteClearCommand, then InitializeData) under a
        ' status label, without checking _changePending first.
        ReportHelpers.SetLabelStatus(HDR_MSG, StringDecoder.TransformAndIntern("曱撴䰮㍥㑘"), True)
        Call ExecuteClearCommand()
        Call InitializeData()

        '初期行選択
        DataGrid.Select()
        '描画更新イベント発生後に行・列指定
        DataGrid.Row = DataGrid.NewRowNo
        ' The row and column are set after Select, and RaiseRowColChange is then called so the
        ' row/column change handling runs for the new position (column 3).
        DataGrid.Col = 3
        DataGrid.RaiseRowColChange()
        ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
    End Sub

    '-----------------------------------------------------------------------------
    '       機能：EXCELエクスポートのイベント処理
    '     引数：イベント発生オブジェクト, イベント
    '     戻値：
    '-----------------------------------------------------------------------------
    Private Sub OnSaveClick(ByVal [sender] As Object, ByVal e As EventArgs) Handles btnExport.Click

        Dim [Result] As DialogResult
        Dim isUpdated As Boolean
        Dim msg As String
        Dim fileName As String
        Dim errMsg As String

        '更新準備チェック
        If AppHelpers.IsOfficeInstalled() = False Then
            ' Export stops with a message when AppHelpers.IsOfficeInstalled reports False.
            msg = String.Empty
            AppHelpers.ShowMessage(msg, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' isUpdated starts True so that with nothing pending the export goes straight on; only a
        ' failed save below sets it False.
        isUpdated = True
        If _changePending = True Then
            msg = "更新データがあります。更新を行いますか？"
            [Result] = AppHelpers.ShowYesNoMessage(msg, MessageBoxIcon.Question)
            ' Answering No cancels the whole export; it does not export the unsaved data.
            If [Result] = DialogResult.No Then Exit Sub

            '処理開始前チェック
            If ValidateEntries() = False Then Exit Sub

            '更新処理
            ReportHelpers.SetLabelStatus(HDR_MSG, StringDecoder.TransformAndIntern("百鈶䰮㍥㑘"), True)
            ' On success AcceptChanges marks every row unchanged, so later change tracking starts
            ' from the saved state. RebuildMonthData and InitializeData then reload the grid.
            isUpdated = ReloadAllData()
            If isUpdated = True Then
                _changePending = False

                _dataSet.AcceptChanges()

                Call RebuildMonthData()
                Call InitializeData()

                '初期行選択
                DataGrid.Select()
                '描画更新イベント発生後に行・列指定
                DataGrid.Row = DataGrid.NewRowNo
                DataGrid.Col = 3
                DataGrid.RaiseRowColChange()
            End If
            ' The status is cleared either way. A failed save here shows no error message; it only
            ' leaves isUpdated False so the export is skipped.
            ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
        End If

        If isUpdated = True Then
            fileName = AppHelpers.ShowSaveFileDialog(StringDecoder.TransformAndIntern("挫柼䴟穩"), StringDecoder.TransformAndIntern("{Ůɲ"))
            ' An empty file name from the save dialog ends the export without a message.
            If fileName = String.Empty Then Exit Sub

            ReportHelpers.SetLabelStatus(HDR_MSG, StringDecoder.TransformAndIntern("凿原䰮㍥㑘"), True)
            errMsg = ExportToExcel(fileName)
            ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
            ' ExportToExcel has three outcomes: Nothing ends silently, an empty string shows an
            ' information message, and any other text is appended to an exclamation message.
            If IsNothing(errMsg) Then Exit Sub

            If errMsg.Length = 0 Then
                AppHelpers.ShowMessage("", MessageBoxIcon.Information)
            Else
                AppHelpers.ShowMessage("" & errMsg, MessageBoxIcon.Exclamation)
            End If
        End If

    End Sub

    '-----------------------------------------------------------------------------
    '       機能：印刷のイベント処理
    '     引数：イベント発生オブジェクト, イベント
    '     戻値：
    '-----------------------------------------------------------------------------
    Private Sub OnAddClick(ByVal [sender] As Object, ByVal e As EventArgs) Handles btnPrint.Click

        Dim [Result] As DialogResult
        Dim [dlg] As PrintOptionsForm2
        Dim isUpdated As Boolean
        Dim msg As String
        Dim icon As MessageBoxIcon

        ' Same save-before-acting sequence as the export handler, so the print options dialog
        ' always works on saved data.
        isUpdated = True
        If _changePending = True Then
            msg = "更新データがあります。更新を行いますか？"
            [Result] = AppHelpers.ShowYesNoMessage(msg, MessageBoxIcon.Question)
            If [Result] = DialogResult.No Then Exit Sub

            '入力チェック
            If ValidateEntries() = False Then Exit Sub

            '更新処理
            ReportHelpers.SetLabelStatus(HDR_MSG, StringDecoder.TransformAndIntern("百鈶䰮㍥㑘"), True)
            ' A successful save reloads the grid and puts the cursor on NewRowNo at column 3
            ' before the print dialog opens.
            isUpdated = ReloadAllData()
            If isUpdated = True Then
                Me._changePending = False

                _dataSet.AcceptChanges()

                Call RebuildMonthData()
                Call InitializeData()

                '初期行選択
                DataGrid.Select()
                '描画更新イベント発生後に行・列指定
                DataGrid.Row = DataGrid.NewRowNo
                DataGrid.Col = 3
                DataGrid.RaiseRowColChange()
            End If
            ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
        End If

        '印刷処理
        If isUpdated = True Then
            ' PrintOptionsForm2 is modal and disposed when it returns; its dialog result is not
            ' checked here.
            [dlg] = New PrintOptionsForm2
            [dlg].ShowDialog(Me)
            [dlg].Dispose()
        Else
            ' Reached only when the save above failed: the error is shown and no print dialog
            ' opens.
            msg = StringDecoder.TransformAndIntern("挾柯䴒穦擈崽㙥煱鬻㥣匶湑㱒㵺㹔㽝" & ChrW(&H2003))
            icon = MessageBoxIcon.Error
            AppHelpers.ShowMessage(msg, icon)
        End If
    End Sub

    '-----------------------------------------------------------------------------
    '       機能：更新のイベント処理
    '     引数：イベント発生オブジェクト, イベント
    '     戻値：
    '-----------------------------------------------------------------------------
    Private Sub OnApplyClick(ByVal [sender] As Object, ByVal e As EventArgs) Handles btnOK.Click

        Dim isUpdated As Boolean
        Dim msg As String
        Dim icon As MessageBoxIcon

        ' Applies the grid data first (see GRD_UpdateData) so ValidateEntries checks what the user
        ' typed last.
        GRD_UpdateData()

        '入力チェック
        If ValidateEntries() = False Then Exit Sub

        '更新処理
        ReportHelpers.SetLabelStatus(HDR_MSG, StringDecoder.TransformAndIntern("百鈶䰮㍥㑘"), True)
        ' Unlike export and print, this runs whether or not _changePending is set and asks no
        ' question first.
        isUpdated = ReloadAllData()
        If isUpdated = True Then
            _changePending = False
            ' AcceptChanges comes after the successful save and before the reload, so the reloaded
            ' rows start with no pending row states.
            _dataSet.AcceptChanges()

            Call RebuildMonthData()
            Call InitializeData()

            '初期行選択
            DataGrid.Select()
            '描画更新イベント発生後に行・列指定
            DataGrid.Row = DataGrid.NewRowNo
            DataGrid.Col = 3
            DataGrid.RaiseRowColChange()
        End If
        ReportHelpers.SetLabelStatus(HDR_MSG, "", False)

        ' The result is reported either way: an information message on success, the error message
        ' on failure.
        If isUpdated = True Then
            msg = String.Empty
            icon = MessageBoxIcon.Information
            AppHelpers.ShowMessage(msg, icon)
        Else
            '更新エラー
            AppHelpers.ShowMessage(StringDecoder.TransformAndIntern("挾柯䴒穦擈崽㙥煱鬻㥣匶湑㱒㵺㹔㽝" & ChrW(&H2003)), MessageBoxIcon.Error)
        End If

    End Sub

    '-----------------------------------------------------------------------------
    '       機能：戻るのイベント処理
    '     引数：イベント発生オブジェクト, イベント
    '     戻値：
    '-----------------------------------------------------------------------------
    Private Sub OnCancelClick(ByVal [sender] As Object, ByVal e As EventArgs) Handles btnCancel.Click

        ' Close raises Closing, so OnFormClosing's save prompt also covers this button and F12.
        Me.Close()   '終了
    End Sub

    '-----------------------------------------------------------------------------
    '       機能：並べ替えのイベント処理
    '     引数：イベント発生オブジェクト, イベント
    '     戻値：
    '-----------------------------------------------------------------------------
    Private Sub OnReloadConfirm(ByVal [sender] As Object, ByVal e As EventArgs) Handles btnSort.Click

        Dim [Result] As DialogResult

        ' Nothing changes unless the user confirms; RenumberRows then runs and the grid goes back
        ' to NewRowNo at column 3.
        [Result] = AppHelpers.ShowYesNoMessage(StringDecoder.TransformAndIntern("旮俒騏㍯喊恲吒㝓㡽㥛㨃"), MessageBoxIcon.Question)
        If [Result] = DialogResult.No Then Exit Sub

        Call RenumberRows()

        '初期行選択
        DataGrid.Select()
        '描画更新イベント発生後に行・列指定
        DataGrid.Row = DataGrid.NewRowNo
        DataGrid.Col = 3
        DataGrid.RaiseRowColChange()
    End Sub

    '-----------------------------------------------------------------------------
    '       機能：行削除のイベント処理
    '     引数：イベント発生オブジェクト, イベント
    '     戻値：
    '-----------------------------------------------------------------------------
    Private Sub OnDeleteClick(ByVal [sender] As Object, ByVal e As EventArgs) Handles btnLineDelete.Click

        ' DeleteWithEvent removes the row inside the grid, and Select gives the grid focus back.
        ' This handler does not set _changePending itself.
        DataGrid.DeleteWithEvent()
        DataGrid.Select()
    End Sub

    '-----------------------------------------------------------------------------
    '       機能：行追加のイベント処理
    '     引数：イベント発生オブジェクト, イベント
    '     戻値：
    '-----------------------------------------------------------------------------
    Private Sub OnAddRowClick(ByVal [sender] As Object, ByVal e As EventArgs) Handles btnLineCopy.Click

        Dim amountValue As Decimal
        Dim firstText As String
        Dim secondText As String
        Dim thirdText As String
        Dim newRow As DataRow
        Dim sourceRows As DataRow()
        Dim filter As String
        Dim i As Integer
        Dim columnCount As Integer
        Dim table As DataTable
        Dim msg As String
        Dim [Result] As DialogResult

        ' Copying needs ValidateMonthSelection to pass; otherwise ResetMessage runs and nothing is
        ' added.
        If ValidateMonthSelection() = False Then
            Call ResetMessage()
            Exit Sub
        End If

        ' The four values come from the grid's current row; a missing text becomes "" and a
        ' missing amount becomes 0, so the confirmation text can always be built.
        firstText = AppHelpers.ToStringOrDefault(DataGrid.Columns(StringDecoder.TransformAndIntern("兣厞眬嵷挊惤")).Value, "")
        secondText = AppHelpers.ToStringOrDefault(DataGrid.Columns(StringDecoder.TransformAndIntern("倚撽篒痬倌")).Value, "")
        thirdText = AppHelpers.ToStringOrDefault(DataGrid.Columns(StringDecoder.TransformAndIntern("貽撽篒痬倌")).Value, "")
        amountValue = AppHelpers.ToDecimalOrDefault(DataGrid.Columns(StringDecoder.TransformAndIntern("釓饌")).Value, 0D)

        msg = StringDecoder.TransformAndIntern("旡俛ȸ㌍") & firstText & StringDecoder.TransformAndIntern("「") & "" _
            & StringDecoder.TransformAndIntern("倛撺ȸ㌍") & secondText & StringDecoder.TransformAndIntern("「") & "" _
            & StringDecoder.TransformAndIntern("貼撺ȸ㌍") & thirdText & StringDecoder.TransformAndIntern("「") & "" _
            & StringDecoder.TransformAndIntern("釕饎ȸ㌍") & amountValue.ToString() & StringDecoder.TransformAndIntern("「") & "" _
            & ""
        ' The question defaults to No, and any answer except Yes cancels the copy.
        [Result] = AppHelpers.ShowYesNoMessageDefaultNo(msg, MessageBoxIcon.Question)
        If [Result] <> DialogResult.Yes Then Exit Sub

        table = _dataSet.Tables(0)
        newRow = table.NewRow()
        filter = String.Format("", DataGrid.Columns(StringDecoder.TransformAndIntern("伙硫睨僶")).Value)
        sourceRows = _dataSet.Tables(0).Select(filter)
        ' When Select returns rows, every column of the first one is copied by position. The loop
        ' runs 1 to Count and writes index i - 1, e.g. with 12 columns it fills indexes 0 to 11.
        If sourceRows.Length > 0 Then
            columnCount = table.Columns.Count
            For i = 1 To columnCount
                newRow(i - 1) = sourceRows(0)(i - 1)
            Next
        End If

        ' After the copy, three columns are overwritten: the key from
        ' ReportHelpers.InsertWithTransaction, the sequence from NextSequenceNumber and the
        ' per-date number from NextNumberForDate. The date must already be copied, because
        ' NextNumberForDate reads it from newRow. CByte throws an OverflowException if
        ' AppSettings.SequenceKey is outside 0 to 255.
        newRow(StringDecoder.TransformAndIntern("伙硫睨僶")) = ReportHelpers.InsertWithTransaction(CByte(AppSettings.SequenceKey))
        newRow(StringDecoder.TransformAndIntern("逡瑫")) = NextSequenceNumber()
        newRow(StringDecoder.TransformAndIntern("严ㅱ騇")) = NextNumberForDate(newRow(StringDecoder.TransformAndIntern("W彷攊曤")))
        ' The row is only added to the table and flagged as pending; it is saved later by one of
        ' the save paths. The grid moves to EndRowNo at column 3.
        table.Rows.Add(newRow)
        _changePending = True
        table = Nothing

        DataGrid.Select()
        DataGrid.Row = DataGrid.EndRowNo
        DataGrid.Col = 3
    End Sub

    '-----------------------------------------------------------------------------
    '       機能：行挿入のイベント処理
    '     引数：イベント発生オブジェクト, イベント
    '     戻値：
    '-----------------------------------------------------------------------------
    Private Sub OnInsertRowClick(ByVal [sender] As Object, ByVal e As EventArgs) Handles btnLineInsert.Click

        Dim currentRow As DataRow
        Dim table As DataTable
        Dim newRow As DataRow
        Dim rows As DataRow()
        Dim filter As String
        Dim i As Integer
        Dim j As Integer
        Dim entryDate As Date

        ' Same month-selection guard as the copy handler.
        If ValidateMonthSelection() = False Then
            Call ResetMessage()
            Exit Sub
        End If

        table = _dataSet.Tables(0)
        ' The grid row index is looked up in the table's DefaultView, so it follows the view's
        ' order, not the table's raw row order.
        currentRow = table.DefaultView(DataGrid.Row).Row

        ' Every row that Select returns gets its sequence value raised by 1, to open a slot for
        ' the new row; a null value is read as 0 and becomes 1.
        rows = table.Select("" & CStr(AppHelpers.ToIntegerOrDefault(currentRow(StringDecoder.TransformAndIntern("逡瑫")), 0)))
        For i = 0 To rows.Length - 1
            rows(i)(StringDecoder.TransformAndIntern("逡瑫")) = AppHelpers.ToIntegerOrDefault(rows(i)(StringDecoder.TransformAndIntern("逡瑫")), 0) + 1
        Next

        ' If the date cannot be converted, Nothing gives Date's default value (1/1/0001), which
        ' then goes into the filter text.
        entryDate = AppHelpers.ToDateOrDefault(currentRow(StringDecoder.TransformAndIntern("W彷攊曤")), Nothing)
        filter = "" & entryDate.ToString("") & "" & CStr(AppHelpers.ToIntegerOrDefault(currentRow(StringDecoder.TransformAndIntern("严ㅱ騇")), 0))
        ' The selected rows get their per-date number raised by 1, in the same way as the sequence
        ' loop above.
        rows = table.Select(filter)
        For j = 0 To rows.Length - 1
            rows(j)(StringDecoder.TransformAndIntern("严ㅱ騇")) = AppHelpers.ToIntegerOrDefault(rows(j)(StringDecoder.TransformAndIntern("严ㅱ騇")), 0) + 1
        Next

        newRow = table.NewRow()
        ' The sequence value is read again after the loops. If the current row was raised too, say
        ' from 5 to 6, the new row gets 5, which is the current row's old place.
        newRow(StringDecoder.TransformAndIntern("逡瑫")) = AppHelpers.ToIntegerOrDefault(currentRow(StringDecoder.TransformAndIntern("逡瑫")), 0) - 1
        newRow(StringDecoder.TransformAndIntern("W彷攊曤")) = currentRow(StringDecoder.TransformAndIntern("W彷攊曤"))
        newRow(StringDecoder.TransformAndIntern("严ㅱ騇")) = AppHelpers.ToIntegerOrDefault(currentRow(StringDecoder.TransformAndIntern("严ㅱ騇")), 0) - 1
        ' Only the date, the per-date number, the sequence and two more columns are set. Every
        ' other column of the new row keeps the table's default.
        newRow(StringDecoder.TransformAndIntern("幷昊柤")) = currentRow(StringDecoder.TransformAndIntern("幷昊柤"))
        newRow(StringDecoder.TransformAndIntern("兣厞眬嵷挊惤")) = currentRow(StringDecoder.TransformAndIntern("兣厞眬嵷挊惤"))
        table.Rows.Add(newRow)
        _changePending = True

        ' The sequence is treated as a one-based grid position, e.g. a new sequence of 5 selects
        ' grid row 4.
        DataGrid.Row = AppHelpers.ToIntegerOrDefault(newRow(StringDecoder.TransformAndIntern("逡瑫")), 0) - 1
        DataGrid.Col = 3
        DataGrid.Select()
    End Sub

    '-----------------------------------------------------------------------------
    '       機能：行を上へ移動のイベント処理
    '     引数：イベント発生オブジェクト, イベント
    '     戻値：
    '-----------------------------------------------------------------------------
    Private Sub OnMoveUpClick(ByVal [sender] As Object, ByVal e As EventArgs) Handles btnLineUp.Click

        Dim currentNo As Integer
        Dim targetNo As Integer
        Dim currentRow As DataRow
        Dim table As DataTable
        Dim targetRow As DataRow
        Dim tmp As Object
        Dim rows As DataRow()
        Dim filter As String
        Dim i As Integer

        table = _dataSet.Tables(0)
        currentRow = table.DefaultView(DataGrid.Row).Row
        currentNo = AppHelpers.ToIntegerOrDefault(currentRow(StringDecoder.TransformAndIntern("逡瑫")), 0)
        ' NextNumberForRow(True) gives the target sequence number; 0 means the row cannot move,
        ' and the handler only gives focus back.
        targetNo = NextNumberForRow(True)
        If targetNo = 0 Then
            DataGrid.Select()
            Exit Sub
        End If

        ' When the target is directly above, e.g. current 7 and target 6, the two rows swap both
        ' their sequence and their per-date number.
        If currentNo - 1 = targetNo Then
            targetRow = table.Select("" & CStr(targetNo))(0)
            tmp = currentRow(StringDecoder.TransformAndIntern("逡瑫"))
            currentRow(StringDecoder.TransformAndIntern("逡瑫")) = targetRow(StringDecoder.TransformAndIntern("逡瑫"))
            targetRow(StringDecoder.TransformAndIntern("逡瑫")) = tmp
            tmp = currentRow(StringDecoder.TransformAndIntern("严ㅱ騇"))
            currentRow(StringDecoder.TransformAndIntern("严ㅱ騇")) = targetRow(StringDecoder.TransformAndIntern("严ㅱ騇"))
            targetRow(StringDecoder.TransformAndIntern("严ㅱ騇")) = tmp
        Else
            ' Otherwise the rows that Select returns are each raised by 1, and the current row
            ' takes targetNo + 1, e.g. 7 when the target is 6. The per-date number is not changed
            ' in this branch.
            filter = "" & CStr(targetNo) & "" & CStr(currentNo)
            rows = table.Select(filter)
            For i = 0 To rows.Length - 1
                rows(i)(StringDecoder.TransformAndIntern("逡瑫")) = AppHelpers.ToIntegerOrDefault(rows(i)(StringDecoder.TransformAndIntern("逡瑫")), 0) + 1
            Next
            currentRow(StringDecoder.TransformAndIntern("逡瑫")) = targetNo + 1
        End If

        _changePending = True
        DataGrid.Select()
        ' The grid follows the moved row using its new sequence minus 1, and RaiseRowColChange
        ' runs the row change handling.
        DataGrid.Row = AppHelpers.ToIntegerOrDefault(currentRow(StringDecoder.TransformAndIntern("逡瑫")), 0) - 1
        DataGrid.RaiseRowColChange()
    End Sub

    '-----------------------------------------------------------------------------
    '       機能：行を下へ移動のイベント処理
    '     引数：イベント発生オブジェクト, イベント
    '     戻値：
    '-----------------------------------------------------------------------------
    Private Sub OnMoveDownClick(ByVal [sender] As Object, ByVal e As EventArgs) Handles btnLineDown.Click

        Dim currentNo As Integer
        Dim targetNo As Integer
        Dim currentRow As DataRow
        Dim table As DataTable
        Dim targetRow As DataRow
        Dim tmp As Object
        Dim rows As DataRow()
        Dim filter As String
        Dim i As Integer

        table = _dataSet.Tables(0)
        currentRow = table.DefaultView(DataGrid.Row).Row
        currentNo = AppHelpers.ToIntegerOrDefault(currentRow(StringDecoder.TransformAndIntern("逡瑫")), 0)
        ' NextNumberForRow(False) gives the target below; 0 again means no move.
        targetNo = NextNumberForRow(False)
        If targetNo = 0 Then
            DataGrid.Select()
            Exit Sub
        End If

        ' When the target is the next row, e.g. current 3 and target 4, the two rows swap sequence
        ' and per-date number.
        If currentNo + 1 = targetNo Then
            targetRow = table.Select("" & CStr(targetNo))(0)
            tmp = currentRow(StringDecoder.TransformAndIntern("逡瑫"))
            currentRow(StringDecoder.TransformAndIntern("逡瑫")) = targetRow(StringDecoder.TransformAndIntern("逡瑫"))
            targetRow(StringDecoder.TransformAndIntern("逡瑫")) = tmp
            tmp = currentRow(StringDecoder.TransformAndIntern("严ㅱ騇"))
            currentRow(StringDecoder.TransformAndIntern("严ㅱ騇")) = targetRow(StringDecoder.TransformAndIntern("严ㅱ騇"))
            targetRow(StringDecoder.TransformAndIntern("严ㅱ騇")) = tmp
        Else
            ' Otherwise the rows that Select returns are each lowered by 1, and the current row
            ' takes targetNo - 1, e.g. 5 when the target is 6.
            filter = "" & CStr(currentNo) & "" & CStr(targetNo)
            rows = table.Select(filter)
            For i = 0 To rows.Length - 1
                rows(i)(StringDecoder.TransformAndIntern("逡瑫")) = AppHelpers.ToIntegerOrDefault(rows(i)(StringDecoder.TransformAndIntern("逡瑫")), 0) - 1
            Next
            currentRow(StringDecoder.TransformAndIntern("逡瑫")) = targetNo - 1
        End If

        _changePending = True
        DataGrid.Select()
        DataGrid.Row = AppHelpers.ToIntegerOrDefault(currentRow(StringDecoder.TransformAndIntern("逡瑫")), 0) - 1
        DataGrid.RaiseRowColChange()
    End Sub

    '-----------------------------------------------------------------------------
    '       機能：対象月変更のイベント処理（更新確認後、対象月の明細を読み直す）
    '     引数：イベント発生オブジェクト, イベント
    '     戻値：
    '-----------------------------------------------------------------------------
    Private Sub RefreshMonth(ByVal [sender] As Object, ByVal e As EventArgs) Handles MonthComboBox.SelectionChangeCommitted

        ' Cancel, a failed validation and a failed save all put the combo box back to
        ' _lastSelectedIndex and end without reloading. No only clears the flag, and the reload
        ' below then drops the unsaved rows.
        If _changePending = True Then
            Select Case AppHelpers.ShowYesNoCancelMessage("変更されています。保存しますか?", MessageBoxIcon.Question)
                Case DialogResult.Cancel
                    MonthComboBox.SelectedIndex = _lastSelectedIndex
                    Exit Sub
                Case DialogResult.No
                    _changePending = False
                Case DialogResult.Yes
                    If ValidateEntries() = False Then
                        MonthComboBox.SelectedIndex = _lastSelectedIndex
                        Exit Sub
                    End If

                    ReportHelpers.SetLabelStatus(HDR_MSG, StringDecoder.TransformAndIntern("百鈶䰮㍥㑘"), True)
                    Dim isSaved As Boolean = ReloadAllData()
                    ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
                    If isSaved = False Then
                        AppHelpers.ShowMessage(StringDecoder.TransformAndIntern("挾柯䴒穦擈崽㙥煱鬻㥣匶湑㱒㵺㹔㽝" & ChrW(&H2003)), MessageBoxIcon.Error)
                        MonthComboBox.SelectedIndex = _lastSelectedIndex
                        Exit Sub
                    End If
                    _changePending = False
            End Select
        End If

        ReportHelpers.SetLabelStatus(HDR_MSG, " ＤＢから読込中です。", True)

        ' The index is stored only after the pending changes are dealt with, so any later revert
        ' goes to the month that is actually loaded.
        _lastSelectedIndex = MonthComboBox.SelectedIndex

        ' A value of 13 (set by OnAllMonthClick) sets _monthStart to today's month and day in
        ' 2016. Any other value changes _monthStart only when its month differs, e.g. value 4
        ' while March is loaded gives 1 April 2016.
        If CInt(MonthComboBox.SelectedValue) = 13 Then
            _monthStart = DateSerial(2016, Today.Month, Today.Day)
        ElseIf CInt(MonthComboBox.SelectedValue) <> _monthStart.Month Then
            _monthStart = DateSerial(2016, CInt(MonthComboBox.SelectedValue), 1)
        End If

        '前月・翌月ボタンの使用可否
        btnPrevMonth.Enabled = (CInt(MonthComboBox.SelectedValue) <> 1)
        ' Previous is disabled at month 1 and Next at month 12, which keeps their ±1 steps within
        ' 1 to 12; with 13 both stay enabled.
        btnNextMonth.Enabled = (CInt(MonthComboBox.SelectedValue) <> 12)

        Call RebuildMonthData()
        Call InitializeData()

        '初期行選択
        DataGrid.Select()
        '描画更新イベント発生後に行・列指定
        DataGrid.Row = DataGrid.NewRowNo
        DataGrid.Col = 3
        DataGrid.RaiseRowColChange()

        ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
    End Sub

    '-----------------------------------------------------------------------------
    '       機能：全て・翌月・前月・今月のイベント処理
    '-----------------------------------------------------------------------------
    Private Sub OnAllMonthClick(ByVal [sender] As Object, ByVal e As EventArgs) Handles btnAllManth.Click
        ' RefreshMonth is called directly because setting SelectedValue from code does not raise
        ' SelectionChangeCommitted, which fires only on a user's choice.
        MonthComboBox.SelectedValue = 13
        Call RefreshMonth(MonthComboBox, New EventArgs())
    End Sub

    Private Sub OnNextMonthClick(ByVal [sender] As Object, ByVal e As EventArgs) Handles btnNextMonth.Click
        ' From the all-months value 13, Next goes to month 12 and Previous goes to month 1;
        ' otherwise they step by one month.
        If CInt(MonthComboBox.SelectedValue) = 13 Then
            MonthComboBox.SelectedValue = 12
        Else
            MonthComboBox.SelectedValue = CInt(MonthComboBox.SelectedValue) + 1
        End If
        Call RefreshMonth(MonthComboBox, New EventArgs())
    End Sub

    Private Sub OnPrevMonthClick(ByVal [sender] As Object, ByVal e As EventArgs) Handles btnPrevMonth.Click
        If CInt(MonthComboBox.SelectedValue) = 13 Then
            MonthComboBox.SelectedValue = 1
        Else
            MonthComboBox.SelectedValue = CInt(MonthComboBox.SelectedValue) - 1
        End If
        Call RefreshMonth(MonthComboBox, New EventArgs())
    End Sub

    Private Sub OnCurrentMonthClick(ByVal [sender] As Object, ByVal e As EventArgs) Handles btnCurMonth.Click
        ' Selects the current calendar month, then reloads through the same path as the other
        ' buttons, including the save prompt.
        MonthComboBox.SelectedValue = DateTime.Today.Month
        Call RefreshMonth(MonthComboBox, New EventArgs())
    End Sub

    '-----------------------------------------------------------------------------
    '       機能：列幅を元に戻すのイベント処理
    '-----------------------------------------------------------------------------
    Private Sub OnResetColumnsClick(ByVal [sender] As Object, ByVal e As EventArgs) Handles btnResetCol.Click
        ' Column widths are reset only after a Yes; ApplyColumnLayout(True) runs under a status
        ' label that is cleared afterwards.
        If AppHelpers.ShowYesNoMessage(StringDecoder.TransformAndIntern("吔匘㉠嵈㒞㔊吗怖窾桌㩭椾㱓㵽㹛㼃"), MessageBoxIcon.Question) <> DialogResult.Yes Then
            Exit Sub
        End If

        ReportHelpers.SetLabelStatus(HDR_MSG, StringDecoder.TransformAndIntern("刞彍㊕儛挚嘒䠮㝥㡘"), True)
        Call ApplyColumnLayout(True)
        ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
    End Sub
#End Region

    ''' <summary>
    ''' Used by OnApplyClick so its grid data is updated before validation; OnFormClosing calls
    ''' DataGrid.UpdateData directly, and export and print do not update it.
    ''' </summary>
    Private Sub GRD_UpdateData()
        DataGrid.UpdateData() 'データ更新
    End Sub

End Class
