''' <summary>
''' Loads two tables through Database2 into the grids GRD1 and GRD2, lets the user edit them, and
''' writes every row back in one transaction. The owner must call LoadForm to bind and style the
''' grids and set Inited, because the Load event only runs InitControls. Cell colours and locking
''' are decided per cell in FetchCellStyle through VariousColor, and column 2 of a few rows is
''' painted by hand in OwnerDrawCell. SaveChanges reads the two DataSet fields that InitGrid fills,
''' so calling it before LoadForm ends in the catch block and returns False. GridEdit is kept in
''' step by the grids' edit events, while Updated is only stored for callers.
''' </summary>
Public Class GridEditorForm

    Inherits System.Windows.Forms.Form

    '
    '<summary> コンストラクタ </summary>
    '
    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' Scaling runs only after InitializeComponent has created the designer controls.
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

    '
    '<summary> 画面の更新実施判断用プロパティ </summary>
    '
    Public Property Updated() As Boolean
        Get
            ' The form never sets Updated itself, so its meaning is whatever the callers give it.
            Return mbIsUpdated
        End Get
        Set(ByVal Value As Boolean)
            mbIsUpdated = Value
        End Set
    End Property
    Private mbIsUpdated As Boolean = False
    '
    '<summary> 画面の初期化実施判断用プロパティ </summary>
    '
    Public Property Inited() As Boolean
        Get
            Return mbIsInited
        End Get
        Set(ByVal Value As Boolean)
            mbIsInited = Value
        End Set
    End Property
    ''' <summary>
    ''' Becomes True at the end of LoadForm, after both grids have gone through their load and
    ''' layout routines.
    ''' </summary>
    Private mbIsInited As Boolean = False
    '
    '<summary> グリッド編集中判断用プロパティ </summary>
    '
    Public Property GridEdit() As Boolean
        Get
            Return mbIsGridEdit
        End Get
        Set(ByVal Value As Boolean)
            mbIsGridEdit = Value
        End Set
    End Property
    ''' <summary>
    ''' True from BeforeColEdit until AfterColEdit of either grid, so callers can tell whether a
    ''' cell is open for editing.
    ''' </summary>
    Private mbIsGridEdit As Boolean = False

    '
    '<summary> データセット(体系中分類)の変数を定義 </summary>
    '
    Private mDataSet1ItemMidBSD As DataSet      'データセット
    '
    '<summary> データセット(体系小分類)の変数を定義 </summary>
    '
    Private mDataSet2ItemSmlBSD As DataSet      'データセット
    '
    '<summary> データアダプター(体系中分類)の変数を定義 </summary>
    '
    Private mDataAdapter1ItemMidBSD As OleDb.OleDbDataAdapter       'データアダプター
    '
    '<summary> データアダプター(体系小分類)の変数を定義 </summary>
    '
    Private mDataAdapter2ItemSmlBSD As OleDb.OleDbDataAdapter       'データアダプター
    '
    '<summary> 体系中分類・小分類のテーブル名(初回コミットで伏せられている) </summary>
    '
    Private Const cTableNM001 As String = ""
    ''' <summary>
    ''' Each table name is used twice: as the FROM target of the SELECT in its load routine and as
    ''' the prefix of the "BEGIN &lt;name&gt;.UPD(...)" call in SaveChanges, so changing one affects
    ''' both loading and saving.
    ''' </summary>
    Private Const cTableNM002 As String = ""

    '
    '<summary> フォームロード時イベント </summary>
    '
    Private Sub GridEditorForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Grid data is not loaded here; that waits for an explicit LoadForm call.
        Call InitControls()
    End Sub

    '
    '<summary> GRD セルスタイル取得時イベント </summary>
    '
    Private Sub GRD_FetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles GRD1.FetchCellStyle, GRD2.FetchCellStyle
        Dim oGrid As UserControl.myC1TrueDBGrid = CType(sender, UserControl.myC1TrueDBGrid)
        ' One handler serves both grids; the sender is cast to the custom grid type so
        ' VariousColor can read that grid's current row and column.
        Call VariousColor(CType(sender, UserControl.myC1TrueDBGrid), e)
    End Sub

    '
    '<summary> GRD セル編集後イベント </summary>
    '
    Private Sub GRD_AfterColEdit(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles GRD1.AfterColEdit, GRD2.AfterColEdit
        ' Cleared once the edit of a cell has ended, in either grid.
        mbIsGridEdit = False
    End Sub

    '
    '<summary> GRD セル編集前イベント </summary>
    '
    Private Sub GRD_BeforeColEdit(ByVal sender As Object, ByVal e As UserControl.myC1TrueDBGrid.BeforeColEditEventArgs) Handles GRD1.BeforeColEdit, GRD2.BeforeColEdit
        ' Set before the cell enters edit mode, so GridEdit is already True while the user types.
        mbIsGridEdit = True
    End Sub

    '
    '<summary> GRD セル描画イベント </summary>
    '
    Private Sub GRD_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.OwnerDrawCellEventArgs) Handles GRD1.OwnerDrawCell, GRD2.OwnerDrawCell
        ' Only display column 2 has OwnerDraw switched on in Grid1Init and Grid2Init, so this
        ' event fires just for that column, and the e.Col = 2 tests keep to it.
        Dim oGrid As UserControl.myC1TrueDBGrid = CType(sender, UserControl.myC1TrueDBGrid)
        Dim iRow As Integer

        ' The grid is told apart by its Name; e.Row is zero based, so adding 1 gives a one-based
        ' row number, for example e.Row = 23 becomes row 24.
        Select Case oGrid.Name
            Case "CőɆ̰"
                iRow = e.Row + 1
                If iRow = 24 Then
                    If e.Col = 2 Then
                        ' Background, text, a diagonal line and then the border are drawn in that
                        ' order, so each layer paints over the previous one.
                        oGrid.DrawCellBackground(e)
                        oGrid.DrawCellText(e)
                        oGrid.DrawCellDiag(e, 1.0F, False, True)
                        oGrid.DrawCellBound(e)
                        ' Handled stops the grid's default painting from covering the hand-drawn
                        ' cell; in other rows Handled stays False and the cell is painted
                        ' normally.
                        e.Handled = True
                    End If
                End If
            Case "CőɆ̳"
                Select Case e.Row + 1
                    ' For this grid two rows, 22 and 24 in one-based terms, get the diagonal
                    ' instead of one.
                    Case 22, 24
                        If e.Col = 2 Then
                            oGrid.DrawCellBackground(e)
                            oGrid.DrawCellText(e)
                            oGrid.DrawCellDiag(e, 1.0F, False, True)
                            oGrid.DrawCellBound(e)
                            e.Handled = True
                        End If
                End Select
        End Select
    End Sub

    '
    '<summary> 初期処理 </summary>
    '
    Public Sub LoadForm()

        ' InitGrid binds the tables before massiveInit runs. The load routines log and swallow
        ' their exceptions, so Inited is set to True even when a load has failed.
        Call InitGrid()
        Call massiveInit()
        mbIsInited = True

    End Sub

    '
    '<summary> 更新処理 </summary>
    '
    Public Function SaveChanges() As Boolean

        Dim tResult As OleDb.OleDbTransaction = Nothing
        Dim DTable As DataTable = Nothing 'データテーブル
        Dim SQLstr As String = Nothing  'SQL分

        ' The result stays False unless the code reaches the line after Commit.
        SaveChanges = False

        ' グリッドの編集内容を更新
        GRD1.Update()
        ' Both grids push pending cell edits into their bound DataTables first, because the loop
        ' below reads values from the tables and not from the grid display.
        GRD2.Update()

        Try

            ' 接続のオープン
            Database2.OpenConnection()

            ' トランザクションの設定
            tResult = Database2.SharedConnection.BeginTransaction

            ' The shared command must carry the transaction, since OleDb refuses to execute a
            ' command on a connection with a pending local transaction unless the command is
            ' enlisted in it.
            Database2.SharedCommand.Transaction = tResult

            ' パラメータコレクション
            Dim ParamColl As OleDb.OleDbParameterCollection = Database2.SharedCommand.Parameters

            Dim i As Integer
            ' Pass 1 sends the rows of the first table through mDataSet1ItemMidBSD, pass 2 those
            ' of the second through mDataSet2ItemSmlBSD, all inside the same transaction.
            For i = 1 To 2
                Select Case i
                    Case 1
                        SQLstr = cTableNM001
                        DTable = mDataSet1ItemMidBSD.Tables(0)
                    Case 2
                        SQLstr = cTableNM002
                        DTable = mDataSet2ItemSmlBSD.Tables(0)
                End Select

                Call Database2.ExecuteSql(Database2.SharedCommand, SQLstr)

                'クエリー設定
                Database2.SharedCommand.CommandText = "BEGIN " & SQLstr & ".UPD" & "(:s_dat:,:s_int:,:s_str:); END;"

                ' Rows and columns are walked with one-based counters, so every access subtracts
                ' 1. A table of 3 rows and 5 columns gives 3 procedure calls with 5 parameters
                ' each.
                Dim C1, c2 As Integer
                For C1 = 1 To DTable.Rows.Count

                    ' The parameter collection belongs to the shared command, so it is emptied for
                    ' each row; otherwise values would pile up across rows and across both tables.
                    ParamColl.Clear()

                    For c2 = 1 To DTable.Columns.Count
                        ' OleDb binds parameters by position, so they reach the procedure in
                        ' DataTable column order, which is the order of the SELECT list, hidden
                        ' columns included. Every row is sent whether or not it was changed,
                        ' because no RowState is checked.
                        ParamColl.Add(":", AppHelpers.ValueOrDbNull(DTable.Rows(C1 - 1)(c2 - 1)))
                    Next

                    '更新
                    Database2.SharedCommand.ExecuteNonQuery()
                Next
            Next

            ' コミット
            mDataSet1ItemMidBSD.AcceptChanges()
            ' AcceptChanges marks all rows of both DataSets as Unchanged, and this runs ahead of
            ' Commit, so the row states are reset before the commit result is known.
            mDataSet2ItemSmlBSD.AcceptChanges()

            tResult.Commit()

            '戻り値の設定
            SaveChanges = True

        Catch ex As Exception
            ' 例外発生時

            'ロールバック
            If IsNothing(tResult) = False Then
                ' tResult is still Nothing if OpenConnection or BeginTransaction failed, and then
                ' there is nothing to roll back.
                tResult.Rollback()
            End If

            ' The exception is logged and not rethrown, so the caller only sees the False result,
            ' and the Finally block still closes the connection.
            Call AppHelpers.LogException(ex)

        Finally

            ' 接続のクローズ
            Call Database2.CloseConnection()
        End Try

    End Function

    '
    '<summary> 画面表示時の処理 </summary>
    '
    Private Sub InitControls()

    End Sub

    '
    '<summary> 初期処理 </summary>
    '
    Private Sub InitGrid()
        '体系中分類
        Call GridDBmidInit()
        ' Each grid is bound before its layout is applied, because the layout routines address
        ' Columns(1) to Columns(3) and DataField names that exist only once SetDataBinding has
        ' built the columns from the table.
        Call Grid1Init()
        '体系小分類
        Call GridDBsmlInit()
        Call Grid2Init()
    End Sub

    '
    '<summary> 初期化処理(GRD1) </summary>
    '
    Private Sub GridDBmidInit()
        ' Loads the first table into GRD1 with five columns, sorted by M_BUKAAri_Flg, then
        ' DISTRICT_NM, then DISTRICT_COST_NM, and keeps the adapter and DataSet in fields for
        ' SaveChanges.
        Try
            '
            ' データベースからスーパーグリッドをセットするための処理
            '
            Database2.OpenConnection()  ' 接続のOPEN

            '体系中分類
            Dim oAdapter As OleDb.OleDbDataAdapter
            Dim oDataSet As DataSet
            Dim oTable As DataTable
            Dim mCommandText1 As String = "SELECT DISTRICT_NM, DISTRICT_COST_NM, DISTRICT_PRICE, DISTRICT_INCPRICE, M_BUKAAri_Flg FROM " & cTableNM001 & " ORDER BY M_BUKAAri_Flg, DISTRICT_NM, DISTRICT_COST_NM"
            oAdapter = New OleDb.OleDbDataAdapter
            ' If GetDataSet throws, the fields below are not assigned and keep their earlier
            ' values, which are Nothing on a first load.
            oDataSet = Database2.GetDataSet(Database2.SharedCommand, oAdapter, mCommandText1)
            oTable = oDataSet.Tables(0)
            GRD1.SetDataBinding(oTable, "")
            ' The fields are assigned only after binding succeeded, so mDataSet1ItemMidBSD always
            ' matches what GRD1 shows.
            mDataAdapter1ItemMidBSD = oAdapter
            mDataSet1ItemMidBSD = oDataSet

        Catch ex As Exception
            Call AppHelpers.LogException(ex)
        Finally
            Call Database2.CloseConnection()
        End Try

    End Sub

    '
    '<summary> 初期化処理(GRD1) </summary>
    '
    Private Sub Grid1Init()

        ' Adding, deleting, sorting, moving and splitting are all turned off, so the grid keeps
        ' the row set and column order loaded from the table, and that is the order SaveChanges
        ' walks.
        With GRD1

            .AllowAddNew = False
            .AllowDelete = False
            .AllowColMove = False
            .AllowSort = False
            .AllowColSelect = False
            .AllowHorizontalSplit = False
            .AllowVerticalSplit = False
            .RecordSelectors = False

            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            .RowDivider.Color = System.Drawing.Color.Black

            ' Without scroll bars, only the rows and columns that fit the grid's size can be
            ' reached, so the widths and heights below must fit that size.
            .HScrollBar.Style = C1.Win.C1TrueDBGrid.ScrollBarStyleEnum.None
            .VScrollBar.Style = C1.Win.C1TrueDBGrid.ScrollBarStyleEnum.None
            ' WrapCellPointer moves the cursor to the next row at the end of a row, and
            ' GridNavigation makes Tab move between cells instead of leaving the grid.
            .WrapCellPointer = True
            .TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.GridNavigation
            .FlatStyle = C1.Win.C1TrueDBGrid.FlatModeEnum.System

            'Appearance
            .Font = AppHelpers.CreateFont(11.25F, "", System.Drawing.FontStyle.Regular)

            .ColumnHeaders = True
            ' Caption and footer heights of 20 and a row height of 18 are the base values that
            ' ScaleRowCol adjusts at the end.
            .Splits(0).ColumnCaptionHeight = 20
            .ColumnFooters = True
            .Splits(0).ColumnFooterHeight = 20
            .RowHeight = 18

            .Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            .AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None

            ' Columns is zero based, so indexes 1 to 3 are DISTRICT_COST_NM, DISTRICT_PRICE and
            ' DISTRICT_INCPRICE from the SELECT list; DISTRICT_NM at 0 and the flag at 4 get no
            ' caption here.
            .Columns(1).Caption = "秓矯"
            .Columns(2).Caption = "朝颗"
            .Columns(3).Caption = "朝昪"

            .Columns(2).NumberFormat = "&ĨȠ̡б"
            .Columns(3).NumberFormat = "&ĨȠ̡б"

            ' Only column 1 gets footer text; the footers of the price columns are left empty.
            .Columns(1).FooterText = "吊謉"

            ' Display column 2 must stay OwnerDraw for GRD_OwnerDrawCell to receive its cells.
            .Splits(0).DisplayColumns(2).OwnerDraw = True

            ' One larger font object is shared by both price columns and the split footer.
            Dim mfntG As Font = AppHelpers.CreateFont(12.75F, "", System.Drawing.FontStyle.Regular)
            .Splits(0).DisplayColumns(2).Style.Font = mfntG
            .Splits(0).DisplayColumns(3).Style.Font = mfntG
            .Splits(0).FooterStyle.Font = mfntG

            ' Text entry in column 1 starts in Hiragana input mode, while the two price columns
            ' have the IME disabled.
            .CellImeMode(1) = System.Windows.Forms.ImeMode.Hiragana
            .CellImeMode(2) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(3) = System.Windows.Forms.ImeMode.Disable

            'キャプション
            .Caption = "賃琠㉬鏩"
            .CaptionHeight = 20
            .CaptionStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
            .CaptionStyle.BackColor = AppHelpers.FromRgb(0, 98, 196)
            .CaptionStyle.ForeColor = System.Drawing.Color.White
            .CaptionStyle.Borders.Color = System.Drawing.Color.Black
            .CaptionStyle.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
            .CaptionStyle.Borders.Left = 0
            .CaptionStyle.Borders.Right = 0
            .CaptionStyle.Borders.Top = 0

            ' ヘッダー/フッター
            For Each dc As C1.Win.C1TrueDBGrid.C1DisplayColumn In .Splits(0).DisplayColumns
                'ヘッダー
                With dc
                    ' Every display column gets the same heading and footer borders; the two
                    ' Select blocks below then set the differences by DataField.
                    .HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                    .HeadingStyle.BackColor = AppHelpers.FromRgb(0, 98, 196)
                    .HeadingStyle.ForeColor = System.Drawing.Color.White
                    .HeadingStyle.Borders.Color = System.Drawing.Color.Black
                    .HeadingStyle.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
                    .HeadingStyle.Borders.Right = 0
                    .HeadingStyle.Borders.Top = 0

                    .HeaderDivider = True

                    .FooterStyle.Borders.Color = System.Drawing.Color.Black
                    .FooterStyle.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
                    .FooterStyle.Borders.Right = 0

                    .FooterDivider = True

                    ' A column whose DataField matches none of the listed names keeps the default
                    ' footer colours.
                    Select Case .DataColumn.DataField
                        Case "秒矬嘌"
                            .FooterStyle.BackColor = AppHelpers.FromRgb(0, 98, 196)
                            .FooterStyle.ForeColor = System.Drawing.Color.White
                            .FooterStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                        Case "朝颗", "朝昪"
                            .FooterStyle.BackColor = AppHelpers.FromRgb(204, 255, 204)
                    End Select

                    .AllowSizing = False

                    .ColumnDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.None
                    .ColumnDivider.Color = System.Drawing.Color.Black

                    .Style.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
                    .Style.Borders.Color = System.Drawing.Color.Black
                    .Style.Borders.Right = 0
                    ' Each cell draws only its left edge, so neighbouring columns share one line;
                    ' the column matched below has that left edge removed in its cell, heading and
                    ' footer.
                    .Style.Borders.Left = 1

                    Select Case .DataColumn.DataField
                        Case "严ㅱ騇", "手間名", "佹琭儾儅вԳ", "佹琭儾儅вԲ"
                            ' Hidden columns are still part of the bound DataTable, so SaveChanges
                            ' still sends their values.
                            .Visible = False
                        Case "秒矬嘌"
                            ' Widths are fixed here and AllowSizing is off, so with no horizontal
                            ' scroll bar these widths decide how much fits on screen.
                            .Width = 195
                            .Style.Borders.Left = 0
                            .HeadingStyle.Borders.Left = 0
                            .FooterStyle.Borders.Left = 0
                        Case "朝颗", "朝昪"
                            .Width = 110
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far
                    End Select

                End With
            Next

            'FetchCellStyleイベントの実行
            For Each spc As C1.Win.C1TrueDBGrid.Split In .Splits
                For Each col As C1.Win.C1TrueDBGrid.C1DisplayColumn In spc.DisplayColumns
                    ' FetchStyle must be True on every column or FetchCellStyle, and with it
                    ' VariousColor, never runs for that column.
                    col.FetchStyle = True
                Next
            Next

            .Refresh()

            ' Called last, after every width and height above has been set, with the factors from
            ' AppSettings.
            .ScaleRowCol(AppSettings.AutoScaleRow, AppSettings.AutoScaleCol)

        End With

    End Sub

    '
    '<summary> 初期化処理(GRD2) </summary>
    '
    Private Sub GridDBsmlInit()
        ' Loads the second table into GRD2, sorted by S_BUKAAri_Flg, then DISTRICT_NM, then
        ' DISTRICT_COST_NM, and fills the fields that pass 2 of SaveChanges reads.
        Try
            '
            ' データベースからスーパーグリッドをセットするための処理
            '
            Database2.OpenConnection()  ' 接続のOPEN

            Dim oAdapter As OleDb.OleDbDataAdapter
            Dim oDataSet As DataSet
            Dim oTable As DataTable
            Dim mCommandText As String = "SELECT DISTRICT_NM, DISTRICT_COST_NM, DISTRICT_PRICE, DISTRICT_INCPRICE, S_BUKAAri_Flg FROM " & cTableNM002 & " ORDER BY S_BUKAAri_Flg, DISTRICT_NM, DISTRICT_COST_NM"
            oAdapter = New OleDb.OleDbDataAdapter
            oDataSet = Database2.GetDataSet(Database2.SharedCommand, oAdapter, mCommandText)
            oTable = oDataSet.Tables(0)
            GRD2.SetDataBinding(oTable, "")
            mDataAdapter2ItemSmlBSD = oAdapter
            ' As with GRD1, the fields change only after binding succeeded.
            mDataSet2ItemSmlBSD = oDataSet

        Catch ex As Exception
            Call AppHelpers.LogException(ex)
        Finally
            Call Database2.CloseConnection()
        End Try

    End Sub

    '
    '<summary> 初期化処理(GRD2) </summary>
    '
    Private Sub Grid2Init()

        ' Same layout as Grid1Init apart from the caption and the IME mode of column 1, so changes
        ' to one layout usually need to be made in the other as well.
        With GRD2

            .AllowAddNew = False
            .AllowDelete = False
            .AllowColMove = False
            .AllowSort = False
            .AllowColSelect = False
            .AllowHorizontalSplit = False
            .AllowVerticalSplit = False
            .RecordSelectors = False

            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            .RowDivider.Color = System.Drawing.Color.Black

            .HScrollBar.Style = C1.Win.C1TrueDBGrid.ScrollBarStyleEnum.None
            .VScrollBar.Style = C1.Win.C1TrueDBGrid.ScrollBarStyleEnum.None
            .WrapCellPointer = True
            .TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.GridNavigation
            .FlatStyle = C1.Win.C1TrueDBGrid.FlatModeEnum.System

            'Appearance
            .Font = AppHelpers.CreateFont(11.25F, "", System.Drawing.FontStyle.Regular)

            .ColumnHeaders = True
            .Splits(0).ColumnCaptionHeight = 20
            .ColumnFooters = True
            .Splits(0).ColumnFooterHeight = 20
            .RowHeight = 18

            .Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            .AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None

            .Columns(1).Caption = "秓矯"
            .Columns(2).Caption = "朝颗"
            .Columns(3).Caption = "朝昪"

            .Columns(2).NumberFormat = "&ĨȠ̡б"
            .Columns(3).NumberFormat = "&ĨȠ̡б"

            .Columns(1).FooterText = "吊謉"

            ' As in GRD1, only display column 2 is owner drawn, and this matches the rows
            ' GRD_OwnerDrawCell checks for this grid.
            .Splits(0).DisplayColumns(2).OwnerDraw = True

            Dim mfntG As Font = AppHelpers.CreateFont(12.75F, "", System.Drawing.FontStyle.Regular)
            .Splits(0).DisplayColumns(2).Style.Font = mfntG
            .Splits(0).DisplayColumns(3).Style.Font = mfntG
            .Splits(0).FooterStyle.Font = mfntG

            ' Unlike GRD1, all three input columns here have the IME disabled.
            .CellImeMode(1) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(2) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(3) = System.Windows.Forms.ImeMode.Disable

            'キャプション
            .Caption = "貧决㋾迃振㕬雩"
            .CaptionHeight = 20
            .CaptionStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
            .CaptionStyle.BackColor = AppHelpers.FromRgb(0, 98, 196)
            .CaptionStyle.ForeColor = System.Drawing.Color.White
            .CaptionStyle.Borders.Color = System.Drawing.Color.Black
            .CaptionStyle.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
            .CaptionStyle.Borders.Left = 0
            .CaptionStyle.Borders.Right = 0
            .CaptionStyle.Borders.Top = 0

            ' ヘッダー/フッター
            For Each dc As C1.Win.C1TrueDBGrid.C1DisplayColumn In .Splits(0).DisplayColumns
                'ヘッダー
                With dc
                    .HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                    .HeadingStyle.BackColor = AppHelpers.FromRgb(0, 98, 196)
                    .HeadingStyle.ForeColor = System.Drawing.Color.White
                    .HeadingStyle.Borders.Color = System.Drawing.Color.Black
                    .HeadingStyle.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
                    .HeadingStyle.Borders.Right = 0
                    .HeadingStyle.Borders.Top = 0

                    .HeaderDivider = True

                    .FooterStyle.Borders.Color = System.Drawing.Color.Black
                    .FooterStyle.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
                    .FooterStyle.Borders.Right = 0

                    .FooterDivider = True

                    Select Case .DataColumn.DataField
                        Case "秒矬嘌"
                            .FooterStyle.BackColor = AppHelpers.FromRgb(0, 98, 196)
                            .FooterStyle.ForeColor = System.Drawing.Color.White
                            .FooterStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                        Case "朝颗", "朝昪"
                            .FooterStyle.BackColor = AppHelpers.FromRgb(204, 255, 204)
                    End Select

                    .AllowSizing = False

                    .ColumnDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.None
                    .ColumnDivider.Color = System.Drawing.Color.Black

                    .Style.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
                    .Style.Borders.Color = System.Drawing.Color.Black
                    .Style.Borders.Right = 0
                    .Style.Borders.Left = 1

                    Select Case .DataColumn.DataField
                        Case "严ㅱ騇", "手間名", "佹琭儾儅вԳ", "佹琭儾儅вԲ"
                            .Visible = False
                        Case "秒矬嘌"
                            .Width = 195
                            .Style.Borders.Left = 0
                            .HeadingStyle.Borders.Left = 0
                            .FooterStyle.Borders.Left = 0
                        Case "朝颗", "朝昪"
                            .Width = 110
                            .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far
                    End Select

                End With
            Next

            'FetchCellStyleイベントの実行
            For Each spc As C1.Win.C1TrueDBGrid.Split In .Splits
                For Each col As C1.Win.C1TrueDBGrid.C1DisplayColumn In spc.DisplayColumns
                    col.FetchStyle = True
                Next
            Next

            .Refresh()

            ' Scaling comes last here as well, after all sizes are set.
            .ScaleRowCol(AppSettings.AutoScaleRow, AppSettings.AutoScaleCol)

        End With

    End Sub

    '
    '<summary>行の背景色を変更 </summary>
    '
    Private Sub VariousColor(ByRef f_oGrid As UserControl.myC1TrueDBGrid, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs)

        ' Runs for each visible cell; i ends as 0 for no change, 1 for a tinted locked cell or 2
        ' for a white editable cell.
        Dim c As C1.Win.C1TrueDBGrid.Style

        With f_oGrid.Columns
            ' Hidden columns are skipped, so their style is never touched.
            If e.Column.Visible = True Then

                Dim i As Integer = 0

                'セル指定色
                Select Case f_oGrid.Columns(e.Col).DataField
                    Case "秒矬嘌"
                        If AppHelpers.ToDecimalOrDefault(f_oGrid(e.Row, ""), 0D) = 0D Then
                            i = 1
                        Else
                            i = 2
                        End If
                    Case "朝颗"
                        ' The price cell looks at a different column of the same row: when the
                        ' helper returns 0D, for example a stored 0, the cell becomes tinted and
                        ' locked; for a value such as 1 it becomes white and editable.
                        If AppHelpers.ToDecimalOrDefault(f_oGrid(e.Row, "佹琭儾儅вԳ"), 0D) = 0D Then
                            i = 1
                        Else
                            i = 2
                        End If
                    Case "朝昪"
                        If AppHelpers.ToDecimalOrDefault(f_oGrid(e.Row, "佹琭儾儅вԲ"), 0D) = 0D Then
                            i = 1
                        Else
                            i = 2
                        End If
                End Select
                ' Columns not listed in the Select above leave i at 0, so they keep the style the
                ' grid gives them.
                Select Case i
                    Case 1  '白抜き色
                        e.CellStyle.BackColor = AppHelpers.FromRgb(210, 220, 250)
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.Locked = True
                    Case 2
                        ' The editable style is applied only when the cell is not the grid's
                        ' current cell, so the current cell keeps the colours the grid gives it.
                        If (f_oGrid.Row <> e.Row) Or (f_oGrid.Col <> e.Col) Then
                            c = e.CellStyle
                            c.BackColor = Color.White
                            e.CellStyle.ForeColor = Color.Black
                            e.CellStyle.Locked = False
                        End If
                End Select

            End If

        End With

    End Sub

    '
    '<summary> ピックアップ有無 </summary>
    '
    '<returns>ピックアップON/OFF</returns>
    Private Function IsPickUp(ByVal intGenka As Integer) As Boolean
        IsPickUp = False
    End Function

    '
    '<summary> データ設定 </summary>
    '
    Private Sub massiveInit()

    End Sub

End Class
