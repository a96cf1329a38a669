' Sets up the form's ledger detail grid: editing rules, captions, number formats, IME modes,
' dropdowns, cell buttons, per-column styles and widths. InitializeGrid sets grid-wide behaviour
' and fills one column's value list from a master-table query. It then styles each display column
' by its DataField, turns on FetchStyle, refreshes and scales the grid, and finally calls
' ApplyColumnWidths(False). ApplyColumnWidths sets scaled default widths and makes eight columns
' visible, then either saves those widths through SaveColumnWidth or replaces them with widths
' read from a program master table keyed by ModeID. Both database reads add their parameter to
' Database2.SharedCommand and open and close the connection around the query.
Partial Public Class LedgerForm
    Inherits System.Windows.Forms.Form

    '**********************************************************************************
    '*                                  クラス変数定義
    '**********************************************************************************

#Region "データグリッド系関数"
    ''' <summary>
    ''' グリッドの明細 初期設定を行います
    ''' </summary>
    Private Sub InitializeGrid()
        '-----------------------
        'グリッドの操作方法設定
        '-----------------------
        With Me.DataGrid
            ' Adding and deleting rows stay enabled, while moving, sorting and selecting columns
            ' are disabled, so the column order set up here is the one the user works with.
            .AllowAddNew = True                  '行追加（キーマウス操作）有効
            .AllowDelete = True                  '行削除（キーマウス操作）有効
            .AllowColMove = False                '列移動（マウスドラッグ）無効
            .AllowSort = False                   '列ソート（マウスクリック）無効
            .AllowColSelect = False              '列選択（ctrl+スペースキー） 無効
            .AllowHorizontalSplit = False        '左側固定列の表示有無指定
            .AllowVerticalSplit = False          '上側固定列の表示有無指定
            ' WrapCellPointer with GridNavigation makes Tab move from cell to cell and wrap from
            ' the end of one row to the start of the next.
            .WrapCellPointer = True              'カーソルを循環させる
            .TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.GridNavigation
            .FlatStyle = C1.Win.C1TrueDBGrid.FlatModeEnum.System
            .Font = AppHelpers.CreateFont(13.0F, TextTransformer.TransformAndIntern(""), FontStyle.Regular)
            ' Caption, footer and row heights are all 20 at this point; ScaleRowCol near the end
            ' is given the global scale factors after the rest of the layout is in place.
            .Splits(0).ColumnCaptionHeight = 20
            ' Footers must be switched on for the FooterText and FooterStyle settings below to
            ' appear.
            .ColumnFooters = True
            .Splits(0).ColumnFooterHeight = 20
            .RowHeight = 20
            .Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center   '上下中央
            .AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None
            '----------------------------------
            'グリッドの列単位の設定
            '----------------------------------
            .Columns(0).Caption = TextTransformer.TransformAndIntern("逡瑫")
            .Columns(1).Caption = TextTransformer.TransformAndIntern("W彷攊曤")
            .Columns(2).Caption = TextTransformer.TransformAndIntern("严ㅱ騇")
            .Columns(3).Caption = TextTransformer.TransformAndIntern("旧俙")
            .Columns(4).Caption = TextTransformer.TransformAndIntern("曝")
            .Columns(5).Caption = TextTransformer.TransformAndIntern("摛袃嘌")
            .Columns(6).Caption = TextTransformer.TransformAndIntern("ャ㇣")
            .Columns(7).Caption = TextTransformer.TransformAndIntern("秒矬嘌")
            .Columns(8).Caption = _displayMode.StyleFontSize
            .Columns(9).Caption = _displayMode.StyleFontStyle
            .Columns(10).Caption = TextTransformer.TransformAndIntern("殉鯙")
            .Columns(11).Caption = TextTransformer.TransformAndIntern("伙硫睨僶")
            .Columns(12).Caption = TextTransformer.TransformAndIntern("幷昊柤")
            .Columns(13).Caption = TextTransformer.TransformAndIntern("秕短嘏̳")
            .Columns(14).Caption = TextTransformer.TransformAndIntern("秕短儸儇")
            .Columns(15).Caption = TextTransformer.TransformAndIntern("摜袂嘏̳")
            .Columns(16).Caption = TextTransformer.TransformAndIntern("摜袂儸儇")
            .Columns(17).Caption = TextTransformer.TransformAndIntern("釕饎儸儇")
            .Columns(18).Caption = TextTransformer.TransformAndIntern("挩柺䴙穫圸圇")
            ' From here on, columns are addressed by key rather than index. One column gets footer
            ' text and five get number formats, the last three sharing the same format string.
            .Columns(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")).FooterText = TextTransformer.TransformAndIntern("訉")
            .Columns(TextTransformer.TransformAndIntern("兣厞眬嵷挊惤")).NumberFormat = TextTransformer.TransformAndIntern("Nĭɥ")
            .Columns(TextTransformer.TransformAndIntern("衭砾眫旞懤")).NumberFormat = TextTransformer.TransformAndIntern("gŦɥ")
            .Columns(TextTransformer.TransformAndIntern("內郐")).NumberFormat = TextTransformer.TransformAndIntern("&ĨȠ̡б")
            .Columns(TextTransformer.TransformAndIntern("凸郐")).NumberFormat = TextTransformer.TransformAndIntern("&ĨȠ̡б")
            .Columns(TextTransformer.TransformAndIntern("殉鯙")).NumberFormat = TextTransformer.TransformAndIntern("&ĨȠ̡б")

            ' IME input is disabled for six columns, while the column on the last of these lines
            ' is switched to Hiragana; that same column later receives drpMemo and _memoEditor.
            .CellImeMode(TextTransformer.TransformAndIntern("兣厞眬嵷挊惤")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(TextTransformer.TransformAndIntern("摝袅㊰㏾㓈")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(TextTransformer.TransformAndIntern("內郐")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(TextTransformer.TransformAndIntern("凸郐")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(TextTransformer.TransformAndIntern("殉鯙")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(TextTransformer.TransformAndIntern("摜袂㋣㏣")) = System.Windows.Forms.ImeMode.Hiragana

            ' Three columns are bound to dropdowns: drpKamoku, DescriptionDropdown and drpMemo.
            .Columns(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")).DropDown = drpKamoku
            .Columns(TextTransformer.TransformAndIntern("摝袅㊰㏾㓈")).DropDown = DescriptionDropdown
            .Columns(TextTransformer.TransformAndIntern("摜袂㋣㏣")).DropDown = drpMemo

            ' With Translate on and Validate off, the two dropdown columns show the mapped display
            ' text for a stored value but still accept values that are not in the list.
            .Columns(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")).ValueItems.Translate = True
            .Columns(TextTransformer.TransformAndIntern("摝袅㊰㏾㓈")).ValueItems.Translate = True
            .Columns(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")).ValueItems.Validate = False
            .Columns(TextTransformer.TransformAndIntern("摝袅㊰㏾㓈")).ValueItems.Validate = False

            ' Three columns share the same search image for their cell button; the buttons
            ' themselves are only switched on later, per display column, with Button = True.
            .Columns(TextTransformer.TransformAndIntern("兣厞眬嵷挊惤")).ButtonPicture = CType(ReportHelpers.LoadImageResource("Btn16_search"), Image)
            .Columns(TextTransformer.TransformAndIntern("內郐")).ButtonPicture = CType(ReportHelpers.LoadImageResource("Btn16_search"), Image)
            .Columns(TextTransformer.TransformAndIntern("凸郐")).ButtonPicture = CType(ReportHelpers.LoadImageResource("Btn16_search"), Image)

            ' _memoEditor is made borderless and its MoveFocus is set off before it is attached as
            ' the column's editor.
            _memoEditor.BorderStyle = BorderStyle.None
            _memoEditor.MoveFocus = False
            .Columns(TextTransformer.TransformAndIntern("摜袂㋣㏣")).Editor = _memoEditor

            ' The value list is loaded inside Try, so a failed query is logged and grid setup
            ' carries on; Finally closes the connection whether or not the query succeeded.
            Try
                Database2.OpenConnection()
                Dim Cols As OleDb.OleDbParameterCollection
                Dim sql As String
                Dim ds As DataSet
                Dim dt As DataTable

                ' The query reads the master table filtered by the KAISHA_CD parameter.
                sql = "SELECT　*　FROM RS_CALBETOR_KAMOKU_MST" _
             & "　WHERE KAISHA_CD = @KAISHA_CD"
                ' Parameters go onto Database2.SharedCommand, the same command object that
                ' ApplyColumnWidths also adds its parameter to.
                Cols = Database2.SharedCommand.Parameters
                Cols.Add("@CLM", AppHelpers.ValueOrDbNull(KamokuCD))
                ds = Database2.GetDataSet(Database2.SharedCommand, sql)
                dt = ds.Tables(0)

                ' The loop runs from 1 to Count and reads row i - 1, so with 3 rows it reads rows
                ' 0, 1 and 2, and an empty result adds nothing. Each row becomes a ValueItem that
                ' pairs one field, converted to a string, with the value of another field; these
                ' are the pairs Translate uses for display.
                For i As Integer = 1 To dt.Rows.Count
                    .Columns(TextTransformer.TransformAndIntern("摝袅㊰㏾㓈")).ValueItems.Values.Add(New C1.Win.C1TrueDBGrid.ValueItem(AppHelpers.ToStringOrDefault(dt.Rows(i - 1)(TextTransformer.TransformAndIntern("摝袅㊰㏾㓈")), TextTransformer.TransformAndIntern("")), dt.Rows(i - 1)(TextTransformer.TransformAndIntern("摛袃嘌"))))
                Next

            Catch ex As Exception
                ' Errors are only logged, so the grid stays usable with whatever value items were
                ' added before the failure.
                AppHelpers.LogException(ex)
            Finally
                Database2.CloseConnection()
            End Try

        End With

        '--------------------------
        'グリッドの行単位の設定
        '--------------------------
        With Me.DataGrid
            ' This second pass goes over the display columns of split 0 and styles each one
            ' according to its DataField.
            For Each dc As C1.Win.C1TrueDBGrid.C1DisplayColumn In .Splits(0).DisplayColumns        'データグリッドの取得
                'グリッドの書式単位設定

                '与えたグリッドと列番号より、列情報を取得
                With dc                                        'データグリッドの行固有処理
                    ' Every column heading gets centred white text on _displayMode.StyleColor.
                    .HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center    '列キャプション 上下中央
                    .HeadingStyle.BackColor = _displayMode.StyleColor                               '列キャプション背景色
                    .HeadingStyle.ForeColor = Color.White                                           '列キャプション文字色

                    ' The column carrying the footer text gets heading colours and a centred
                    ' footer. The three columns that share a number format get a light green
                    ' 14-point footer, and all other footers are transparent.
                    Select Case .DataColumn.DataField        'データフィールドＮＯの判定
                        Case TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")
                            .FooterStyle.BackColor = _displayMode.StyleColor                        '列フッター背景色
                            .FooterStyle.ForeColor = Color.White                                    '列フッター文字色
                            .FooterStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                        Case TextTransformer.TransformAndIntern("內郐"), TextTransformer.TransformAndIntern("凸郐"), TextTransformer.TransformAndIntern("殉鯙")
                            .FooterStyle.BackColor = AppHelpers.FromRgb(204, 255, 204)                  'フッター背景色
                            .FooterStyle.Font = AppHelpers.CreateFont(14.0F, TextTransformer.TransformAndIntern(""), FontStyle.Regular)                                 'フッターフォント
                        Case Else
                            .FooterStyle.BackColor = Color.Transparent                          'フッター背景色
                    End Select

                    Select Case .DataColumn.DataField        'データフィールドＮＯの判定
                        ' These thirteen fields are hidden and cannot be resized; any field not
                        ' listed in a Case below keeps the grid's default visibility.
                        Case TextTransformer.TransformAndIntern("逡瑫"), TextTransformer.TransformAndIntern("W彷攊曤"), TextTransformer.TransformAndIntern("严ㅱ騇"), TextTransformer.TransformAndIntern("伙硫睨僶"), TextTransformer.TransformAndIntern("幷昊柤"), TextTransformer.TransformAndIntern("秒矬嘌"), TextTransformer.TransformAndIntern("秕短儸儇"), TextTransformer.TransformAndIntern("摛袃嘌"), TextTransformer.TransformAndIntern("摜袂儸儇"), TextTransformer.TransformAndIntern("釕饎儸儇"), TextTransformer.TransformAndIntern("挩柺䴙穫圸圇"), TextTransformer.TransformAndIntern("佻琫就穩"), TextTransformer.TransformAndIntern("仓強筫剧嚚")
                            .Visible = False                                            '非表示
                            .AllowSizing = False                                        'サイズ変更抑止
                        ' ButtonAlways shows the search button on every row, not only on the
                        ' current cell.
                        Case TextTransformer.TransformAndIntern("兣厞眬嵷挊惤")                                                   'データフィールド固有処理
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                            .Button = True
                            .ButtonAlways = True
                        ' Locked together with AllowFocus = False makes this column display-only,
                        ' so the cell pointer skips over it.
                        Case TextTransformer.TransformAndIntern("衭砾眫旞懤")
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                            .Locked = True
                            .AllowFocus = False
                        ' The list opens automatically and completes typed text, and DropDownList
                        ' = False still allows free entry.
                        Case TextTransformer.TransformAndIntern("摝袅㊰㏾㓈")
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.General
                            .AutoDropDown = True
                            .AutoComplete = True
                            .DropDownList = False
                        ' Unlike the other two dropdown columns, this one does not open its list
                        ' automatically.
                        Case TextTransformer.TransformAndIntern("摜袂㋣㏣")
                            .AutoDropDown = False
                            .AutoComplete = True
                            .DropDownList = False
                        Case TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.General
                            .AutoDropDown = True
                            .AutoComplete = True
                            .DropDownList = False
                        ' ButtonAlways is not set here, so these two columns show their button
                        ' only on the current cell.
                        Case TextTransformer.TransformAndIntern("內郐"), TextTransformer.TransformAndIntern("凸郐")
                            .Style.Font = AppHelpers.CreateFont(14.0F, TextTransformer.TransformAndIntern(""), FontStyle.Regular)                                 'フォント
                            .Button = True
                        ' This column is read-only and takes the same light green as its footer.
                        Case TextTransformer.TransformAndIntern("殉鯙")
                            .Style.Font = AppHelpers.CreateFont(14.0F, TextTransformer.TransformAndIntern(""), FontStyle.Regular)                                 'フォント
                            .Style.BackColor = AppHelpers.FromRgb(204, 255, 204)                             '背景色
                            .Locked = True
                            .AllowFocus = False
                    End Select
                End With
            Next

            '---------------------------------
            'テーブルスタイル単位の書式設定
            '---------------------------------
            For Each splitEmp As C1.Win.C1TrueDBGrid.Split In .Splits
                ' FetchStyle is set on every display column of every split, so the grid asks for a
                ' style for each cell as it draws, allowing per-cell formatting.
                For Each de As C1.Win.C1TrueDBGrid.C1DisplayColumn In splitEmp.DisplayColumns
                    de.FetchStyle = True    '指定したセルの書式設定を適用するメソッド
                Next
            Next

            ' Refresh and scaling run after all styles are set, so the scaled layout reflects the
            ' final configuration.
            .Refresh()
            .ScaleRowCol(AppSettings.gScaleX, AppSettings.gScaleY)
        End With

        ' Passing False loads stored widths instead of saving the defaults.
        ApplyColumnWidths(False)

    End Sub

    ''' <summary>
    ''' グリッドの明細 幅の設定を行います
    ''' </summary>
    Private Sub ApplyColumnWidths(ByVal xFlg As Boolean)
        '-------------------
        'データグリッド設定
        '-------------------
        Dim dc As C1.Win.C1TrueDBGrid.C1DisplayColumnCollection = Me.DataGrid.Splits(0).DisplayColumns

        'フォーム非表示時に縮小率を設定する為にここで縮小率を掛ける
        dc(TextTransformer.TransformAndIntern("兣厞眬嵷挊惤")).Width = CInt(Math.Ceiling(70 * AppSettings.gScaleX))
        ' Default widths are multiplied by gScaleX and rounded up. For example, with gScaleX at
        ' 0.8, 70 becomes 56 and 24 becomes 19.2, which Ceiling turns into 20.
        dc(TextTransformer.TransformAndIntern("衭砾眫旞懤")).Width = CInt(Math.Ceiling(24 * AppSettings.gScaleX))
        dc(TextTransformer.TransformAndIntern("摝袅㊰㏾㓈")).Width = CInt(Math.Ceiling(190 * AppSettings.gScaleX))
        dc(TextTransformer.TransformAndIntern("摜袂㋣㏣")).Width = CInt(Math.Ceiling(190 * AppSettings.gScaleX))
        dc(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")).Width = CInt(Math.Ceiling(165 * AppSettings.gScaleX))
        dc(TextTransformer.TransformAndIntern("內郐")).Width = CInt(Math.Ceiling(100 * AppSettings.gScaleX))
        dc(TextTransformer.TransformAndIntern("凸郐")).Width = CInt(Math.Ceiling(100 * AppSettings.gScaleX))
        dc(TextTransformer.TransformAndIntern("殉鯙")).Width = CInt(Math.Ceiling(100 * AppSettings.gScaleX))

        ' These are the eight columns sized above, and they are made visible whichever branch runs
        ' next.
        dc(TextTransformer.TransformAndIntern("兣厞眬嵷挊惤")).Visible = True                                    '表示
        dc(TextTransformer.TransformAndIntern("衭砾眫旞懤")).Visible = True                                    '表示
        dc(TextTransformer.TransformAndIntern("摝袅㊰㏾㓈")).Visible = True                                    '表示
        dc(TextTransformer.TransformAndIntern("摜袂㋣㏣")).Visible = True                                    '表示
        dc(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")).Visible = True                                    '表示
        dc(TextTransformer.TransformAndIntern("內郐")).Visible = True                                    '表示
        dc(TextTransformer.TransformAndIntern("凸郐")).Visible = True                                    '表示
        dc(TextTransformer.TransformAndIntern("殉鯙")).Visible = True                                    '表示

        ' When xFlg is True, the widths just set above are saved through SaveColumnWidth, one call
        ' per column. When it is False, widths stored in the database override the defaults.
        If xFlg = True Then
            '-------------------
            '列幅保存
            '-------------------
            SaveColumnWidth(TextTransformer.TransformAndIntern("兣厞眬嵷挊惤"))
            SaveColumnWidth(TextTransformer.TransformAndIntern("衭砾眫旞懤"))
            SaveColumnWidth(TextTransformer.TransformAndIntern("摝袅㊰㏾㓈"))
            SaveColumnWidth(TextTransformer.TransformAndIntern("摜袂㋣㏣"))
            SaveColumnWidth(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈"))
            SaveColumnWidth(TextTransformer.TransformAndIntern("內郐"))
            SaveColumnWidth(TextTransformer.TransformAndIntern("凸郐"))
            SaveColumnWidth(TextTransformer.TransformAndIntern("殉鯙"))
        Else
            '-----------------
            'データベース設定
            '-----------------
            Try
                ' As in InitializeGrid, a failure is logged, the connection is closed in Finally,
                ' and the scaled defaults stay in place.
                Database2.OpenConnection()
                Dim Cols As OleDb.OleDbParameterCollection
                Dim sql As String
                Dim dt As DataTable

                ' The query reads the stored rows for the PROGRAM_ID bound to ModeID; each row
                ' names a column and its width.
                sql = "SELECT　*　FROM RS_CALBETOR_PROGRAM_MST" _
             & "　WHERE PROGRAM_ID = @PROGRAM_ID"
                Cols = Database2.SharedCommand.Parameters
                Cols.Add("@PROGRAM_ID", AppHelpers.ValueOrDbNull(ModeID))
                dt = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)
                Dim clm As String = ""
                Dim colWidth As Integer = 0

                For i As Integer = 0 To dt.Rows.Count - 1
                    Dim row As DataRow = dt.Rows(i)
                    clm = CStr(row(TextTransformer.TransformAndIntern("刕唌")))
                    ' A null or non-numeric width becomes 0, is raised to the minimum of 20, and
                    ' is then scaled. For example, a stored 15 with gScaleX at 1.25 becomes 20 and
                    ' then 25.
                    colWidth = AppHelpers.ToIntegerOrDefault(row(TextTransformer.TransformAndIntern("幄")), 0)

                    'クラム幅は保存時に最小が20になっているが幅が狭すぎて使えない可能性も否定できないのでここで再度チェックする
                    colWidth = Math.Max(colWidth, 20)
                    'フォーム非表示時に縮小率を設定する為にここで縮小率を掛ける
                    colWidth = CInt(Math.Ceiling(colWidth * AppSettings.gScaleX))

                    '各幅設定
                    Select Case clm
                        ' Only the eight known column keys are applied, so unrecognised names in
                        ' the table are ignored, and any column without a stored row keeps its
                        ' default width.
                        Case TextTransformer.TransformAndIntern("兣厞眬嵷挊惤"), TextTransformer.TransformAndIntern("衭砾眫旞懤"), TextTransformer.TransformAndIntern("摝袅㊰㏾㓈"), TextTransformer.TransformAndIntern("摜袂㋣㏣"), TextTransformer.TransformAndIntern("秔矪㊰㏾㓈"), TextTransformer.TransformAndIntern("內郐"), TextTransformer.TransformAndIntern("凸郐"), TextTransformer.TransformAndIntern("殉鯙")
                            dc(clm).Width = colWidth                 '幅設定
                    End Select
                Next

            Catch ex As Exception
                AppHelpers.LogException(ex)
            Finally
                Database2.CloseConnection()
            End Try
        End If

    End Sub
#End Region
End Class
