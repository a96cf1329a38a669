' Handles the ledger grid's editing events for this form: it checks dropdown and date cells before
' they are committed, asks for confirmation before a row is deleted, fills defaults into a new row
' and enables or disables the line buttons as the current cell moves. Validation steps cancel the
' grid event and send a key, either to reopen the dropdown or to undo the edit, so that the user
' stays on the bad cell. The month combo box drives the date checks, and the same month check
' decides whether inserts are allowed and whether new rows get defaults. Shared state includes
' `_dataSet`, whose first table holds the rows that are renumbered on delete, plus the dates
' `_endDate` and `_currentDate` and the flags `_isDropdownLoaded` and `_isDirty2`. When cells are
' selected, the status bar shows totals of the amount columns, and it is cleared again on every
' row or column change.
Partial Public Class LedgerForm
    Inherits System.Windows.Forms.Form

#Region " 変数定義 "
    '----- データ保持用 -----
    '----- フラグ -----
#End Region

    ''' <summary>
    ''' Only recomputes the footer totals; it has no Handles clause, so it runs only where it is
    ''' attached as a handler.
    ''' </summary>
    Private Sub ReloadGrid(ByVal sender As Object, ByVal e As EventArgs)
        UpdateFooterTotals(DataGrid)
    End Sub

    Private Sub OnBeforeColUpdate(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.BeforeColUpdateEventArgs) Handles DataGrid.BeforeColUpdate
        Dim grid As UserControl.myC1TrueDBGrid = CType(sender, UserControl.myC1TrueDBGrid)
        Dim dropdown As UserControl.myC1TrueDBDropdown
        Dim foundIndex As Integer
        Dim sourceTable As DataTable
        Dim view As DataView
        Dim inputText As String
        Dim enteredDate As Date
        Dim targetMonth As Integer
        Dim dateText As String
        Select Case e.Column.DataColumn.DataField
            ' Both dropdown columns share this check: typed text must match an entry in the
            ' dropdown's list field, and empty text is accepted.
            Case "秔矪㊰㏾㓈", "摝袅㊰㏾㓈"
                dropdown = CType(grid.Columns(e.ColIndex).DropDown, UserControl.myC1TrueDBDropdown)
                ' When the dropdown has been loaded, its leave handling runs first, before the
                ' typed text is looked up.
                If _isDropdownLoaded Then
                    OnDropdownLeave(dropdown, New EventArgs())
                End If
                inputText = AppHelpers.ToStringOrDefault(e.Column.DataColumn.Text, "")
                ' The lookup works on a copy sorted by the list field, so Find searches that field
                ' and the dropdown's own table is left untouched.
                sourceTable = dropdown.SourceTable.Copy()
                view = New DataView(sourceTable, "", dropdown.ListField, DataViewRowState.CurrentRows)
                foundIndex = -1
                Try
                    ' Any exception from Find, such as text that cannot convert to the list
                    ' field's type, is swallowed and leaves the index at -1, which counts as not
                    ' found.
                    foundIndex = view.Find(inputText)
                Catch ex As Exception
                End Try
                If inputText.Length > 0 AndAlso foundIndex < 0 Then
                    AppHelpers.ShowMessage("丩袏㉌襔孶㕽㚨㞠㡏㥬㩝㮔㱣㵇㺈㼘နᄒሚጜ娕鲳⚁齺愫⥇⨎⭓Ᵽ匡⹀⾃끱䎖ቐ፠ᑊᕤᙖᝆ᠃", MessageBoxIcon.Exclamation)
                    e.Cancel = True
                    ' Cancelling keeps the focus in the cell, and Alt+Down reopens the dropdown so
                    ' that the user can pick a valid entry.
                    KeyboardHelper.SendKey(Keys.Alt Or Keys.Down)
                End If
            Case "兣厞眬嵷挊惤"
                With e.Column.DataColumn
                    dateText = .Text
                    If CInt(MonthComboBox.SelectedValue) = 13 Then
                        targetMonth = Today.Month
                    Else
                        targetMonth = CInt(MonthComboBox.SelectedValue)
                    End If
                    ' Date.MinValue from the parser means the text could not be read as a date,
                    ' which is checked on the next line.
                    enteredDate = AppHelpers.ParseEraDate(dateText, 2016, targetMonth)
                    If enteredDate = Date.MinValue Then
                        AppHelpers.ShowMessage("儿参㈍㏛㐉悰䢌㜼挱㤆㨟㬍㳄㴳㸗㿘⁈ᅄቂፊᑌ╕⚥➡⡓᥌ᩊ⬿秛句⹓⼺" & ChrW(&H2009) & "ℙ䩹⌗ᑈᕪᙛ✓⠆⤑䉱ᭁ䥞紉ṋᾩ慏掲ɏͪјռئ㜮㠨㤬㨪ଟఞ犖㸵㼻䀫䄶䈪䌷旄䔵䘶䜢䠢䤣䨲笎䰿䴼丣伹倸儩珚匧吤唴嘵圱堰夣", MessageBoxIcon.Exclamation)
                        e.Cancel = True
                        ' Escape backs out of the rejected edit after cancelling, and Return skips
                        ' the later month check and reformatting.
                        KeyboardHelper.SendKey(Keys.Escape)
                        Return
                    End If
                    ' Only selected values from 1 to 12 are compared with the parsed month. For
                    ' example, with 4 selected, a date in May is rejected, while with 13 any
                    ' parsed date passes.
                    If CInt(MonthComboBox.SelectedValue) <= 12 AndAlso enteredDate.Month <> CInt(MonthComboBox.SelectedValue) Then
                        AppHelpers.ShowMessage("", MessageBoxIcon.Exclamation)
                        e.Cancel = True
                        KeyboardHelper.SendKey(Keys.Escape)
                        Return
                    End If
                    ' The cell text is rewritten from the parsed date, so whatever format was
                    ' typed is stored in one normalised form.
                    .Text = enteredDate.ToString("")
                End With
        End Select
    End Sub

    Private Sub OnGridValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DataGrid.BeforeDelete
        ' Rows that ShouldSkipRow flags, by the integer key taken from the current row, cannot be
        ' deleted at all.
        Dim skip As Boolean = ShouldSkipRow(AppHelpers.ToIntegerOrDefault(DataGrid.Columns("伙硫睨僶").Value, 0))
        If skip Then
            AppHelpers.ShowMessage("", MessageBoxIcon.Exclamation)
            e.Cancel = True
        Else
            Dim accountText As String = AppHelpers.ToStringOrDefault(DataGrid.Columns("兣厞眬嵷挊惤").Value, "")
            Dim descriptionText As String = AppHelpers.ToStringOrDefault(DataGrid.Columns("摜袂嘏̳").Value, "")
            ' The confirmation shows the first amount column, falling back to the second one
            ' through ValueOrFallback, and shows 0 when neither converts.
            Dim amount As Decimal = AppHelpers.ToDecimalOrDefault(AppHelpers.ValueOrFallback(DataGrid.Columns("內郐").Value, DataGrid.Columns("凸郐").Value), 0)
            Dim view As DataView
            Dim filter As String
            Dim answer As DialogResult = AppHelpers.ShowYesNoMessageDefaultNo("旡俛ȸ㌍" & accountText & "「" & "" & _
                                                                               "摜袂ȸ㌍" & descriptionText & "「" & "" & _
                                                                               "釕饎ȸ㌍" & amount.ToString() & "「" & "" & "", MessageBoxIcon.Question)
            If answer = DialogResult.No Then
                e.Cancel = True
            Else
                filter = "" & CDate(DataGrid.Columns("W彷攊曤").Value).ToString("") & "" & CStr(AppHelpers.ToIntegerOrDefault(DataGrid.Columns("严ㅱ騇").Value, 0))
                view = New DataView(_dataSet.Tables(0), filter, "", DataViewRowState.CurrentRows)
                ' Every row matching the filter has its numbering column lowered by one. Walking
                ' from the last index down keeps the remaining indexes valid even if an edited row
                ' drops out of the filtered view.
                For i As Integer = view.Count - 1 To 0 Step -1
                    view(i)("严ㅱ騇") = AppHelpers.ToIntegerOrDefault(view(i)("严ㅱ騇"), 0) - 1
                Next
            End If
        End If
    End Sub

    Private Sub OnBeforeGridChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.CancelEventArgs) Handles DataGrid.BeforeInsert
        ' Inserts are refused while the month selection fails IsMonthValid, and the account
        ' selection is cleared as well.
        If Not IsMonthValid() Then
            ClearAccountSelection()
            e.Cancel = True
        End If
    End Sub

    Private Sub OnColumnEnter(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles DataGrid.ButtonClick
        EditCell(e.ColIndex)
    End Sub

    Private Sub OnGridKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGrid.KeyDown
        ' F1 with no modifier keys opens the same cell editor as the column button.
        If Not e.Alt And Not e.Control And Not e.Shift And e.KeyCode = Keys.F1 Then
            EditCell(DataGrid.Col)
        End If
    End Sub

    Private Sub OnRowColChanged(ByVal sender As Object, ByVal e As UserControl.myC1TrueDBGrid.RowColChangeEventArgs) Handles DataGrid.RowColChange
        With DataGrid
            Select Case .Columns(.Col).DataField
                Case "內郐"
                    ' The type column decides which amount column may be edited. Values 0 or 1
                    ' allow this column, and any other value, such as 2, moves straight on to the
                    ' next editable cell.
                    Select Case AppHelpers.ToIntegerOrDefault(DataGrid(.Row, "釕饎儸儇"), 0)
                        Case 0, 1
                        Case Else
                            ReportHelpers.MoveToNextEditableCell(DataGrid)
                    End Select
                Case "凸郐"
                    Select Case AppHelpers.ToIntegerOrDefault(DataGrid(.Row, "釕饎儸儇"), 0)
                        Case 0, 2
                        Case Else
                            ReportHelpers.MoveToNextEditableCell(DataGrid)
                    End Select
            End Select
            Select Case .Columns(.Col).DataField
                Case "秔矪㊰㏾㓈"
                    ' This dropdown column is passed over once the other dropdown column already
                    ' holds a value.
                    If Not IsDBNull(.Columns("摝袅㊰㏾㓈").Value) Then
                        ReportHelpers.MoveToNextEditableCell(DataGrid)
                    End If
            End Select
            Select Case .Columns(.Col).DataField
                Case "摜袂㋣㏣"
                    ' Entering the memo column narrows the memo list to the two dropdown values of
                    ' the current row.
                    FilterMemoList(.Columns("摝袅㊰㏾㓈").Value, .Columns("秔矪㊰㏾㓈").Value)
            End Select
            ' A new row gets its defaults only when the month is valid. These are the end date, a
            ' row count, the next number within that date and the current date in two columns, and
            ' UpdateData then commits them to the grid.
            If .IsNewRow AndAlso IsMonthValid() Then
                .Columns("W彷攊曤").Value = _endDate
                .Columns("逡瑫").Value = CountRows()
                .Columns("严ㅱ騇").Value = CountRowsForDate(_endDate)
                .Columns("兣厞眬嵷挊惤").Value = _currentDate
                .Columns("幷昊柤").Value = _currentDate
                .UpdateData()
            End If
            If .IsNewRow Then
                btnLineDelete.Enabled = False
                btnLineInsert.Enabled = False
                btnLineCopy.Enabled = False
            Else
                btnLineDelete.Enabled = True
                btnLineInsert.Enabled = True
                ' Copy stays disabled for rows whose key column is null.
                If IsDBNull(DataGrid(.Row, "伙硫睨僶")) Then
                    btnLineCopy.Enabled = False
                Else
                    btnLineCopy.Enabled = True
                End If
            End If
            ' GetRowNumberForDate returning 0 is treated as "no row to move past", so the move
            ' button for that direction is disabled.
            If .IsNewRow OrElse GetRowNumberForDate(True) = 0 Then
                btnLineUp.Enabled = False
            Else
                btnLineUp.Enabled = True
            End If
            If .IsNewRow OrElse GetRowNumberForDate(False) = 0 Then
                btnLineDown.Enabled = False
            Else
                btnLineDown.Enabled = True
            End If
            UpdateHeaderMessage(DataGrid)
            SttsBarPanel1.Text = String.Empty
        End With
    End Sub

    Private Sub OnAfterColEdit(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles DataGrid.AfterColEdit
        ' Together with the BeforeColEdit handler, this keeps `_isDirty2` True only while a cell
        ' edit is in progress.
        _isDirty2 = False
    End Sub

    Private Sub OnBeforeColEdit(ByVal sender As Object, ByVal e As UserControl.myC1TrueDBGrid.BeforeColEditEventArgs) Handles DataGrid.BeforeColEdit
        _isDirty2 = True
    End Sub

    Private Sub OnFetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles DataGrid.FetchCellStyle
        ApplyCellStyle(DataGrid, e)
    End Sub

    Private Sub OnColumnResized(ByVal sender As Object, ByVal e As UserControl.myC1TrueDBGrid.ColResizeEventArgs) Handles DataGrid.ColResize
        SaveColumnWidth(e.Column.DataColumn.DataField)
    End Sub

    Private Sub OnGridSelectionChanged(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.CancelEventArgs) Handles DataGrid.SelChange
        Dim message As String
        Dim total As Decimal
        Dim column As C1.Win.C1TrueDBGrid.C1DataColumn
        With DataGrid
            ' Each selected amount column adds its caption and its sum over the selected rows. The
            ' balance column sums the first amount minus the second per row and marks zero and
            ' positive totals differently, with no mark for negative ones. Other columns hit
            ' Continue For and add nothing.
            For Each column In .SelectedCols
                total = 0
                Select Case column.DataField
                    Case "內郐", "凸郐"
                        message = message & column.Caption & "と唍蠌̣пԡ"
                        For Each rowIndex As Integer In .SelectedRows
                            total += AppHelpers.ToDecimalOrDefault(.Item(rowIndex, column.DataField), 0)
                        Next
                    Case "殉鯙"
                        message &= ""
                        For Each balanceRow As Integer In .SelectedRows
                            total += AppHelpers.ToDecimalOrDefault(.Item(balanceRow, "內郐"), 0) - AppHelpers.ToDecimalOrDefault(.Item(balanceRow, "凸郐"), 0)
                        Next
                        If total = 0 Then
                            message &= "°"
                        ElseIf total > 0 Then
                            message &= "*"
                        End If
                    Case Else
                        Continue For
                End Select
                ' Each total is formatted with its column's number format, and the parts are
                ' joined with 、.
                message = message & Format(total, column.NumberFormat) & "、"
            Next
            SttsBarPanel1.Text = message
        End With
    End Sub

    Private Sub OnReloadClick(ByVal sender As Object, ByVal e As EventArgs) Handles DataGrid.Enter
        UpdateHeaderMessage(DataGrid)
    End Sub

    Private Sub OnRefreshClick(ByVal sender As Object, ByVal e As EventArgs) Handles DataGrid.Leave
        UpdateHeaderMessage(DataGrid)
    End Sub

    Private Sub OnConditionFilter(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles DescriptionDropdown.AfterSort
        Dim condition As String = e.Condition
        ' Sort conditions listed here are swapped for replacement conditions before filtering, and
        ' one of them maps to an empty condition. Any other condition passes through unchanged.
        Select Case condition
            Case "摝袅儹億倌"
                condition = "摕袍儱儌倄Ԥا捞膄㧑㫩㮮㳋"
            Case "摒袈儲儁個ԥـݦࡱॢ"
                condition = "摊袐優儉倃ԭوݮࡹ४ਤଧ桞蒄㻑㿩₮⇋"
            Case "秔矪儹億倌"
                condition = "秂矼儫儖УԮ翜燢㢸㧶㫀ତధ楞螄㿑⃩↮⋋"
            Case "秛矧儲儁個ԥـݦࡱॢ"
                condition = ""
        End Select
        ApplyTekiyouFilter(condition)
    End Sub

    Private Sub OnConditionFilterAlt(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles drpKamoku.AfterSort
        Dim condition As String = e.Condition
        ' The same mapping as the description dropdown's handler, for the other dropdown, with its
        ' own two cases.
        Select Case condition
            Case "秔矪儹億倌"
                condition = "秚矤儳儎ЫԦ翔燪㢰㧾㫈"
            Case "秛矧儲儁個ԥـݦࡱॢ"
                condition = ""
        End Select
        ApplyKamokuFilter(condition)
    End Sub

End Class
