' Drives the ledger grid's two dropdowns and sets up the screen and its data. When a dropdown
' opens, it moves to the row whose text matches the current cell and turns on autocomplete for
' that column. When it closes, it restores the column's value items and looks up the key in a
' sorted copy of the dropdown's source table. It then writes the list text into the grid's edit
' text box. `_isDropdownLoaded` is set on open and cleared on close. `InitializeScreen` fills the
' month combo, decides the carry-over flag and loads the chosen month, while `InitializeControls`
' loads the lists and configures the dropdowns before binding data and setting up the grid.
Imports System.Data.OleDb

Partial Public Class LedgerForm
    Inherits Form

#Region "イベント"
    ''' <summary>
    ''' ドロップダウン表示時、入力中の値を一覧から選択
    ''' </summary>
    Private Sub OnDropdownEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescriptionDropdown.DropDownOpen, drpKamoku.DropDownOpen

        ' The flag is set before any early exit, so it stays True even when the dropdown is
        ' dismissed; only `OnDropdownLeave` clears it.
        _isDropdownLoaded = True

        Dim edit As Boolean = DataGrid.EditActive

        ' If the grid cell is not being edited, an Escape key is sent to dismiss the dropdown and
        ' no search is done.
        If Not edit Then
            Call KeyboardHelper.SendKey(Keys.Escape)
            Exit Sub
        End If

        With DirectCast(sender, UserControl.myC1TrueDBDropdown)

            Dim cGrid As UserControl.myC1TrueDBGrid = DataGrid
            Dim colName As String = cGrid.Columns(cGrid.Col).DataField
            Dim find As Boolean = False
            Dim cellText As String = cGrid.Columns(colName).Text
            ' Two candidate list columns come from the dropdown's DataField, one with the marker
            ' replaced by "同" and one with it removed. They are searched in that order, and the
            ' second always becomes the ListField.
            Dim columNm() As String = {.DataField.Replace("グㇾ㋈", "同"), .DataField.Replace("グㇾ㋈", "")}

            ' An empty cell skips the search, so `find` stays False.
            If cellText.Length <> 0 Then

                For i As Integer = 0 To columNm.Length - 1

                    For j As Integer = 0 To .SourceTable.Rows.Count - 1
                        ' Setting `.Row` makes that row current, so `.Columns(...).Text` reads it;
                        ' on a match the dropdown stays on that row.
                        .Row = j

                        If .Columns(columNm(i)).Text = cellText Then

                            find = True
                            Exit For

                        End If

                    Next

                    ' `Exit For` above only leaves the row loop; this check also stops the column
                    ' loop, so the first column with a match wins.
                    If find Then Exit For

                Next

            End If

            If find = False Then

                ' With no match, the current row is set to 0 and then to -1.
                .Row = 0
                .Row = -1

            End If

            .ListField = columNm(1)
            ' Autocomplete is enabled only while the list is open; `OnDropdownLeave` switches it
            ' off again.
            cGrid.Splits.Item(0).DisplayColumns(colName).AutoComplete = True

        End With

    End Sub

    ''' <summary>
    ''' ドロップダウン終了時、選択した値を表示
    ''' </summary>
    Private Sub OnDropdownLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescriptionDropdown.DropDownClose, drpKamoku.DropDownClose

        _isDropdownLoaded = False

        Dim drpD As UserControl.myC1TrueDBDropdown = DirectCast(sender, UserControl.myC1TrueDBDropdown)
        Dim cGrid As UserControl.myC1TrueDBGrid = DataGrid
        Dim col As C1.Win.C1TrueDBGrid.C1DataColumn = cGrid.Columns(cGrid.Col)
        ' The sender is replaced by the dropdown bound to the current column; a column without one
        ' returns before autocomplete is touched.
        drpD = DirectCast(col.DropDown, UserControl.myC1TrueDBDropdown)

        If IsNothing(drpD) Then
            Return
        End If

        cGrid.Splits(0).DisplayColumns(cGrid.Col).AutoComplete = False

        '事前処理
        '退避した一覧
        Dim prment As C1.Win.C1TrueDBGrid.ValueItemCollection = col.ValueItems.Values
        ' The value items are copied before ListField changes, then the collection is cleared and
        ' refilled from the copies. With zero items the array is empty and neither loop runs.
        Dim bakValueItem(prment.Count - 1) As C1.Win.C1TrueDBGrid.ValueItem

        For index As Integer = 0 To prment.Count - 1

            bakValueItem(index) = New C1.Win.C1TrueDBGrid.ValueItem(
                        prment(index).Value, prment(index).DisplayValue)

        Next index

        ' The key is read before ListField changes and is compared again below.
        Dim keyCode As String = AppHelpers.ToStringOrDefault(col.Value, "")

        '選択したデータに変換
        drpD.ListField = drpD.DataField.Replace("グㇾ㋈", "同")

        '一覧をクリア
        With col.ValueItems.Values
            .Clear()

            '一覧を格納
            For index2 As Integer = 0 To bakValueItem.Length - 1
                .Add(bakValueItem(index2))
            Next
        End With

        ' A copy of the source table is sorted by DataField, because `DataView.Find` searches only
        ' on the sort key. If `Find` throws, the exception is swallowed and the index stays -1.
        Dim dirTable As DataTable = drpD.SourceTable.Copy
        Dim dirView As New DataView(dirTable, "", drpD.DataField, DataViewRowState.CurrentRows)
        Dim dirIdx As Integer = -1

        Try
            dirIdx = dirView.Find(keyCode)
        Catch ex As Exception

        End Try

        ' Nothing is written when the key is absent from the list, or when the column value still
        ' equals the key read earlier.
        If dirIdx < 0 Then Exit Sub
        If AppHelpers.ToStringOrDefault(col.Value, "") = keyCode Then Exit Sub

        ' Each TextBox inside the grid gets the key as the column value and the list-field text as
        ' its display, with the caret placed at the end.
        For Each txtC As Control In cGrid.Controls
            If TypeOf txtC Is TextBox Then
                '名称をテキストに表示
                col.Value = keyCode
                txtC.Text = AppHelpers.ToStringOrDefault(dirView(dirIdx)(drpD.ListField), "")
                CType(txtC, TextBox).Select(txtC.Text.Length, 0)
            End If
        Next

    End Sub
