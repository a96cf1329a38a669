' Handles the grid and dropdown events of a monthly ledger form and loads its data. A row delete
' is blocked for rows whose adopted-key cell passes CanSelectRow, then confirmed with the user,
' and the number column of matching rows in the shared _dataSet is lowered by one. When the cursor
' reaches the new-row line, it gets a default date and numbers from helper methods, and each row
' or column change switches the line buttons. The account dropdown swaps its list field when it
' opens and closes, so it can search from the start of the text and then restore the chosen item.
' InitializeView fills the month list before RefreshMonth runs, and InitializeData loads the
' dropdowns before LoadData binds the table and stores the adapter and data set that
' ConfirmDeleteRow later filters.
Imports System.Data.OleDb

Partial Public Class MonthlyLedgerForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs before the grid deletes a row; setting e.Cancel keeps the row, and each cancel path
    ''' exits at once so no later step runs.
    ''' </summary>
    Private Sub ConfirmDeleteRow(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DataGrid.BeforeDelete

        '大口又は小片採用済　事業所は削除不可
        If CanSelectRow(AppHelpers.ToIntegerOrDefault(DataGrid.Columns(StringDecoder.Decode("伙硫睨僶")).Value, 0)) Then
            AppHelpers.ShowMessage("既に収支区分が採用されている明細は削除できません。", MessageBoxIcon.Exclamation)
            e.Cancel = True
            Exit Sub
        End If

        '既に入金はされているかもしれないが、請求計画を削除する前に確認する
        Dim tyu As String = ""
        Dim jiA As String = ""
        Dim jiB As String = ""
        Dim tukisyu As Decimal

        ' Empty cells become the default text, so the message still builds for a partly filled
        ' row.
        tyu = AppHelpers.ToStringOrDefault(DataGrid.Columns(StringDecoder.Decode("兣厞眬嵷挊惤")).Value, StringDecoder.Decode(""))
        jiA = AppHelpers.ToStringOrDefault(DataGrid.Columns(StringDecoder.Decode("倚撽篒痬倌")).Value, StringDecoder.Decode(""))
        jiB = AppHelpers.ToStringOrDefault(DataGrid.Columns(StringDecoder.Decode("貽撽篒痬倌")).Value, StringDecoder.Decode(""))
        tukisyu = AppHelpers.ToDecimalOrDefault(DataGrid.Columns(StringDecoder.Decode("釓饌")).Value, 0)

        ' The dialog defaults to No, so pressing Enter keeps the row.
        Dim dr As DialogResult = AppHelpers.ShowYesNoMessageDefaultNo(StringDecoder.Decode("旡俛ȸ㌍") & tyu & StringDecoder.Decode("「") & StringDecoder.Decode("") &
                   StringDecoder.Decode("倛撺ȸ㌍") & jiA & StringDecoder.Decode("「") & StringDecoder.Decode("") &
                   StringDecoder.Decode("貼撺ȸ㌍") & jiB & StringDecoder.Decode("「") & StringDecoder.Decode("") &
                   StringDecoder.Decode("釕饎ȸ㌍") & tukisyu.ToString() & StringDecoder.Decode("「") & StringDecoder.Decode("") &
                   "請求済の場合があります、削除しますか？", MessageBoxIcon.Question)
        If dr = DialogResult.No Then
            e.Cancel = True
            Exit Sub
        End If


        ' The filter combines the current row's formatted date with its number column; the date
        ' cell must hold a value, since CDate is applied to it directly.
        Dim strFilter As String = StringDecoder.Decode("") & CDate(DataGrid.Columns(StringDecoder.Decode("W彷攊曤")).Value).ToString(StringDecoder.Decode("")) &
                                                   StringDecoder.Decode("") & AppHelpers.ToIntegerOrDefault(DataGrid.Columns(StringDecoder.Decode("严ㅱ騇")).Value, 0)

        ' The view covers unchanged, added and modified rows, so rows already marked deleted in
        ' the table are left out; the flags are distinct bits, so adding them equals combining
        ' them with Or.
        Dim dv As New DataView(_dataSet.Tables(0), strFilter, StringDecoder.Decode(""), DataViewRowState.Unchanged + DataViewRowState.Added + DataViewRowState.ModifiedCurrent)

        'データテーブル通番を減らす
        For i As Integer = dv.Count - 1 To 0 Step -1
            dv(i)(StringDecoder.Decode("严ㅱ騇")) = AppHelpers.ToIntegerOrDefault(dv(i)(StringDecoder.Decode("严ㅱ騇")), 0) - 1
        Next i
    End Sub
    ''' <summary>
    ''' If no valid month is selected, the insert is cancelled and an Escape key press is sent to
    ''' back out of the new row.
    ''' </summary>
    Private Sub GuardGridExit(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.CancelEventArgs) Handles DataGrid.BeforeInsert

        If Not ValidateMonthSelection() Then
            ResetMessage()

            e.Cancel = True

            KeyboardHelper.SendKey(Keys.Escape)
        End If
    End Sub
    Private Sub OnColumnSelected(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles DataGrid.ButtonClick

        ' The cell button and an unmodified F1 press both open the same editor for the current
        ' column.
        EditCell(e.ColIndex)
    End Sub
    Private Sub OnHelpKeyPressed(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGrid.KeyDown

        If e.Alt = False And e.Control = False And e.Shift = False And e.KeyCode = Keys.F1 Then

            Me.EditCell(DataGrid.Col)
        End If

    End Sub

    Private Sub OnRowColChanged(ByVal sender As Object, ByVal e As UserControl.myC1TrueDBGrid.RowColChangeEventArgs) Handles DataGrid.RowColChange

        With DataGrid

            ' On the new-row line with a valid month, the defaults are written, and UpdateData
            ' commits them so the row exists in the bound table.
            If .IsNewRow = True AndAlso ValidateMonthSelection() Then

                With DataGrid.Columns

                    .Item(StringDecoder.Decode("W彷攊曤")).Value = _fiscalStart
                    DataGrid.Columns(StringDecoder.Decode("逡瑫")).Value = NextSequenceNumber()  '通番
                    ' Numbering follows the default date in _fiscalStart, while the sequence
                    ' column comes from NextSequenceNumber.
                    DataGrid.Columns(StringDecoder.Decode("严ㅱ騇")).Value = NextNumberForDate(_fiscalStart)
                    DataGrid.Columns(StringDecoder.Decode("兣厞眬嵷挊惤")).Value = _monthStart

                    DataGrid.Columns(StringDecoder.Decode("幷昊柤")).Value = _monthStart
                    DataGrid.UpdateData()
                End With
            End If


            ' Delete, insert and copy need an existing row; copy is also enabled only when the
            ' adopted-key cell is not DBNull.
            If .IsNewRow = True Then
                btnLineDelete.Enabled = False
                btnLineInsert.Enabled = False
                btnLineCopy.Enabled = False
            Else
                btnLineDelete.Enabled = True
                btnLineInsert.Enabled = True
                btnLineCopy.Enabled = Not IsDBNull(DataGrid(.Row, StringDecoder.Decode("伙硫睨僶")))  '採用済は可
            End If

            ' Move up and move down are enabled only when NextNumberForRow finds a neighbouring
            ' number, since 0 means there is none in that direction.
            If .IsNewRow = True Then
                btnLineUp.Enabled = False
            Else
                btnLineUp.Enabled = NextNumberForRow(True) <> 0
            End If
            If .IsNewRow = True Then
                btnLineDown.Enabled = False
            Else
                btnLineDown.Enabled = NextNumberForRow(False) <> 0
            End If

            UpdateHeaderMessage(DataGrid)

            ' Clears any selection total left by UpdateSelectionStatus.
            SttsBarPanel1.Text = String.Empty

        End With
    End Sub
    Private Sub OnColumnEditEnded(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles DataGrid.AfterColEdit

        ' _isColumnEditing is true only between BeforeColEdit and AfterColEdit.
        _isColumnEditing = False
    End Sub
    Private Sub OnBeforeColEdit(ByVal sender As Object, ByVal e As UserControl.myC1TrueDBGrid.BeforeColEditEventArgs) Handles DataGrid.BeforeColEdit

        _isColumnEditing = True
    End Sub
    Private Sub OnFetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles DataGrid.FetchCellStyle

        ApplyDayCellStyle(DataGrid, e)
    End Sub
    Private Sub OnColumnResized(ByVal sender As Object, ByVal e As UserControl.myC1TrueDBGrid.ColResizeEventArgs) Handles DataGrid.ColResize

        SaveColumnSettings(e.Column.DataColumn.DataField)
    End Sub
    ''' <summary>
    ''' Builds a status text with a caption and a total for each selected column; only the column
    ''' matched in the Select Case is summed, and the others jump to Next_col.
    ''' </summary>
    Private Sub UpdateSelectionStatus(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.CancelEventArgs) Handles DataGrid.SelChange

        Dim strMsg As String = Nothing
        With DataGrid

            For Each col As C1.Win.C1TrueDBGrid.C1DataColumn In .SelectedCols

                Dim gokei As Decimal = 0
                Select Case col.DataField
                    Case StringDecoder.Decode("釓饌")
                    Case Else : GoTo Next_col
                End Select

                strMsg = strMsg & col.Caption & StringDecoder.Decode("と唍蠌̣пԡ")

                Dim row As Integer

                For Each row In .SelectedRows
                    ' Empty or non-numeric cells count as 0; with two selected rows holding 100
                    ' and 250, the total is 350, shown in the column's NumberFormat.
                    gokei = gokei + AppHelpers.ToDecimalOrDefault(.Item(row, col.DataField), 0)
                Next

                strMsg = strMsg & Format(gokei, col.NumberFormat) & StringDecoder.Decode("、")

Next_col:
            Next
        End With
        SttsBarPanel1.Text = strMsg

    End Sub
    Private Sub OnGridRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid.Enter

        ' The header message is refreshed both when the grid gains focus and when it loses it.
        UpdateHeaderMessage(DataGrid)
    End Sub

    Private Sub OnGridRefreshRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid.Leave

        UpdateHeaderMessage(DataGrid)
    End Sub
    Private Sub OnFilterChanged(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles drpKamoku.AfterSort

        'ワイルドカード検索を使用するようにします。
        Dim s As String = e.Condition

        ' Two specific conditions are rewritten for wildcard search before RefreshAccountList
        ' reloads the list; any other condition passes through unchanged.
        Select Case s
            Case StringDecoder.Decode("秔矪儹億倌") : s = StringDecoder.Decode("秚矤儳儎ЫԦ翔燪㢰㧾㫈")   '前方一致検索用の条件式に変換します。
            Case StringDecoder.Decode("秛矧儲儁個ԥـݦࡱॢ") : s = StringDecoder.Decode("")    '後方一致検索用の条件式に変換します
        End Select

        RefreshAccountList(s)
    End Sub

    Private Sub OnDropdownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpKamoku.DropDownOpen

        'Ｃ１Ｗｉｎのデフォルトのインクリメンタルサーチは先頭からの検索ではないの
        'でそれを行うためのイベント追加

        _dropdownLoaded = True

        Dim cbx As UserControl.myC1TrueDBDropdown = CType(sender, UserControl.myC1TrueDBDropdown)

        With DataGrid

            'ﾌｨｰﾙﾄﾞ名=ｲﾝﾃﾞｯｸｽ
            Dim fie As String = .Columns(.Col).DataField
            Dim Input As String = .Columns(fie).Text
            ' Two candidate field names are derived from the dropdown's DataField by text
            ' replacement; the second one is used as the list field while the dropdown is open.
            Dim flds() As String = New String() {cbx.DataField.Replace(StringDecoder.Decode("グㇾ㋈"), StringDecoder.Decode("同")), _
                                                 cbx.DataField.Replace(StringDecoder.Decode("グㇾ㋈"), "")}

            '予測候補に一致している行を表示する
            Dim no As Boolean = False
            ' Searches the candidate fields in order for a row whose text equals the cell text,
            ' and the first hit leaves the dropdown positioned on that row; empty input skips the
            ' search.
            If Input.Length <> 0 Then
                For j As Integer = 0 To flds.Length - 1
                    For i As Integer = 0 To cbx.SourceTable.Rows.Count - 1
                        cbx.Row = i

                        If cbx.Columns(flds(j)).Text = Input Then
                            no = True
                            Exit For
                        End If
                    Next i

                    If no = True Then
                        Exit For
                    End If
                Next j
            End If

            ' Setting row 0 and then -1 scrolls the list to the top and leaves no row selected.
            If no = False Then
                'もし一致する行が見つかっていないなら強制的に一番上に選択行をセットする
                cbx.Row = 0
                cbx.Row = -1
            End If

            cbx.ListField = flds(1)    '表示
            .Splits(0).DisplayColumns(fie).AutoComplete = True

        End With

    End Sub
    ''' <summary>
    ''' Turns autocomplete off, switches the list field back, and rebuilds the column's value items
    ''' from a copy, so the cleared collection gets the same entries again.
    ''' </summary>
    Private Sub OnDropdownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpKamoku.DropDownClose

        _dropdownLoaded = False

        Dim cbx As UserControl.myC1TrueDBDropdown = CType(sender, UserControl.myC1TrueDBDropdown)

        With DataGrid
            Dim col As C1.Win.C1TrueDBGrid.C1DataColumn = .Columns(.Col)

            '自動補完を元に戻す
            .Splits(0).DisplayColumns(.Col).AutoComplete = False
            'コンボアイテムの入れ物
            Dim VI As C1.Win.C1TrueDBGrid.ValueItemCollection = col.ValueItems.Values
            ' An empty collection gives a zero-length array, so both copy loops do nothing.
            Dim VItems(VI.Count - 1) As C1.Win.C1TrueDBGrid.ValueItem

            'ValueItemをコピー
            For i As Integer = 0 To VI.Count - 1
                VItems(i) = New C1.Win.C1TrueDBGrid.ValueItem(VI(i).Value, VI(i).DisplayValue)
            Next

            'ここから項目を読み直す
            Dim DFC As String = AppHelpers.ToStringOrDefault(col.Value, StringDecoder.Decode(""))

            cbx.ListField = cbx.DataField.Replace(StringDecoder.Decode("グㇾ㋈"), StringDecoder.Decode("同")) '項目の切替え
            VI = col.ValueItems.Values  'リセット
            VI.Clear()

            For r As Integer = 0 To VItems.Length - 1
                VI.Add(VItems(r))         'リストボックスにある項目を読み直す
            Next

            'DBValueを探す
            Dim dt As DataTable = cbx.SourceTable.Copy()
            Dim dv As DataView = New DataView(dt, StringDecoder.Decode(""), cbx.DataField, _
                                              DataViewRowState.ModifiedCurrent Or _
                                              DataViewRowState.Unchanged Or _
                                              DataViewRowState.Added)

            Dim bm As Integer = -1
            Try
                bm = dv.Find(DFC)
            Catch er As Exception
            End Try

            '一致行を表示
            If bm >= 0 AndAlso AppHelpers.ToStringOrDefault(col.Value, StringDecoder.Decode("")) <> DFC Then

                For Each obj As Control In .Controls
                    If TypeOf obj Is TextBox Then

                        col.Value = DFC
                        obj.Text = AppHelpers.ToStringOrDefault(dv(bm)(cbx.ListField), StringDecoder.Decode(""))
                        CType(obj, Windows.Forms.TextBox).Select(obj.Text.Length, 0)

                    End If
                Next obj

            End If

        End With
    End Sub
    ''' <summary>
    ''' Sets the titles, keeps delete and copy off until a row is chosen, and hides the grid while
    ''' the month list is bound and RefreshMonth loads the selected month.
    ''' </summary>
    Private Sub InitializeView()

        Me.Text = StringDecoder.Decode("挫柼䴟穩")
        lblTitle.Text = StringDecoder.Decode("挫柼䴟穩")
        Dim i As Integer = 1
        If i <> 0 Then
            Me.Text = Me.Text & StringDecoder.Decode("#įȡ") & Now.ToString(StringDecoder.Decode(""))
            lblTitle.Text = lblTitle.Text & StringDecoder.Decode("""Ĭ") & CStr(2016) & StringDecoder.Decode("幷匄Ȭ")
        End If

        Me.Icon = ReportHelpers.GetAppIcon(False)

        btnLineDelete.Enabled = False  '削除
        btnLineCopy.Enabled = False

        DataGrid.Visible = False    'チラツキ軽減
        Me.Visible = True       'チラツキ軽減
        ReportHelpers.SetLabelStatus(HDR_MSG, StringDecoder.Decode("誨躸䰮㍥㑘"), True)  'ヘッダーメッセージ
        BindMonthList()                   'コンボボックス
        ' These two fields are set before RefreshMonth runs; OnRowColChanged later copies them
        ' into each new row.
        _fiscalStart = DateSerial(2017, 1, 1)    '新しい行が追加された時既定値にセット
        _monthStart = DateSerial(2016, Today.Month, Today.Day)   '"実行対象月"

        ' The index is the record count minus one, so a count of 0 gives -1, which means no
        ' selection.
        MonthComboBox.SelectedIndex = ReportHelpers.GetRecordCount(AppSettings.ReportId) - 1   '今月をセット
        RefreshMonth(MonthComboBox, New EventArgs)

        DataGrid.Visible = True  'チラツキ軽減

    End Sub

    ''' <summary>
    ''' The list holds the values 1 to 12 with display text built from each number, plus a value 13
    ''' with empty display text; column 0 is unique, so a duplicate value would be rejected.
    ''' </summary>
    Private Sub BindMonthList()
        '実行対象月
        Dim dt As New DataTable
        dt.Columns.Add(StringDecoder.Decode("KŅ"), Type.GetType(StringDecoder.Decode("")))
        dt.Columns.Add(StringDecoder.Decode("有"), Type.GetType(StringDecoder.Decode("")))
        dt.Columns(0).Unique = True

        For i = 1 To 12
            Dim dr As DataRow = dt.NewRow()
            dr(StringDecoder.Decode("KŅ")) = i
            dr(StringDecoder.Decode("有")) = i.ToString & StringDecoder.Decode("有")  '表示値
            dt.Rows.Add(dr)
        Next
        Dim dr1 As DataRow = dt.NewRow()
        dr1(StringDecoder.Decode("KŅ")) = 13
        dr1(StringDecoder.Decode("有")) = ""  '表示値
        dt.Rows.Add(dr1)

        MonthComboBox.BeginUpdate()
        MonthComboBox.DataSource = dt
        MonthComboBox.ValueMember = StringDecoder.Decode("KŅ")
        MonthComboBox.DisplayMember = StringDecoder.Decode("有")
        MonthComboBox.EndUpdate()
    End Sub


    Private Sub InitializeData()

        ' Order matters here: the dropdown is loaded and configured before the grid is bound and
        ' its columns are initialized.
        LoadAccountDropdown()

        ConfigureAccountDropdown()
        LoadData()      'データバインド
        InitializeGrid()
    End Sub

    ''' <summary>
    ''' Opens the connection, fills a data set through a new adapter, binds its first table to the
    ''' grid, and keeps the adapter and data set in fields; errors are only logged, and the
    ''' connection is closed in Finally either way.
    ''' </summary>
    Private Sub LoadData()

        Try
            Database2.OpenConnection()

            'データグリッドとアダプタ
            With DataGrid
                Dim adap As OleDbDataAdapter
                Dim ds As DataSet
                Dim dt As DataTable

                Dim strSQL = ""
                strSQL += ""
                strSQL += ""
                strSQL += ""
                strSQL += ""
                strSQL += ""
                strSQL += ""
                strSQL += ""
                strSQL += ""
                strSQL += ""
                strSQL += ""
                strSQL += ""
                strSQL += ""
                strSQL += ""
                strSQL += ""
                strSQL += ""
                strSQL += ""
                strSQL += ""
                strSQL += ""
                strSQL += ""


                adap = New OleDbDataAdapter


                ds = Database2.GetDataSet(Database2.SharedCommand, adap, strSQL)
                dt = ds.Tables(0)

                ' The default view is sorted by the sequence column, so the grid shows rows in
                ' that order.
                dt.DefaultView.Sort = StringDecoder.Decode("逡瑫")
                ' Setting Expression makes the column computed from the other column and
                ' read-only.
                dt.Columns(StringDecoder.Decode("衭砾眫旞懤")).Expression = StringDecoder.Decode("幷昊柤")
                .SetDataBinding(dt, "")

                ' If filling fails before this line, _dataAdapter and _dataSet keep their earlier
                ' values.
                _dataAdapter = adap
                _dataSet = ds

                ' RenumberRows runs only after the fields point at the new data set.
                Me.RenumberRows()
            End With


        Catch se As System.Exception
            AppHelpers.LogException(se)
        Finally
            Database2.CloseConnection()
        End Try


    End Sub

End Class
