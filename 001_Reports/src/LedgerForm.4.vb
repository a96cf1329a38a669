' Edit handling for the ledger grid: after a cell edit, fills defaults on new rows, looks up
' account details from two dropdown tables, and keeps the two amount columns and the 1/2 indicator
' column consistent with the looked-up codes. When the row's date changes, it moves the row into
' the new date's group and shifts the per-group counters of the old and new groups. After a row is
' deleted, it renumbers the rows and refreshes the footer totals. Both handlers set _isDirty.
' _currentDate carries the last date entered into later rows.
Imports C1.Win.C1TrueDBGrid

Partial Public Class LedgerForm
    Inherits System.Windows.Forms.Form

#Region " メンバー変数 "

#End Region

    Private Sub OnGridColumnChanged(ByVal sender As Object, ByVal e As UserControl.myC1TrueDBGrid.ColEventArgs) Handles DataGrid.AfterColUpdate
        Dim dt1, btn売上日付 As Date

        ' Any edit marks the form dirty, even if the resulting values end up unchanged.
        _isDirty = True
        ' The edited value is passed through AppHelpers.ValueOrDbNull before anything reads it, so
        ' every IsDBNull test below sees the normalized value rather than the raw cell.
        DataGrid.Columns(e.ColIndex).Value = AppHelpers.ValueOrDbNull(DataGrid.Columns(e.ColIndex).Value)

        ' A row whose key column is still null is treated as new. The key comes from
        ' ReportHelpers.InsertWithTransaction with the default tax category, and a companion
        ' column is reset to 0.
        If IsDBNull(DataGrid.Columns(TextTransformer.TransformAndIntern("伙硫睨僶")).Value) Then
            DataGrid.Columns(TextTransformer.TransformAndIntern("伙硫睨僶")).Value = ReportHelpers.InsertWithTransaction(CByte(AppConstants.DefaultTaxCategory))
            DataGrid.Columns(TextTransformer.TransformAndIntern("挩柺䴙穫圸圇")).Value = 0
        End If
        ' A new row's date is taken from _currentDate and mirrored into the second date column, so
        ' the date comparison at the end of this handler sees matching dates for a fresh row.
        If IsDBNull(DataGrid.Columns(TextTransformer.TransformAndIntern("兣厞眬嵷挊惤")).Value) Then
            DataGrid.Columns(TextTransformer.TransformAndIntern("兣厞眬嵷挊惤")).Value = _currentDate
            DataGrid.Columns(TextTransformer.TransformAndIntern("幷昊柤")).Value = _currentDate
        End If

        ' Only the edited column's branch runs. Columns not listed fall through to the date check
        ' below.
        Select Case DataGrid.Columns(e.ColIndex).DataField
            Case TextTransformer.TransformAndIntern("摝袅㊰㏾㓈")
                '貼り付け時の文字を検索
                Dim drs As DataRow() = Me.DescriptionDropdown.SourceTable.Select(String.Format("科目名 ='{0}' And 法人CD ={1}", Replace(DataGrid.Columns(e.ColIndex).Text, "'", "''"), _displayMode.StyleAlignment))

                'レコードがある場合
                If drs.Length > 0 Then
                    ' On a match, the cell is replaced by the stored value from the first matching
                    ' row. Only drs(0) is used if several rows match.
                    DataGrid.Columns(e.ColIndex).Value = drs(0)(TextTransformer.TransformAndIntern("摝袅㊰㏾㓈"))
                End If

                ' With no value, the two dependent columns are cleared.
                If IsDBNull(DataGrid.Columns(e.ColIndex).Value) Then
                    DataGrid.Columns(TextTransformer.TransformAndIntern("摜袂嘏̳")).Value = DBNull.Value
                    DataGrid.Columns(TextTransformer.TransformAndIntern("摜袂儸儇")).Value = DBNull.Value
                Else
                    ' The lookup is repeated with the normalized value, and five columns are
                    ' copied from the matched row. Two of them are read from differently named
                    ' source columns.
                    drs = DescriptionDropdown.SourceTable.Select(String.Format("科目名 ='{0}' And 法人CD ={1}", Replace(Convert.ToString(DataGrid.Columns(e.ColIndex).Value), "'", "''"), _displayMode.StyleAlignment))

                    'レコードがある場合
                    If drs.Length > 0 Then
                        DataGrid.Columns(TextTransformer.TransformAndIntern("摜袂嘏̳")).Value = drs(0)(TextTransformer.TransformAndIntern("摛袃嘌"))
                        DataGrid.Columns(TextTransformer.TransformAndIntern("摜袂儸儇")).Value = drs(0)(TextTransformer.TransformAndIntern("摜袂儸儇"))
                        DataGrid.Columns(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")).Value = drs(0)(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈"))
                        DataGrid.Columns(TextTransformer.TransformAndIntern("秕短嘏̳")).Value = drs(0)(TextTransformer.TransformAndIntern("秒矬嘌"))
                        DataGrid.Columns(TextTransformer.TransformAndIntern("秕短儸儇")).Value = drs(0)(TextTransformer.TransformAndIntern("秕短儸儇"))
                    End If

                End If

                ' The same StyleAlignment value used in the filter is stored on the row.
                DataGrid.Columns(TextTransformer.TransformAndIntern("佻琫就穩")).Value = _displayMode.StyleAlignment

                ' The copied code decides the indicator (a null code counts as 0). Codes 1 and 2
                ' set the indicator to 1 or 2. The nested ValueOrFallback calls combine both
                ' amounts into the kept column with 0 as the last fallback, and the other column
                ' is cleared, so only one amount column holds a value.
                Select Case AppHelpers.ToIntegerOrDefault(DataGrid.Columns(TextTransformer.TransformAndIntern("摜袂儸儇")).Value, 0)
                    Case 1
                        DataGrid.Columns(TextTransformer.TransformAndIntern("釕饎儸儇")).Value = 1
                        DataGrid.Columns(TextTransformer.TransformAndIntern("內郐")).Value = AppHelpers.ValueOrFallback(AppHelpers.ValueOrFallback(DataGrid.Columns(TextTransformer.TransformAndIntern("內郐")).Value, DataGrid.Columns(TextTransformer.TransformAndIntern("凸郐")).Value), 0)
                        DataGrid.Columns(TextTransformer.TransformAndIntern("凸郐")).Value = DBNull.Value
                    Case 2
                        DataGrid.Columns(TextTransformer.TransformAndIntern("釕饎儸儇")).Value = 2
                        DataGrid.Columns(TextTransformer.TransformAndIntern("凸郐")).Value = AppHelpers.ValueOrFallback(AppHelpers.ValueOrFallback(DataGrid.Columns(TextTransformer.TransformAndIntern("凸郐")).Value, DataGrid.Columns(TextTransformer.TransformAndIntern("內郐")).Value), 0)
                        DataGrid.Columns(TextTransformer.TransformAndIntern("內郐")).Value = DBNull.Value
                    ' Without code 1 or 2, the second code column decides the indicator. 3 maps to
                    ' 1, 4 maps to 2, and anything else clears it. The amounts are left as they
                    ' are in this case.
                    Case Else
                        Select Case AppHelpers.ToIntegerOrDefault(DataGrid.Columns(TextTransformer.TransformAndIntern("秕短儸儇")).Value, 0)
                            Case 3
                                DataGrid.Columns(TextTransformer.TransformAndIntern("釕饎儸儇")).Value = 1
                            Case 4
                                DataGrid.Columns(TextTransformer.TransformAndIntern("釕饎儸儇")).Value = 2
                            Case Else
                                DataGrid.Columns(TextTransformer.TransformAndIntern("釕饎儸儇")).Value = DBNull.Value
                        End Select
                End Select
            Case TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")
                If IsDBNull(DataGrid.Columns(e.ColIndex).Value) Then
                    DataGrid.Columns(TextTransformer.TransformAndIntern("秕短嘏̳")).Value = DBNull.Value
                    DataGrid.Columns(TextTransformer.TransformAndIntern("秕短儸儇")).Value = DBNull.Value
                Else
                    ' This dropdown is searched by 科目名 alone, without the 法人CD condition used for
                    ' the other lookup.
                    Dim drs As DataRow() = Me.drpKamoku.SourceTable.Select(String.Format("科目名 ='{0}'", Replace(Convert.ToString(DataGrid.Columns(e.ColIndex).Value), "'", "''")))

                    'レコードがある場合
                    If drs.Length > 0 Then
                        DataGrid.Columns(TextTransformer.TransformAndIntern("秕短嘏̳")).Value = drs(0)(TextTransformer.TransformAndIntern("秒矬嘌"))
                        DataGrid.Columns(TextTransformer.TransformAndIntern("秕短儸儇")).Value = drs(0)(TextTransformer.TransformAndIntern("秕短儸儇"))
                    End If
                End If
                ' Choosing from this dropdown clears the other lookup column and its two
                ' dependents, so the two lookups are mutually exclusive on a row. A flag column is
                ' also reset to False.
                DataGrid.Columns(TextTransformer.TransformAndIntern("摝袅㊰㏾㓈")).Value = DBNull.Value
                DataGrid.Columns(TextTransformer.TransformAndIntern("摜袂嘏̳")).Value = DBNull.Value
                DataGrid.Columns(TextTransformer.TransformAndIntern("摜袂儸儇")).Value = DBNull.Value
                DataGrid.Columns(TextTransformer.TransformAndIntern("佻琫就穩")).Value = _displayMode.StyleAlignment
                DataGrid.Columns(TextTransformer.TransformAndIntern("仓強筫剧嚚")).Value = False

                ' Codes 3 and 4 move the amount into the first or second amount column and set the
                ' indicator to 1 or 2, mirroring the 1/2 handling above.
                Select Case AppHelpers.ToIntegerOrDefault(DataGrid.Columns(TextTransformer.TransformAndIntern("秕短儸儇")).Value, 0)
                    Case 3
                        DataGrid.Columns(TextTransformer.TransformAndIntern("釕饎儸儇")).Value = 1
                        DataGrid.Columns(TextTransformer.TransformAndIntern("內郐")).Value = AppHelpers.ValueOrFallback(AppHelpers.ValueOrFallback(DataGrid.Columns(TextTransformer.TransformAndIntern("內郐")).Value, DataGrid.Columns(TextTransformer.TransformAndIntern("凸郐")).Value), 0)
                        DataGrid.Columns(TextTransformer.TransformAndIntern("凸郐")).Value = DBNull.Value
                    Case 4
                        DataGrid.Columns(TextTransformer.TransformAndIntern("釕饎儸儇")).Value = 2
                        DataGrid.Columns(TextTransformer.TransformAndIntern("凸郐")).Value = AppHelpers.ValueOrFallback(AppHelpers.ValueOrFallback(DataGrid.Columns(TextTransformer.TransformAndIntern("凸郐")).Value, DataGrid.Columns(TextTransformer.TransformAndIntern("內郐")).Value), 0)
                        DataGrid.Columns(TextTransformer.TransformAndIntern("內郐")).Value = DBNull.Value
                    ' With no recognised code, the indicator is cleared and the amount is combined
                    ' into whichever column currently holds it. If the second column is null, the
                    ' first keeps it; otherwise the second does.
                    Case Else
                        DataGrid.Columns(TextTransformer.TransformAndIntern("釕饎儸儇")).Value = DBNull.Value
                        If IsDBNull(DataGrid.Columns(TextTransformer.TransformAndIntern("凸郐")).Value) Then
                            DataGrid.Columns(TextTransformer.TransformAndIntern("內郐")).Value = AppHelpers.ValueOrFallback(AppHelpers.ValueOrFallback(DataGrid.Columns(TextTransformer.TransformAndIntern("內郐")).Value, DataGrid.Columns(TextTransformer.TransformAndIntern("凸郐")).Value), 0)
                            DataGrid.Columns(TextTransformer.TransformAndIntern("凸郐")).Value = DBNull.Value
                        Else
                            DataGrid.Columns(TextTransformer.TransformAndIntern("凸郐")).Value = AppHelpers.ValueOrFallback(AppHelpers.ValueOrFallback(DataGrid.Columns(TextTransformer.TransformAndIntern("內郐")).Value, DataGrid.Columns(TextTransformer.TransformAndIntern("凸郐")).Value), 0)
                            DataGrid.Columns(TextTransformer.TransformAndIntern("內郐")).Value = DBNull.Value
                        End If
                End Select
            Case TextTransformer.TransformAndIntern("兣厞眬嵷挊惤")
                ' The edited date becomes the default for rows started later and is mirrored into
                ' the second date column. The mismatch check below then compares the stored date
                ' with this new value.
                _currentDate = CDate(DataGrid.Columns(TextTransformer.TransformAndIntern("兣厞眬嵷挊惤")).Value)
                DataGrid.Columns(TextTransformer.TransformAndIntern("幷昊柤")).Value = _currentDate
            Case TextTransformer.TransformAndIntern("內郐")
                ' The entered amount is rounded with AppHelpers.RoundNumber(…, 0, 1), and the
                ' opposite amount column is cleared, so an amount lives in only one column.
                DataGrid.Columns(TextTransformer.TransformAndIntern("內郐")).Value = AppHelpers.RoundNumber(DataGrid.Columns(TextTransformer.TransformAndIntern("內郐")).Value, 0, 1)
                DataGrid.Columns(TextTransformer.TransformAndIntern("凸郐")).Value = DBNull.Value
                ' When the first lookup is empty and the second code is neither 3 nor 4, a zero or
                ' null amount also clears the indicator. Codes 3 and 4 keep it.
                If IsDBNull(DataGrid.Columns(TextTransformer.TransformAndIntern("摝袅㊰㏾㓈")).Value) Then
                    Select Case AppHelpers.ToIntegerOrDefault(DataGrid.Columns(TextTransformer.TransformAndIntern("秕短儸儇")).Value, 0)
                        Case 3, 4
                        Case Else
                            If AppHelpers.ToDecimalOrDefault(DataGrid.Columns(TextTransformer.TransformAndIntern("內郐")).Value, 0D) = 0D Then
                                DataGrid.Columns(TextTransformer.TransformAndIntern("釕饎儸儇")).Value = DBNull.Value
                            End If
                    End Select
                End If
            Case TextTransformer.TransformAndIntern("凸郐")
                ' This is the same rule as the first amount column, with the two columns' roles
                ' swapped.
                DataGrid.Columns(TextTransformer.TransformAndIntern("凸郐")).Value = AppHelpers.RoundNumber(DataGrid.Columns(TextTransformer.TransformAndIntern("凸郐")).Value, 0, 1)
                DataGrid.Columns(TextTransformer.TransformAndIntern("內郐")).Value = DBNull.Value
                If IsDBNull(DataGrid.Columns(TextTransformer.TransformAndIntern("摝袅㊰㏾㓈")).Value) Then
                    Select Case AppHelpers.ToIntegerOrDefault(DataGrid.Columns(TextTransformer.TransformAndIntern("秕短儸儇")).Value, 0)
                        Case 3, 4
                        Case Else
                            If AppHelpers.ToDecimalOrDefault(DataGrid.Columns(TextTransformer.TransformAndIntern("凸郐")).Value, 0D) = 0D Then
                                DataGrid.Columns(TextTransformer.TransformAndIntern("釕饎儸儇")).Value = DBNull.Value
                            End If
                    End Select
                End If
        End Select

        ' The stored date and the mirrored date differ only after the date was edited, which
        ' triggers moving the row between date groups.
        dt1 = CDate(DataGrid.Columns(TextTransformer.TransformAndIntern("W彷攊曤")).Value)
        btn売上日付 = CDate(DataGrid.Columns(TextTransformer.TransformAndIntern("幷昊柤")).Value)
        If dt1 <> btn売上日付 Then
            ' The stored date is nulled and UpdateData pushes pending grid edits to the data, so
            ' the views built below see this row outside both groups.
            DataGrid.Columns(TextTransformer.TransformAndIntern("W彷攊曤")).Value = DBNull.Value
            DataGrid.UpdateData()

            Dim intDenNO As Integer = AppHelpers.ToIntegerOrDefault(DataGrid.Columns(TextTransformer.TransformAndIntern("逡瑫")).Value, 0)
            Dim LIntGyono As Integer = AppHelpers.ToIntegerOrDefault(DataGrid.Columns(TextTransformer.TransformAndIntern("严ㅱ騇")).Value, 0)
            Dim dt_filter As String
            dt_filter = dt1.ToString("") & "" & intDenNO
            ' Rows in the old date's group with the same number have their counter decreased by 1,
            ' closing the gap the moved row leaves.
            Dim dtjc As New DataView(_dataSet.Tables(0), dt_filter, "", DataViewRowState.CurrentRows)
            Dim ikj As Integer
            For ikj = 0 To dtjc.Count - 1
                dtjc.Item(ikj).Item(TextTransformer.TransformAndIntern("严ㅱ騇")) = AppHelpers.ToIntegerOrDefault(dtjc.Item(ikj).Item(TextTransformer.TransformAndIntern("严ㅱ騇")), 0) - 1
            Next

            dt_filter = btn売上日付.ToString("") & "" & intDenNO
            ' The row's new counter is one more than the value computed over the new date's group.
            ' When the result is null, ToIntegerOrDefault gives 0, so the counter becomes 1.
            LIntGyono = AppHelpers.ToIntegerOrDefault(_dataSet.Tables(0).Compute("", dt_filter), 0) + 1
            dt_filter = btn売上日付.ToString("") & "" & intDenNO
            ' Rows already in the new date's group have their counter increased by 1 before the
            ' moved row is placed.
            dtjc = New DataView(_dataSet.Tables(0), dt_filter, "", DataViewRowState.CurrentRows)
            Dim i As Integer
            For i = 0 To dtjc.Count - 1
                dtjc.Item(i).Item(TextTransformer.TransformAndIntern("严ㅱ騇")) = AppHelpers.ToIntegerOrDefault(dtjc.Item(i).Item(TextTransformer.TransformAndIntern("严ㅱ騇")), 0) + 1
            Next

            ' Restoring the stored date to the new date ends the mismatch, so a later edit does
            ' not move the row again.
            DataGrid.Columns(TextTransformer.TransformAndIntern("W彷攊曤")).Value = btn売上日付
            DataGrid.Columns(TextTransformer.TransformAndIntern("严ㅱ騇")).Value = LIntGyono
        End If
    End Sub

    Private Sub RenumberRows(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid.AfterDelete
        _isDirty = True
        ' The selected rows are sorted by the number column and renumbered consecutively from 1.
        ' For example, 1, 2, 4 become 1, 2, 3 after row 3 is deleted.
        Dim dtjc As DataRow() = DataGrid.SourceTable.Select("", TextTransformer.TransformAndIntern("逡瑫"))
        Dim i As Integer
        For i = 0 To dtjc.Length - 1
            dtjc(i).Item(TextTransformer.TransformAndIntern("逡瑫")) = i + 1
        Next

        ' Focus returns to the grid at column 3. Raising RaiseRowColChange lets row/column change
        ' handling run for the new position, and the footer totals are then recalculated without
        ' the deleted row.
        DataGrid.Select()
        DataGrid.Col = 3
        DataGrid.RaiseRowColChange()
        UpdateFooterTotals(DataGrid)
    End Sub

End Class