#End Region

#Region "プライベートメソッド"
    ''' <summary>
    ''' 初期画面表示時の処理
    ''' </summary>
    Private Sub InitializeScreen()

        ' The title text comes from the display mode's StyleFontName, and its StyleColor is
        ' applied to three labels.
        Dim afTitle As String = _displayMode.StyleFontName

        Me.Text = afTitle
        Me.lblTitle.Text = afTitle
        lblTitle.BackColor = _displayMode.StyleColor
        MonthLabel.BackColor = _displayMode.StyleColor
        lblZandakaTitle.BackColor = _displayMode.StyleColor

        Dim logicVersion As Integer = 1

        If logicVersion <> 0 Then

            Me.Text &= "#įȡ" & Now.ToString("")
            Me.lblTitle.Text &= """Ĭ" & 2016 & "幷匄Ȭ"

        End If

        Me.Icon = ReportHelpers.GetAppIcon(False)
        ' Line delete and copy start disabled, and the grid stays hidden until the month data has
        ' been reloaded below.
        btnLineDelete.Enabled = False
        btnLineCopy.Enabled = False
        DataGrid.Visible = False
        Me.Visible = True

        Call ReportHelpers.SetLabelStatus(HDR_MSG, "誨躸䰮㍥㑘", True)

        Call LoadMonthList()

        '締年月
        _endDate = DateSerial(2017, 1, 1)

        Dim mode As Integer = _displayMode.StyleAlignment
        Dim autoTuki As Integer = 2

        ' In mode 2, `_hasCarryOver` is the negation of the scalar query's boolean result; a
        ' missing or non-boolean result counts as False and so gives True. Every other mode gives
        ' True.
        If mode = autoTuki Then
            Dim strSQL As String = "殌鯞詭稾ќ鴒韐"
            _hasCarryOver = Not AppHelpers.ToBooleanOrDefault(Database2.ExecuteScalar(strSQL, "", ""), False)
        Else
            _hasCarryOver = True
        End If

        _currentDate = DateSerial(2016, Today.Month, Today.Day)
        ' The index is the record count minus one, so a count of 0 gives -1 (no selection). The
        ' month handler is then called directly with the combo as sender.
        MonthComboBox.SelectedIndex = ReportHelpers.GetRecordCount(KamokuCD) - 1
        Call ReloadMonthData(MonthComboBox, New EventArgs())
        DataGrid.Visible = True

    End Sub

    ''' <summary>
    ''' コンボ選択欄に1～12月を表示
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadMonthList()

        Dim row As DataRow
        '仮データテーブル作成
        Dim dt As New DataTable
        ' Both columns are strings, so the months are stored as "1" to "12". The Unique rule on
        ' the first column rejects a duplicate value.
        dt.Columns.Add("KŅ", Type.GetType("System.String"))
        dt.Columns.Add("有", Type.GetType("System.String"))

        dt.Columns(0).Unique = True
        'dtを操作
        For Cnt As Integer = 1 To 12
            row = dt.NewRow()
            row("KŅ") = Cnt
            row("有") = Cnt.ToString & "有"
            dt.Rows.Add(row)
        Next
        ' A 13th entry with empty display text follows the twelve months.
        row = dt.NewRow()   '末
        row("KŅ") = 13
        row("有") = ""
        dt.Rows.Add(row)

        With MonthComboBox
            ' Repainting is suspended while DataSource, ValueMember and DisplayMember are set.
            .BeginUpdate()                                      'コンボ更新開始
            .DataSource = dt                                    'データをセット
            .ValueMember = "KŅ"                                 '値メンバを指定
            .DisplayMember = "有"                               '表示メンバを指定
            .EndUpdate()                                        'コンボ更新完了
        End With

    End Sub

    ''' <summary>
    ''' コントロールの初期化
    ''' </summary>
    Private Sub InitializeControls()

        ' The lists are loaded before the dropdowns that use them are configured, and the ledger
        ' data is bound before `InitializeGrid` runs.
        Call LoadDescriptions()
        Call LoadAccounts()
        Call ClearMemoList()
        Call ConfigureDescriptionDropdown()
        Call ConfigureKamokuDropdown()
        Call ConfigureMemoDropdown()
        Call LoadLedgerData()
        Call InitializeGrid()

    End Sub

    ''' <summary>
    ''' データセット・データアダプター作成
    ''' </summary>
    Private Sub LoadLedgerData()

        Try

            ' The connection opened here is closed in Finally on every path, including an
            ' exception.
            Database2.OpenConnection()

            Dim cGrid As UserControl.myC1TrueDBGrid
            Dim da As OleDbDataAdapter
            Dim ds As DataSet
            Dim dt As DataTable

            ' レイアウト作成
            Dim strSQL As String = ""

            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""

            'データセットを設定
            da = New OleDbDataAdapter()
            ' The adapter is passed in so it can be kept in `_dataAdapter` together with the
            ' returned DataSet.
            ds = Database2.GetDataSet(Database2.SharedCommand, da, strSQL)
            dt = ds.Tables(0)

            dt.DefaultView.Sort = "逡瑫"

            ' New rows get False in this column, and the next column is computed from an
            ' expression.
            dt.Columns("仓強筫剧嚚").DefaultValue = False

            dt.Columns("衭砾眫旞懤").Expression = "幷昊柤"

            cGrid = DataGrid
            cGrid.SetDataBinding(dt, "")

            Me._dataAdapter = da
            Me._dataSet = ds

            ' Row renumbering runs only after the table is bound and both fields are stored.
            Call RemoveAndRenumberRows()

            Return

        Catch oExcept As Exception
            ' An exception is logged and not rethrown, so the grid may stay unbound and the fields
            ' keep their earlier values.
            AppHelpers.LogException(oExcept)
            Return
        Finally
            Database2.CloseConnection()
        End Try

    End Sub
#End Region

End Class
