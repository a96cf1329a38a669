' Shows four editable grids on four tabs, loads each from the database with its tab number as the
' query parameter, and saves all four together in one transaction. SetupForm fills the shared grid
' and tab arrays before LoadAllGrids runs, because loading, formatting, totals and validation all
' look grids up by index. Grid events keep the unsaved-changes flag current, normalise edited
' values and refuse edits in locked amount cells. The flag and a validation pass gate the close,
' print and save paths. F1–F12 are ignored while a cell editor is open.
Imports UserControl

Partial Public Class MainForm4
    Inherits System.Windows.Forms.Form


#Region " コントロール 初期処理 "

    '作成したDataSet＆DataAdapterのインスタンスを作成

    '各グリッドのインスタンスの作成

    'タブコントロール配列の作成

    'グリッド（セル）更新制御用変数

#End Region

#Region " 単独クラス専用 共通処理 "

    Private Sub HandleFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call SetupForm()

    End Sub

    ''' <summary>
    ''' _editBlocked is set at the end of HandleBeforeColumnEdit when an edit is allowed and cleared
    ''' in HandleAfterColumnUpdate, so function keys only work outside a cell edit. F9 and F11 are
    ''' listed but do nothing.
    ''' </summary>
    Private Sub HandleHotKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        'セル編集中はファンクションキーを受け付けない
        Select Case e.KeyCode
            Case Keys.F1 To Keys.F12
                If _editBlocked = True Then Exit Sub
        End Select

        Select Case e.KeyCode
            Case Keys.F8 : btnPrint.ClickMe()
            Case Keys.F9
            Case Keys.F10 : btnOK.ClickMe()
            Case Keys.F11
            Case Keys.F12 : btnCancel.ClickMe()
        End Select

    End Sub

#End Region

#Region " オーバーライド処理変数/定義 "

    ''' <summary>
    ''' Runs only when there are unsaved changes. No closes without saving. Cancel keeps the form
    ''' open. Any other answer pushes pending grid edits into the data, validates and saves. A
    ''' validation failure or a failed save cancels the close, so the form stays open with the data
    ''' intact.
    ''' </summary>
    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Dim index As Integer

        If _hasChanges = True Then
            Select Case AppHelpers.ShowYesNoCancelMessage(TextTransformer.TransformAndIntern("全厗㉜㍕喌庱㚕煽鬷㥓㩽㭛㰃"), MessageBoxIcon.Question)
                Case DialogResult.No : Exit Sub
                Case DialogResult.Cancel : e.Cancel = True : Exit Sub
                Case Else
            End Select

            ' UpdateData runs on every grid before ValidateAllTabs so a cell still being edited is
            ' included in both the check and the save.
            index = LBound(_grids)
            Do While index <= UBound(_grids)
                _grids(index).UpdateData()
                index = index + 1
            Loop

            'データベース処理
            If ValidateAllTabs() = True Then
                ReportHelpers.SetLabelStatus(HDR_MSG, TextTransformer.TransformAndIntern("百鈶䰮㍥㑘"), True)
                Dim succeeded As Boolean = SaveInTransaction()
                ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
                If succeeded = False Then
                    AppHelpers.ShowMessage(TextTransformer.TransformAndIntern("秞矠拈嬽㑥獱锻㝣儶汑㩒㭺㱔㵝㸃"), MessageBoxIcon.Error)
                    e.Cancel = True
                Else
                    _hasChanges = False
                End If
            Else
                e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Wired to btnPrint, which F8 also triggers. With unsaved changes the user must confirm, and
    ''' the data must pass validation and save before the print options dialog opens. Declining, or
    ''' failing validation, leaves without a message. Without unsaved changes, succeeded stays True
    ''' and the dialog opens at once.
    ''' </summary>
    Private Sub HandleDetailsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim result As DialogResult
        Dim succeeded As Boolean = True

        '初期チェック
        If _hasChanges = True Then

            result = AppHelpers.ShowYesNoMessage("データ更新中です。処理を終了しますか？", MessageBoxIcon.Question)
            Select Case result
                Case DialogResult.No : Exit Sub
            End Select

            'データベース処理
            If ValidateAllTabs() = False Then Exit Sub

            ReportHelpers.SetLabelStatus(HDR_MSG, TextTransformer.TransformAndIntern("百鈶䰮㍥㑘"), True)
            succeeded = SaveInTransaction()
            ReportHelpers.SetLabelStatus(HDR_MSG, "", False)

            If succeeded = True Then _hasChanges = False

        End If

        If succeeded = True Then
            Dim dialog As New PrintOptionsForm3

            ' Shown modally with this form as owner and disposed right after it closes.
            dialog.ShowDialog(Me)
            dialog.Dispose()
        Else
            AppHelpers.ShowMessage(TextTransformer.TransformAndIntern("秞矠拈嬽㑥獱锻㝣儶汑㩒㭺㱔㵝㸃"), MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Wired to btnOK, which F10 and the form's AcceptButton also trigger. The order matters:
    ''' commit grid edits, validate, save in one transaction, then clear the flag.
    ''' </summary>
    Private Sub HandleSaveAllClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim index As Integer
        Dim succeeded As Boolean

        index = LBound(_grids)

        Do While index <= UBound(_grids)
            _grids(index).UpdateData()
            index = index + 1
        Loop

        'データベース処理
        If ValidateAllTabs() = False Then Exit Sub

        ReportHelpers.SetLabelStatus(HDR_MSG, TextTransformer.TransformAndIntern("百鈶䰮㍥㑘"), True)
        succeeded = SaveInTransaction()
        ReportHelpers.SetLabelStatus(HDR_MSG, "", False)

        If succeeded = False Then
            AppHelpers.ShowMessage(TextTransformer.TransformAndIntern("秞矠拈嬽㑥獱锻㝣儶汑㩒㭺㱔㵝㸃"), MessageBoxIcon.Error)
            Exit Sub
        End If

        AppHelpers.ShowMessage("", MessageBoxIcon.Information)

        _hasChanges = False

        ' AcceptChanges on each DataSet sets every row back to Unchanged after a successful save
        ' and drops the removed rows, so the saved state becomes the new baseline.
        index = LBound(_dataSets)

        Do While index <= UBound(_dataSets)
            _dataSets(index).AcceptChanges()
            index = index + 1
        Loop

    End Sub

    Private Sub HandleCloseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Every committed cell change marks the form dirty, even if the value typed equals the old
    ''' one.
    ''' </summary>
    Private Sub HandleColumnChanged(ByVal sender As Object, ByVal e As myC1TrueDBGrid.ColEventArgs) Handles GRD1.AfterColUpdate, GRD2.AfterColUpdate, GRD3.AfterColUpdate, GRD4.AfterColUpdate

        _hasChanges = True

        With CType(sender, myC1TrueDBGrid)
            ' ValueOrDbNull first normalises the value. The amount column is then rounded the same
            ' way as AdjustGridValues, and any other column that is blank or only spaces is stored
            ' as DBNull. For example "  " trims to "" and becomes DBNull.
            .Columns(e.ColIndex).Value = AppHelpers.ValueOrDbNull(.Columns(e.ColIndex).Value)

            Select Case .Columns(e.ColIndex).DataField
                Case TextTransformer.TransformAndIntern("望颕榉駙")
                    .Columns(TextTransformer.TransformAndIntern("望颕榉駙")).Value = AppHelpers.RoundNumber(.Columns(TextTransformer.TransformAndIntern("望颕榉駙")).Value, 0, 1)
                Case Else
                    If Trim(AppHelpers.ToStringOrDefault(.Columns(e.ColIndex).Value, "")) = String.Empty Then
                        .Columns(e.ColIndex).Value = DBNull.Value
                    End If
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Only the two grids matched by name here refresh their amount footer and re-round amounts on
    ''' entry. The other two are updated only in SetupForm.
    ''' </summary>
    Private Sub HandleGridEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GRD1.Enter, GRD2.Enter, GRD3.Enter, GRD4.Enter

        Dim grid As myC1TrueDBGrid = CType(sender, myC1TrueDBGrid)

        Select Case grid.Name
            Case TextTransformer.TransformAndIntern("CőɆ̰"), TextTransformer.TransformAndIntern("CőɆ̳")
                Call UpdateFooterTotal(grid)
                Call AdjustGridValues()
        End Select

    End Sub

    ''' <summary>
    ''' Applies only to one column. Each refusal cancels the update and sends Escape so the grid
    ''' drops the edited text instead of leaving the editor open with a rejected value.
    ''' </summary>
    Private Sub HandleBeforeColumnUpdate(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.BeforeColUpdateEventArgs) Handles GRD1.BeforeColUpdate, GRD2.BeforeColUpdate, GRD3.BeforeColUpdate, GRD4.BeforeColUpdate

        Dim grid As myC1TrueDBGrid = CType(sender, myC1TrueDBGrid)
        Dim key As String

        Select Case grid.Columns(e.ColIndex).DataField
            Case TextTransformer.TransformAndIntern("秒矬嘌")
                If HasPendingRows(grid) = False Then
                    AppHelpers.ShowMessage("", MessageBoxIcon.Exclamation)
                    e.Cancel = True
                    KeyboardHelper.SendKey(Keys.Escape)
                    Exit Sub
                End If

                ' The lookup uses the grid's hidden code column, with 0 if it is empty. An empty
                ' result means nothing to check, so the edit is accepted.
                key = BuildLookupKey(AppHelpers.ToIntegerOrDefault(grid.Columns(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")).Value, 0))
                If key = "" Then Exit Sub

                ' When a key was found, clearing the cell is refused with a message that ends with
                ' the key. A non-empty value still needs confirmation, and the default button is
                ' No.
                If IsDBNull(AppHelpers.ValueOrDbNull(grid.Columns(e.ColIndex).Value)) Then
                    AppHelpers.ShowMessage(TextTransformer.TransformAndIntern("仲伝㉻瘯鍱㕵䥮爸䘢㥠㩒㮍㰊彀顭㽯⁊ⅸ≞⎗␁ᔏᘋ") & key, MessageBoxIcon.Exclamation)
                    e.Cancel = True
                    KeyboardHelper.SendKey(Keys.Escape)
                    Exit Sub
                End If

                Select Case AppHelpers.ShowYesNoMessageDefaultNo("伝票番号未入力の場合キャンセルになります" & "よろしいですか？" & key, MessageBoxIcon.Question)
                    Case DialogResult.No
                        e.Cancel = True
                        KeyboardHelper.SendKey(Keys.Escape)
                        Exit Sub
                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Fires for every cell because FormatGrid sets FetchStyle on every display column. The actual
    ''' styling is in StyleFetchedCell.
    ''' </summary>
    Private Sub HandleFetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles GRD1.FetchCellStyle, GRD2.FetchCellStyle, GRD3.FetchCellStyle, GRD4.FetchCellStyle
        Dim grid As myC1TrueDBGrid = CType(sender, myC1TrueDBGrid)
        StyleFetchedCell(grid, e)
    End Sub

    ''' <summary>
    ''' Despite its name this handles AfterColEdit and is the only place _editBlocked is cleared.
    ''' </summary>
    Private Sub HandleAfterColumnUpdate(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles GRD1.AfterColEdit, GRD2.AfterColEdit, GRD3.AfterColEdit, GRD4.AfterColEdit
        _editBlocked = False
    End Sub

    ''' <summary>
    ''' For the amount column, editing is refused when the hidden kind column is 1 or the hidden
    ''' code is in 10800–11100 or 11400–11600. These are the same conditions StyleFetchedCell uses
    ''' to colour and lock the cell. For example code 11000 is refused, 11200 is allowed and 11600
    ''' is refused. A refused edit returns before _editBlocked is set, so function keys keep
    ''' working.
    ''' </summary>
    Private Sub HandleBeforeColumnEdit(ByVal sender As Object, ByVal e As myC1TrueDBGrid.BeforeColEditEventArgs) Handles GRD1.BeforeColEdit, GRD2.BeforeColEdit, GRD3.BeforeColEdit, GRD4.BeforeColEdit

        With CType(sender, myC1TrueDBGrid)
            Select Case e.Column.DataColumn.DataField
                Case TextTransformer.TransformAndIntern("望颕榉駙")
                    Dim kind As Integer
                    Dim dayValue As Integer
                    Dim message As String

                    kind = AppHelpers.ToIntegerOrDefault(.Columns(TextTransformer.TransformAndIntern("朙颓榏駛圸圇")).Value, 0)

                    Select Case kind
                        Case 1
                            message = "靀荣㉾搐鶘溆鳔㝤㠋裣壝脏瞑㵐㺈㽽⁛℃"
                            AppHelpers.ShowMessage(TextTransformer.TransformAndIntern(message), MessageBoxIcon.Exclamation)
                            e.Cancel = True
                            Exit Sub
                    End Select

                    dayValue = AppHelpers.ToIntegerOrDefault(.Columns(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")).Value, 0)

                    Select Case dayValue
                        Case 10800 To 11100, 11400 To 11600
                            AppHelpers.ShowMessage("", MessageBoxIcon.Exclamation)
                            e.Cancel = True
                            Exit Sub
                        Case Else
                    End Select
            End Select
        End With

        ' Reached for every column that is not refused, so any cell editor that opens blocks the
        ' function keys.
        _editBlocked = True

    End Sub

    ''' <summary>
    ''' SelectedIndex is used directly as an index into _grids, so the tab order must match the
    ''' order SetupForm uses (TabPage1/GRD1 through TabPage4/GRD4). -1 means no tab is selected.
    ''' </summary>
    Private Sub HandleTabSelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabTab1.SelectedIndexChanged
        Select Case tabTab1.SelectedIndex
            Case -1
            Case Else
                Dim myGrid As myC1TrueDBGrid = _grids(tabTab1.SelectedIndex)
                ''グリッドが存在すればフォーカスを移動
                Select Case True
                    Case myGrid Is Nothing
                    Case Else
                        myGrid.Select()
                End Select
        End Select
    End Sub

#End Region

#Region " 単独クラス専用 オーバーライドメソッド "

    ''' <summary>
    ''' Runs once on Load. The grid and tab arrays must be filled before LoadAllGrids, which binds
    ''' data through _grids(tabNo - 1). TabPage1 stays hidden and the header label shows a status
    ''' text while all grids load and are formatted. The page is shown and the label cleared at the
    ''' end.
    ''' </summary>
    Private Sub SetupForm()

        Text = TextTransformer.TransformAndIntern("秕短瑹逳")
        lblTitle.Text = TextTransformer.TransformAndIntern("秕短瑹逳")

        Text = Text & TextTransformer.TransformAndIntern("#įȡ") & Now.ToString("")
        lblTitle.Text = lblTitle.Text & TextTransformer.TransformAndIntern("""Ĭ") & CStr(2016) & TextTransformer.TransformAndIntern("幷匄Ȭ")
        Icon = ReportHelpers.GetAppIcon(False)
        AcceptButton = btnOK
        Visible = True
        TabPage1.Visible = False

        '見出の初期化
        ReportHelpers.SetLabelStatus(HDR_MSG, TextTransformer.TransformAndIntern("誨躸䰮㍥㑘"), True)

        With Me
            _grids(0) = GRD1
            _grids(1) = GRD2
            _grids(2) = GRD3
            _grids(3) = GRD4

            _tabPages(0) = TabPage1
            _tabPages(1) = TabPage2
            _tabPages(2) = TabPage3
            _tabPages(3) = TabPage4

        End With

        Call LoadAllGrids()

        ' Footers are totalled for all four grids and then every amount is rounded, before focus
        ' is placed on the first cell of GRD1.
        Dim index As Integer
        Dim lastIndex As Integer

        '全グリッドの合計を更新する
        index = LBound(_grids)
        lastIndex = UBound(_grids)
        Do While index <= lastIndex
            Call UpdateFooterTotal(_grids(index))
            index += 1
        Loop
        AdjustGridValues()

        '初期フォーカス
        GRD1.Select()

        '一番上の行に移動
        GRD1.Row = 0

        '一番左の列に移動
        GRD1.Col = 0

        TabPage1.Visible = True

        '見出の初期化
        ReportHelpers.SetLabelStatus(HDR_MSG, "", False)

    End Sub

    ''' <summary>
    ''' Tab numbers 1–4 map to array slots 0–3. Each grid is bound first and then formatted, because
    ''' FormatGrid walks the bound columns.
    ''' </summary>
    Private Sub LoadAllGrids()

        Dim tabNo As Integer

        '各タブページへデータセットを行う
        For tabNo = 1 To 4
            Call LoadGrid(tabNo)
            Call FormatGrid(tabNo)
        Next
    End Sub

    ''' <summary>
    ''' Opens the shared connection, runs the query with tabNo as its only parameter, binds the
    ''' first returned table to the matching grid, and keeps the DataSet and adapter in the matching
    ''' slots. On an exception the error is logged, those slots are left as they were, and the
    ''' connection is still closed in Finally.
    ''' </summary>
    Private Sub LoadGrid(ByVal tabNo As Integer)

        Try
            'DBオープン
            Database2.OpenConnection()

            Dim grid As myC1TrueDBGrid
            Dim adapter As OleDb.OleDbDataAdapter
            Dim dt As DataSet         ''データセット
            Dim rs As DataTable       ''データテーブル
            Dim sql As String

            ''SQL文の作成
            sql = "" _
            & "S" _
            & "P" _
            & "_" _
            & "C" _
            & "N" _
            & "J" _
            & "_" _
            & "S" _
            & "E" _
            & "L" _
            & " " _
            & "'" _
            & "?" _
            & "'" _
            & " "

            ''パラメータの追加
            With Database2.SharedCommand.Parameters
                .Add("", AppHelpers.ValueOrDbNull(tabNo))    ''''ストアドのパラメータ
            End With
            ''データアダプタの作成
            adapter = New OleDb.OleDbDataAdapter

            ''データセットの作成
            dt = Database2.GetDataSet(Database2.SharedCommand, adapter, sql)

            ' Only the first table of the returned DataSet is bound. The grid's column keys used
            ' elsewhere must exist in it.
            rs = dt.Tables(0)
            grid = _grids(tabNo - 1)
            grid.SetDataBinding(rs, "")

            ''タブ番号ごとに保持
            _dataSets(tabNo - 1) = dt
            _dataAdapters(tabNo - 1) = adapter

        Catch e As Exception

            Call AppHelpers.LogException(e)

        Finally

            ''DBクローズ
            Database2.CloseConnection()

        End Try

    End Sub

    ''' <summary>
    ''' Fixes the grid layout: adding and deleting rows are allowed, while column moving, sorting,
    ''' column selection, splitting and row resizing are not. Footers are turned on for the amount
    ''' total, and captions, footers and rows are all 20 pixels high before scaling.
    ''' </summary>
    Private Sub FormatGrid(ByVal tabNo As Integer)

        Dim grid As myC1TrueDBGrid = _grids(tabNo - 1)

        With grid
            .AllowAddNew = True
            .AllowDelete = True
            .AllowColMove = False
            .AllowSort = False
            .AllowColSelect = False
            .AllowHorizontalSplit = False
            .AllowVerticalSplit = False
            .WrapCellPointer = True
            .TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.ColumnNavigation
            .FlatStyle = C1.Win.C1TrueDBGrid.FlatModeEnum.Popup
            .ColumnFooters = True
            .Splits(0).ColumnCaptionHeight = 20
            .Splits(0).ColumnFooterHeight = 20
            .RowHeight = 20
            .Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            .AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None
        End With

        ''科目コード・区分は非表示、全列をFetchCellStyleの対象にする
        For Each displayColumn As C1.Win.C1TrueDBGrid.C1DisplayColumn In grid.Splits(0).DisplayColumns
            With displayColumn
                .HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                .HeadingStyle.BackColor = AppHelpers.FromRgb(255, 136, 119)
                .HeadingStyle.ForeColor = System.Drawing.Color.White
                .FetchStyle = True

                Select Case .DataColumn.DataField
                    ' The kind and code columns are hidden but stay in the data, since the edit
                    ' check and cell styling read them per row.
                    Case TextTransformer.TransformAndIntern("秔矪㊰㏾㓈"), TextTransformer.TransformAndIntern("朙颓榏駛圸圇")
                        .Visible = False
                        .AllowSizing = False
                End Select
            End With
        Next

        ' Scaling runs after the refresh, with the application's row and column factors.
        grid.Refresh()
        grid.ScaleRowCol(AppSettings.GridRowScale, AppSettings.GridColScale)

    End Sub

    ''' <summary>
    ''' 金額列の合計をフッターに表示
    ''' </summary>
    Private Sub UpdateFooterTotal(ByVal grid As myC1TrueDBGrid)

        ' Compute sums the amount column over all rows. If there are no rows or every amount is
        ' null the result is DBNull, and it becomes 0. For example rows of 100, 250 and null give
        ' 350.
        Dim total As Decimal = AppHelpers.ToDecimalOrDefault(grid.SourceTable.Compute("SUM([" & TextTransformer.TransformAndIntern("望颕榉駙") & "])", ""), 0D)
        grid.Columns(TextTransformer.TransformAndIntern("望颕榉駙")).FooterText = Format(total, TextTransformer.TransformAndIntern("&ĨȠ̡б"))

    End Sub

    ''' <summary>
    ''' 全グリッドの金額を入力時と同じ丸め（円未満）にそろえる
    ''' </summary>
    Private Sub AdjustGridValues()

        For Each grid As myC1TrueDBGrid In _grids
            ' CurrentRows leaves out deleted rows, whose values can't be read this way. Null
            ' amounts are skipped.
            For Each row As DataRow In grid.SourceTable.Select("", "", DataViewRowState.CurrentRows)
                Dim amount As Object = row(TextTransformer.TransformAndIntern("望颕榉駙"))
                If IsDBNull(amount) Then Continue For

                Dim rounded As Object = AppHelpers.RoundNumber(amount, 0, 1)
                ' The rounded value is written back only when it differs, so rows already at the
                ' rounded value are left untouched.
                If AppHelpers.ToDecimalOrDefault(rounded, 0D) <> AppHelpers.ToDecimalOrDefault(amount, 0D) Then
                    row(TextTransformer.TransformAndIntern("望颕榉駙")) = rounded
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' 金額を入力できないセル（区分1、科目コード10800～11100・11400～11600）を色分けしてロック
    ''' </summary>
    Private Sub StyleFetchedCell(ByVal grid As myC1TrueDBGrid, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs)

        ' Only amount cells are styled. The kind and code come from the same row. An empty or
        ' non-numeric value counts as 0, which matches none of the locking conditions.
        If grid.Columns(e.Col).DataField <> TextTransformer.TransformAndIntern("望颕榉駙") Then Exit Sub

        Dim kind As Integer = AppHelpers.ToIntegerOrDefault(grid(e.Row, TextTransformer.TransformAndIntern("朙颓榏駛圸圇")), 0)
        Dim code As Integer = AppHelpers.ToIntegerOrDefault(grid(e.Row, TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")), 0)

        Select Case True
            ' Any single condition is enough. Locked keeps the cell read-only in the grid, in
            ' addition to the refusal in HandleBeforeColumnEdit.
            Case kind = 1, code >= 10800 AndAlso code <= 11100, code >= 11400 AndAlso code <= 11600
                e.CellStyle.BackColor = AppHelpers.FromRgb(210, 220, 250)
                e.CellStyle.ForeColor = System.Drawing.Color.Black
                e.CellStyle.Locked = True
        End Select

    End Sub

    ''' <summary>
    ''' 全タブの入力チェック（科目名が未入力の行があればそのタブ・セルへ移動して False）
    ''' </summary>
    Private Function ValidateAllTabs() As Boolean

        Dim index As Integer
        Dim row As Integer

        ' Grids are checked in array order and rows from the top. The first null in the checked
        ' column selects that tab, focuses the grid and moves to that cell, then returns False.
        ' Grids with no rows pass.
        For index = LBound(_grids) To UBound(_grids)
            With _grids(index)
                For row = 0 To .RowCount - 1
                    If IsDBNull(AppHelpers.ValueOrDbNull(.Item(row, TextTransformer.TransformAndIntern("秒矬嘌")))) Then
                        tabTab1.SelectedTab = _tabPages(index)
                        .Select()
                        .Row = row
                        .Col = .Columns.IndexOf(.Columns(TextTransformer.TransformAndIntern("秒矬嘌")))
                        Return False
                    End If
                Next
            End With
        Next

        Return True

    End Function

    ''' <summary>
    ''' 登録（4タブ分をひとつのトランザクションで更新）
    ''' </summary>
    Private Function SaveInTransaction() As Boolean

        ' All four tabs are updated in one transaction on the shared command. If UpdateDataset
        ' throws for any tab, everything is rolled back, logged and False is returned. Rollback is
        ' skipped when the transaction was never begun, and the connection is closed in every
        ' case.
        Dim transaction As OleDb.OleDbTransaction = Nothing
        Dim succeeded As Boolean = False

        Try
            Database2.OpenConnection()
            transaction = Database2.SharedConnection.BeginTransaction
            Database2.SharedCommand.Transaction = transaction

            For tabNo As Integer = 1 To 4
                UpdateDataset(Database2.SharedCommand, tabNo)
            Next

            transaction.Commit()
            succeeded = True

        Catch ex As Exception
            If transaction IsNot Nothing Then
                transaction.Rollback()
            End If
            AppHelpers.LogException(ex)

        Finally
            Database2.CloseConnection()

        End Try

        Return succeeded

    End Function

    ''' <summary>
    ''' 席数チェック（登録できる行数の上限）
    ''' </summary>
    Private Function HasPendingRows(ByVal grid As myC1TrueDBGrid) As Boolean
        ' Passes through the ReportHelpers result. False makes HandleBeforeColumnUpdate refuse the
        ' edit.
        Return ReportHelpers.ValidateGridRows(TextTransformer.TransformAndIntern(""), grid)
    End Function

    ''' <summary>
    ''' 既存伝票チェック（指定の科目コードを使う伝票があればその伝票番号を、なければ "" を返す）
    ''' </summary>
    Private Function BuildLookupKey(ByVal code As Integer) As String
        ' Runs a scalar query with the code appended as text. A null result is turned into "",
        ' which the caller reads as no match.
        Return AppHelpers.ToStringOrDefault(Database2.ExecuteScalar(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern(""), "" & code.ToString), "")
    End Function

#End Region

End Class
