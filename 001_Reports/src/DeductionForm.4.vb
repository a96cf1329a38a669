' Sets up the deduction grid's look and behaviour, picks a colour kind for each of its cells, and
' fills a second grid with one added row. ConfigureGrid locks AccountGrid1 against adding,
' deleting, moving, sorting and resizing. It then sets formats, IME modes and column widths, and
' turns on FetchStyle so each cell raises the style event that ApplyCellStyle serves.
' ApplyCellStyle maps a column and row to a colour number and hands it to
' GridForm2.ApplyCellStyleByKind. LoadData2 reads a table, appends a row, binds it to AccountGrid2
' and keeps the adapter and DataSet in the form fields _dataAdapter2 and _dataSet.
Imports C1.Win.C1TrueDBGrid

Partial Public Class DeductionForm
    Inherits System.Windows.Forms.Form

#Region "普通関数"
    ''' <summary>
    ''' Columns are looked up by data field name, so AccountGrid1's bound source must already supply
    ''' SCD, IMGNM, PRD1 to PRD6, FLW1 and T03 when this runs.
    ''' </summary>
    Private Sub ConfigureGrid()
        With AccountGrid1
            .AllowAddNew = False
            .AllowDelete = False
            .AllowColMove = False
            .AllowSort = False
            .AllowColSelect = False
            .AllowHorizontalSplit = False
            .AllowVerticalSplit = False
            .RecordSelectors = False
            .BorderStyle = Windows.Forms.BorderStyle.None
            .RowDivider.Color = Color.Black
            .HScrollBar.Style = ScrollBarStyleEnum.None
            .VScrollBar.Style = ScrollBarStyleEnum.None
            .WrapCellPointer = True
            .TabAction = TabActionEnum.GridNavigation
            .FlatStyle = FlatModeEnum.System
            .Font = AppHelpers.CreateFont(11.25F, "MＳ ゴシック", FontStyle.Regular)
            .ColumnHeaders = True
            .Splits(0).ColumnCaptionHeight = 87
            .ColumnFooters = False
            .Splits(0).ColumnFooterHeight = 20
            .RowHeight = 21
            .Style.VerticalAlignment = AlignVertEnum.Center
            .AllowRowSizing = RowSizingEnum.None
            ' 列見出しキャプション挿入
            .Columns("SCD").Caption = ""
            ' Headers stay switched on at 87 pixels tall but with blank captions, so the header
            ' band shows only the blue heading style set in the loop below.
            .Columns("IMGNM").Caption = ""
            .Columns("PRD1").Caption = ""
            .Columns("PRD2").Caption = ""
            .Columns("PRD3").Caption = ""
            .Columns("FLW1").Caption = ""
            .Columns("PRD4").Caption = ""
            .Columns("PRD5").Caption = ""
            .Columns("PRD6").Caption = ""
            .Columns("T03").Caption = ""

            'Columnの表示フォーマット
            .Columns("IMGNM").NumberFormat = ""
            ' The format shows thousands separators and two decimals, for example 1234.5 displays
            ' as 1,234.50.
            .Columns("PRD1").NumberFormat = "#,##0.00"
            .Columns("PRD2").NumberFormat = "#,##0.00"
            .Columns("PRD3").NumberFormat = "#,##0.00"
            .Columns("FLW1").NumberFormat = "#,##0.00"
            .Columns("PRD4").NumberFormat = "#,##0.00"
            .Columns("PRD5").NumberFormat = "#,##0.00"
            .Columns("PRD6").NumberFormat = "#,##0.00"
            .Columns("T03").NumberFormat = "#,##0.00"

            'ｶﾗﾑのIMEﾓｰﾄﾞの設定
            .CellImeMode("SCD") = System.Windows.Forms.ImeMode.Hiragana
            .CellImeMode("IMGNM") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("PRD1") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("PRD2") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("PRD3") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("FLW1") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("PRD4") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("PRD5") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("PRD6") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("T03") = System.Windows.Forms.ImeMode.Disable

            ' デザイン設定
            For Each C As C1DisplayColumn In .Splits(0).DisplayColumns
                With C
                    .HeadingStyle.HorizontalAlignment = AlignHorzEnum.Center
                    .HeadingStyle.BackColor = AppHelpers.FromRgb(0, 98, 196)
                    .HeadingStyle.ForeColor = Color.White
                    .HeadingStyle.Borders.Color = Color.Black
                    .HeadingStyle.Borders.BorderType = BorderTypeEnum.Flat
                    ' Each cell draws only a right border and no left one, so neighbouring cells
                    ' share a single line; SCD, the first visible column, also gets a left border
                    ' to close the outer edge.
                    .HeadingStyle.Borders.Left = 0
                    .HeadingStyle.Borders.Top = 1
                    .HeaderDivider = True
                    .AllowSizing = False

                    .ColumnDivider.Style = LineStyleEnum.None
                    .ColumnDivider.Color = Color.Black
                    .Style.Borders.BorderType = BorderTypeEnum.Flat
                    .Style.Borders.Color = Color.Black
                    .Style.Borders.Right = 1
                    .Style.Borders.Left = 0
                    ' LINECD, JSKFRNCD and AGERANK stay in the data but are hidden; any field not
                    ' listed here keeps the grid's default width and alignment.
                    Select Case .DataColumn.DataField
                        Case "LINECD", "JSKFRNCD", "AGERANK"
                            .Visible = False
                        Case "SCD"
                            .Width = 113
                            .HeadingStyle.Borders.Left = 1
                            .Style.Borders.Left = 1
                            .Style.HorizontalAlignment = AlignHorzEnum.Center
                        Case "IMGNM"
                            .Width = 92
                            .Style.HorizontalAlignment = AlignHorzEnum.Center
                        Case "PRD1", "PRD6", "T03"
                            .Width = 84
                            .Style.HorizontalAlignment = AlignHorzEnum.Far
                        Case "PRD2", "PRD3", "FLW1", "PRD4", "PRD5"
                            .Width = 84
                            ' These five headings sit at the bottom of the tall header band, while
                            ' PRD1, PRD6 and T03 keep the heading style's default vertical
                            ' placement.
                            .HeadingStyle.VerticalAlignment = AlignVertEnum.Bottom
                            .Style.HorizontalAlignment = AlignHorzEnum.Far
                    End Select
                End With
            Next
            ' FetchStyle is set on every display column of every split so that the grid raises
            ' FetchCellStyle for each cell, where ApplyCellStyle picks the colour.
            For Each spl As C1.Win.C1TrueDBGrid.Split In .Splits
                For Each C As C1DisplayColumn In spl.DisplayColumns
                    C.FetchStyle = True
                Next
            Next
            .Refresh()
            ' Scaling runs after all widths and heights are set, so the factors from AppSettings
            ' apply to the final sizes.
            .ScaleRowCol(AppSettings.gintScaleColumn, AppSettings.gintScaleRow)
        End With

    End Sub

    '行「背景色２」列「背景色２」の設定　AccountGrid1_FetchCellStyle用
    Private Sub ApplyCellStyle(ByRef grid As UserControl.myC1TrueDBGrid, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs)
        ' The kind number is reset to 0 on each call; 0 is passed on whenever no column and row
        ' case below matches, for example T03 on row 3.
        Dim intCalNum As Integer

        With grid
            With .Columns
                ' Hidden columns skip the colour call entirely, so their style is left as the grid
                ' gives it.
                If e.Column.Visible = True Then
                    intCalNum = 0
                    ' e.Col is a column index and is resolved to its data field here. As examples,
                    ' T03 on row 0 gives 4, T03 on row 2 gives 2, PRD4 on row 2 gives 5 and SCD on
                    ' row 2 gives 3.
                    Select Case .Item(e.Col).DataField
                        Case "SCD"
                            ' 総合計行と小計行の表示色設定
                            Select Case e.Row
                                Case 2 '小計(黄色)
                                    intCalNum = 3
                            End Select
                        Case "IMGNM"
                            ' 総合計行と小計行の表示色設定
                            Select Case e.Row
                                Case 2 '小計(黄色)
                                    intCalNum = 1
                            End Select
                        Case "PRD1", "PRD2", "PRD3", "PRD6"
                            If e.Row = 2 Then
                                intCalNum = 2
                            End If
                        Case "PRD4"
                            Select Case e.Row
                                Case 2
                                    intCalNum = 5
                            End Select
                        Case "FLW1", "PRD5", "T03"
                            Select Case e.Row
                                Case 0, 1 '小行(青色)
                                    intCalNum = 4
                                Case 2
                                    intCalNum = 2
                            End Select
                    End Select
                    '色設定
                    GridForm2.ApplyCellStyleByKind(intCalNum, e)
                End If
            End With
        End With

    End Sub

