' Sets up two lookup dropdowns on a ledger form, recomputes footer sums and a running balance over
' the grid's source table, and colors and locks grid cells row by row. The running balance starts
' from the carry-over label and follows the mode in _displayMode.StyleAlignment, gated by
' _hasCarryOver. The two reorder routines remember their last sort field in _lastTekiyouFilter and
' _filterText, so a later call with no argument repeats the previous ordering. ValidateInput calls
' RemoveAndRenumberRows before the required-cell check, so that check only sees the rows that
' remain.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports C1.Win.C1TrueDBGrid

Partial Public Class LedgerForm
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Indexes Columns(0) to Columns(5), so the dropdown's source must already supply at least six
	''' columns. With ValueTranslate on, the grid stores 科目ＮＯ and shows the matching 科目名.
	''' </summary>
	Private Sub ConfigureKamokuDropdown()
		Dim SQLDA As New OleDbDataAdapter
		Dim DS As New DataSet
		Dim WITH_16 As C1DisplayColumn

        With drpKamoku
            .AllowColMove = False
            .AllowSort = True
            .AllowColSelect = False
            .Font = AppHelpers.CreateFont(13.0F, "", FontStyle.Regular)
            .ColumnCaptionHeight = 20
            .ColumnFooters = False
            .RowHeight = 20
            .Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            .AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None
            .Columns(0).Caption = "全て"
            .Columns(1).Caption = "コード"
            .Columns(2).Caption = "科目名"
            .Columns(3).Caption = "科目名フリガナ"
            .Columns(4).Caption = "科目ＮＯ"
            .Columns(5).Caption = "備考"
            .ValueTranslate = True
            .DataField = "科目ＮＯ"
            .ListField = "科目名"
        End With
        ' Every display column gets the same heading style. Width and visibility are set by data
        ' field, and any column not matched keeps its default width. 全て holds the sort position
        ' written by ApplyKamokuFilter, so it is hidden together with the bound number and the
        ' remark.
        For Each OBJCOLUMN As C1DisplayColumn In drpKamoku.DisplayColumns
            WITH_16 = OBJCOLUMN
            WITH_16.HeadingStyle.HorizontalAlignment = AlignHorzEnum.Center
            WITH_16.HeadingStyle.BackColor = AppHelpers.FromRgb(249, 143, 113)
            WITH_16.HeadingStyle.ForeColor = System.Drawing.Color.White
            Select Case WITH_16.DataColumn.DataField
                Case "秔矪儹億倌"
                    WITH_16.Width = 50
                    WITH_16.Style.HorizontalAlignment = AlignHorzEnum.Center
                Case "科目名"
                    WITH_16.Width = 280
                Case "最終更新日時"
                    WITH_16.Width = 150
                Case "全て", "科目ＮＯ", "備考"
                    WITH_16.Visible = False
                    WITH_16.AllowSizing = False
            End Select
        Next
        ' Runs after the widths are set, so the fixed pixel widths above are scaled by the screen
        ' ratios instead of being overwritten.
        drpKamoku.ScaleRowCol(AppSettings.ScaleRatioX, AppSettings.ScaleRatioY)

    End Sub

	''' <summary>
	''' Uses the same pattern as the 科目 dropdown but with a single memo column. DataField and
	''' ListField are both メモ, so the stored value is the text that is displayed.
	''' </summary>
	Private Sub ConfigureMemoDropdown()
		Dim SQLDA As New OleDbDataAdapter
		Dim DS As New DataSet
		Dim WITH_16 As C1DisplayColumn

        With drpMemo
            .AllowColMove = False
            .AllowSort = True
            .AllowColSelect = False
            .Font = AppHelpers.CreateFont(13.0F, "", FontStyle.Regular)
            .ColumnCaptionHeight = 20
            .ColumnFooters = False
            .RowHeight = 20
            .Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            .AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None
            .Columns(0).Caption = "備考"
            .DataField = "メモ"
            .ListField = "メモ"
        End With
        For Each OBJCOLUMN As C1DisplayColumn In drpMemo.DisplayColumns
            WITH_16 = OBJCOLUMN
            WITH_16.HeadingStyle.HorizontalAlignment = AlignHorzEnum.Center
            WITH_16.HeadingStyle.BackColor = AppHelpers.FromRgb(249, 143, 113)
            WITH_16.HeadingStyle.ForeColor = System.Drawing.Color.White
            Select Case WITH_16.DataColumn.DataField
                Case "メモ"
                    WITH_16.Width = 354
            End Select
        Next
        drpMemo.ScaleRowCol(AppSettings.ScaleRatioX, AppSettings.ScaleRatioY)

    End Sub
    '-------------------------------------------------------------------
	'機能      :計算
	'返り値    :なし
	'備考      :なし
	'-------------------------------------------------------------------
	Private Sub UpdateFooterTotals(ByRef objGrd As UserControl.myC1TrueDBGrid)
		Dim sglU As Decimal = 0.0#

        ' A SUM over no rows, or over all-null values, gives DBNull, so each total goes through a
        ' converter whose fallback is 0 before formatting.
        sglU = AppHelpers.ToDecimalOrDefault(objGrd.SourceTable.Compute("SUM(内金額)", ""), 0D)
        objGrd.Columns("内金額").FooterText = Format(sglU, "#,##0")
        sglU = AppHelpers.ToDecimalOrDefault(objGrd.SourceTable.Compute("SUM(凸金額)", ""), 0D)
        objGrd.Columns("凸金額").FooterText = Format(sglU, "#,##0")

        ' The balance is seeded from the carry-over label text, or 0 if that text doesn't convert.
        ' For example, with a carry-over of 1,000 and a row of 内金額 500 and 凸金額 200, modes 1 to 3
        ' give 1,300 and mode 4 gives 700.
        sglU = AppHelpers.ToDecimalOrDefault(lblKurikosiZandaka.Text, 0D)
        Select Case _displayMode.StyleAlignment
            Case 1, 2, 3
                ' When there is no carry-over in modes 1 to 3, the method jumps to the end,
                ' leaving the 残高 cells and footer as they were.
                If _hasCarryOver = False Then GoTo STEP_11
                ' Walks the DefaultView rather than the raw rows, so each row's 残高 follows the
                ' view's current sort order. The last computed value becomes the footer.
                Dim dvSource As DataView = objGrd.SourceTable.DefaultView
                For i As Integer = 0 To dvSource.Count - 1
                    With dvSource(i).Row
                        sglU += AppHelpers.ToDecimalOrDefault(.Item("内金額"), 0D)
                        sglU -= AppHelpers.ToDecimalOrDefault(.Item("凸金額"), 0D)
                        .Item("残高") = sglU
                    End With
                Next
                objGrd.Columns("残高").FooterText = Format(sglU, "#,##0")
            Case 4
                Dim dvSource As DataView = objGrd.SourceTable.DefaultView
                For i As Integer = 0 To dvSource.Count - 1
                    With dvSource(i).Row
                        sglU -= AppHelpers.ToDecimalOrDefault(.Item("内金額"), 0D)
                        sglU += AppHelpers.ToDecimalOrDefault(.Item("凸金額"), 0D)
                        .Item("残高") = sglU
                    End With
                Next
                objGrd.Columns("残高").FooterText = Format(sglU, "#,##0")
            ' Any other mode updates only the two sum footers.
            Case Else
        End Select
