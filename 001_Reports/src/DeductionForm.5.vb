' Sets up three grids on the form (AccountGrid2, AccountGrid3 and DetailGrid), fills two of them
' from the database, and chooses a style kind for each cell of all three. LoadSecondaryData and
' LoadTertiaryData each run a query through Database2 and append one fixed row. They then bind the
' table to AccountGrid3 or DetailGrid and keep the adapter and dataset in the
' _oleDbAdapter3/_dataSet3 or _oleDbAdapter4/_dataSet4 fields. The three configure methods look up
' columns by field name, so a grid must be bound before it is configured. Each configure method
' turns on FetchStyle, and the three style methods take the resulting FetchCellStyle arguments and
' pass a kind number to GridForm2.ApplyCellStyleByKind.
Partial Public Class DeductionForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form アプリケーション設計ツールで生成されたコード "



#End Region

    ''' <summary>
    ''' Applies the fixed layout of AccountGrid2; the fields BUNRUI, MEISYOU, KAZU and KIN must
    ''' already exist as bound columns, because they are looked up by name below.
    ''' </summary>
    Private Sub ConfigurePrimaryGrid()
        With AccountGrid2
            ' Adding, deleting, moving, sorting, column selection and splitting are all switched
            ' off, so the rows and columns stay exactly as bound.
            .AllowAddNew = False
            .AllowDelete = False
            .AllowColMove = False
            .AllowSort = False
            .AllowColSelect = False
            .AllowHorizontalSplit = False
            .AllowVerticalSplit = False
            .RecordSelectors = False
            .BorderStyle = BorderStyle.None
            .RowDivider.Color = System.Drawing.Color.Black
            ' With both scrollbars hidden, every row and column has to fit inside the control;
            ' nothing can be scrolled into view.
            .HScrollBar.Style = C1.Win.C1TrueDBGrid.ScrollBarStyleEnum.None
            .VScrollBar.Style = C1.Win.C1TrueDBGrid.ScrollBarStyleEnum.None
            ' Tab moves from cell to cell within the grid, and WrapCellPointer carries it on to
            ' the next row after the last column instead of stopping there.
            .WrapCellPointer = True
            .TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.GridNavigation
            .FlatStyle = C1.Win.C1TrueDBGrid.FlatModeEnum.System
            ''フォントとサイズを指定
            .Font = AppHelpers.CreateFont(11.25F, "", FontStyle.Regular)
            ''-----------------------------------------------------
            ''行、列のサイズ設定関連-start-
            ''-----------------------------------------------------
            ''ヘッダー指定
            .ColumnHeaders = True
            ''キャプションの高さ
            .Splits(0).ColumnCaptionHeight = 46
            ''フッダー指定
            .ColumnFooters = False
            ''フッダーの高さ
            .Splits(0).ColumnFooterHeight = 22
            ''行の高さ
            .RowHeight = 21
            ' Cell text is centred vertically within the 21-pixel rows set just above.
            .Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            ''行サイズの可否
            .AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None
            ''-----------------------------------------------------
            ''行、列のサイズ設定関連-end-
            ''-----------------------------------------------------
            ''-----------------------------------------------------
            ''列キャプション設定-start-
            ''-----------------------------------------------------
            .Columns("BUNRUI").Caption = mb.SPC & "分類" & mb.SPC
            ' The captions are padded with mb.SPC, on both sides here and for BUNRUI.
            .Columns("MEISYOU").Caption = mb.SPC & "名称" & mb.SPC
            .Columns("KAZU").Caption = "KAZU"
            .Columns("KIN").NumberFormat = ""
            .Columns("KAZU").NumberFormat = mb.NumberFormat
            ' The text columns open in Hiragana input mode, while KIN and KAZU have the IME turned
            ' off so digits go in directly.
            .CellImeMode("BUNRUI") = System.Windows.Forms.ImeMode.Hiragana
            .CellImeMode("MEISYOU") = System.Windows.Forms.ImeMode.Hiragana
            .CellImeMode("KIN") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("KAZU") = System.Windows.Forms.ImeMode.Disable

            ''-----------------------------------------------------
            ''列キャプション設定-end-
            ''-----------------------------------------------------
            ''-----------------------------------------------------
            ''列プロパティ設定-start-
            ''-----------------------------------------------------
            ''ヘッダーの配置を指定
            For Each DisplayColumn As C1.Win.C1TrueDBGrid.C1DisplayColumn In .Splits(0).DisplayColumns
                ' Every display column first gets the same heading colours and borders; the Select
                ' Case below then overrides width, alignment and borders per field.
                With DisplayColumn
                    ''文字列の配置
                    .HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                    ''背景色
                    .HeadingStyle.BackColor = AppHelpers.FromRgb(0, 98, 196)
                    .HeadingStyle.ForeColor = System.Drawing.Color.White
                    ''セパレータ横縦
                    .HeadingStyle.Borders.Color = System.Drawing.Color.Black
                    .HeadingStyle.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
                    ' Headers draw a top border but no left one, and cells draw a right border but
                    ' no left one, so neighbouring columns share a single line; only BUNRUI turns
                    ' its left border back on to close the outer edge.
                    .HeadingStyle.Borders.Left = 0
                    .HeadingStyle.Borders.Top = 1
                    ''キャプションの縦線(列ヘッダー)
                    .HeaderDivider = True
                    ''ユーザーサイズ変更不可
                    .AllowSizing = False
                    ''セパレータの縦線
                    .ColumnDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.None
                    .ColumnDivider.Color = System.Drawing.Color.Black
                    ''罫線(行方向)
                    .Style.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
                    .Style.Borders.Color = System.Drawing.Color.Black
                    .Style.Borders.Right = 1
                    .Style.Borders.Left = 0
                    ''列幅、文字列の配置他
                    Select Case .DataColumn.DataField
                        ' The key columns stay in the bound table but are hidden, so they take no
                        ' width and are passed over by FetchPrimaryCellStyle's Visible check.
                        Case "KEY_NO", "KEY_NO2"
                            .Visible = False
                        Case "BUNRUI"
                            ' The visible widths add up to 193 + 76 + 44 + 36 + 84 = 433 before
                            ' ScaleRowCol applies the rate factors.
                            .Width = 193
                            .HeadingStyle.Borders.Left = 1
                            .Style.Borders.Left = 1
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                        Case "MEISYOU"
                            .Width = 76
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                        Case "KIN"
                            .Width = 44
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far
                            ' KIN overrides the shared right border and draws none of its own.
                            .Style.Borders.Right = 0
                        Case "DUMMY_LBL"
                            .Width = 36
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                            ' DUMMY_LBL cannot take focus, so tab navigation moves past it.
                            .AllowFocus = False
                        Case "KAZU"
                            .Width = 84
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far
                    End Select

                End With
            Next

            ' FetchStyle is switched on for every column in every split, so the grid raises
            ' FetchCellStyle for each cell it paints, and the style kind is chosen per cell there.
            For Each Split As C1.Win.C1TrueDBGrid.Split In .Splits
                For Each DisplayColumn As C1.Win.C1TrueDBGrid.C1DisplayColumn In Split.DisplayColumns
                    DisplayColumn.FetchStyle = True
                Next
            Next
            .Refresh()
            ' Scaling runs last, after every width and height above is set, using
            ' AppSettings.RATE_ROW and AppSettings.RATE_COL.
            .ScaleRowCol(AppSettings.RATE_ROW, AppSettings.RATE_COL)
        End With
    End Sub

    ''' <summary>
    ''' Picks a style kind for one AccountGrid2 cell from its field name and row index; only row
    ''' index 2 can get a non-zero kind.
    ''' </summary>
    Private Sub FetchPrimaryCellStyle(ByRef MyGRID As UserControl.myC1TrueDBGrid, ByVal Arg3 As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs)

        ' Hidden columns such as KEY_NO leave without any call to the style helper.
        If Arg3.Column.Visible Then
            Dim colorKbn As Integer = 0
            Select Case MyGRID.Columns(Arg3.Col).DataField
                Case "BUNRUI"
                    If Arg3.Row = 2 Then
                        colorKbn = 3
                    End If
                ' The empty name matches a column that has no DataField, which is then treated
                ' like MEISYOU and KIN.
                Case "MEISYOU", "KIN", ""
                    If Arg3.Row = 2 Then
                        colorKbn = 1
                    End If
                ' Example: KAZU at row index 2 gives kind 5, KAZU at row index 1 keeps 0, and
                ' BUNRUI at row index 2 gives 3.
                Case "KAZU"
                    If Arg3.Row = 2 Then
                        colorKbn = 5
                    End If
            End Select
            ' Each visible cell reaches this call, so kind 0 is passed for every cell outside row
            ' index 2 and for any field not listed above.
            GridForm2.ApplyCellStyleByKind(colorKbn, Arg3)
        End If
    End Sub

    ''' <summary>
    ''' Fills AccountGrid3 with the query result plus one fixed extra row, and keeps the adapter and
    ''' dataset in _oleDbAdapter3 and _dataSet3.
    ''' </summary>
    Private Sub LoadSecondaryData()
        Try

            ' The connection is opened before the query and closed in Finally, so it is released
            ' whether the load succeeds or throws.
            Database2.OpenConnection()

            Dim strSQL As String
            ' The query text is built around mb.SPC and passed unchanged to Database2.GetDataSet.
            strSQL = "" & mb.SPC & ""
            Dim DBsyo As New System.Data.OleDb.OleDbDataAdapter()

            ' The new adapter is passed into GetDataSet together with Database2.SharedCommand, and
            ' this same adapter object is the one stored in the field below.
            Dim myDataset As DataSet = Database2.GetDataSet(Database2.SharedCommand, DBsyo, strSQL)
            ' Only the first table of the result is used; a result with no tables throws here and
            ' ends in the Catch.
            Dim DT As DataTable = myDataset.Tables(0)
            Dim DR As DataRow

            ' NewRow uses the table's schema, so KEY_NO2, KEY_NO and BUNRUI must be columns of the
            ' query result; the row is appended after whatever rows the query returned.
            DR = DT.NewRow
            ' KEY_NO2 is given the number 2 and KEY_NO the text "3", and the DataRow converts each
            ' to the type of its column.
            DR("KEY_NO2") = 2
            DR("KEY_NO") = "3"
            DR("BUNRUI") = "引渡金"

            DT.Rows.Add(DR)
            ' Binding comes after the extra row is added, so the grid shows that row together with
            ' the queried rows.
            AccountGrid3.SetDataBinding(DT, "")

            ' The fields are assigned only after every earlier step has succeeded; on an exception
            ' they keep their previous values.
            _oleDbAdapter3 = DBsyo
            _dataSet3 = myDataset

        Catch myERR As Exception
            ' Errors are logged and swallowed, so the caller gets no exception and cannot tell
            ' from the call alone that the load failed.
            AppHelpers.LogException(myERR)
        Finally
            Database2.CloseConnection()
        End Try

    End Sub

    ''' <summary>
    ''' Applies the same base settings as ConfigurePrimaryGrid to AccountGrid3, whose fields BUNRUI,
    ''' MEISYOU, BEF_KAN and JIGYOU must already be bound.
    ''' </summary>
    Private Sub ConfigureSecondaryGrid()

        With AccountGrid3
            ''-----------------------------------------------------
            ''グリッド基本設定-start-
            ''-----------------------------------------------------
            ''[行追加]を無効に設定
            .AllowAddNew = False
            ''削除使用不可
            .AllowDelete = False
            ''列移動使用不可
            .AllowColMove = False
            ''ソートを使用しない
            .AllowSort = False
            ''列選択不可
            .AllowColSelect = False
            ''水平方向のグリッド分割不可
            .AllowHorizontalSplit = False
            ''垂直方向のグリッド分割不可
            .AllowVerticalSplit = False
            ''行選択の矢印を表示しない
            .RecordSelectors = False
            ''枠線の設定
            .BorderStyle = BorderStyle.None
            ''行の仕切り線色指定
            .RowDivider.Color = System.Drawing.Color.Black
            ''------------------------------------------------------
            .HScrollBar.Style = C1.Win.C1TrueDBGrid.ScrollBarStyleEnum.None
            ' Both scrollbars are hidden here too, so the bound rows must fit within the control's
            ' height.
            .VScrollBar.Style = C1.Win.C1TrueDBGrid.ScrollBarStyleEnum.None
            .WrapCellPointer = True
            .TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.GridNavigation
            .FlatStyle = C1.Win.C1TrueDBGrid.FlatModeEnum.System
            ''フォントとサイズを指定
            .Font = AppHelpers.CreateFont(11.25F, "", FontStyle.Regular)

            ''-----------------------------------------------------
            ''行、列のサイズ設定関連-start-
            ''-----------------------------------------------------

            ''ヘッダー指定
            .ColumnHeaders = True
            ''キャプションの高さ
            .Splits(0).ColumnCaptionHeight = 46
            ''フッダー指定
            .ColumnFooters = False
            ''フッダーの高さ
            .Splits(0).ColumnFooterHeight = 22
            ''行の高さ
            .RowHeight = 21
            .Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            ''行サイズの可否
            .AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None
            ''-----------------------------------------------------
            ''行、列のサイズ設定関連-end-
            ''-----------------------------------------------------
            ''-----------------------------------------------------
            ''列キャプション設定-start-
            ''-----------------------------------------------------
            .Columns("BUNRUI").Caption = mb.SPC & "分類" & mb.SPC
            .Columns("MEISYOU").Caption = mb.SPC & "名称"
            .Columns("BEF_KAN").Caption = mb.SPC & "帰属年度" & mb.SPC
            .Columns("JIGYOU").Caption = mb.SPC & "事業量"
            ' In this grid MEISYOU is numeric: it gets mb.NumberFormat and, below, has its IME
            ' turned off, unlike AccountGrid2, where it is a Hiragana text column.
            .Columns("MEISYOU").NumberFormat = mb.NumberFormat
            .Columns("BEF_KAN").NumberFormat = mb.NumberFormat
            .Columns("JIGYOU").NumberFormat = mb.NumberFormat
            ' Only BUNRUI accepts Hiragana input; the three numeric columns take direct input.
            .CellImeMode("BUNRUI") = System.Windows.Forms.ImeMode.Hiragana
            .CellImeMode("MEISYOU") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("BEF_KAN") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("JIGYOU") = System.Windows.Forms.ImeMode.Disable
            ''-----------------------------------------------------
            ''列キャプション設定-end-
            ''-----------------------------------------------------
            ''-----------------------------------------------------
            ''列プロパティ設定-start-
            ''-----------------------------------------------------
            ''ヘッダーの配置を指定

            For Each DisplayColumn As C1.Win.C1TrueDBGrid.C1DisplayColumn In .Splits(0).DisplayColumns
                With DisplayColumn
                    ''文字列の配置
                    .HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                    ''背景色
                    .HeadingStyle.BackColor = AppHelpers.FromRgb(0, 98, 196)
                    .HeadingStyle.ForeColor = System.Drawing.Color.White
                    ''セパレータ横縦
                    .HeadingStyle.Borders.Color = System.Drawing.Color.Black
                    .HeadingStyle.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
                    ' The border scheme matches AccountGrid2: no left borders, except on BUNRUI,
                    ' which draws one to form the outer edge.
                    .HeadingStyle.Borders.Left = 0
                    .HeadingStyle.Borders.Top = 1
                    ''キャプションの縦線(列ヘッダー)
                    .HeaderDivider = True
                    ''ユーザーサイズ変更不可
                    .AllowSizing = False
                    ''セパレータの縦線
                    .ColumnDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.None
                    .ColumnDivider.Color = System.Drawing.Color.Black
                    ''罫線(行方向)
                    .Style.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
                    .Style.Borders.Color = System.Drawing.Color.Black
                    .Style.Borders.Right = 1
                    .Style.Borders.Left = 0
                    ''列幅、文字列の配置他

                    Select Case .DataColumn.DataField
                        ' The key columns are hidden here as well, so FetchSecondaryCellStyle
                        ' skips them.
                        Case "KEY_NO", "KEY_NO2"
                            .Visible = False
                        Case "BUNRUI"
                            .Width = 193
                            .HeadingStyle.Borders.Left = 1
                            .Style.Borders.Left = 1
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                        Case "MEISYOU", "BEF_KAN", "JIGYOU"
                            ' The three numeric columns share one width and right alignment, so
                            ' the visible width totals 193 + 3 × 68 = 397 before scaling.
                            .Width = 68
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far
                    End Select
                End With
            Next

            For Each Split As C1.Win.C1TrueDBGrid.Split In .Splits
                For Each DisplayColumn As C1.Win.C1TrueDBGrid.C1DisplayColumn In Split.DisplayColumns
                    ' Every column raises FetchCellStyle, so every visible cell gets a kind from
                    ' FetchSecondaryCellStyle.
                    DisplayColumn.FetchStyle = True
                Next
            Next
            .Refresh()
            ' As in the primary grid, scaling is applied after all sizes are final.
            .ScaleRowCol(AppSettings.RATE_ROW, AppSettings.RATE_COL)
        End With

    End Sub


    ''' <summary>
    ''' Uses the same pattern as FetchPrimaryCellStyle with AccountGrid3's fields: at row index 2,
    ''' BUNRUI gets kind 3 and the three numeric columns get kind 2, and every other visible cell
    ''' gets 0.
    ''' </summary>
    Private Sub FetchSecondaryCellStyle(ByRef MyGRID As UserControl.myC1TrueDBGrid, ByVal Arg3 As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs)

        If Arg3.Column.Visible Then
            Dim colorKbn As Integer = 0
            Select Case MyGRID.Columns(Arg3.Col).DataField
                Case "BUNRUI"
                    If Arg3.Row = 2 Then
                        colorKbn = 3
                    End If
                Case "MEISYOU", "BEF_KAN", "JIGYOU"
                    If Arg3.Row = 2 Then
                        colorKbn = 2
                    End If
            End Select
            GridForm2.ApplyCellStyleByKind(colorKbn, Arg3)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same steps as LoadSecondaryData but binds DetailGrid and stores the result in
    ''' _oleDbAdapter4 and _dataSet4; each load calls GetDataSet on its own, so the two grids hold
    ''' separate tables.
    ''' </summary>
    Private Sub LoadTertiaryData()
        Try

            Database2.OpenConnection()

            Dim strSQL As String
            strSQL = "" & mb.SPC & ""
            Dim DBsyo As New System.Data.OleDb.OleDbDataAdapter()

            Dim myDataset As DataSet = Database2.GetDataSet(Database2.SharedCommand, DBsyo, strSQL)
            Dim DT As DataTable = myDataset.Tables(0)
            Dim DR As DataRow

            DR = DT.NewRow
            DR("KEY_NO2") = 2
            DR("KEY_NO") = "3"
            ' The appended row carries the same fixed values as the one added for AccountGrid3.
            DR("BUNRUI") = "引渡金"

            DT.Rows.Add(DR)
            ' DetailGrid is bound only after the extra row exists, so that row is displayed.
            DetailGrid.SetDataBinding(DT, "")

            _oleDbAdapter4 = DBsyo
            _dataSet4 = myDataset

        Catch myERR As Exception
            ' A failure is logged and leaves _oleDbAdapter4 and _dataSet4 unchanged, and the
            ' connection is still closed in Finally.
            AppHelpers.LogException(myERR)
        Finally
            Database2.CloseConnection()
        End Try

    End Sub

    ''' <summary>
    ''' Gives DetailGrid the same base settings with a lighter column setup: no explicit widths and
    ''' no cell border settings, and every field other than the keys and BUNRUI is right-aligned.
    ''' </summary>
    Private Sub FormatGridColumns()
        With DetailGrid
            .AllowAddNew = False
            .AllowDelete = False
            .AllowColMove = False
            .AllowSort = False
            .AllowColSelect = False
            .AllowHorizontalSplit = False
            .AllowVerticalSplit = False
            .RecordSelectors = False
            .BorderStyle = BorderStyle.None
            .RowDivider.Color = System.Drawing.Color.Black
            .HScrollBar.Style = C1.Win.C1TrueDBGrid.ScrollBarStyleEnum.None
            .VScrollBar.Style = C1.Win.C1TrueDBGrid.ScrollBarStyleEnum.None
            .WrapCellPointer = True
            .TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.GridNavigation
            .FlatStyle = C1.Win.C1TrueDBGrid.FlatModeEnum.System
            .Font = AppHelpers.CreateFont(11.25F, "", FontStyle.Regular)
            .ColumnHeaders = True
            .ColumnFooters = False
            .Splits(0).ColumnFooterHeight = 22
            .RowHeight = 21
            .Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            .AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None
            For Each DisplayColumn As C1.Win.C1TrueDBGrid.C1DisplayColumn In .Splits(0).DisplayColumns
                With DisplayColumn
                    .HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                    .HeadingStyle.BackColor = AppHelpers.FromRgb(0, 98, 196)
                    .HeadingStyle.ForeColor = System.Drawing.Color.White
                    .HeaderDivider = True
                    .AllowSizing = False
                    .ColumnDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.None
                    .ColumnDivider.Color = System.Drawing.Color.Black
                    ' Case Else catches any field name the query returns beyond the keys and
                    ' BUNRUI, so those columns are right-aligned without being listed here.
                    Select Case .DataColumn.DataField
                        Case "KEY_NO", "KEY_NO2"
                            .Visible = False
                        Case "BUNRUI"
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                        Case Else
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far
                    End Select
                End With
            Next
            ' FetchStyle is turned on for all columns, so ApplyFetchedCellStyle is given the
            ' chance to style every visible cell.
            For Each Split As C1.Win.C1TrueDBGrid.Split In .Splits
                For Each DisplayColumn As C1.Win.C1TrueDBGrid.C1DisplayColumn In Split.DisplayColumns
                    DisplayColumn.FetchStyle = True
                Next
            Next
            .Refresh()
            .ScaleRowCol(AppSettings.RATE_ROW, AppSettings.RATE_COL)
        End With
    End Sub

    ''' <summary>
    ''' Chooses a DetailGrid kind by row first: at row index 2, BUNRUI gets kind 3 and every other
    ''' visible column gets kind 2 whatever its name, and outside row index 2 all cells get 0.
    ''' </summary>
    Private Sub ApplyFetchedCellStyle(ByRef MyGRID As UserControl.myC1TrueDBGrid, ByVal Arg3 As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs)
        If Arg3.Column.Visible Then
            Dim colorKbn As Integer = 0
            If Arg3.Row = 2 Then
                If MyGRID.Columns(Arg3.Col).DataField = "BUNRUI" Then
                    colorKbn = 3
                Else
                    colorKbn = 2
                End If
            End If
            ' Example: any non-BUNRUI column at row index 2 passes kind 2, and the same column at
            ' row index 3 passes kind 0.
            GridForm2.ApplyCellStyleByKind(colorKbn, Arg3)
        End If
    End Sub

End Class
