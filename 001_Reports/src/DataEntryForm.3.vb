' Handles the events of eight grids and eight dropdown lists that sit on nested tab pages.
' InitializeForm fills the 4-by-2 arrays _grids and _dropdowns so that each grid and its dropdown
' share one (X, Y) slot, which FindCellPosition returns and most handlers use to reach the partner
' control. Deleting a row passes through ConfirmClose and then CleanupBlankRows, which renumbers
' the rows, and cell edits are checked by ValidateBeforeEdit and ValidateColumnUpdate. Opening a
' dropdown sets _isReadOnly and closing it clears it, so ValidateColumnUpdate can run the close
' logic itself while a list is still open. Several handlers enable the line-delete button when the
' cursor is off the new row and disable it on the new row.
Partial Public Class DataEntryForm
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs after a row is deleted from any of the eight grids. It marks the form dirty and
    ''' renumbers the remaining rows so the numbering column runs consecutively from 1. For example,
    ''' rows numbered 1, 3 and 4 after row 2 is deleted become 1, 2 and 3.
    ''' </summary>
    Private Sub CleanupBlankRows(ByVal pfn_sender As Object, ByVal pfn_e As System.EventArgs) Handles _
                                                              GRD1.AfterDelete, _
                                                              GRD2.AfterDelete, _
                                                              GRD3.AfterDelete, _
                                                              GRD4.AfterDelete, _
                                                              GRD5.AfterDelete, _
                                                              GRD6.AfterDelete, _
                                                              GRD7.AfterDelete, _
                                                              GRD8.AfterDelete
        '---------------------------------------------------------------------------
        'グリッドラベル処理 AfterDelete
        '---------------------------------------------------------------------------

        '行削除後に行番号を更新する
        Dim lfn_GRD As UserControl.myC1TrueDBGrid
        lfn_GRD = CType(pfn_sender, UserControl.myC1TrueDBGrid)

        Dim lin_LoopCnt As Integer
        Dim lin_View As DataView
        Dim lin_Row As DataRow
        ' Records whether a row was unmodified before renumbering, so that AcceptChanges can
        ' restore that state and renumbering alone does not leave the row Modified.
        Dim lbl_Unchanged As Boolean

        ' Set for every delete, even when no row needs a new number.
        _isDirty = True

        ' The view sorts by the same column it rewrites and takes only current rows, so deleted
        ' rows are skipped and the new numbers follow the existing order.
        lin_View = New DataView(lfn_GRD.SourceTable, TextTransformer.TransformAndIntern(""),
                                TextTransformer.TransformAndIntern("逡瑫"), DataViewRowState.CurrentRows)
        For lin_LoopCnt = 0 To lin_View.Count - 1
            lin_Row = lin_View(lin_LoopCnt).Row
            lbl_Unchanged = (lin_Row.RowState = DataRowState.Unchanged)
            ' The row's position in the sorted view plus one becomes its number, so view index 0
            ' gets 1.
            lin_Row(TextTransformer.TransformAndIntern("逡瑫")) = lin_LoopCnt + 1
            If lbl_Unchanged Then
                ' AcceptChanges is called only for rows that were Unchanged. Added or Modified
                ' rows keep their pending state.
                lin_Row.AcceptChanges()
            End If
        Next

        '新規行にカーソルがある場合
        If lfn_GRD.IsNewRow = True Then
            '行削除ボタン無効化
            btnLineDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Checks a cell value in any grid before it is committed, and the column's DataField chooses
    ''' which checks run. Each failed check shows a message and sets Cancel so the value is not
    ''' written, then sends a key to the grid. Exit Select skips the remaining checks of that
    ''' branch, and columns that match neither case pass unchecked.
    ''' </summary>
    Private Sub ValidateColumnUpdate(ByVal pfn_sender As Object, _
                        ByVal pfn_e As C1.Win.C1TrueDBGrid.BeforeColUpdateEventArgs) Handles _
                                                              GRD1.BeforeColUpdate, _
                                                              GRD2.BeforeColUpdate, _
                                                              GRD3.BeforeColUpdate, _
                                                              GRD4.BeforeColUpdate, _
                                                              GRD5.BeforeColUpdate, _
                                                              GRD6.BeforeColUpdate, _
                                                              GRD7.BeforeColUpdate, _
                                                              GRD8.BeforeColUpdate
        '---------------------------------------------------------------------------
        'グリッドラベル処理 BeforeColUpdate
        '---------------------------------------------------------------------------
        Dim lfn_GRD As UserControl.myC1TrueDBGrid = _
                CType(pfn_sender, UserControl.myC1TrueDBGrid)
        Dim res As DialogResult
        Dim lst_Work As String

        Dim lob_Dlist As UserControl.myC1TrueDBDropdown
        Dim lob_Cell As System.Drawing.Point
        Dim lst_Value As String
        Dim lin_SourceTable As DataTable
        Dim lob_Lview As DataView
        Dim lin_Index As Integer
        Dim lob_E As Exception

        ' The DataField of the edited column selects the branch below.
        lst_Work = CType(pfn_sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid) _
                        .Columns(pfn_e.ColIndex).DataField

        Select Case lst_Work

            '席数チェック
            Case TextTransformer.TransformAndIntern("摛袃嘌")
                ' First check for this field: when mfm on this grid returns False, the edit is
                ' cancelled and Escape is sent to back out of the cell.
                If mfm(lfn_GRD) = False Then
                    AppHelpers.ShowMessage(TextTransformer.TransformAndIntern("丩袏㉌"), MessageBoxIcon.Warning)
                    pfn_e.Cancel = True
                    KeyboardHelper.SendKey(Keys.Escape)
                    Exit Select

                End If

                ' The other column's value is read as an integer with 0 as the default. When
                ' IsKeyMissing returns True for it, the user must confirm, and No cancels the
                ' edit.
                If IsKeyMissing(AppHelpers.ToIntegerOrDefault( _
                                CType(pfn_sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid) _
                                .Columns(TextTransformer.TransformAndIntern("摝袅㊰㏾㓈")).Value, 0)) = True Then
                    res = AppHelpers.ShowYesNoMessageDefaultNo(TextTransformer.TransformAndIntern("丩袏㉌襔孶㕽㚨㞠㡏㥬㩝㮔㱣㵇㺈㼘နᄒሚጜ娕鲳⚁齺愫⥇⨎⭓Ᵽ匡⹀⾃끱䎖ቐ፠ᑊᕤᙖᝆ᠃"), _
                                                               MessageBoxIcon.Question)
                    If res = System.Windows.Forms.DialogResult.No Then
                        pfn_e.Cancel = True
                        KeyboardHelper.SendKey(Keys.Escape)
                        Exit Select

                    End If
                End If

            '行チェック
            Case TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")
                ' FindCellPosition gives the grid's slot in _grids, and the same slot in
                ' _dropdowns holds this grid's dropdown list.
                lob_Cell = FindCellPosition(lfn_GRD)
                lob_Dlist = _dropdowns(lob_Cell.X, lob_Cell.Y)

                ' _isReadOnly is True between DropDownOpen and DropDownClose. A dropdown still
                ' open when the cell is committed therefore gets its close handling run first,
                ' which restores the value items and ListField before the lookup below.
                If _isReadOnly Then
                    LoadDropdownValues(lob_Dlist, New System.EventArgs())
                End If

                lst_Value = AppHelpers.ToStringOrDefault(pfn_e.Column.DataColumn.Text, TextTransformer.TransformAndIntern(""))
                ' Works on a copy of the dropdown's table, so the sorted view and Find leave the
                ' dropdown's own table untouched.
                lin_SourceTable = lob_Dlist.SourceTable.Copy

                ' Sorted on ListField because DataView.Find searches the sort key, so the entered
                ' text is matched against the list's displayed values.
                lob_Lview = New DataView(lin_SourceTable, TextTransformer.TransformAndIntern(""), lob_Dlist.ListField, DataViewRowState.CurrentRows)

                ' The index stays -1 when Find throws, because the exception is swallowed, and the
                ' text is then treated as not in the list.
                lin_Index = -1
                Try
                    lin_Index = lob_Lview.Find(lst_Value)
                Catch lob_E
                End Try

                ' Empty text skips the list check, so a cleared cell passes here. Any non-empty
                ' text must match a list entry.
                If lst_Value.Length > 0 Then
                    If lin_Index < 0 Then
                        AppHelpers.ShowMessage(TextTransformer.TransformAndIntern("丩袏㉌襔孶㕽㚨㞠㡏㥬㩝㮔㱣㵇㺈㼘နᄒሚጜ娕鲳⚁齺愫⥇⨎⭓Ᵽ匡⹀⾃끱䎖ቐ፠ᑊᕤᙖᝆ᠃"), _
                                               MessageBoxIcon.Warning)

                        pfn_e.Cancel = True

                        ' Alt+Down is sent instead of Escape, the usual keystroke for opening a
                        ' dropdown, so the user can pick a listed entry.
                        KeyboardHelper.SendKey(Keys.Alt Or Keys.Down)

                        Exit Select

                    End If
                End If

                ' ValidateBeforeEdit refuses to start editing a cell that already holds
                ' _selectedTabIndex. Here the same value is refused as a new entry.
                If AppHelpers.ToIntegerOrDefault(pfn_e.Column.DataColumn.Value, 0) = _selectedTabIndex Then
                    AppHelpers.ShowMessage(TextTransformer.TransformAndIntern("凧簑尨㎈秱鏞䠺㝸㡊㦕㨒嫨焜匣迥膥" & ChrW(&H2063) & "棝擥⍲⑦䰁烳❡⡈⥺⩘⮑Ⰳ"), _
                                           MessageBoxIcon.Warning)
                    pfn_e.Cancel = True
                    KeyboardHelper.SendKey(Keys.Escape)
                    Exit Select

                End If

                '既存伝票チェック
                If IsCellKeyMissing(AppHelpers.ToIntegerOrDefault( _
                                CType(pfn_sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid) _
                                .Columns(TextTransformer.TransformAndIntern("摝袅㊰㏾㓈")).Value, 0), _
                        AppHelpers.ToIntegerOrDefault( _
                                CType(pfn_sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid) _
                                .Columns(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")).Value, 0), AppHelpers.ToIntegerOrDefault( _
                                CType(pfn_sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid) _
                                .Columns(TextTransformer.TransformAndIntern("摜袂儸儇")).Value, 0)) = False Then

                    ' Reached when IsCellKeyMissing returns False for the integer values of three
                    ' columns of the current row. The message includes the text the user entered.
                    AppHelpers.ShowMessage(TextTransformer.TransformAndIntern("") & pfn_e.Column.DataColumn.Text & _
                                           TextTransformer.TransformAndIntern("７ㅺ䵣瘳㑏㖕㙾㝓㢝㥊㪕㬒巨瀜倣軥麥Ⅳ毝日⑲╦企燳⡡⥈⩺⭘ⲑⴃ"), _
                                           MessageBoxIcon.Warning)

                    ' Cancelling keeps the old value, and Escape backs the cell out of edit mode.
                    pfn_e.Cancel = True
                    KeyboardHelper.SendKey(Keys.Escape)
                    Exit Select

                End If


                '時間(開始-終了)チェック
                If IsKeyMissing(AppHelpers.ToIntegerOrDefault( _
                        CType(pfn_sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid) _
                        .Columns(TextTransformer.TransformAndIntern("摝袅㊰㏾㓈")).Value, 0)) = True Then
                    ' A second IsKeyMissing confirmation in this branch, using the same column as
                    ' the first field's check. No cancels with Escape, and Yes lets the value
                    ' through.
                    res = AppHelpers.ShowYesNoMessageDefaultNo(TextTransformer.TransformAndIntern(""), MessageBoxIcon.Question)
                    If res = System.Windows.Forms.DialogResult.No Then
                        pfn_e.Cancel = True
                        KeyboardHelper.SendKey(Keys.Escape)
                        Exit Select

                    End If
                End If

        End Select

    End Sub
    ''' <summary>
    ''' Asks before a row is deleted from any grid. A row whose key column makes IsKeyMissing return
    ''' True is refused with a warning. Otherwise the user confirms a prompt that includes another
    ''' column of the row, and No cancels, so AfterDelete and CleanupBlankRows are not reached.
    ''' </summary>
    Private Sub ConfirmClose(ByVal pfn_sender As Object, ByVal pfn_e As System.ComponentModel.CancelEventArgs) Handles _
                                                              GRD1.BeforeDelete, _
                                                              GRD2.BeforeDelete, _
                                                              GRD3.BeforeDelete, _
                                                              GRD4.BeforeDelete, _
                                                              GRD5.BeforeDelete, _
                                                              GRD6.BeforeDelete, _
                                                              GRD7.BeforeDelete, _
                                                              GRD8.BeforeDelete
        '---------------------------------------------------------------------------
        'グリッドラベル処理 BeforeDelete
        '---------------------------------------------------------------------------
        Dim lfn_GRD As UserControl.myC1TrueDBGrid = _
                CType(pfn_sender, UserControl.myC1TrueDBGrid)

        Dim res As DialogResult
        If IsKeyMissing(AppHelpers.ToIntegerOrDefault( _
                CType(pfn_sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid) _
                .Columns(TextTransformer.TransformAndIntern("摝袅㊰㏾㓈")).Value, 0)) = True Then

            Dim lst_Msg As String
            lst_Msg = ""
            AppHelpers.ShowMessage(TextTransformer.TransformAndIntern(lst_Msg), MessageBoxIcon.Warning)
            ' Exit Sub skips the confirmation prompt once the delete has been refused.
            pfn_e.Cancel = True
            Exit Sub

        End If
        Dim strNo As String = AppHelpers.ToStringOrDefault(CType(pfn_sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid) _
                                .Columns(TextTransformer.TransformAndIntern("摛袃嘌")).Value, TextTransformer.TransformAndIntern(""))
        ' The prompt is built around the row's value read above, so the user sees which row is
        ' about to go.
        res = AppHelpers.ShowYesNoMessageDefaultNo(TextTransformer.TransformAndIntern("摜袂嘏̻") & strNo & TextTransformer.TransformAndIntern("") _
                            , MessageBoxIcon.Question)
        If res = System.Windows.Forms.DialogResult.No Then
            pfn_e.Cancel = True

        End If

    End Sub
    ''' <summary>
    ''' Clears _canClose when a cell edit ends in any grid. ValidateBeforeEdit sets it back to True
    ''' when an edit starts, so the flag follows the grid's edit cycle.
    ''' </summary>
    Private Sub MarkEditStarted(ByVal pfn_sender As Object, ByVal pfn_e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles GRD1.AfterColEdit, GRD2.AfterColEdit, _
                                                          GRD3.AfterColEdit, GRD4.AfterColEdit, _
                                                          GRD5.AfterColEdit, GRD6.AfterColEdit, _
                                                          GRD7.AfterColEdit, GRD8.AfterColEdit
        _canClose = False
    End Sub
    ''' <summary>
    ''' Runs before editing starts in any grid cell. For one column it refuses to start an edit when
    ''' the cell already holds _selectedTabIndex, cancelling and sending Escape.
    ''' </summary>
    Private Sub ValidateBeforeEdit(sender As Object, e As UserControl.myC1TrueDBGrid.BeforeColEditEventArgs) Handles _
                                        GRD1.BeforeColEdit, _
                                        GRD2.BeforeColEdit, _
                                        GRD3.BeforeColEdit, _
                                        GRD4.BeforeColEdit, _
                                        GRD5.BeforeColEdit, _
                                        GRD6.BeforeColEdit, _
                                        GRD7.BeforeColEdit, _
                                        GRD8.BeforeColEdit

        If e.Column.DataColumn.DataField = TextTransformer.TransformAndIntern("秔矪㊰㏾㓈") Then
            If AppHelpers.ToIntegerOrDefault(e.Column.DataColumn.Value, 0) = _selectedTabIndex Then
                AppHelpers.ShowMessage(TextTransformer.TransformAndIntern("処簖尩㎋称鏑䠻㝻㡋㦒㨓嫫焝匼迤膦" & ChrW(&H2062) & "棚擤⍦䴁珳♡❈⡺⥘⪑⬃"), _
                                       MessageBoxIcon.Warning)
                e.Cancel = True
                KeyboardHelper.SendKey(Keys.Escape)
            End If
        End If

        ' Reached whether or not the edit above was cancelled, so _canClose becomes True either
        ' way.
        _canClose = True

    End Sub
    ''' <summary>
    ''' Runs whenever the current row or column changes in any grid. For one column it may pass the
    ''' cursor on, and then it updates the line-delete button for the new position.
    ''' </summary>
    Private Sub UpdateDeleteButton(ByVal pfn_sender As Object, ByVal pfn_e As UserControl.myC1TrueDBGrid.RowColChangeEventArgs) Handles GRD1.RowColChange, GRD2.RowColChange, _
                                                          GRD3.RowColChange, GRD4.RowColChange, _
                                                          GRD5.RowColChange, GRD6.RowColChange, _
                                                          GRD7.RowColChange, GRD8.RowColChange
        '---------------------------------------------------------------------------
        'グリッドラベル処理 RowColChange
        '---------------------------------------------------------------------------
        Dim lfn_GRD As UserControl.myC1TrueDBGrid = _
                CType(pfn_sender, UserControl.myC1TrueDBGrid)

        Dim lst_Work As String
        ' Leaves early, without touching the button, when no column object is found for the
        ' current Col.
        If IsNothing(CType(lfn_GRD, UserControl.myC1TrueDBGrid).Columns(CType(lfn_GRD, UserControl.myC1TrueDBGrid).Col)) = True Then Exit Sub
        lst_Work = CType(lfn_GRD, UserControl.myC1TrueDBGrid).Columns(CType(lfn_GRD, UserControl.myC1TrueDBGrid).Col).DataField
        Select Case lst_Work

            Case TextTransformer.TransformAndIntern("亏桮偰圉")
                ' Reads another column of the current row as a Decimal with 0 as the default.
                Dim lbn_Time As Decimal = CType(AppHelpers.ToDecimalOrDefault(DirectCast(lfn_GRD, C1.Win.C1TrueDBGrid.C1TrueDBGrid)(CType(lfn_GRD, UserControl.myC1TrueDBGrid).Row, TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")), CDec(0)), Decimal)
                ' Values below 40100 or above 42200, including the default 0, hand the cursor to
                ' ReportHelpers.MoveToNextEditableCell, while both ends of the range stay. For
                ' example, 40100 stays on this cell and 39999 moves on.
                If lbn_Time < CDec(40100) _
                    OrElse lbn_Time > CDec(42200) Then
                    Call ReportHelpers.MoveToNextEditableCell(lfn_GRD)
                End If

        End Select

        '新規行以外にカーソルがある場合
        If CType(lfn_GRD, UserControl.myC1TrueDBGrid).IsNewRow = False Then
            '行削除ボタン有効化
            btnLineDelete.Enabled = True
        Else
            ' Same rule as the other handlers: the button is disabled on the new row and enabled
            ' elsewhere.
            btnLineDelete.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' FetchCellStyle handler for all grids. It passes the styling on, then sets the line-delete
    ''' button from the grid's new-row state, so the button is refreshed as cells are drawn as well
    ''' as on RowColChange.
    ''' </summary>
    Private Sub ApplyCellStyle(ByVal pfn_sender As Object, ByVal pfn_e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles _
                                                              GRD1.FetchCellStyle, _
                                                              GRD2.FetchCellStyle, _
                                                              GRD3.FetchCellStyle, _
                                                              GRD4.FetchCellStyle, _
                                                              GRD5.FetchCellStyle, _
                                                              GRD6.FetchCellStyle, _
                                                              GRD7.FetchCellStyle, _
                                                              GRD8.FetchCellStyle
        '---------------------------------------------------------------------------
        'グリッドラベル処理 FetchCellStyle
        '---------------------------------------------------------------------------
        Dim lfn_GRD As UserControl.myC1TrueDBGrid
        Call Me.ApplyCellStyle(CType(pfn_sender, UserControl.myC1TrueDBGrid), pfn_e)
        lfn_GRD = CType(pfn_sender, UserControl.myC1TrueDBGrid)
        '新規行以外にカーソルがある場合
        If CType(lfn_GRD, UserControl.myC1TrueDBGrid).IsNewRow = False Then
            '行削除ボタン有効化
            btnLineDelete.Enabled = True
        Else
            btnLineDelete.Enabled = False
        End If
        lfn_GRD = Nothing
    End Sub


    ''' <summary>
    ''' After a sort in any grid, passes the grid and the event's Condition string to SortGridRows.
    ''' </summary>
    Private Sub FilterGridRows(ByVal pfn_sender As Object, ByVal pfn_e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles _
                                                              GRD1.AfterSort, _
                                                              GRD2.AfterSort, _
                                                              GRD3.AfterSort, _
                                                              GRD4.AfterSort, _
                                                              GRD5.AfterSort, _
                                                              GRD6.AfterSort, _
                                                              GRD7.AfterSort, _
                                                              GRD8.AfterSort
        '---------------------------------------------------------------------------
        'グリッドラベル処理 AfterSort
        '---------------------------------------------------------------------------
        Dim lfn_GRD As UserControl.myC1TrueDBGrid = _
                CType(pfn_sender, UserControl.myC1TrueDBGrid)
        Call SortGridRows(lfn_GRD, pfn_e.Condition)

    End Sub

    ''' <summary>
    ''' When any of the five tab controls changes page, picks the grid now shown, focuses it and
    ''' updates the line-delete button. tabTab1 chooses the group, and tabTab2 to tabTab5 each
    ''' choose a page inside one group, matching the (X, Y) layout of _grids.
    ''' </summary>
    Private Sub SyncActiveGridFocus(ByVal pfn_sender As Object, ByVal pfn_e As System.EventArgs) Handles _
                                                              tabTab1.SelectedIndexChanged, _
                                                              tabTab2.SelectedIndexChanged, _
                                                              tabTab3.SelectedIndexChanged, _
                                                              tabTab4.SelectedIndexChanged, _
                                                              tabTab5.SelectedIndexChanged
        '---------------------------------------------------------------------------
        'タブグリッド制御 タブが変わった時に最後にカーソルがある位置に移動 
        '---------------------------------------------------------------------------
        Dim lob_GRD As UserControl.myC1TrueDBGrid

        ' A tab control with no selected page reports -1, which would be an invalid array index,
        ' so the handler returns.
        If tabTab1.SelectedIndex = -1 _
            Or tabTab2.SelectedIndex = -1 _
            Or tabTab3.SelectedIndex = -1 _
            Or tabTab4.SelectedIndex = -1 _
            Or tabTab5.SelectedIndex = -1 Then Exit Sub

        ' Example: tabTab1 on page 2 and tabTab4 on page 1 select _grids(2, 1), which
        ' InitializeForm set to GRD6. An outer index above 3 matches no Case and leaves lob_GRD as
        ' Nothing.
        Select Case tabTab1.SelectedIndex
            Case 0
                lob_GRD = _grids(tabTab1.SelectedIndex, tabTab2.SelectedIndex)
            Case 1
                lob_GRD = _grids(tabTab1.SelectedIndex, tabTab3.SelectedIndex)
            Case 2
                lob_GRD = _grids(tabTab1.SelectedIndex, tabTab4.SelectedIndex)
            Case 3
                lob_GRD = _grids(tabTab1.SelectedIndex, tabTab5.SelectedIndex)
        End Select

        With lob_GRD
            '最後にカーソルがあった位置にカーソルを移動させる
            If lob_GRD Is Nothing Then Exit Sub
            ' Focus moves to the grid, which keeps its own current cell, so the cursor returns to
            ' where it last was on that page.
            lob_GRD.Select()

            '新規行以外にカーソルがある場合
            If CType(lob_GRD, UserControl.myC1TrueDBGrid).IsNewRow = False Then
                '行削除ボタン有効化
                btnLineDelete.Enabled = True
            Else
                btnLineDelete.Enabled = False

            End If
        End With

    End Sub

    ''' <summary>
    ''' After a dropdown list is sorted, converts the sort field named in Condition into the field
    ''' to use, and passes it with the dropdown's slot to RenumberAndSort.
    ''' </summary>
    Private Sub ApplyDropdownFilter(ByVal pfn_sender As Object, ByVal pfn_e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles _
                                                              drpList1.AfterSort, _
                                                              drpList2.AfterSort, _
                                                              drpList3.AfterSort, _
                                                              drpList4.AfterSort, _
                                                              drpList5.AfterSort, _
                                                              drpList6.AfterSort, _
                                                              drpList7.AfterSort, _
                                                              drpList8.AfterSort
        '---------------------------------------------------------------------------
        'ドロップダウンソート終了後、オートコンプリートを有効にする 
        '---------------------------------------------------------------------------
        Dim lob_Loc As System.Drawing.Point
        Dim lfn_Dlist As UserControl.myC1TrueDBDropdown
        Dim lst_DataField As String = pfn_e.Condition

        ' Two specific sort fields are mapped to other field names, and any other Condition passes
        ' through unchanged.
        Select Case lst_DataField
            Case TextTransformer.TransformAndIntern("秔矪儹億倌")
                lst_DataField = TextTransformer.TransformAndIntern("秚矤儳儎ЫԦ翔燪㢰㧾㫈")
            Case TextTransformer.TransformAndIntern("秛矧儲儁個ԥـݦࡱॢ")
                lst_DataField = TextTransformer.TransformAndIntern("")
        End Select

        lfn_Dlist = CType(pfn_sender, UserControl.myC1TrueDBDropdown)

        lob_Loc = Me.FindCellPosition(lfn_Dlist)
        ' RenumberAndSort takes 1-based positions, so the 0-based slot from FindCellPosition is
        ' shifted. Slot (1, 0), drpList3, becomes (2, 1).
        Call RenumberAndSort(lst_DataField, lob_Loc.X + 1, lob_Loc.Y + 1)

    End Sub

    ''' <summary>
    ''' When a dropdown opens, moves its current row to the entry whose text matches the grid cell
    ''' and turns on autocomplete for the grid column. It sets _isReadOnly, which LoadDropdownValues
    ''' clears when the list closes.
    ''' </summary>
    Private Sub ConfigureDropdownColumns(ByVal pfn_sender As Object, ByVal pfn_e As System.EventArgs) Handles _
                                              drpList1.DropDownOpen, _
                                              drpList2.DropDownOpen, _
                                              drpList3.DropDownOpen, _
                                              drpList4.DropDownOpen, _
                                              drpList5.DropDownOpen, _
                                              drpList6.DropDownOpen, _
                                              drpList7.DropDownOpen, _
                                              drpList8.DropDownOpen
        '---------------------------------------------------------------------------
        'F4ボタン処理 ドロップダウンについて、以前に検索した項目にカーソルを移動する
        '---------------------------------------------------------------------------
        _isReadOnly = True

        Dim lob_Loc As System.Drawing.Point
        Dim lfn_Dlist As UserControl.myC1TrueDBDropdown
        Dim lfn_GRD As UserControl.myC1TrueDBGrid
        Dim lst_DataName As String
        Dim lst_ColDataName() As String

        Dim lin_ColCnt As Integer
        Dim lin_ItemCnt As Integer
        Dim lin_ItemStartNo As Integer
        Dim lin_ItemEndNo As Integer
        Dim lib_FindFlg As Boolean
        Dim lst_Text As String

        lfn_Dlist = CType(pfn_sender, UserControl.myC1TrueDBDropdown)

        lob_Loc = Me.FindCellPosition(lfn_Dlist)

        ' The grid in the same slot as the dropdown is the one being edited.
        lfn_GRD = _grids(lob_Loc.X, lob_Loc.Y)

        lst_DataName = lfn_GRD.Columns(lfn_GRD.Col).DataField

        lib_FindFlg = False

        ' The current text of the grid's current column is the value searched for.
        lst_Text = CType(lfn_GRD.Columns(lst_DataName).Text, String)

        ' Two candidate column names come from the dropdown's DataField by replacing the same
        ' fragment with two different strings. The first is searched before the second, and the
        ' second becomes the ListField afterwards.
        lst_ColDataName = New String() { _
            lfn_Dlist.DataField.Replace(TextTransformer.TransformAndIntern("グㇾ㋈"), TextTransformer.TransformAndIntern("同")), _
            lfn_Dlist.DataField.Replace(TextTransformer.TransformAndIntern("グㇾ㋈"), TextTransformer.TransformAndIntern(""))}

        ' Empty cell text skips the search and leaves lib_FindFlg False.
        If lst_Text.Length <> 0 Then
            For lin_ColCnt = 0 To lst_ColDataName.Length - 1

                '検索開始終了自動セット
                lin_ItemStartNo = 0
                ' Every row of the dropdown's source table is scanned. A table with no rows gives
                ' an end of -1, so the inner loop does not run.
                lin_ItemEndNo = CType(lfn_Dlist.SourceTable.Rows.Count - 1, Integer)

                For lin_ItemCnt = lin_ItemStartNo To lin_ItemEndNo

                    ' Setting Row moves the dropdown's current row, so after a match the list is
                    ' left on the matching entry.
                    CType(lfn_Dlist, C1.Win.C1TrueDBGrid.C1TrueDBDropdown).Row = lin_ItemCnt

                    If CType(lfn_Dlist, C1.Win.C1TrueDBGrid.C1TrueDBDropdown) _
                        .Columns(lst_ColDataName(lin_ColCnt)).Text = lst_Text Then

                        lib_FindFlg = True
                        Exit For

                    End If
                Next

                ' A match in the first candidate column ends the search before the second is
                ' tried.
                If lib_FindFlg = True Then Exit For
            Next
        End If

        '該当データがなかったときは先頭にポイントさせる
        If lib_FindFlg = False Then
            ' Setting Row to 0 and then -1 leaves the list with no current entry rather than on
            ' the row where the scan stopped.
            With CType(lfn_Dlist, C1.Win.C1TrueDBGrid.C1TrueDBDropdown)
                .Row = 0
                .Row = -1
            End With
        End If

        ' ListField switches to the second candidate name, and LoadDropdownValues switches it back
        ' to the first when the list closes.
        CType(lfn_Dlist, C1.Win.C1TrueDBGrid.C1TrueDBDropdown) _
                    .ListField = lst_ColDataName(1)

        '初期自動入力設定有効化
        lfn_GRD.Splits(0).DisplayColumns(lst_DataName).AutoComplete = True

    End Sub
    ''' <summary>
    ''' When a dropdown closes, clears _isReadOnly, turns autocomplete off for the grid column, and
    ''' restores the column's value items and the dropdown's ListField. It then writes the chosen
    ''' entry into the grid's edit box if the column value has changed. ValidateColumnUpdate also
    ''' calls it directly while a list is still open.
    ''' </summary>
    Private Sub LoadDropdownValues(ByVal pfn_sender As Object, ByVal pfn_e As System.EventArgs) Handles _
                                                              drpList1.DropDownClose, _
                                                              drpList2.DropDownClose, _
                                                              drpList3.DropDownClose, _
                                                              drpList4.DropDownClose, _
                                                              drpList5.DropDownClose, _
                                                              drpList6.DropDownClose, _
                                                              drpList7.DropDownClose, _
                                                              drpList8.DropDownClose
        _isReadOnly = False

        Dim lob_ValueItem() As C1.Win.C1TrueDBGrid.ValueItem
        Dim lob_Dlist As UserControl.myC1TrueDBDropdown
        Dim lob_Grd As UserControl.myC1TrueDBGrid
        Dim lin_So As Integer
        Dim lin_Ln As Integer
        Dim lfn_List As System.Drawing.Point
        Dim lob_Col As C1.Win.C1TrueDBGrid.C1DataColumn
        Dim lin_SourceTable As DataTable
        Dim lob_Lview As DataView
        Dim lst_FindItem As String
        Dim lin_Index As Integer
        Dim lob_Ex As Exception
        Dim lfn_Ctrl As Control
        Dim lfn_TmpCtrl As TextBox
        Dim lob_Vis As C1.Win.C1TrueDBGrid.ValueItemCollection

        lob_Dlist = CType(pfn_sender, UserControl.myC1TrueDBDropdown)

        lfn_List = Me.FindCellPosition(lob_Dlist)
        lob_Grd = _grids(lfn_List.X, lfn_List.Y)
        lob_Col = lob_Grd.Columns(lob_Grd.Col)
        '初期自動入力設定無効化
        lob_Grd.Splits(0).DisplayColumns(lob_Grd.Col).AutoComplete = False

        ' Each value item's Value and DisplayValue are copied into a new array before the
        ' collection is cleared, so the same items can be added back.
        lob_Vis = lob_Col.ValueItems.Values

        ' An empty collection gives ReDim with -1, which is a zero-length array, so the copy and
        ' re-add loops do nothing.
        ReDim lob_ValueItem(lob_Vis.Count - 1)

        For lin_So = 0 To lob_Vis.Count - 1
            lob_ValueItem(lin_So) = _
                New C1.Win.C1TrueDBGrid.ValueItem( _
                    lob_Vis(lin_So).Value, _
                    lob_Vis(lin_So).DisplayValue)
        Next

        '選択されたアイテムのテキストを取得
        lst_FindItem = AppHelpers.ToStringOrDefault(lob_Col.Value, TextTransformer.TransformAndIntern(""))

        ' ListField goes back to the first candidate name built in ConfigureDropdownColumns,
        ' undoing the switch made when the list opened.
        CType(lob_Dlist, C1.Win.C1TrueDBGrid.C1TrueDBDropdown).ListField = CType(lob_Dlist, C1.Win.C1TrueDBGrid.C1TrueDBDropdown) _
                                                                                .DataField.Replace(TextTransformer.TransformAndIntern("グㇾ㋈"), TextTransformer.TransformAndIntern("同"))

        ' The items are cleared and added back from the copy, so the collection ends with the same
        ' values in the same order.
        With lob_Col.ValueItems.Values
            .Clear()

            For lin_Ln = 0 To lob_ValueItem.Length - 1
                .Add(lob_ValueItem(lin_Ln))
            Next
        End With

        ' A copy of the dropdown's table, sorted by its DataField, lets Find locate the row whose
        ' key equals the column value captured before the items were rebuilt.
        lin_SourceTable = lob_Dlist.SourceTable.Copy
        lob_Lview = New DataView(lin_SourceTable, TextTransformer.TransformAndIntern(""), CType(lob_Dlist, C1.Win.C1TrueDBGrid.C1TrueDBDropdown).DataField, DataViewRowState.CurrentRows)

        ' The index stays -1 when Find throws, and then nothing is written back.
        lin_Index = -1
        Try
            lin_Index = lob_Lview.Find(lst_FindItem)
        Catch lob_Ex

        End Try

        If lin_Index >= 0 Then
            ' The grid's editor is updated only when the column value now differs from the
            ' captured one.
            If AppHelpers.ToStringOrDefault(lob_Col.Value, TextTransformer.TransformAndIntern("")) <> lst_FindItem Then

                ' Walks the grid's child controls. For each TextBox found, the captured value is
                ' restored in the column and the box's text is set to the matching row's ListField
                ' value.
                For Each lfn_Ctrl In lob_Grd.Controls

                    lfn_TmpCtrl = TryCast(lfn_Ctrl, TextBox)

                    If lfn_TmpCtrl IsNot Nothing Then
                        lob_Col.Value = CType(lst_FindItem, String)
                        lfn_Ctrl.Text = AppHelpers.ToStringOrDefault(lob_Lview(lin_Index)(CType(lob_Dlist, C1.Win.C1TrueDBGrid.C1TrueDBDropdown) _
                                                                            .ListField), TextTransformer.TransformAndIntern(""))
                        ' Puts the caret after the last character with nothing selected.
                        CType(lfn_Ctrl, TextBox).Select(lfn_Ctrl.Text.Length, 0)

                    End If
                Next
            End If
        End If

    End Sub


    ''' <summary>
    ''' Sets up the form once: titles and status text, the control arrays, InitializeGrids, the
    ''' starting tab chosen from the owner form, and every grid placed on its new row. The arrays
    ''' are filled before InitializeGrids runs and before the loop below reads them, and the
    ''' handlers that index them also depend on this.
    ''' </summary>
    Private Sub InitializeForm()
        '---------------------------------------------------------------------------
        'フォームのレイアウト処理を行う
        '---------------------------------------------------------------------------
        '▼Caption設定
        Me.Text = TextTransformer.TransformAndIntern("摜袂瑹逳")
        lblTitle.Text = TextTransformer.TransformAndIntern("摜袂瑹逳")
        Dim lin_Flg As Integer = 1
        ' lin_Flg is fixed at 1, so both titles always get their suffixes.
        If lin_Flg <> 0 Then
            Me.Text = Me.Text & TextTransformer.TransformAndIntern("#įȡ") & Now.ToString(TextTransformer.TransformAndIntern(""))
            lblTitle.Text = lblTitle.Text & TextTransformer.TransformAndIntern("""Ĭ") & 2016 & TextTransformer.TransformAndIntern("幷匄Ȭ")
        End If

        '▼共通処理
        Me.Icon = ReportHelpers.GetAppIcon(False)
        ' Pressing Enter on the form triggers btnOK.
        Me.AcceptButton = btnOK

        '▼画面を作成
        Me.Visible = True
        ' TabPage1 stays hidden while the grids are prepared and is shown again near the end of
        ' this method.
        Me.TabPage1.Visible = False

        '▼メッセージ
        ReportHelpers.SetLabelStatus(Me.HDR_MSG, TextTransformer.TransformAndIntern("誨躸䰮㍥㑘"), True)


        '//////////////////////////////////////////////////////
        '-----------↓独自スクリプトをここに記述-----------

        '//コントロールの配列セット
        _grids(0, 0) = Me.GRD1
        ' The first index is the outer tab page (0 to 3) and the second is the grid on that page
        ' (0 or 1). SyncActiveGridFocus reads the array the same way.
        _grids(0, 1) = Me.GRD2
        _grids(1, 0) = Me.GRD3
        _grids(1, 1) = Me.GRD4
        _grids(2, 0) = Me.GRD5
        _grids(2, 1) = Me.GRD6
        _grids(3, 0) = Me.GRD7
        _grids(3, 1) = Me.GRD8

        '//コントロールの配列セット
        _dropdowns(0, 0) = Me.drpList1
        ' _dropdowns uses the same slots, so drpListN pairs with GRDN.
        _dropdowns(0, 1) = Me.drpList2
        _dropdowns(1, 0) = Me.drpList3
        _dropdowns(1, 1) = Me.drpList4
        _dropdowns(2, 0) = Me.drpList5
        _dropdowns(2, 1) = Me.drpList6
        _dropdowns(3, 0) = Me.drpList7
        _dropdowns(3, 1) = Me.drpList8

        '//マスタ関連初期設定
        Call InitializeGrids()

        ' With no owner, or an owner whose Name does not match, GRD1 gets focus.
        If Me.Owner IsNot Nothing Then

            If Me.Owner.Name = TextTransformer.TransformAndIntern("") Then
                With CType(Me.Owner, LedgerForm)

                    ' UseTyohyo values 1 to 4 select TabPage1 to TabPage4 and focus the first grid
                    ' on that page (GRD1, GRD3, GRD5, GRD7). Any other value changes neither tab
                    ' nor focus here.
                    Select Case .UseTyohyo

                        Case 1
                            Me.tabTab1.SelectedTab = Me.TabPage1
                            Me.GRD1.Select()

                        Case 2
                            Me.tabTab1.SelectedTab = Me.TabPage2
                            Me.GRD3.Select()

                        Case 3
                            Me.tabTab1.SelectedTab = Me.TabPage3
                            Me.GRD5.Select()

                        Case 4
                            Me.tabTab1.SelectedTab = Me.TabPage4
                            Me.GRD7.Select()

                    End Select

                End With

            Else
                Me.GRD1.Select()

            End If

        Else
            Me.GRD1.Select()

        End If

        '//グリッドの一覧を表示する
        Dim lg_Row As Integer
        Dim lg_Col As Integer
        Dim lob_Grid As UserControl.myC1TrueDBGrid

        ' All eight slots are visited, and each grid is placed on its new row at column 0, so
        ' entry starts on a blank line.
        For lg_Row = 0 To _grids.GetLength(0) - 1

            For lg_Col = 0 To _grids.GetLength(1) - 1

                lob_Grid = _grids(lg_Row, lg_Col)
                lob_Grid.Row = lob_Grid.NewRowNo
                lob_Grid.Col = 0
                lob_Grid = Nothing

            Next

        Next

        '//テーブル設定タブを表示
        Me.TabPage1.Visible = True

        '-----------↑独自スクリプトをここに記述-----------
        '//////////////////////////////////////////////////////

        '//項目初期化
        ReportHelpers.SetLabelStatus(Me.HDR_MSG, TextTransformer.TransformAndIntern(""), False)

    End Sub

End Class
