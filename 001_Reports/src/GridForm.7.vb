' Builds the read-only detail grid and the drop-down list for this form. LoadGridData2 fills a
' table from a query through Database2, adds three fixed rows, fills two amounts per row with
' scalar lookups, then binds a sorted view to DetailGrid. ConfigureGrid2 styles DetailGrid by
' column index and by data field, so the grid must already have its bound columns.
' FillDropdownData builds an in-memory table for drpList1, and ConfigureDropdown then styles it by
' the same column order.
Imports System.Data.OleDb

Partial Public Class GridForm
    Inherits System.Windows.Forms.Form

#Region "Windowsフォーム デザイナで生成されたコード "

#End Region

#Region "メンバー宣言 "
#End Region

#Region "検索処理"
    ''' <summary>
    ''' Keeps the adapter and dataset for the rest of the form only when every step succeeds. Any
    ''' exception is logged and the method returns early, and the grid keeps whatever binding it had
    ''' before.
    ''' </summary>
    Private Sub LoadGridData2()

        Try

            Dim strSQL As String
            Dim pDs As DataSet, pDa As OleDbDataAdapter

            ' The connection stays open for the query and for every ExecuteScalar call in the loop
            ' below; the Finally block closes it on success, on exception and on the early Exit
            ' Sub.
            Call Database2.OpenConnection()

            ' The statement is assembled piece by piece in strSQL, and only the finished string is
            ' passed to GetDataSet.
            strSQL = ""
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
            strSQL = strSQL & "1Ŷɽ͡ѠԬٜ݁ࡖ敲熐淾ౖ൛ิ༢ၠ"
            strSQL = strSQL & ""

            pDa = New OleDbDataAdapter
            ' Only the first table of the result is used; if the result has no tables, Tables(0)
            ' throws and control goes to the Catch block.
            pDs = Database2.GetDataSet(Database2.SharedCommand, pDa, strSQL)
            Dim pDtSub As DataTable : pDtSub = pDs.Tables(0)

            ' Two parallel arrays: entry i of strField goes into the label column and entry i of
            ' lngLen into the ordering column. ReDim(2) gives indexes 0 to 2, so each array holds
            ' three entries, and both must keep the same length because the loop indexes them
            ' together.
            Dim strField() As String
            Dim lngLen() As Integer

            ReDim strField(2)
            ReDim lngLen(2)
            strField(0) = "廸獨"
            strField(1) = "辱歝卶"
            strField(2) = "枟欻灚"

            lngLen(0) = 11400
            lngLen(1) = 11500
            lngLen(2) = 11600

            Dim intCnt As Integer
            ' LBound and UBound give 0 to 2, so three rows are appended after the queried ones;
            ' for example, the pass with intCnt = 1 adds strField(1) with 11500. Columns not set
            ' here keep their default values.
            For intCnt = LBound(strField) To UBound(strField)
                Dim pDr As DataRow
                pDr = pDtSub.NewRow
                pDr.Item("匹匄Ȱ") = strField(intCnt)
                pDr.Item("秔矪㊰㏾㓈") = lngLen(intCnt)
                pDtSub.Rows.Add(pDr)
            Next

            ' Runs from 1 to Rows.Count and reads Rows(intI - 1), so it visits the queried rows
            ' and the three added rows in table order.
            For intI As Integer = 1 To pDtSub.Rows.Count

                Dim dblUnit As Decimal = 0.0

                ' The lookup key is built from the row's ordering value as text, with an empty
                ' string when that value is missing. ToDecimalOrDefault turns a missing or
                ' non-numeric result into 0; for example, the added row with 11400 gets 0 if the
                ' lookup returns nothing.
                dblUnit = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar("ZŽɪ̮吚悽韒齏ࠨ", "[ŀɕ潳羟揿ٙ绔绪嬦鳄脉", "" & AppHelpers.ToStringOrDefault(pDtSub.Rows(intI - 1).Item("秔矪㊰㏾㓈"), "") & "(") _
                 , 0)

                pDtSub.Rows(intI - 1).Item("凲簊尵僓宓՜郄贉") = dblUnit


                ' Differs from the first lookup only in its first argument, and it writes its
                ' result to a separate column.
                dblUnit = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar("ZŽɪ̮袽悽韒齏ࠨ", "[ŀɕ潳羟揿ٙ绔绪嬦鳄脉", "" & AppHelpers.ToStringOrDefault(pDtSub.Rows(intI - 1).Item("秔矪㊰㏾㓈"), "") & "(") _
                , 0)

                pDtSub.Rows(intI - 1).Item("凿簉尰洙鱌") = dblUnit


            Next

            ' The sort applies to the view only; the table itself keeps the order that the loop
            ' above relied on.
            pDtSub.DefaultView.Sort = "秔矪㊰㏾㓈"

            ' The grid is bound to the sorted view rather than to the table, so rows appear in the
            ' order of the ordering column.
            DetailGrid.SetDataBinding(pDtSub.DefaultView, "")
            ' These fields are set only after binding succeeds, because an exception skips
            ' straight to the Catch block.
            _dataAdapter2 = pDa
            _dataSet = pDs

        Catch ex As Exception
            Call AppHelpers.LogException(ex)
            Exit Sub

        Finally
            Call Database2.CloseConnection()
        End Try

    End Sub

#End Region

#Region "GRIDレイアウト "
    '------------------------------------------------------
    'Name:       ConfigureGrid2
    'Content:    ｸﾞﾘｯﾄﾞレイアウト設定 
    'Language:   Visual Basic.NET (Microsoft)
    '------------------------------------------------------
    Private Sub ConfigureGrid2()
        Dim c1column As C1.Win.C1TrueDBGrid.C1DisplayColumn
        Dim c1Split As C1.Win.C1TrueDBGrid.Split

        Dim intC As Integer
        Dim intR As Integer
        ' Turns DetailGrid into a display-only grid: no adding, deleting, editing, sorting, moving
        ' or splitting.
        With DetailGrid
            .AllowAddNew = False 'AddNewモードを許可しない 
            .AllowDelete = False '行削除を許可しない 
            .AllowUpdate = False '更新を許可しない 

            .AllowColMove = False '列移動を許可しない 
            .AllowSort = False '列内容でのソートを許可しない 
            .AllowColSelect = False 'グリッド上で列の選択を許可しない 
            .AllowHorizontalSplit = False 'ｽﾌﾟﾘｯﾄ分割を許可しない 
            .AllowVerticalSplit = False 'ｽﾌﾟﾘｯﾄ分割を許可しない 
            .RecordSelectors = False	'レコードセレクタ表示を行わない 
            .BorderStyle = System.Windows.Forms.BorderStyle.None '罫線無し
            .RowDivider.Color = Color.Black

            ' With both scrollbars off, any rows or columns beyond the grid's visible area cannot
            ' be scrolled into view.
            .HScrollBar.Style = C1.Win.C1TrueDBGrid.ScrollBarStyleEnum.None
            .VScrollBar.Style = C1.Win.C1TrueDBGrid.ScrollBarStyleEnum.None

            .WrapCellPointer = True
            .TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.GridNavigation
            .FlatStyle = C1.Win.C1TrueDBGrid.FlatModeEnum.System

            .Font = AppHelpers.CreateFont(11.25F, "", FontStyle.Regular)

            .ColumnHeaders = True
            .Splits(0).ColumnCaptionHeight = 38
            .ColumnFooters = False
            .Splits(0).ColumnFooterHeight = 20

            .RowHeight = 19
 
            .Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            .AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None

            ' Captions are set by position for indexes 0 to 7 and 10 to 12, so the bound source
            ' must supply at least 13 columns; columns 8 and 9 keep their default captions.
            .Columns(0).Caption = "匸匇"
            .Columns(1).Caption = "望颕榉駙"
            .Columns(2).Caption = "朦彽倎僑宑Ԉ؎ݘ࠳ड़"
            .Columns(3).Caption = "儚剰躸圊踉"
            .Columns(4).Caption = "忌袉罋辽ЈԎ綔噧遌"
            .Columns(5).Caption = "朦彽倎洜鱋Ԉ؎ݘ࠰ड़"
            .Columns(6).Caption = "朡倕兽梃黟Ԯ愚怯授鏚ਨ"
            .Columns(7).Caption = "経費計"
            .Columns(10).Caption = "朦彽倎僑宑Ԉ؎ݘ࠱ड़"
            .Columns(11).Caption = "朦彽倎洜鱋Ԉ؎ݘ࠶ड़"
            .Columns(12).Caption = "振込計"
            .Splits(0).DisplayColumns("匸匇").AllowFocus = False

            ' Columns 1 to 12 share one number format, while column 0 is left unformatted.
            For intC = 1 To 12
                .Columns(intC).NumberFormat = "&ĨȠ̡Т"
            Next

            ' Turns the IME off for cell indexes 0 to 12, the same range the captions cover.
            For intR = 0 To 12
                .CellImeMode(intR) = System.Windows.Forms.ImeMode.Disable
            Next intR

            ' Gives every display column the same heading colours, flat black borders, a
            ' right-only cell border and a width of 84; the Select below then overrides these for
            ' particular data fields.
            For Each c1column In .Splits(0).DisplayColumns
                With c1column
                    .HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center '文字列位置
                    .HeadingStyle.BackColor = AppHelpers.FromRgb(0, 98, 196) 'ヘッダー背景色
                    .HeadingStyle.ForeColor = Color.White 'ヘッダー文字色

                    .HeadingStyle.Borders.Color = Color.Black   'ヘッダー枠色	
                    .HeadingStyle.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
                    .HeadingStyle.Borders.Left = 0
                    .HeadingStyle.Borders.Top = 1
                    .HeaderDivider = True
                    .AllowSizing = False '列幅変更許可しない 
                    .ColumnDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.None '罫線なし
                    .ColumnDivider.Color = Color.Black
                    .Style.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
                    .Style.Borders.Color = Color.Black
                    .Style.Borders.Right = 1
                    .Style.Borders.Left = 0
                    .Width = 84

                    Select Case .DataColumn.DataField

                        ' Hides the ordering column, the column filled by the first lookup and one
                        ' more field; their data stays in the bound view.
                        Case "秔矪㊰㏾㓈", "凲簊尵僓宓՜郄贉", "凲簊尵僓宓՜搒皞"
                            .Visible = False            ''非表示

                        ' Only the label column draws a left border, and its width grows by one to
                        ' 85 to fit that border.
                        Case "匹匄Ȱ"
                            .HeadingStyle.Borders.Left = 1
                            .Style.Borders.Left = 1
                            .Width += 1

                    End Select

                End With

            Next

        End With

        ' Turns on FetchStyle for every display column in every split, so the grid asks for a
        ' style for each cell as it is drawn.
        For Each c1Split In DetailGrid.Splits
            For Each c1column In c1Split.DisplayColumns
                c1column.FetchStyle = True
            Next
        Next

        DetailGrid.Refresh()

        ' Scaling runs last, after all fixed widths (84 or 85) and the 19-pixel row height are
        ' set; if it ran earlier, those later assignments would replace the scaled sizes.
        DetailGrid.ScaleRowCol(AppSettings.RowScale, AppSettings.ColScale)
    End Sub
#End Region


#Region "ドロップダウンレイアウト "
    '------------------------------------------------------
    'Name:       FillDropdownData
    'Content:    ドロップダウンデータ設定
    'Argument:   なし
    'Language:   Visual Basic.NET (Microsoft)
    '------------------------------------------------------
    Private Sub FillDropdownData()
        ' Builds the list from eight hard-coded rows in five string columns, with no database
        ' access; the order of the rows is the order shown in the list.
        Dim pDt As DataTable
        pDt = New DataTable
        pDt.Columns.Add("儛剷枻濔", GetType(String))
        pDt.Columns.Add("叒应䶣魌", GetType(String))
        pDt.Columns.Add("叒应攝隒", GetType(String))
        pDt.Columns.Add("牻庵", GetType(String))
        pDt.Columns.Add("泫怍犸", GetType(String))
        pDt.Rows.Add(New Object() {"官饌", "", "", "儗剳躽㍉濊孷刎齌", ","})

        pDt.Rows.Add(New Object() {"4ĵȴ̦徘皆", "", "", "儒剸躰㍥嘔孼㙋帜㡊坰㨆攙倐", "亃半㉨彏嗾㕏姇躀"})
        pDt.Rows.Add(New Object() {"4İȴ̦徘皆", "", "", "儒剸躰㍥嘔孼㙋帜㡊坰㨆攙倐", "亃半㉨彏嗾㕏姇躀"})

        pDt.Rows.Add(New Object() {"兪饌", "", "牱二攙隖祆䮅㙼㝦", "叝庝䶨魅㒕呮鹈呷湁堝奵", "牵亀ﴂ弘鱅欜䦧嘚孰藄缡" & ChrW(&HF408)})
        pDt.Rows.Add(New Object() {"丂揭", "", ",", ">彸鞘㍭域媟䦦齋㢗幃煊娝彵", ","})

        pDt.Rows.Add(New Object() {"旤媘驌", "", "", "儗剳躽㍉濊孷刎齌", ","})
        pDt.Rows.Add(New Object() {"旤媘熆", "", "", "儒剸躰㍥嘔孼㙋帜㡊坰㨆攙倐", "亃半㉨彏嗾㕏姇躀"})
        pDt.Rows.Add(New Object() {"1彷啅硈", ",", "", "8彸鞘㍭澂幐䦦齋㢗幃煊娝彵", "陝循驆㍴㑮吗啳岊䚃嚈㩨魺溟"})

        ' Binding the table creates drpList1's columns, which ConfigureDropdown then reaches by
        ' index, so this method has to run first.
        drpList1.SetDataBinding(pDt, "")

    End Sub

    '------------------------------------------------------
    'Name:       ConfigureDropdown
    'Content:    ドロップダウンレイアウト
    'Argument:   なし
    'Language:   Visual Basic.NET (Microsoft)
    '------------------------------------------------------
    Private Sub ConfigureDropdown()
        ' Caption indexes 0 to 4 follow the column order added in FillDropdownData.
        With drpList1

            ''グリッドにオプションを設定する。
            .AllowColMove = False               '列移動を許可しない
            .AllowSort = False                  '列内容でのソートを許可しない
            .AllowColSelect = False             'グリッド上で列の選択を許可しない

            .Font = AppHelpers.CreateFont(11.25F, "", FontStyle.Regular)

            .ColumnCaptionHeight = 20

            .ColumnFooters = False
            .RowHeight = 20
            .Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            .AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None

            .Columns(0).Caption = "儛剷枻濔"
            .Columns(1).Caption = "叒应䶣魌"
            .Columns(2).Caption = "叒应攝隒"
            .Columns(3).Caption = "牻庵"
            .Columns(4).Caption = "泫怍犸"

            ' With ValueTranslate off and both DataField and ListField set to the first column,
            ' the text of that column is both the value stored and the value shown.
            .ValueTranslate = False
            .DataField = "儛剷枻濔"

            .ListField = "儛剷枻濔"

            Dim c1Column As C1.Win.C1TrueDBGrid.C1DisplayColumn
            For Each c1Column In .DisplayColumns

                With c1Column
                    .HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center '文字列位置
                    ' The headings use a different background colour from DetailGrid's headings,
                    ' while the text stays white.
                    .HeadingStyle.BackColor = AppHelpers.FromRgb(249, 143, 113)               'ヘッダー背景色
                    .HeadingStyle.ForeColor = Color.White                           'ヘッダー文字色

                    Select Case .DataColumn.DataField

                        Case "儛剷枻濔"

                            ' The five widths (83, 130, 150, 195, 200) add up to 758 before
                            ' scaling, and every column is aligned to the near side.
                            .Width = 83                                         '列幅
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Near             '文字列位置

                        Case "叒应䶣魌"

                            .Width = 130                                        '列幅
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Near             '文字列位置

                        Case "叒应攝隒"

                            .Width = 150                                        '列幅
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Near             '文字列位置

                        Case "牻庵"

                            .Width = 195                                        '列幅
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Near             '文字列位置

                        Case "泫怍犸"

                            .Width = 200                                        '列幅
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Near             '文字列位置

                    End Select

                End With

            Next

        End With

        ' Applied after the widths are set, so the same row and column scale factors resize the
        ' drop-down just as they resize DetailGrid.
        drpList1.ScaleRowCol(AppSettings.RowScale, AppSettings.ColScale)

    End Sub
#End Region

End Class