STEP_11:
    End Sub
    '-------------------------------------------------------------------
	'機能      :日付に色付
	'返り値    :なし
	'備考      :なし
	'-------------------------------------------------------------------
	Private Sub ApplyCellStyle(ByRef objGrd As UserControl.myC1TrueDBGrid, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs)
		With objGrd.Columns
			Select Case objGrd.Columns(e.Col).DataField
				'曜日に色付
				Case "日付曜日"
					' If the helper returns its Nothing default, that is Date.MinValue, which
					' falls on a Monday, so such a cell gets the weekday green.
					Select Case AppHelpers.ToDateOrDefault(.Item("日付曜日").CellValue(e.Row), Nothing).DayOfWeek
						Case DayOfWeek.Sunday
							e.CellStyle.BackColor = AppHelpers.FromRgb(255, 204, 204)
						Case DayOfWeek.Saturday
							e.CellStyle.BackColor = AppHelpers.FromRgb(204, 255, 255)
						Case Else
							e.CellStyle.BackColor = AppHelpers.FromRgb(204, 255, 204)
					End Select

					'合計欄のグレー
				Case "合計フラグ"
					' The shading and lock depend on another column read as a boolean. A value
					' that doesn't convert counts as False and leaves the cell unchanged.
					If AppHelpers.ToBooleanOrDefault(.Item("仓強筫剧嚚").CellValue(e.Row), False) = True Then
							With e.CellStyle
								.BackColor = AppHelpers.FromRgb(210, 220, 250)
								.Locked = True
							End With
					End If

				Case "科目ＮＯ"
					' A non-zero 合計フラグ only tints the 科目ＮＯ cell lighter. It does not lock it.
					If AppHelpers.ToIntegerOrDefault(.Item("合計フラグ").CellValue(e.Row), 0) <> 0 Then
						With e.CellStyle
							.BackColor = AppHelpers.FromRgb(230, 240, 255)
						End With
					End If

				Case "内金額"
                    ' Together with the 凸金額 case below, a value of 0 keeps both amounts editable,
                    ' 1 allows only 内金額, 2 allows only 凸金額, and any other value locks both.
                    Select Case AppHelpers.ToIntegerOrDefault(.Item("釕饎儸儇").CellValue(e.Row), 0)
                        Case 0, 1
                            e.CellStyle.Locked = False
                        Case Else
                            e.CellStyle.BackColor = AppHelpers.FromRgb(210, 220, 250)
                            e.CellStyle.Locked = True
                    End Select

                Case "凸金額"
                    Select Case AppHelpers.ToIntegerOrDefault(.Item("釕饎儸儇").CellValue(e.Row), 0)
                        Case 0, 2
                            e.CellStyle.Locked = False
                        Case 1
                            With e.CellStyle
                                .BackColor = AppHelpers.FromRgb(210, 220, 250)
                                .Locked = True
                            End With
                        Case Else
                            e.CellStyle.BackColor = AppHelpers.FromRgb(210, 220, 250)
                            e.CellStyle.Locked = True
                    End Select
            End Select
        End With
    End Sub
	Private Sub UpdateHeaderMessage(ByRef objGrd As UserControl.myC1TrueDBGrid)

		Dim sstrField As String '現在のコントロールの文字列

		With objGrd
			HDR_MSG.ForeColor = System.Drawing.Color.FromName("Red") 'メッセージの色
            ' The label turns red first. It is reset to black only when the grid has focus and its
            ' current column is one of the four named fields. Every other path exits early with
            ' the label still red.
            If Me.ActiveControl Is objGrd Then
                sstrField = .Columns(.Col).DataField
                Select Case sstrField
                    Case "兣厞眬嵷挊惤"
                        ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
                    Case "合計フラグ"
                        ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
                    Case "メモ"
                        ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
                    Case "科目ＮＯ"
                        ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
                    Case Else
                        ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
                        Exit Sub
                End Select
            Else
                ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
                Exit Sub
            End If
			HDR_MSG.ForeColor = System.Drawing.Color.FromName("Black") '元の色へ戻す
		End With
	End Sub

    ''' <summary>
    ''' The ordering is done by renumbering the hidden 全て column, not by filtering rows. Rows are
    ''' numbered 1..n in strFLD order, then the table's DefaultView is sorted on 全て, so the dropdown
    ''' lists them in that order. An empty argument reuses the last field.
    ''' </summary>
    Private Sub ApplyTekiyouFilter(Optional ByVal strFLD As String = "")
        Dim objDrp As UserControl.myC1TrueDBDropdown
        objDrp = DescriptionDropdown
        Dim dtSource As DataTable
        dtSource = CType(objDrp.SourceTable, DataTable)

        If strFLD = String.Empty Then strFLD = _lastTekiyouFilter
        _lastTekiyouFilter = strFLD

        Dim dvSource As New DataView(dtSource, "", "全て", DataViewRowState.CurrentRows)
        ' Renumbering is skipped when the table has no current rows, but the field passed in has
        ' already been remembered.
        If dvSource.Count <> 0 Then
            dvSource = New DataView(dtSource, "", strFLD, DataViewRowState.CurrentRows)
            For i As Integer = 0 To dvSource.Count - 1
                dvSource(i).Item("全て") = i + 1
            Next
            ' Moves the dropdown cursor to the first row before the default view is re-sorted.
            objDrp.Row = 0
            dvSource = CType(dtSource, DataTable).DefaultView
            dvSource.Sort = "全て"
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as ApplyTekiyouFilter for the 科目 dropdown, but keeps its own remembered
    ''' field in _filterText, so the two dropdowns sort independently.
    ''' </summary>
    Private Sub ApplyKamokuFilter(Optional ByVal strFLD As String = "")
        Dim objDrp As UserControl.myC1TrueDBDropdown
        objDrp = drpKamoku
        Dim dtSource As DataTable
        dtSource = CType(objDrp.SourceTable, DataTable)

        If strFLD = String.Empty Then strFLD = _filterText
        _filterText = strFLD

        Dim dvSource As New DataView(dtSource, "", "全て", DataViewRowState.CurrentRows)
        If dvSource.Count <> 0 Then
            dvSource = New DataView(dtSource, "", strFLD, DataViewRowState.CurrentRows)
            For i As Integer = 0 To dvSource.Count - 1
                dvSource(i).Item("全て") = i + 1
            Next
            objDrp.Row = 0
            dvSource = CType(dtSource, DataTable).DefaultView
            dvSource.Sort = "全て"
        End If
    End Sub

    Private Function ShouldSkipRow(ByVal iRow As Integer) As Boolean
        ShouldSkipRow = False
    End Function

    ''' <summary>
    ''' Returns False, the function's default value, when the required check fails. It returns True
    ''' only after both steps complete.
    ''' </summary>
    Private Function ValidateInput() As Boolean
        RemoveAndRenumberRows()
        If ValidateRequiredColumns() = False Then Exit Function
        ValidateInput = True
    End Function
    '項目の必須チェック
    Private Function ValidateRequiredColumns() As Boolean
        ' On failure, the message is built from the captions of grid columns 8 and 9, focus moves
        ' to the grid, and the function returns False.
        If CheckRequiredCells() = False Then
            Dim strMsg As String = DataGrid.Columns(8).Caption & "が入力されていない行があります。" & DataGrid.Columns(9).Caption
            DataGrid.Focus()
            AppHelpers.ShowMessage(strMsg & "を入力してもよろしいですか？", MessageBoxIcon.Exclamation)
            Exit Function
        End If
        ValidateRequiredColumns = True
    End Function
End Class
