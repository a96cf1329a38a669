' A form that loads rows from a database through OleDb into a read-only grid and lets the user
' filter them, mark rows, export them to a chosen file or pass them to ShowReport. On load,
' InitializeForm fills the two month combos, binds and formats the grid, then applies the
' radio-button filter. The grid's SourceTable and its DefaultView are the shared state:
' ApplyAccountFilter sets the view's RowFilter and writes a group flag into every visible row,
' while clicks and the per-kind buttons write a selection flag. FetchCellStyle colours each cell
' from these two flags. UpdateSelectionButtons runs after every filter or selection change so the
' select and clear buttons match the current counts.
Imports System.Data.OleDb

Partial Public Class AccountReportForm
    Inherits System.Windows.Forms.Form

    '初期処理
    Private Sub HandleFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call InitializeForm()
    End Sub

    'キーイベント
    Private Sub HandleFunctionKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Routes function keys to the matching buttons, so a key does exactly what a click on that
        ' button would do.
        Select Case e.KeyCode
            Case Windows.Forms.Keys.F6
                btnExport.ClickMe()
            Case Windows.Forms.Keys.F7
                btnPreview.ClickMe()
            Case Windows.Forms.Keys.F8
                btnPrint.ClickMe()
            Case Windows.Forms.Keys.F12
                btnCancel.ClickMe()
        End Select
    End Sub

    Private Sub ShowExportStatus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' The export needs the helper's office check to pass; otherwise the user gets an
        ' information message and nothing is written.
        Dim officeInstalled As Boolean = AppHelpers.IsOfficeInstalled()
        If Not officeInstalled Then
            AppHelpers.ShowMessage(StringDecoder.Lookup(""), MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim dt As DataTable
        dt = DataGrid.SourceTable
        ' The Compute aggregate runs over the whole source table, and a null or unconvertible
        ' result becomes 0, so the user gets a warning and no save dialog.
        Dim CountRow As Integer = AppHelpers.ToIntegerOrDefault(dt.Compute(StringDecoder.Lookup("OŤɿͧѼԯ翗燫㢷㧿㫋ନ"), StringDecoder.Lookup("")), 0)
        If CountRow = 0 Then
            AppHelpers.ShowMessage(StringDecoder.Lookup(""), MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim FilePath As String = AppHelpers.ShowSaveFileDialog(StringDecoder.Lookup("勜媙十崲"), StringDecoder.Lookup("{Ůɲ"))
        ' An empty path from the save dialog skips the export and shows no message.
        If FilePath <> String.Empty Then
            ' The status label is set before ExportWorkbook runs and cleared after it returns,
            ' whether or not the export reported a problem.
            ReportHelpers.SetLabelStatus(HDR_MSG, StringDecoder.Lookup("凿原䰮㍥㑘"), True)
            Dim TmpMsg As String = ExportWorkbook(FilePath)
            ReportHelpers.SetLabelStatus(HDR_MSG, StringDecoder.Lookup(""), False)
            ' ExportWorkbook's result decides the message: Nothing shows nothing, an empty string
            ' shows the information message, and any other text is appended to the warning.
            If Not IsNothing(TmpMsg) Then
                If TmpMsg.Length = 0 Then
                    AppHelpers.ShowMessage(StringDecoder.Lookup(""), MessageBoxIcon.Information)
                Else
                    AppHelpers.ShowMessage(StringDecoder.Lookup("") & TmpMsg, MessageBoxIcon.Exclamation)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The preview button and the print button share ShowReport and differ only in the Boolean they
    ''' pass: True here, False for print.
    ''' </summary>
    Private Sub HandleFilterOnClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Call ShowReport(True)
    End Sub

    Private Sub HandleFilterOffClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Call ShowReport(False)
    End Sub

    '終了
    Private Sub HandleCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires when this button turns on and when it turns off, so the filter is
    ''' reapplied on either change.
    ''' </summary>
    Private Sub HandleFilterReset(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoFilterKamokuN.CheckedChanged
        Me.rdoFilterKamokuN.TabStop = False
        Me.rdoFilterKamokuY.TabStop = False
        Call ApplyAccountFilter()
    End Sub

    'ラジオボタン
    Private Sub HandleFilterNoChecked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFilterKamokuN.Click
        rdoFilterKamokuN.Checked = True
    End Sub

    'ラジオボタン
    Private Sub HandleFilterYesChecked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFilterKamokuY1.Click, lblFilterKamokuY2.Click
        rdoFilterKamokuY.Checked = True
    End Sub

    'グリッドの選択ボタン処理
    Private Sub HandleSelectIncomeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelSisan.Click
        ' The number passed is the value matched against the kind column in SetRowSelection. This
        ' button pair uses kind 3, cmdSelHusai uses 4, cmdSelSyunyu uses 1 and cmdSelSisyutu uses
        ' 2.
        Call SetRowSelection(3, True)
    End Sub
    Private Sub HandleClearIncomeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRelSisan.Click
        Call SetRowSelection(3, False)
    End Sub
    Private Sub HandleSelectExpenseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelHusai.Click
        Call SetRowSelection(4, True)
    End Sub
    Private Sub HandleClearExpenseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRelHusai.Click
        Call SetRowSelection(4, False)
    End Sub
    Private Sub HandleSelectAssetsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelSyunyu.Click
        Call SetRowSelection(1, True)
    End Sub
    Private Sub HandleClearAssetsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRelSyunyu.Click
        Call SetRowSelection(1, False)
    End Sub
    Private Sub HandleSelectLiabilitiesClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelSisyutu.Click
        Call SetRowSelection(2, True)
    End Sub
    Private Sub HandleClearLiabilitiesClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRelSisyutu.Click
        Call SetRowSelection(2, False)
    End Sub
    Private Sub HandleSelectAllClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelAll.Click
        ' Kind 0 makes SetRowSelection match every row regardless of its kind column.
        Call SetRowSelection(0, True)
    End Sub
    Private Sub HandleClearAllClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRelAll.Click
        Call SetRowSelection(0, False)
    End Sub

    'グリッドのセルをクリック
    Private Sub HandleGridMouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid.MouseUp
        Dim rowIndex As Integer, colIndex As Integer
        ' Flips the clicked row's selection flag. A null flag reads as False, so the first click
        ' sets it True. A click outside any cell changes nothing, but the buttons are still
        ' refreshed.
        If DataGrid.CellContaining(e.X, e.Y, rowIndex, colIndex) Then DataGrid.Item(rowIndex, StringDecoder.Lookup("遽掚㋖㏫㒱")) = Not AppHelpers.ToBooleanOrDefault(DataGrid.Item(rowIndex, StringDecoder.Lookup("遽掚㋖㏫㒱")), False)
        Call UpdateSelectionButtons()
    End Sub

    'グリッドのスタイル設定
    Private Sub HandleFetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles DataGrid.FetchCellStyle
        Call ApplyCellStyle(DataGrid, e)
    End Sub

    Private Sub InitializeForm()
        Me.Text = StringDecoder.Lookup("勜媙十崲")
        lblTitle.Text = StringDecoder.Lookup("勜媙十崲")
        Dim showVersion As Boolean = True
        If showVersion Then
            ' showVersion is fixed at True, so this suffix is always added.
            Me.Text = Me.Text & StringDecoder.Lookup("#įȡ") & Now.ToString(StringDecoder.Lookup(""))
            lblTitle.Text &= StringDecoder.Lookup("""Ĭ") & CStr(2016) & StringDecoder.Lookup("幷匄Ȭ")
        End If
        Icon = ReportHelpers.GetAppIcon(False)
        AcceptButton = Nothing
        CancelButton = btnCancel
        Me.Visible = True
        ' The grid stays hidden while it is bound, formatted and filtered, and is shown only after
        ' ApplyAccountFilter has written the group flags that the cell colouring reads.
        DataGrid.Visible = False
        ReportHelpers.SetLabelStatus(HDR_MSG, StringDecoder.Lookup("誨躸䰮㍥㑘"), True)
        Call LoadMonthLists()
        Call LoadAndFormatGrid()
        rdoFilterKamokuN.Checked = True
        ' Called explicitly because setting Checked raises no CheckedChanged when the button is
        ' already checked.
        Call ApplyAccountFilter()
        DataGrid.Visible = True
        ReportHelpers.SetLabelStatus(HDR_MSG, StringDecoder.Lookup(""), False)
    End Sub

    Private Sub LoadMonthLists()
        Dim row As DataRow
        Dim table As New DataTable
        table.Columns.Add(StringDecoder.Lookup("KŅ"), System.Type.GetType(StringDecoder.Lookup("")))
        table.Columns.Add(StringDecoder.Lookup("有"), System.Type.GetType(StringDecoder.Lookup("")))
        ' Each month number 1 to 12 appears once as the value member, and the display text is the
        ' number followed by a suffix.
        table.Columns(0).Unique = True
        For month As Integer = 1 To 12
            row = table.NewRow()
            row(StringDecoder.Lookup("KŅ")) = month
            row(StringDecoder.Lookup("有")) = month.ToString() & StringDecoder.Lookup("有")
            table.Rows.Add(row)
        Next
        StartMonthCombo.BeginUpdate()
        StartMonthCombo.DataSource = table
        StartMonthCombo.ValueMember = StringDecoder.Lookup("KŅ")
        StartMonthCombo.DisplayMember = StringDecoder.Lookup("有")
        StartMonthCombo.EndUpdate()
        EndMonthCombo.BeginUpdate()
        ' The end combo gets a copy of the table. Binding both combos to one table would share a
        ' single binding position, so picking a start month would also move the end month.
        EndMonthCombo.DataSource = table.Copy()
        EndMonthCombo.ValueMember = StringDecoder.Lookup("KŅ")
        EndMonthCombo.DisplayMember = StringDecoder.Lookup("有")
        EndMonthCombo.EndUpdate()
        ' The end month defaults to the last entry, the twelfth row at index 11.
        EndMonthCombo.SelectedIndex = EndMonthCombo.Items.Count - 1
    End Sub

    Private Sub LoadAndFormatGrid()
        Call LoadGridData()
        Call FormatGridColumns()
    End Sub

    Private Sub LoadGridData()
        Try
            Database2.OpenConnection()
            Dim adapter As OleDbDataAdapter
            Dim ds As DataSet
            Dim table As DataTable
            Dim sql As String = StringDecoder.Lookup("")
            sql &= StringDecoder.Lookup("")
            sql &= StringDecoder.Lookup("")
            sql &= StringDecoder.Lookup("")
            sql &= StringDecoder.Lookup(".ĭȬ̫Ъԩبܫࡧफ珕緭弸弇")
            sql &= StringDecoder.Lookup("")
            sql &= StringDecoder.Lookup("")
            sql &= StringDecoder.Lookup("")
            sql &= StringDecoder.Lookup("")
            sql &= StringDecoder.Lookup("")
            sql &= StringDecoder.Lookup("")
            sql &= StringDecoder.Lookup("")
            sql &= StringDecoder.Lookup("")
            sql &= StringDecoder.Lookup("")
            sql &= StringDecoder.Lookup("")
            sql &= StringDecoder.Lookup("")
            sql &= StringDecoder.Lookup("/Įȭ̬ЫԪةܨࡥन珔緪弹弄娌")
            sql &= StringDecoder.Lookup("")
            sql &= StringDecoder.Lookup("")
            sql &= StringDecoder.Lookup(".ĭȬ̫Ъԩبܫࡧफ珕緭弸弇")
            sql &= StringDecoder.Lookup("3Ĳȱ̰ЯԮحܠࡩत珘緦帢桲稃儷ၜ弤≲")
            sql &= StringDecoder.Lookup("")
            sql &= StringDecoder.Lookup("3Ĳȱ̰ЯԮحܬࡩत珘緦帢桲稃儷ၜ弤≲")
            sql &= StringDecoder.Lookup("")
            adapter = New OleDbDataAdapter()
            ' The SQL text is assembled piece by piece above and run through the shared command,
            ' and the first table of the returned DataSet becomes the grid's data source.
            ds = Database2.GetDataSet(Database2.SharedCommand, adapter, sql)
            table = ds.Tables(0)
            DataGrid.SetDataBinding(table, StringDecoder.Lookup(""))
        Catch ex As Exception
            AppHelpers.LogException(ex)
        Finally
            Database2.CloseConnection()
        End Try
    End Sub

    Private Sub FormatGridColumns()
        Dim grid As UserControl.myC1TrueDBGrid = DataGrid
        With grid
            ' The grid is read-only to the user. Selection flags change only through code (the
            ' mouse handler and SetRowSelection), not through cell editing.
            .AllowAddNew = False
            .AllowDelete = False
            .AllowUpdate = False
            .AllowColMove = False
            .AllowSort = False
            .AllowColSelect = False
            .RecordSelectors = False
            .AllowHorizontalSplit = False
            .AllowVerticalSplit = False
            .WrapCellPointer = True
            .TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.GridNavigation
            .FlatStyle = C1.Win.C1TrueDBGrid.FlatModeEnum.System
            .RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.None
            .Font = AppHelpers.CreateFont(13.0F, StringDecoder.Lookup(""), FontStyle.Regular)
            .Splits(0).ColumnCaptionHeight = 20
            .ColumnFooters = False
            .Splits(0).ColumnFooterHeight = 20
            .RowHeight = 20
            .Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            .AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None
            .MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
            .Columns(0).Caption = StringDecoder.Lookup("匸匇")
            .Columns(1).Caption = StringDecoder.Lookup("秒矬嘌")
        End With

        For Each displayColumn As C1.Win.C1TrueDBGrid.C1DisplayColumn In grid.Splits(0).DisplayColumns
            With displayColumn
                .HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                .HeadingStyle.BackColor = AppHelpers.FromRgb(72, 72, 193)
                .HeadingStyle.ForeColor = Color.White
                .Style.BackColor = AppHelpers.FromRgb(204, 255, 255)
                Select Case .DataColumn.DataField
                    ' Only these two data fields get a width and alignment. The fields in the
                    ' third case are hidden, and any other field keeps the grid's defaults.
                    Case StringDecoder.Lookup("秔矪儹億倌")
                        .Width = 50
                        .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                        .AllowFocus = False
                    Case StringDecoder.Lookup("秒矬嘌")
                        .Width = 280
                        .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.General
                        .AllowFocus = False
                    ' These hidden fields hold the kind, selection and group-flag values read by
                    ' the other methods; they stay in the data but are not shown.
                    Case StringDecoder.Lookup("秔矪㊰㏾㓈"), StringDecoder.Lookup("秕短儸儇"), StringDecoder.Lookup("佺琬㋖㏫㒱"), StringDecoder.Lookup("遽掚㋖㏫㒱"), StringDecoder.Lookup("胈杬儸儇")
                        .Visible = False
                        .AllowSizing = False
                End Select
            End With
        Next

        For Each gridSplit As C1.Win.C1TrueDBGrid.Split In grid.Splits
            For Each splitColumn As C1.Win.C1TrueDBGrid.C1DisplayColumn In gridSplit.DisplayColumns
                ' FetchStyle must be on for each display column, or the grid raises no
                ' FetchCellStyle for its cells and ApplyCellStyle never colours them.
                splitColumn.FetchStyle = True
            Next
        Next

        grid.Refresh()
        ' Scaling is applied last, after Refresh, using the factors from AppSettings.
        grid.ScaleRowCol(AppSettings.GridRowScale, AppSettings.GridColumnScale)
    End Sub

    Private Sub ApplyCellStyle(ByRef grid As UserControl.myC1TrueDBGrid, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs)
        Dim columns As C1.Win.C1TrueDBGrid.C1DataColumnCollection = grid.Columns
        ' A selected row always takes the highlight colours, whatever its group flag.
        Dim isSelected As Boolean = AppHelpers.ToBooleanOrDefault(columns(StringDecoder.Lookup("遽掚㋖㏫㒱")).CellValue(e.Row), False)
        If isSelected Then
            e.CellStyle.BackColor = SystemColors.Highlight
            e.CellStyle.ForeColor = Color.White
        ElseIf AppHelpers.ToIntegerOrDefault(columns(StringDecoder.Lookup("胈杬儸儇")).CellValue(e.Row), 0) = 0 Then
            e.CellStyle.BackColor = AppHelpers.FromRgb(204, 255, 204)
            e.CellStyle.ForeColor = Color.Black
        Else
            e.CellStyle.BackColor = AppHelpers.FromRgb(204, 255, 255)
            e.CellStyle.ForeColor = Color.Black
        End If
    End Sub

    Private Sub ApplyAccountFilter()
        Dim groupFlag As Integer, accountKind As Integer, previousKind As Integer
        Dim view As DataView
        Dim filter As String = String.Empty
        ' The Y radio button sets a stored filter expression; with the N button the filter is
        ' empty, so every row shows.
        If rdoFilterKamokuY.Checked Then
            filter = StringDecoder.Lookup("")
        End If
        view = DataGrid.SourceTable.DefaultView
        view.RowFilter = filter
        groupFlag = 0
        previousKind = 0
        ' Walks the rows in view order and flips the flag each time the kind changes, so
        ' neighbouring kind groups shade differently. For kinds 1,1,2,2,3 the flags are 1,1,0,0,1,
        ' because previousKind starts at 0 and the first row's kind 1 differs from it. Leading
        ' rows whose kind is 0 or null keep flag 0.
        For i As Integer = 0 To view.Count - 1
            accountKind = AppHelpers.ToIntegerOrDefault(view(i)(StringDecoder.Lookup("秕短儸儇")), 0)
            If accountKind <> previousKind Then
                groupFlag = CInt(IIf(groupFlag = 0, 1, 0))
                previousKind = accountKind
            End If
            ' Writing through the view row changes the underlying table row, which is what the
            ' cell-style handler reads.
            view(i)(StringDecoder.Lookup("胈杬儸儇")) = groupFlag
        Next
        Call UpdateSelectionButtons()
    End Sub

    Private Sub SetRowSelection(ByVal accountKind As Integer, ByVal selected As Boolean)
        ' Grid rows are indexed from 0, so the 1-based counter is shifted by one on each access.
        For i As Integer = 1 To DataGrid.RowCount
            If AppHelpers.ToIntegerOrDefault(DataGrid.Item(i - 1, StringDecoder.Lookup("秕短儸儇")), 0) = accountKind OrElse accountKind = 0 Then
                DataGrid.Item(i - 1, StringDecoder.Lookup("遽掚㋖㏫㒱")) = selected
            End If
        Next
        Call UpdateSelectionButtons()
    End Sub

    Private Sub UpdateSelectionButtons()
        Dim totalUnchecked As Integer, totalChecked As Integer
        Dim clearButton As Button, selectButton As Button
        Dim uncheckedCount As Integer, checkedCount As Integer
        ' Each kind from 1 to 4 maps to its own pair of select and clear buttons.
        For accountKind As Integer = 1 To 4
            Select Case accountKind
                Case 3
                    selectButton = cmdSelSisan
                    clearButton = cmdRelSisan
                Case 4
                    selectButton = cmdSelHusai
                    clearButton = cmdRelHusai
                Case 1
                    selectButton = cmdSelSyunyu
                    clearButton = cmdRelSyunyu
                Case 2
                    selectButton = cmdSelSisyutu
                    clearButton = cmdRelSisyutu
            End Select
            Dim filter As String
            With DataGrid.SourceTable
                filter = String.Empty
                If .DefaultView.RowFilter <> StringDecoder.Lookup("") Then
                    ' The filter string passed to Compute is built from the view's current
                    ' RowFilter (when it passes the check above) plus a condition on accountKind.
                    filter = filter & StringDecoder.Lookup("&ŤɪͧТԩ") & .DefaultView.RowFilter & StringDecoder.Lookup("(")
                End If
                filter = filter & StringDecoder.Lookup("") & CStr(accountKind)
                ' Two Compute calls use the same aggregate with different filter prefixes to give
                ' the two counts for this kind. Unconvertible results count as 0.
                checkedCount = AppHelpers.ToIntegerOrDefault(.Compute(StringDecoder.Lookup("oŤɿͧѼԯ翗燫㢷㧿㫋ନ"), StringDecoder.Lookup("") & filter), 0)
                uncheckedCount = AppHelpers.ToIntegerOrDefault(.Compute(StringDecoder.Lookup("oŤɿͧѼԯ翗燫㢷㧿㫋ନ"), StringDecoder.Lookup("") & filter), 0)
                totalChecked = totalChecked + checkedCount
                totalUnchecked = totalUnchecked + uncheckedCount
                ' A clear button is enabled only when its kind has checked rows, and a select
                ' button only when it has unchecked rows. For example, kind 2 with 3 checked and 0
                ' unchecked rows enables cmdRelSisyutu and disables cmdSelSisyutu.
                clearButton.Enabled = Not (checkedCount = 0)
                selectButton.Enabled = Not (uncheckedCount = 0)
            End With
        Next
        ' The totals start at 0, the default for Integer locals, and add up all four kinds. Rows
        ' whose kind is outside 1 to 4 never reach these totals.
        cmdRelAll.Enabled = Not (totalChecked = 0)
        cmdSelAll.Enabled = Not (totalUnchecked = 0)
    End Sub

End Class
