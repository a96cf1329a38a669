' Handles row reordering in the ledger grid, the column-width reset, month navigation and the
' shortcut to the account screen. The month buttons only set MonthComboBox.SelectedValue and then
' call ReloadMonthData, which is also the combo's commit handler, so every month change goes
' through one unsaved-changes prompt. At that prompt, Cancel or a failed validation or save puts
' the combo back to _lastSelectedIndex. Combo value 13 is a carry-over entry handled apart from
' months 1 to 12. MoveRowUp renumbers 行番号 in the first table of _dataSet, sets _isDirty so that
' the next month change prompts, and then reloads the grid.
Partial Public Class LedgerForm
    Inherits System.Windows.Forms.Form

    ' データセット

    ' 現在行が更新された行かどうかを表す

    Private Sub MoveRowUp(ByVal sender As Object, ByVal e As EventArgs) Handles btnLineDown.Click
        Dim dr As DataRow
        Dim dt As DataTable = _dataSet.Tables(0)
        ' The grid row is an index into the table's DefaultView, so the view's current sort and
        ' filter decide which DataRow is taken.
        dr = dt.DefaultView(DataGrid.Row).Row

        Dim currentSeq As Integer = AppHelpers.ToIntegerOrDefault(dr("行番号"), 0)
        ' A result of 0 means there is no target position, and the method only refocuses the grid.
        Dim prevSeq As Integer = GetRowNumberForDate(False)
        If prevSeq = 0 Then
            DataGrid.Select()
            Exit Sub
        End If

        ' When the target is directly adjacent, the two rows swap both 行番号 and 管理項目ID.
        If currentSeq + 1 = prevSeq Then
            Dim cdr As DataRow = dt.Select("行番号=" & prevSeq)(0)
            Dim v As Object = dr("行番号")
            dr("行番号") = cdr("行番号")
            cdr("行番号") = v
            v = dr("管理項目ID")
            dr("管理項目ID") = cdr("管理項目ID")
            cdr("管理項目ID") = v
        Else
            ' Otherwise every row from the current one up to just below the target shifts down by
            ' one, and the current row then takes prevSeq - 1. For example, current 3 and prevSeq
            ' 6 renumber rows 4 and 5 to 3 and 4, and this row to 5. Only 行番号 changes in this
            ' branch.
            Dim filter As String = "行番号>=" & currentSeq & " AND 行番号<" & prevSeq
            Dim drs() As DataRow = dt.Select(filter)
            For i As Integer = 0 To drs.Length - 1
                drs(i)("行番号") = AppHelpers.ToIntegerOrDefault(drs(i)("行番号"), 0) - 1
            Next

            dr("行番号") = prevSeq - 1
        End If

        _isDirty = True

        DataGrid.Select()
        ' 行番号 is one-based while DataGrid.Row is zero-based, hence the minus one.
        DataGrid.Row = AppHelpers.ToIntegerOrDefault(dr("行番号"), 0) - 1
        DataGrid.RaiseRowColChange()

        Call ReloadGrid(sender, e)
    End Sub

    Private Sub ConfirmHeaderReset(ByVal sender As Object, ByVal e As EventArgs) Handles btnResetCol.Click
        Dim ret As DialogResult = AppHelpers.ShowYesNoMessage(TextTransformer.TransformAndIntern("吔匘㉠嵈㒞㔊吗怖窾桌㩭椾㱓㵽㹛㼃"), MessageBoxIcon.Question)
        If ret <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If

        ReportHelpers.SetLabelStatus(HDR_MSG, TextTransformer.TransformAndIntern("刞彍㊕儛挚嘒䠮㝥㡘"), True)
        ' This runs only after a Yes answer, and the status label stays up for the duration of the
        ' width reset.
        Call ApplyColumnWidths(True)
        ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
    End Sub

    Private Sub SelectCarryOverMonth(ByVal sender As Object, ByVal e As EventArgs) Handles btnAllManth.Click
        ' 13 is the carry-over entry, not a calendar month.
        MonthComboBox.SelectedValue = 13
        Call ReloadMonthData(MonthComboBox, New EventArgs())
    End Sub

    Private Sub SelectNextMonth(ByVal sender As Object, ByVal e As EventArgs) Handles btnNextMonth.Click
        Dim curVal As Integer = CInt(MonthComboBox.SelectedValue)

        ' From 13, next jumps to 12 and previous jumps to 1; otherwise the value moves by one.
        ' ReloadMonthData disables the buttons at 1 and 12, so the 1 to 12 range is not left.
        If curVal = 13 Then
            MonthComboBox.SelectedValue = 12
        Else
            MonthComboBox.SelectedValue = CInt(MonthComboBox.SelectedValue) + 1
        End If
        Call ReloadMonthData(MonthComboBox, New EventArgs())
    End Sub

    Private Sub SelectPreviousMonth(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrevMonth.Click
        Dim curVal As Integer = CInt(MonthComboBox.SelectedValue)

        If curVal = 13 Then
            MonthComboBox.SelectedValue = 1
        Else
            MonthComboBox.SelectedValue = CInt(MonthComboBox.SelectedValue) - 1
        End If
        Call ReloadMonthData(MonthComboBox, New EventArgs())
    End Sub

    Private Sub SelectCurrentMonth(ByVal sender As Object, ByVal e As EventArgs) Handles btnCurMonth.Click
        MonthComboBox.SelectedValue = DateTime.Today.Month
        Call ReloadMonthData(MonthComboBox, New EventArgs())
    End Sub

    Private Sub ReloadMonthData(ByVal sender As Object, ByVal e As EventArgs) Handles MonthComboBox.SelectionChangeCommitted
        ' Unsaved edits must be settled before loading. No drops them by clearing the flag, while
        ' Cancel, failed validation or a failed save restore the previous combo index and leave
        ' the data as it is.
        If (_isDirty) Then
            Dim Answer As DialogResult = AppHelpers.ShowYesNoCancelMessage("変更されています。保存しますか?", MessageBoxIcon.Question)
            Select Case Answer
                Case Windows.Forms.DialogResult.Cancel
                    MonthComboBox.SelectedIndex = _lastSelectedIndex
                    Exit Sub
                Case Windows.Forms.DialogResult.No
                    _isDirty = False
                Case Windows.Forms.DialogResult.Yes
                    If ValidateInput() = False Then
                        MonthComboBox.SelectedIndex = _lastSelectedIndex
                        Exit Sub
                    End If

                    ReportHelpers.SetLabelStatus(HDR_MSG, TextTransformer.TransformAndIntern("百鈶䰮㍥㑘"), True)
                    Dim saved As Boolean = SaveMonthlyCarryover()
                    ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
                    If saved Then
                        _isDirty = False
                    Else
                        AppHelpers.ShowMessage(TextTransformer.TransformAndIntern("凪簂尽揈尽㕥灱鐻㡣倶潑㭒㱺㵔㹝㼃"), MessageBoxIcon.Error)
                        MonthComboBox.SelectedIndex = _lastSelectedIndex
                        Exit Sub
                    End If

            End Select
        End If

        ReportHelpers.SetLabelStatus(HDR_MSG, " ＤＢから読込中です。", True)

        ' This is updated only after the prompt passes, so a cancelled change always returns to
        ' the last month actually loaded.
        _lastSelectedIndex = MonthComboBox.SelectedIndex

        ' The year is a fixed literal. 13 takes today's month and day, while a real month resets
        ' to its first day only when it differs from the month already held, so the day is kept
        ' when the same month is reloaded.
        If CInt(MonthComboBox.SelectedValue) = 13 Then
            _currentDate = DateSerial(2016, Today.Month, Today.Day)
        ElseIf CInt(MonthComboBox.SelectedValue) <> _currentDate.Month Then
            _currentDate = DateSerial(2016, CInt(MonthComboBox.SelectedValue), 1)
        End If

        ' 前月ボタンイネーブル設定
        If CInt(MonthComboBox.SelectedValue) = 1 Then
            btnPrevMonth.Enabled = False
        Else
            btnPrevMonth.Enabled = True
        End If

        ' 翌月ボタンイネーブル設定
        If CInt(MonthComboBox.SelectedValue) = 12 Then
            btnNextMonth.Enabled = False
        Else
            btnNextMonth.Enabled = True
        End If

        ' The carry-over label is refreshed only when _hasCarryOver is set; otherwise it keeps its
        ' previous text.
        If _hasCarryOver Then
            lblKurikosiZandaka.Text = Format(GetBalanceDate(), TextTransformer.TransformAndIntern("&ĨȠ̡б"))
        End If

        Call SaveMonthlyLedger()
        Call InitializeControls()
        Call UpdateFooterTotals(DataGrid)

        DataGrid.Select()
        ' After the reload, focus lands on the grid's new-entry row at column 3.
        DataGrid.Row = DataGrid.NewRowNo
        DataGrid.Col = 3
        DataGrid.RaiseRowColChange()

        ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
    End Sub

    Private Sub ClickAccountUntilConfirmed(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblKurikosiZandaka.Click, lblZandakaTitle.Click
        Dim dtClose As String = String.Empty
        dtClose &= "" & 2016 & "年"
        dtClose &= TextTransformer.TransformAndIntern("〙磅瓽㏩澚鿈灴鐼㠀簷鵩㭭蘤嚒㹠㽋⁻⅝∁ጏᐋ")
        dtClose &= vbCrLf
        dtClose &= TextTransformer.TransformAndIntern("〞磀瓾㏴澅鿕灷鐹㠇簲鵪㮕馍㵈㹺㽚⁉" & ChrW(&HEE1E))
        ' The default button is No, and only an explicit No stops here; any other answer opens the
        ' account screen through btnKamoku.
        Dim ret As DialogResult = AppHelpers.ShowYesNoMessageDefaultNo(dtClose, MessageBoxIcon.Information)
        If ret = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        btnKamoku.ClickMe()
    End Sub

End Class
