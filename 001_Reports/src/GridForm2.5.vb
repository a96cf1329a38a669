' Loads two grids and formats one of them. LoadPrimaryGrid and LoadSecondaryGrid each open the
' Database2 connection, fetch a data set through a new OleDb adapter, append one row with fixed
' values to its first table, bind that table to DetailGrid or SecondaryGrid, and keep the adapter
' and data set in form fields. ConfigurePrimaryGrid sets DetailGrid's layout, captions, number
' formats and IME modes, and switches on FetchStyle for every display column. The two
' Apply*CellStyle methods take FetchCellStyleEventArgs, turn the cell's data field and row index
' into an integer style kind, and pass it to ApplyCellStyleByKind.
Partial Public Class GridForm2
    Inherits System.Windows.Forms.Form

    Private Sub ApplyPrimaryCellStyle(ByRef grd1 As UserControl.myC1TrueDBGrid, _
                ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs)
        Dim columns As C1.Win.C1TrueDBGrid.C1DataColumnCollection = _
            grd1.Columns

        ' Hidden columns leave before any kind is chosen, so ApplyCellStyleByKind is never called
        ' for them.
        If Not e.Column.Visible Then Return
        'ﾌｫｰﾏｯﾄ設定
        Dim i As Integer = 0

        With grd1

            ' The kind is chosen first by the column's data field and then by row index; for
            ' example, a cell of 望颕鏓魌 in row 12 gets kind 2, and the same column in row 14 gets
            ' kind 1.
            Select Case (.Columns.Item(e.Col).DataField)
                Case "佘俛镠剉", ""
                    Select Case e.Row
                        Case 16
                            i = 1
                    End Select

                Case "反筩鏎", "又筮鏋͜坚䩌"
                    Select Case e.Row
                        Case 12, 16
                            i = 1
                        ' Rows 13 to 15 match here but keep kind 0.
                        Case 13 To 15
                    End Select

                Case "望颕杲鋎", "", "望昨杲鋎", ""
                    Select Case e.Row
                        Case 12 To 16
                            i = 1
                    End Select

                Case "望颕鏓魌", "望昨鏓魌"
                    Select Case e.Row
                        Case 12
                            i = 2
                        Case 13 To 16
                            i = 1
                    End Select

                Case "貭姱鏓魌", "涌趸嘊褉"
                    Select Case e.Row
                        ' For these two fields rows 0 to 16 all get a nonzero kind: 4 for most
                        ' rows, 2 for rows 12 and 16; rows above 16 stay 0.
                        Case 0 To 11, 13 To 15
                            i = 4
                        Case 12, 16
                            i = 2
                    End Select

                Case "宲侈澊辺"
                    Select Case e.Row
                        Case 12, 16
                            i = 2
                        Case 13 To 15
                    End Select

                Case "亏桮澊辺"
                    Select Case e.Row
                        Case 12
                            i = 2
                        Case 16
                            ' In this column only row 16 gets kind 5.
                            i = 5
                        Case 13 To 15
                    End Select

            End Select

        End With

        ' Runs for every visible cell, including cells whose kind is still 0.
        Call ApplyCellStyleByKind(i, e)

    End Sub

    Private Sub LoadPrimaryGrid()
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim dt As DataTable
        Dim dr As DataRow

        Try
            'ADO.Netの設定
            Database2.OpenConnection()

            Dim Sql As String = ""

            da = New OleDb.OleDbDataAdapter()
            ' Only the first table of the returned set is used and bound.
            ds = Database2.GetDataSet(Database2.SharedCommand, da, Sql)

            dt = ds.Tables(0)

            ' NewRow gives a row with the table's schema, filled in before Add so the row enters
            ' the table complete.
            dr = dt.NewRow

            dr("リㆶ㋸㏊圸圇") = 2
            dr("严ㅱ騇") = "4"
            dr("吏磱") = "訉"

            dt.Rows.Add(dr)

            ' The appended row appears in the grid together with the fetched rows.
            Me.DetailGrid.SetDataBinding(dt, "")

            ' The fields are assigned only after binding succeeds; if an exception is thrown, they
            ' keep their previous values.
            _dataAdapter2 = da

            _dataSet2 = ds

        Catch ex As Exception
            'ｴﾗｰが発生した時の処理
            AppHelpers.LogException(ex)
        Finally

            ' The connection is closed in Finally whether the load succeeded or was logged as an
            ' error.
            Database2.CloseConnection()

        End Try

    End Sub

    '*** Grid2の書式設定の処理 ***
    Private Sub ConfigurePrimaryGrid()
        With DetailGrid
            ' Adding, deleting, moving, sorting and splitting are all turned off, so the grid
            ' layout stays fixed.
            .AllowAddNew = False
            .AllowDelete = False
            .AllowColMove = False
            .AllowSort = False
            .AllowColSelect = False
            .AllowHorizontalSplit = False
            .AllowVerticalSplit = False

            'レコードセレクタ非表示
            .RecordSelectors = False
            'ルゴス表外枠非表示
            .BorderStyle = BorderStyle.None
            .RowDivider.Color = Color.Black

            '垂直スクロールバーの表示 
            .HScrollBar.Style = 0
            ' Both scroll bars get style 0.
            .VScrollBar.Style = 0
            '左右端でのカーソ移動を可能にする
            .WrapCellPointer = True
            'Grid内のタブの移動まとめて
            .TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.GridNavigation
            'Gridのデザイン
            .FlatStyle = C1.Win.C1TrueDBGrid.FlatModeEnum.System
            ' Font size and face are fixed here, before the heights below are set.
            .Font = AppHelpers.CreateFont(11.25F, "ＭＳ ゴシック", System.Drawing.FontStyle.Regular)

            'ｶﾗﾑ見出しを表示します
            .ColumnHeaders = True
            'ｶﾗﾑ見出しの高さを調整します
            .Splits.Item(0).ColumnCaptionHeight = 41
            ' Footers are hidden, so the footer height set next has no visible effect while this
            ' stays False.
            .ColumnFooters = False
            '見出しの大きさを変更します
            .Splits.Item(0).ColumnFooterHeight = 20
            '行の高さを調整します
            .RowHeight = 21
            '文字を中央に設定します
            .Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center

            .AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None

            ' Captions and formats are looked up by field name, so columns with these data fields
            ' must already be in the grid, as the binding in LoadPrimaryGrid provides.
            .Columns(("吏磱")).Caption = ("")
            .Columns(("旧摱")).Caption = ("旧摱")
            .Columns(("珼郐")).Caption = ("珼郐")
            .Columns(("珼獨")).Caption = ("珼獨")
            .Columns(("吊謉")).Caption = ("吊謉")
            .Columns(("溔淊嶶像")).Caption = ("溘淎嶲僋Љԉ簌齌")
            ''----フォーマット設定----
            .Columns(("旧摱")).NumberFormat = ("&ĨȠ̡б")
            .Columns(("珼郐")).NumberFormat = ("&ĨȠ̡б")
            .Columns(("珼獨")).NumberFormat = ("&ĨȠ̡б")
            .Columns(("吊謉")).NumberFormat = ("&ĨȠ̡б")
            .Columns(("溔淊嶶像")).NumberFormat = ("&ĨȠ̡б")

            ' Hiragana input is used for the text column, and IME is disabled for every column
            ' given a number format.
            .CellImeMode(("吏磱")) = Windows.Forms.ImeMode.Hiragana
            .CellImeMode(("旧摱")) = Windows.Forms.ImeMode.Disable
            .CellImeMode(("珼郐")) = Windows.Forms.ImeMode.Disable
            .CellImeMode(("珼獨")) = Windows.Forms.ImeMode.Disable
            .CellImeMode(("吊謉")) = Windows.Forms.ImeMode.Disable
            .CellImeMode(("溔淊嶶像")) = Windows.Forms.ImeMode.Disable
            Dim c As C1.Win.C1TrueDBGrid.C1DisplayColumn

            '１行目(0行目)の見出しを設定します
            For Each c In .Splits.Item(0).DisplayColumns
                ' Every display column of split 0 first gets the shared heading and border style,
                ' and the Select below then overrides width, alignment and visibility for each
                ' field.
                With c

                    .HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                    .HeadingStyle.BackColor = AppHelpers.FromRgb(0, 98, 196)
                    .HeadingStyle.ForeColor = Color.White
                    .HeadingStyle.Borders.Color = System.Drawing.Color.Black
                    .HeadingStyle.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
                    ' Left borders are 0 and right borders 1, so neighbouring columns share one
                    ' line; the 吏磱 column sets its left border to 1 below.
                    .HeadingStyle.Borders.Left = 0
                    .HeadingStyle.Borders.Top = 1
                    .HeaderDivider = True
                    .AllowSizing = False
                    .ColumnDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.None
                    .ColumnDivider.Color = Color.Black
                    .Style.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
                    .Style.Borders.Color = Color.Black
                    .Style.Borders.Right = 1
                    .Style.Borders.Left = 0

                    Select Case .DataColumn.DataField
                        Case "严ㅱ騇", "リㆶ㋸㏊圸圇"

                            ' These two fields are hidden, so the style methods return early for
                            ' their cells.
                            .Visible = False
                        Case "吏磱"
                            .Width = 121
                            .HeadingStyle.Borders.Left = 1
                            .Style.Borders.Left = 1
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center

                        Case "旧摱"
                            .Width = 40
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far

                        Case "珼郐", "珼獨", "吊謉"
                            .Width = 68
                            .HeadingStyle.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Bottom
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far

                        Case "溔淊嶶像"
                            .Width = 76
                    End Select
                End With

            Next

            ' FetchStyle is turned on for every column in every split, so the grid raises per-cell
            ' style fetching, which supplies the FetchCellStyleEventArgs the style methods take.
            For Each split As C1.Win.C1TrueDBGrid.Split In .Splits
                For Each col As C1.Win.C1TrueDBGrid.C1DisplayColumn In split.DisplayColumns
                    col.FetchStyle = True
                Next
            Next

            .Refresh()

            ' Scaling runs last, after the widths and heights above are set.
            .ScaleRowCol(AppSettings.RowScale, AppSettings.ColumnScale)
        End With
    End Sub

    '*** Grid2のStyleの変更 ***
    Private Sub ApplySecondaryCellStyle(ByRef grd2 As UserControl.myC1TrueDBGrid, _
                ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs)
        Dim columns As C1.Win.C1TrueDBGrid.C1DataColumnCollection = _
            grd2.Columns

        ' As in ApplyPrimaryCellStyle, hidden columns get no kind.
        If Not e.Column.Visible Then Return

        Dim i As Integer = 0

        With grd2

            Select Case (.Columns.Item(e.Col).DataField)

                ' In this grid the special row is row 4; other rows keep kind 0 unless the field
                ' is 吊謉.
                Case "吏磱"

                    Select Case (e.Row)
                        Case 4
                            i = 3
                    End Select

                Case "旧摱", "珼郐", "珼獨", "溔淊嶶像"
                    Select Case (e.Row)
                        Case 4
                            i = 2
                    End Select

                Case "吊謉"
                    Select Case (e.Row)
                        ' For example, 吊謉 in row 2 gets kind 4 and in row 4 gets kind 5; its rows
                        ' above 4 stay 0.
                        Case 0 To 3
                            i = 4
                        Case 4
                            i = 5
                    End Select

            End Select

            ' Called inside the With block, but it only uses i and e.
            Call ApplyCellStyleByKind(i, e)

        End With
    End Sub

    Private Sub LoadSecondaryGrid()
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim dt As DataTable
        Dim dr As DataRow

        Try
            'ADO.Netの設定
            Database2.OpenConnection()

            Dim Sql As String = ""

            da = New OleDb.OleDbDataAdapter()
            ds = Database2.GetDataSet(Database2.SharedCommand, da, Sql)

            dt = ds.Tables(0)

            dr = dt.NewRow

            ' The same two fields are set as in LoadPrimaryGrid, with a different text value.
            dr("リㆶ㋸㏊圸圇") = 2
            dr("严ㅱ騇") = "5"
            dr("匹匄嘌") = "吋Ģ蠉"

            dt.Rows.Add(dr)

            ' Unlike LoadPrimaryGrid, this fills SecondaryGrid and the _dataAdapter3 and _dataSet3
            ' fields.
            Me.SecondaryGrid.SetDataBinding(dt, "")
            _dataAdapter3 = da
            _dataSet3 = ds

        Catch ex As Exception
            'ｴﾗｰが発生した時の処理
            AppHelpers.LogException(ex)
        Finally

            ' As above, the connection is closed even when loading fails.
            Database2.CloseConnection()

        End Try

    End Sub

End Class