#End Region

#Region "ファンクション"

    '-----------------------
    '商品一覧印刷のデータの設定
    '-----------------------
    Private Sub LoadData2()

        Dim dataAdapterData As System.Data.OleDb.OleDbDataAdapter
        Dim DS As DataSet
        Dim DT As DataTable 'DataTable
        Dim DR As DataRow 'DataRow
        Dim strSQL As String

        Try
            ' The connection is opened before the query and closed in Finally, even when the load
            ' throws.
            Database2.OpenConnection()

            strSQL = ""

            '商品マスタ
            dataAdapterData = New System.Data.OleDb.OleDbDataAdapter
            ' The adapter fills the DataSet through the shared command, and only its first table
            ' is used.
            DS = Database2.GetDataSet(Database2.SharedCommand, dataAdapterData, strSQL)
            DT = DS.Tables(0)
            ' The extra row sets AGERANK to 2, LINECD to "3" and a label text in PRD4, and it is
            ' appended after the fetched rows before binding.
            DR = DT.NewRow

            DR("AGERANK") = 2 '値引率率
            DR("LINECD") = "3" '価格率1
            DR("PRD4") = "割引価格"
            DT.Rows.Add(DR)
            Me.AccountGrid2.SetDataBinding(DT, "")

            'Adapter作成
            _dataAdapter2 = dataAdapterData
            'DataSet作成
            _dataSet = DS

        Catch ex As Exception
            ' Errors are logged and not rethrown, so the caller carries on, and AccountGrid2 keeps
            ' its earlier binding if the failure came before SetDataBinding.
            Call AppHelpers.LogException(ex)
        Finally
            Database2.CloseConnection()
        End Try
    End Sub

#End Region

End Class
