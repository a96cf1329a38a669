' Sets up two read-only display grids and loads the tables behind two detail grids, marking one
' fixed row in each grid for special cell styling. Each Configure method locks its grid against
' editing, sorting, splitting and resizing, and styles headers and borders. It then hides two
' columns, turns on per-cell style fetching and scales the grid. During painting, the matching
' Format method picks a style kind for cells in one row index and hands it to
' ApplyCellStyleByKind. Each Load method fetches a table through Database2, appends one row with
' fixed values, binds it to its grid and keeps the adapter and dataset in fields; columns are then
' looked up by the same keys, so a grid must be bound before it is configured.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Public Class GridForm2
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Gives SecondaryGrid a fixed layout with two visible columns and no scroll bars, so the
    ''' widths and heights set here decide everything the user sees.
    ''' </summary>
    Private Sub ConfigureGrid3()
        With SecondaryGrid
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
            .TabAction = 2
            .FlatStyle = C1.Win.C1TrueDBGrid.FlatModeEnum.System
            .Font = AppHelpers.CreateFont(11.25F, StringDecoder.Decode(""), FontStyle.Regular)
            .ColumnHeaders = True
            ' The caption row is 21 tall to match the data row height below. Footers stay off, so
            ' the footer height only matters if ColumnFooters is turned on later.
            .Splits(0).ColumnCaptionHeight = 21
            .ColumnFooters = False
            .Splits(0).ColumnFooterHeight = 20
            .RowHeight = 21
            .Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            .AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None
            ' Columns are looked up by field name, so the grid must already be bound to a table
            ' with these fields or the lookup fails.
            .Columns(StringDecoder.Decode("匹匄嘌")).Caption = StringDecoder.Decode("匸匇")
            .Columns(StringDecoder.Decode("釓饌")).Caption = StringDecoder.Decode("釓饌")
            ' Only the second column gets a number format; the first shows its text as stored.
            .Columns(StringDecoder.Decode("釓饌")).NumberFormat = StringDecoder.Decode("&ĨȠ̡б")
            '----ユーザー入力可能初期化(イメモードの初期化)
            .CellImeMode(StringDecoder.Decode("匹匄嘌")) = ImeMode.Hiragana
            ' This column takes input with the IME disabled, while the first column opens in
            ' Hiragana mode.
            .CellImeMode(StringDecoder.Decode("釓饌")) = ImeMode.Disable

            ' Only split 0 is styled here, because the grid allows no extra splits.
            For Each dispCol As C1.Win.C1TrueDBGrid.C1DisplayColumn In .Splits(0).DisplayColumns
                With dispCol
                    .HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                    .HeadingStyle.BackColor = System. _
                                Drawing.Color.FromArgb(0, 98, 196)
                    .HeadingStyle.ForeColor = System. _
                                Drawing.Color.White
                    .HeadingStyle.Borders.Color = System. _
                                Drawing.Color.Black
                    .HeadingStyle.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
                    ' Every column starts with no left border and draws only its right edge; only
                    ' the first column gets a left edge back below, so neighbouring columns never
                    ' draw a doubled line.
                    .HeadingStyle.Borders.Left = 0
                    .HeadingStyle.Borders.Top = 1
                    .HeaderDivider = True
                    .AllowSizing = False
                    .ColumnDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.None
                    .ColumnDivider.Color = System.Drawing.Color.Black

                    .Style.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
                    .Style.Borders.Color = System.Drawing.Color.Black
                    .Style.Borders.Right = 1
                    .Style.Borders.Left = 0

                    ' Any column not named in these cases keeps the shared styling and its default
                    ' width and stays visible.
                    Select Case .DataColumn.DataField
                        Case StringDecoder.Decode("严ㅱ騇"), StringDecoder.Decode("リㆶ㋸㏊圸圇")
                            ' These two columns are hidden; they are the same fields the Load
                            ' methods fill with fixed values on the appended row.
                            .Visible = False
                        Case StringDecoder.Decode("匹匄嘌")
                            ' Widths of 309 and 84 are set before ScaleRowCol runs below.
                            .Width = 309
                            .HeadingStyle.Borders.Left = 1
                            .Style.Borders.Left = 1
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                        Case StringDecoder.Decode("釓饌")
                            .Width = 84
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far

                    End Select
                End With
            Next dispCol


            ' FetchStyle is turned on for every column of every split, so the grid raises
            ' FetchCellStyle for each cell it paints and a Format method can restyle it.
            For Each sp As C1.Win.C1TrueDBGrid.Split In .Splits
                For Each col As C1.Win.C1TrueDBGrid.C1DisplayColumn In sp.DisplayColumns
                    col.FetchStyle = True
                Next col
            Next sp
            .Refresh()

            ' Scaling runs last, after every width and height above is set, using the
            ' application's X and Y magnification settings.
            .ScaleRowCol(AppSettings.gintMagnificationControl_X, _
                            AppSettings.gintMagnificationControl_Y)
        End With
    End Sub
    ''' <summary>
    ''' Picks a style kind for one cell of the ConfigureGrid3 layout and passes it to
    ''' ApplyCellStyleByKind. Hidden columns get no call at all, but every visible cell does, with
    ''' kind 0 when nothing matches, so ordinary cells also pass through ApplyCellStyleByKind.
    ''' </summary>
    Private Sub FormatGrid3Cell(ByRef GRD As UserControl.myC1TrueDBGrid, _
                                     ByVal e As _
                        C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs)
        Dim BETUDATA_FLG As Integer
        With GRD.Columns
            If e.Column.Visible = True Then
                BETUDATA_FLG = 0
                Select Case GRD.Columns(e.Col).DataField
                    Case StringDecoder.Decode("匹匄嘌")
                        '色つけるセル
                        If e.Row = 3 Then
                            BETUDATA_FLG = 3
                        End If
                    Case StringDecoder.Decode("釓饌")
                        If e.Row = 3 Then
                            BETUDATA_FLG = 5
                        End If
                End Select
                ApplyCellStyleByKind(BETUDATA_FLG, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Builds the table behind DetailGrid4 and binds it; on success, the adapter and dataset are
    ''' kept in fields for later use.
    ''' </summary>
    Private Sub LoadGrid4Data()
        Dim typDataSet3 As DataSet
        Dim typDbAdapter3 As OleDbDataAdapter
        Dim strSqlPrnSikiri As String
        Dim objTable3 As DataTable
        Dim objRow3 As DataRow
        Try
            ' The connection is opened before the query, and the Finally block closes it whether
            ' loading succeeds or fails.
            Database2.OpenConnection()
            strSqlPrnSikiri = StringDecoder.Decode("")
            typDbAdapter3 = New OleDbDataAdapter
            ' A new adapter is passed in with the shared command and the query text, and it is
            ' stored afterwards in _adapterGrid4.
            typDataSet3 = Database2.GetDataSet(Database2.SharedCommand, _
                                        typDbAdapter3, _
                                        strSqlPrnSikiri)
            ' Only the first table of the result is used; if the result has none, indexing throws
            ' and the Catch block logs it.
            objTable3 = typDataSet3.Tables(0)
            ' The extra row sets the two hidden columns to 2 and 15 and the first visible column
            ' to a fixed text, leaving all other columns at their defaults. It exists only in the
            ' in-memory table, with RowState Added.
            objRow3 = objTable3.NewRow()
            objRow3.Item(StringDecoder.Decode("リㆶ㋸㏊圸圇")) = 2
            objRow3.Item(StringDecoder.Decode("严ㅱ騇")) = 15
            objRow3.Item(StringDecoder.Decode("匹匄嘌")) = StringDecoder.Decode("吋Ģ蠉")
            objTable3.Rows.Add(objRow3)
            ' Binding happens after the row is appended, so the grid shows it together with the
            ' fetched rows.
            DetailGrid4.SetDataBinding(objTable3, StringDecoder.Decode(""))

            'データセットデータ取り込み
            _adapterGrid4 = typDbAdapter3
            ' The fields are assigned only after binding succeeds, so a failed load leaves them
            ' holding their previous values.
            _adjustDataSet = typDataSet3
        Catch ex As Exception
            ' The error is logged and swallowed, so the caller gets no exception and the fields
            ' are not updated.
            AppHelpers.LogException(ex)
            Exit Sub
        Finally
            ' This also runs after the Exit Sub in the Catch block.
            Database2.CloseConnection()
        End Try
    End Sub
    ''' <summary>
    ''' Lays out DetailGrid4 the same way ConfigureGrid3 lays out its grid, but with five visible
    ''' columns: the first, then two pairs that share captions. The caption row is 41 tall against
    ''' 23 for data rows, and the pair headings sit at the bottom of it.
    ''' </summary>
    Private Sub ConfigureGrid4()
        With DetailGrid4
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
            .TabAction = 2
            .FlatStyle = C1.Win.C1TrueDBGrid.FlatModeEnum.System
            .Font = AppHelpers.CreateFont(11.25F, StringDecoder.Decode(""), FontStyle.Regular)
            .ColumnHeaders = True
            .Splits(0).ColumnCaptionHeight = 41
            .ColumnFooters = False
            .Splits(0).ColumnFooterHeight = 19
            .RowHeight = 23
            .Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            .AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None

            ' These keys match the fields LoadGrid4Data binds, so that method must have bound
            ' DetailGrid4 first.
            .Columns(StringDecoder.Decode("匹匄嘌")).Caption = StringDecoder.Decode("匸匇")
            .Columns(StringDecoder.Decode("望颕杲鋎")).Caption = StringDecoder.Decode("敲郎")
            .Columns(StringDecoder.Decode("望颕鏓魌")).Caption = StringDecoder.Decode("釓饌")
            .Columns(StringDecoder.Decode("望昨杲鋎")).Caption = StringDecoder.Decode("敲郎")
            .Columns(StringDecoder.Decode("望昨鏓魌")).Caption = StringDecoder.Decode("釓饌")
            ' Only the second column of each pair gets the number format.
            .Columns(StringDecoder.Decode("望颕鏓魌")).NumberFormat = StringDecoder.Decode("&ĨȠ̡б")
            .Columns(StringDecoder.Decode("望昨鏓魌")).NumberFormat = StringDecoder.Decode("&ĨȠ̡б")


            '----ユーザー入力可能初期化(イメモードの初期化)
            .CellImeMode(StringDecoder.Decode("匹匄嘌")) = ImeMode.Hiragana
            ' In each pair, the first column takes input with the IME off and the second with it
            ' disabled, while the first grid column opens in Hiragana mode.
            .CellImeMode(StringDecoder.Decode("望颕杲鋎")) = ImeMode.Off
            .CellImeMode(StringDecoder.Decode("望颕鏓魌")) = ImeMode.Disable
            .CellImeMode(StringDecoder.Decode("望昨杲鋎")) = ImeMode.Off
            .CellImeMode(StringDecoder.Decode("望昨鏓魌")) = ImeMode.Disable


            For Each dispCol As C1.Win.C1TrueDBGrid.C1DisplayColumn In .Splits(0).DisplayColumns
                With dispCol
                    .HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                    .HeadingStyle.BackColor = System. _
                                Drawing.Color.FromArgb(0, 98, 196)
                    .HeadingStyle.ForeColor = System. _
                                Drawing.Color.White
                    .HeadingStyle.Borders.Color = System. _
                                Drawing.Color.Black
                    .HeadingStyle.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
                    .HeadingStyle.Borders.Left = 0
                    .HeadingStyle.Borders.Top = 1
                    .HeaderDivider = True
                    .AllowSizing = False
                    .ColumnDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.None
                    .ColumnDivider.Color = System.Drawing.Color.Black

                    .Style.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
                    .Style.Borders.Color = System.Drawing.Color.Black
                    .Style.Borders.Right = 1
                    .Style.Borders.Left = 0

                    Select Case .DataColumn.DataField
                        Case StringDecoder.Decode("严ㅱ騇"), StringDecoder.Decode("リㆶ㋸㏊圸圇")
                            .Visible = False
                        Case StringDecoder.Decode("匹匄嘌")
                            ' Widths of 97, 68 and 76 apply to matching columns in both pairs, so
                            ' the two pairs line up the same before scaling.
                            .Width = 97
                            .HeadingStyle.Borders.Left = 1
                            .Style.Borders.Left = 1
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                        Case StringDecoder.Decode("望颕杲鋎"), StringDecoder.Decode("望昨杲鋎")
                            .Width = 68
                            .HeadingStyle.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Bottom
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far

                        Case StringDecoder.Decode("望颕鏓魌"), StringDecoder.Decode("望昨鏓魌")
                            .Width = 76
                            .HeadingStyle.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Bottom
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far

                    End Select
                End With
            Next dispCol


            For Each sp As C1.Win.C1TrueDBGrid.Split In .Splits
                For Each col As C1.Win.C1TrueDBGrid.C1DisplayColumn In sp.DisplayColumns
                    col.FetchStyle = True
                Next col
            Next sp
            .Refresh()

            .ScaleRowCol(AppSettings.gintMagnificationControl_X, _
                            AppSettings.gintMagnificationControl_Y)
        End With

    End Sub
    ''' <summary>
    ''' Works like FormatGrid3Cell but marks row index 14 for the DetailGrid4 layout. Example: in
    ''' that row, the first column gets kind 3, the first column of either pair gets kind 1 and the
    ''' second gets kind 2; in any other row, every visible cell gets kind 0.
    ''' </summary>
    Private Sub FormatGrid4Cell(ByRef GRD As UserControl.myC1TrueDBGrid, _
                                    ByVal e As _
                        C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs)
        Dim BETUDATA_FLG As Integer
        With GRD.Columns
            If e.Column.Visible = True Then
                BETUDATA_FLG = 0
                Select Case GRD.Columns(e.Col).DataField
                    Case StringDecoder.Decode("匹匄嘌")
                        '色つけるセル
                        If e.Row = 14 Then
                            BETUDATA_FLG = 3
                            ' Vertical centering is set on the cell style before
                            ' ApplyCellStyleByKind runs, so anything that call sets on the same
                            ' property takes over.
                            e.CellStyle.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
                        End If
                    Case StringDecoder.Decode("望颕杲鋎"), StringDecoder.Decode("望昨杲鋎")
                        If e.Row = 14 Then
                            BETUDATA_FLG = 1
                        End If
                    Case StringDecoder.Decode("望颕鏓魌"), StringDecoder.Decode("望昨鏓魌")
                        If e.Row = 14 Then
                            BETUDATA_FLG = 2
                        End If

                End Select
                ApplyCellStyleByKind(BETUDATA_FLG, e)
            End If

        End With
    End Sub

    ''' <summary>
    ''' Does the same as LoadGrid4Data for DetailGrid5, but the appended row fills a different set
    ''' of columns with fixed values. The adapter and dataset go to _adapterGrid5 and _dataSet5.
    ''' </summary>
    Private Sub LoadGrid5Data()
        Dim typDataSet3 As DataSet
        Dim typDbAdapter3 As OleDbDataAdapter
        Dim strSqlPrnSikiri As String
        Dim objTable3 As DataTable
        Dim objRow3 As DataRow
        Try
            Database2.OpenConnection()
            strSqlPrnSikiri = StringDecoder.Decode("")
            typDbAdapter3 = New OleDbDataAdapter
            typDataSet3 = Database2.GetDataSet(Database2.SharedCommand, _
                                        typDbAdapter3, _
                                        strSqlPrnSikiri)
            objTable3 = typDataSet3.Tables(0)
            objRow3 = objTable3.NewRow()
            objRow3.Item(StringDecoder.Decode("リㆶ㋸㏊圸圇")) = 2
            objRow3.Item(StringDecoder.Decode("严ㅱ騇")) = StringDecoder.Decode("4")
            ' As in LoadGrid4Data, the row is added only to the in-memory table before binding.
            objRow3.Item(StringDecoder.Decode("氍唌")) = StringDecoder.Decode("訉")
            objTable3.Rows.Add(objRow3)
            DetailGrid5.SetDataBinding(objTable3, StringDecoder.Decode(""))

            'データセットデータ取り込み
            _adapterGrid5 = typDbAdapter3
            _dataSet5 = typDataSet3
        Catch ex As Exception
            AppHelpers.LogException(ex)
            ' The connection is still closed by the Finally block after this early exit.
            Exit Sub
        Finally
            Database2.CloseConnection()
        End Try
    End Sub
End Class
