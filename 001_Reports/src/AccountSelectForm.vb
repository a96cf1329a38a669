' Loads a working set of rows for the subject code KamokuCD into GRD1 and lets the user mark each
' row in up to four selection columns or an exclusion column, then saves the marks and returns
' per-column totals. On load, WorkInSert prepares the work data in one transaction, AccessDB reads
' it into myDs and binds the grid to that same table, グリッド表示設定 styles and hides columns, and the
' footers are summed. Marks change through the "!" key, a click on the current cell, or footer
' clicks that fill or clear a whole column. btnOK runs InputCheck, writes through
' Insert_Or_Update, and only on success builds SelectRes with 選択結果作成 and closes with OK.
Option Strict On
Option Explicit On

Imports System.Data.OleDb
Imports C1.Win.C1TrueDBGrid


Public Class AccountSelectForm

#Region "定数定義"

    '各授業名称に付加する文字
    Private Const conMR As String = "●"

#End Region

#Region "変数"

    ''' <summary>
    ''' Holds the DataSet filled in AccessDB; its first table is the grid's SourceTable, so marks
    ''' made in the grid are the rows SetRec later writes back.
    ''' </summary>
    Dim myDs As New DataSet
    ''' <summary>
    ''' Keeps the adapter that filled myDs, assigned together with myDs in AccessDB.
    ''' </summary>
    Dim myAdapter As OleDbDataAdapter
    ''' <summary>
    ''' True between BeforeColEdit and AfterColEdit; while it is set, the form's KeyDown ignores
    ''' F1–F12 so F10/F12 cannot save or close during a cell edit.
    ''' </summary>
    Dim Cancel As Boolean = False


    'PV指定された科目CD
    Property KamokuCD() As Integer = 0
    'PV指定された科目名称（画面表示用）
    Private _KamokuNML As String = String.Empty
    '選択対象列数（1～4）
    Property SelectRows() As Integer = 0
    '除外列を表示するならTrue
    Property ShowZyogai() As Boolean = False
    'Trueなら登録前に符号反転処理を行う
    Property InvertSign() As Boolean = False
    '選択結果（旧引数HENKYAKU)
    Private _HENKYAKU As DataTable = Nothing
    ''' <summary>
    ''' Stays Nothing until a save succeeds and 選択結果作成 runs, so a caller should read it only after
    ''' the dialog returns OK.
    ''' </summary>
    ReadOnly Property SelectRes() As DataTable
        Get
            Return _HENKYAKU
        End Get
    End Property

    '左ボタン押下位置
    Private WRK_COL As Integer
    ''' <summary>
    ''' Press and release positions are compared in GRD1_MouseUp; a press/release pair counts as a
    ''' click only when column, row and hit area all match.
    ''' </summary>
    Private WRK_ROW As Integer
    Private StPointAt As PointAtEnum
    '左ボタン解放位置
    Private WRK_COL2 As Integer
    Private WRK_ROW2 As Integer
    Private EnPointAt As PointAtEnum
    '右ボタン押下位置
    Private WRK_COL_R As Integer
    ''' <summary>
    ''' Right-button press position, paired with the release fields below for the footer "clear
    ''' column" action.
    ''' </summary>
    Private WRK_ROW_R As Integer
    Private StPointAt_R As PointAtEnum
    '右ボタン解放位置
    Private WRK_COL_R2 As Integer
    Private WRK_ROW_R2 As Integer
    Private EnPointAt_R As PointAtEnum

    '並び順（前回指定値）
    Private srtOrderby As String

#End Region

#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' DPI scaling runs after InitializeComponent so the designer's sizes and positions exist
    ''' before they are scaled.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'Windows フォーム デザイナでの設定を反映します。
        AppHelpers.ScaleFormForDpi(Me)

    End Sub

#End Region

#Region "コントロールイベント成形"

    Private Sub DRAGDORP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' All setup, including the database work, happens once here when the form loads.
        Call 初期処理()

    End Sub

    '【一覧】キーダウン
    Private Sub DRAGDORP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Function keys are dropped while a grid cell is being edited, which Cancel tracks.
        If e.KeyCode >= Keys.F1 AndAlso e.KeyCode <= Keys.F12 Then
            If Cancel Then
                Exit Sub
            End If
        End If

        ' F10 acts as the OK button and F12 as the cancel button, through each button's ClickMe.
        Select Case e.KeyCode
            Case Keys.F10
                btnOK.ClickMe()
            Case Keys.F12
                btnCancel.ClickMe()
        End Select

    End Sub


    '決定ボタン押下
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Pushes any pending cell edit into the source table first; otherwise the last change
        ' would be missed by InputCheck and by SetRec.
        Call GRD1.UpdateData()

        '入力チェック
        If Not InputCheck() Then
            Exit Sub
        End If

        Dim rc As DialogResult

        ' Answering No returns to the form without saving anything.
        rc = AppHelpers.ShowYesNoMessage("雌謁區㎕粼废㙓㝽㡛㤃", MessageBoxIcon.Question)

        If rc = DialogResult.No Then
            Exit Sub
        End If

        Dim isOK As Boolean
        ' The status label is shown for the whole save and cleared afterwards, whether or not the
        ' save succeeded.
        ReportHelpers.SetLabelStatus(HDR_MSG, "百鈶䰮㍥㑘", True)
        isOK = Insert_Or_Update()
        ' The result table is built only after a successful write, so SelectRes remains Nothing on
        ' failure.
        If isOK Then
            選択結果作成()
        End If
        ReportHelpers.SetLabelStatus(HDR_MSG, "", False)

        If isOK Then

            ' DialogResult is set before Close so the caller of ShowDialog sees OK; on failure the
            ' form stays open after the error message.
            DialogResult = Windows.Forms.DialogResult.OK


            Me.Close()
        Else
            AppHelpers.ShowMessage("雈謅卄㍥牱阻㙣帶浑㥒㩺㭔㱝㴃", MessageBoxIcon.Error)
        End If
    End Sub

    '閉じる
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without setting DialogResult; a modal form closed this way reports Cancel, and
        ' SelectRes is left unset.
        Me.Close()
    End Sub

    Private Sub GRD1_AfterColEdit(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles GRD1.AfterColEdit
        ' Clears the edit flag so function keys work again once the edit ends.
        Cancel = False
    End Sub

    '【グリッド】フィルタ（並び替え）
    Private Sub GRD1_Filter(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles GRD1.Filter
        Dim sortKey As String
        Dim conds() As String
        Dim colName As String

        ' The filter condition is split on spaces and its first token is taken as the column name,
        ' which selects a sort key for 順番設定.
        conds = e.Condition.Split(" "c)
        colName = conds(0)

        Select Case colName
            Case "幷昊柤"
                sortKey = ""
            Case "衭砾眫旞懤"
                sortKey = "衠砽眮旙懡ոكݼ"
            Case "佺琬尰穪倌"
                sortKey = ""
            Case "摛袃嘌"
                sortKey = ""
            Case "摜袂㋣㏣"
                sortKey = ""
            Case "秒矬嘌"
                sortKey = ""
            Case "釓饌"
                sortKey = ""
            Case "雃謌姽轣а"
                sortKey = ""
            Case "雃謌姽轣г"
                sortKey = ""
            Case "雃謌姽轣в"
                sortKey = ""
            Case "雃謌姽轣е"
                sortKey = ""
            Case "陠堕姼轠"
                sortKey = ""
        End Select

        ' Appending to the key also turns an unassigned key (no case matched) into a string before
        ' Replace is called.
        sortKey &= ""

        If conds.Length = 2 Then
            sortKey = sortKey.Replace("xŃɼ", "")
            sortKey = sortKey.Replace("xņɼ", "")
        Else
            sortKey = sortKey.Replace("xŃɼ", "")
            sortKey = sortKey.Replace("xņɼ", "")
        End If

        順番設定(sortKey)
    End Sub

    Private Sub GRD1_BeforeColEdit(ByVal sender As Object, ByVal e As UserControl.myC1TrueDBGrid.BeforeColEditEventArgs) Handles GRD1.BeforeColEdit
        ' Set when an edit begins so the form's KeyDown ignores function keys until AfterColEdit.
        Cancel = True
    End Sub

    Private Sub GRD1_FetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles GRD1.FetchCellStyle
        ' Fires only for display columns whose FetchStyle is True, which グリッド表示設定 turns on for
        ' every column.
        Me.GRD1金額カラム出力時処理(GRD1, e)
    End Sub

    '【グリッド】キープレス
    Private Sub GRD1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GRD1.KeyPress

        Dim colDF As String
        ' GRD1.Col is the grid's current column; the mark is toggled in the current row.
        Dim colDO As C1.Win.C1TrueDBGrid.C1DataColumn = GRD1.Columns(GRD1.Col)
        colDF = colDO.DataField
        Select Case colDF
            Case "雃謌姽轣а", "雃謌姽轣г", "雃謌姽轣в", "雃謌姽轣е", "陠堕姼轠"
                ' StrConv with Narrow turns a full-width exclamation mark into the half-width one,
                ' so either width toggles the mark in the current cell.
                If StrConv(e.KeyChar, VbStrConv.Narrow) = "!" Then Call GRD1_科目選択(colDO.DataField)
        End Select
        colDO = Nothing
    End Sub

    'マウスダウン
    Private Sub GRD1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GRD1.MouseDown

        Select Case e.Button
            Case MouseButtons.Left
                ' The column index, row index and hit area under the pointer are stored for
                ' comparison on release.
                WRK_COL = GRD1.ColContaining(e.X)
                WRK_ROW = GRD1.RowContaining(e.Y)
                StPointAt = GRD1.PointAt(e.X, e.Y)
            Case MouseButtons.Right
                WRK_COL_R = GRD1.ColContaining(e.X)
                WRK_ROW_R = GRD1.RowContaining(e.Y)
                StPointAt_R = GRD1.PointAt(e.X, e.Y)
        End Select
    End Sub


    'マウスアップ
    Private Sub GRD1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GRD1.MouseUp

        Dim dv As DataView
        Dim i As Integer
        Dim dv2 As DataView
        Dim j As Integer
        Dim colDF2 As String
        Dim colDO2 As C1.Win.C1TrueDBGrid.C1DataColumn
        Dim colDF As String
        Dim colDO As C1.Win.C1TrueDBGrid.C1DataColumn
        Dim colDF3 As String
        Dim colDO3 As C1.Win.C1TrueDBGrid.C1DataColumn

        Select Case e.Button
            Case MouseButtons.Left
                WRK_COL2 = GRD1.ColContaining(e.X)
                WRK_ROW2 = GRD1.RowContaining(e.Y)
                EnPointAt = GRD1.PointAt(e.X, e.Y)

                ' A press and release in different columns, rows or hit areas is treated as a drag
                ' and does nothing.
                If WRK_COL = WRK_COL2 Then
                    If WRK_ROW <> WRK_ROW2 Then Exit Sub
                    If StPointAt <> EnPointAt Then Exit Sub

                    Select Case EnPointAt
                        Case PointAtEnum.AtDataArea
                            ' A data-area click toggles only when the released cell is the grid's
                            ' current cell, and only in one of the five mark columns.
                            If WRK_COL2 = GRD1.Col Then
                                If WRK_ROW2 <> GRD1.Row Then Exit Sub

                                colDO3 = GRD1.Columns(WRK_COL2)
                                colDF3 = colDO3.DataField
                                Select Case colDF3
                                    Case "雃謌姽轣а", "雃謌姽轣г", "雃謌姽轣в", "雃謌姽轣е", "陠堕姼轠"
                                        Call GRD1_科目選択(colDO3.DataField)
                                End Select
                                colDO3 = Nothing
                            End If

                        ' Releasing over a mark column's footer, after confirmation, writes the
                        ' mark into that column for every current row.
                        Case PointAtEnum.AtColumnFooter
                            '列全体を選択
                            colDO = GRD1.Columns(WRK_COL2)
                            colDF = colDO.DataField
                            Select Case colDF
                                Case "雃謌姽轣а", "雃謌姽轣г", "雃謌姽轣в", "雃謌姽轣е", "陠堕姼轠"
                                    If AppHelpers.ShowYesNoMessage("" & colDO.Caption & "", MessageBoxIcon.Question) = DialogResult.No Then
                                        Exit Sub
                                    End If

                                    ' The rows are taken from a DataView over the source table's
                                    ' current rows, then the footers are recalculated.
                                    dv = New DataView(GRD1.SourceTable, "", "", DataViewRowState.CurrentRows)
                                    For i = dv.Count - 1 To 0 Step -1
                                        ' Unlike GRD1_科目選択, this leaves the row's other mark
                                        ' columns as they are.
                                        dv(i)(colDO.DataField) = "◎"
                                    Next
                                    GRD1金額カラム合計()
                            End Select
                            colDO = Nothing
                    End Select
                End If

            Case MouseButtons.Right
                WRK_COL_R2 = GRD1.ColContaining(e.X)
                WRK_ROW_R2 = GRD1.RowContaining(e.Y)
                EnPointAt_R = GRD1.PointAt(e.X, e.Y)

                If WRK_COL_R = WRK_COL_R2 Then
                    If WRK_ROW_R <> WRK_ROW_R2 Then Exit Sub
                    If StPointAt_R <> EnPointAt_R Then Exit Sub

                    Select Case EnPointAt_R
                        ' The right button is handled only on a footer, where it clears the whole
                        ' column after confirmation.
                        Case PointAtEnum.AtColumnFooter
                            '列全体の選択解除
                            colDO2 = GRD1.Columns(WRK_COL_R2)
                            colDF2 = colDO2.DataField
                            Select Case colDF2
                                Case "雃謌姽轣а", "雃謌姽轣г", "雃謌姽轣в", "雃謌姽轣е", "陠堕姼轠"
                                    If AppHelpers.ShowYesNoMessage("」" & colDO2.Caption & "、ㅥ鉲憗㒚呯迥酡㡓㥽㩛㬃", MessageBoxIcon.Question) = DialogResult.No Then
                                        Exit Sub
                                    End If

                                    ' The view is filtered by an expression built from the column
                                    ' name; walking it from the end keeps the remaining indices
                                    ' valid if a row leaves the filtered view when its value
                                    ' changes.
                                    dv2 = New DataView(GRD1.SourceTable, colDO2.DataField & "", "", DataViewRowState.CurrentRows)
                                    For j = dv2.Count - 1 To 0 Step -1
                                        ' DBNull is the unmarked state that InputCheck and
                                        ' GRD1_科目選択 test for.
                                        dv2(j)(colDO2.DataField) = DBNull.Value
                                    Next
                                    GRD1金額カラム合計()
                            End Select
                            colDO2 = Nothing
                    End Select
                End If
        End Select
    End Sub

#End Region

#Region "初期処理"

    '初期処理
    Private Sub 初期処理()

        'タイトル設定
        _KamokuNML = AppHelpers.ToStringOrDefault(Database2.ExecuteScalar("秒矬嘌", "秓矯", "" & KamokuCD), "")

        ' The subject name looked up for KamokuCD is put into the window title and replaces the
        ' "●" placeholder in the explanation label.
        Me.Text = _KamokuNML & "%傁蠰鍺暟"
        lblSetumei.Text = lblSetumei.Text.Replace("●", _KamokuNML)

        '日時表示
        Dim 日時表示 As Integer = 1
        ' The flag is fixed at 1, so the current time is always appended to the title.
        If 日時表示 <> 0 Then
            Me.Text = Me.Text & "#įȡ" & Now.ToString("")
        End If

        'タイトルバー設定
        Me.Icon = ReportHelpers.GetAppIcon(False)

        ' The grid stays hidden while the work data is built and the columns are configured, and
        ' is shown only once the footer totals are in place.
        GRD1.Visible = False
        ' The form is shown before the slow work starts so the status label can be seen.
        Me.Visible = True

        ReportHelpers.SetLabelStatus(HDR_MSG, "誨躸䰮㍥㑘", True)

        'ワークデータ作成
        WorkInSert()

        'コントロール値設定
        コントロール値設定()

        GRD1金額カラム合計()

        ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
        GRD1.Visible = True


    End Sub

    'コントロール値設定
    Private Sub コントロール値設定()
        ' AccessDB must run first; the display setup looks columns up by name, and those exist
        ' only once the grid is bound.
        Me.AccessDB()
        グリッド表示設定()
    End Sub

    'データ取得
    Private Sub AccessDB()

        Try

            ' The connection is opened here and closed in Finally; an exception is only logged, so
            ' loading carries on afterwards.
            Database2.OpenConnection()

            'SQL文の作成
            Dim SQLSTR As String
            SQLSTR = ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""

            'DB取得
            Dim rmyAdapter As OleDbDataAdapter = New OleDbDataAdapter
            ' The adapter passed in is the one kept in myAdapter.
            Dim rmyDataSet As DataSet = Database2.GetDataSet(Database2.SharedCommand, rmyAdapter, SQLSTR)

            Dim rmyDBTable As DataTable = rmyDataSet.Tables(0)
            ' The view is sorted by the hidden order column before binding, so the grid shows the
            ' numbering that 順番設定 writes.
            rmyDBTable.DefaultView.Sort = "严ㅱ騇"
            GRD1.SetDataBinding(rmyDBTable, "")

            ' The same DataSet and adapter are kept for the save, so edits made in the grid travel
            ' with myDs.
            myAdapter = rmyAdapter
            myDs = rmyDataSet

            順番設定("逡瑫")


        Catch ex As Exception

            AppHelpers.LogException(ex)
        Finally
            Database2.CloseConnection()
        End Try

    End Sub

    'データグリッド設定
    Private Sub グリッド表示設定()
        '表示カラム設定
        With GRD1
            ' Adding and deleting rows is blocked and every shown column is locked below, so
            ' values change only through the code's mark handlers.
            .AllowAddNew = False
            .AllowDelete = False
            .AllowColMove = False
            .AllowSort = True
            .AllowColSelect = False
            .AllowHorizontalSplit = False
            .AllowVerticalSplit = False
            .WrapCellPointer = True
            .TabAction = TabActionEnum.GridNavigation
            .FlatStyle = FlatModeEnum.System
            .Font = AppHelpers.CreateFont(11.25F, "", FontStyle.Regular)
            ' Heights are given unscaled here; ScaleRowCol at the end applies the configured row
            ' and column scale.
            .Splits(0).ColumnCaptionHeight = 20 'ColumnCaptionHeight
            .ColumnFooters = True
            .Splits(0).ColumnFooterHeight = 20
            .RowHeight = 20 'RowHeight
            .Style.VerticalAlignment = AlignVertEnum.Center
            .AllowRowSizing = RowSizingEnum.None
            .RecordSelectors = False

            'キャプションの設定

            .Columns("幷昊柤").Caption = "旧俙"
            .Columns("衭砾眫旞懤").Caption = "曝"
            .Columns("佺琬尰穪倌").Caption = "帱硩"
            .Columns("摜袂㋣㏣").Caption = "ャ㇣"

            .Columns("雃謌姽轣а").Caption = "5襏瓬㍹"
            .Columns("雃謌姽轣г").Caption = "6襏瓬㍹"
            .Columns("雃謌姽轣в").Caption = "7襏瓬㍹"
            .Columns("雃謌姽轣е").Caption = "0襏瓬㍹"
            .Columns("陠堕姼轠").Caption = "陦堗"
            .Columns("秒矬嘌").FooterText = "吊謉"

            .Columns("幷昊柤").NumberFormat = "Nĭɥ"
            .Columns("衭砾眫旞懤").NumberFormat = "gŦɥ"

            .Columns("釓饌").NumberFormat = "&ĨȠ̡б"


        End With

        Dim dc As C1DisplayColumn
        ' Every heading gets the blue style first, and the five mark columns are then switched to
        ' a green heading.
        For Each dc In GRD1.Splits(0).DisplayColumns

            With dc

                .HeadingStyle.HorizontalAlignment = AlignHorzEnum.Center
                .HeadingStyle.BackColor = Color.FromArgb(&H0, &H66, &HCC)
                .HeadingStyle.ForeColor = Color.White


                Select Case .DataColumn.DataField
                    Case "雃謌姽轣а", "雃謌姽轣г", "雃謌姽轣в", "雃謌姽轣е", "陠堕姼轠"
                        .HeadingStyle.BackColor = Color.FromArgb(&H0, &H66, &H0)
                End Select

                ' The name column's footer carries the label, while the amount and mark footers
                ' show the totals written by GRD1金額カラム合計.
                Select Case .DataColumn.DataField
                    Case "秒矬嘌"

                        .FooterStyle.BackColor = Color.FromArgb(&H0, &H66, &HCC)
                        .FooterStyle.ForeColor = Color.White
                        .FooterStyle.HorizontalAlignment = AlignHorzEnum.Center


                    Case "釓饌", "雃謌姽轣а", "雃謌姽轣г", "雃謌姽轣в", "雃謌姽轣е", "陠堕姼轠"


                        .FooterStyle.BackColor = AppHelpers.FromRgb(&HCC, &HFF, &HCC)
                        .FooterStyle.Font = AppHelpers.CreateFont(12.75F, "", FontStyle.Regular)

                    Case Else
                        .FooterStyle.BackColor = Color.Transparent
                End Select


                ' The key and order columns are hidden, and every shown column is locked against
                ' direct editing.
                Select Case .DataColumn.DataField
                    Case "逡瑫", "严ㅱ騇", "伙硫睨僶", "佻琫就穩", "摝袅㊰㏾㓈", "秔矪㊰㏾㓈", "秕短儸儇"

                        .Visible = False
                        .AllowSizing = False

                    Case "幷昊柤", "佺琬尰穪倌", "雃謌姽轣а", "雃謌姽轣г", "雃謌姽轣в", "雃謌姽轣е", "陠堕姼轠"

                        .Style.HorizontalAlignment = AlignHorzEnum.Center
                        .Locked = True

                    Case "衭砾眫旞懤"
                        .Style.HorizontalAlignment = AlignHorzEnum.Center
                        .Locked = True
                        ' The date column also refuses focus, so keyboard navigation skips it.
                        .AllowFocus = False

                    Case "摛袃嘌", "摜袂㋣㏣", "秒矬嘌"
                        .Style.HorizontalAlignment = AlignHorzEnum.Near
                        .Locked = True

                    Case "釓饌"

                        .Style.HorizontalAlignment = AlignHorzEnum.Far
                        .Style.Font = AppHelpers.CreateFont(12.75F, "", FontStyle.Regular)
                        .Locked = True
                End Select

                ' Widths are in unscaled units and are adjusted by ScaleRowCol at the end.
                Select Case .DataColumn.DataField
                    Case "幷昊柤"
                        .Width = 48
                    Case "衭砾眫旞懤"
                        .Width = 20
                    Case "佺琬尰穪倌"
                        .Width = 38
                    Case "摛袃嘌"
                        .Width = 166
                    Case "摜袂㋣㏣"
                        .Width = 166
                    Case "秒矬嘌"
                        .Width = 140
                    Case "釓饌", "雃謌姽轣а", "雃謌姽轣г", "雃謌姽轣в", "雃謌姽轣е", "陠堕姼轠"
                        .Width = 77
                End Select

            End With

        Next


        '選択対象列の内容により不要列を非表示
        With GRD1.Splits(0).DisplayColumns
            ' SelectRows keeps the first N selection columns; for example SelectRows = 2 hides the
            ' third and fourth, and 0 hides all four.
            If SelectRows < 1 Then .Item("雃謌姽轣а").Visible = False
            If SelectRows < 2 Then .Item("雃謌姽轣г").Visible = False
            If SelectRows < 3 Then .Item("雃謌姽轣в").Visible = False
            If SelectRows < 4 Then .Item("雃謌姽轣е").Visible = False

            ' The exclusion column is shown only when ShowZyogai is True, matching the columns
            ' InputCheck will accept.
            If Me.ShowZyogai = False Then
                .Item("陠堕姼轠").Visible = False
            End If
        End With

        Dim mySp As C1.Win.C1TrueDBGrid.Split
        Dim colObj As C1.Win.C1TrueDBGrid.C1DisplayColumn

        ' FetchStyle must be True for FetchCellStyle to fire; only the date column is actually
        ' recoloured.
        For Each mySp In GRD1.Splits
            For Each colObj In mySp.DisplayColumns
                colObj.FetchStyle = True
            Next
        Next

        GRD1.Refresh()

        GRD1.ScaleRowCol(AppSettings.RowScale, AppSettings.ColumnScale)
    End Sub
#End Region

#Region "自処理関数"
    ''' <summary>
    ''' Recomputes six footer totals, the amount column and the five mark columns, from the grid's
    ''' source table.
    ''' </summary>
    Private Sub GRD1金額カラム合計()

        Dim rc As Decimal
        Dim VAL As UserControl.myC1TrueDBGrid = GRD1

        ' Commits any pending edit first so the value just changed is counted.
        VAL.UpdateData()

        rc = 0
        ' A result that cannot be converted to Decimal falls back to 0 before it is formatted into
        ' the footer.
        rc = AppHelpers.ToDecimalOrDefault(VAL.SourceTable.Compute("", ""), 0)
        VAL.Columns("釓饌").FooterText = Format(rc, "&ĨȠ̡б")
        rc = AppHelpers.ToDecimalOrDefault(VAL.SourceTable.Compute("", ""), 0)
        VAL.Columns("雃謌姽轣а").FooterText = Format(rc, "&ĨȠ̡б")
        rc = AppHelpers.ToDecimalOrDefault(VAL.SourceTable.Compute("", ""), 0)
        VAL.Columns("雃謌姽轣г").FooterText = Format(rc, "&ĨȠ̡б")
        rc = AppHelpers.ToDecimalOrDefault(VAL.SourceTable.Compute("", ""), 0)
        VAL.Columns("雃謌姽轣в").FooterText = Format(rc, "&ĨȠ̡б")
        rc = AppHelpers.ToDecimalOrDefault(VAL.SourceTable.Compute("", ""), 0)
        VAL.Columns("雃謌姽轣е").FooterText = Format(rc, "&ĨȠ̡б")
        rc = AppHelpers.ToDecimalOrDefault(VAL.SourceTable.Compute("", ""), 0)
        VAL.Columns("陠堕姼轠").FooterText = Format(rc, "&ĨȠ̡б")
        VAL = Nothing
    End Sub

    '日付カラム出力時処理
    '曜日による色分け処理
    Private Sub GRD1金額カラム出力時処理(ByRef InputGrid As UserControl.myC1TrueDBGrid, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs)
        Dim dc As C1.Win.C1TrueDBGrid.C1DataColumnCollection
        dc = InputGrid.Columns
        Dim wDate As Date
        ' Only the date column is coloured: Sunday rows are pink, Saturday rows light cyan and
        ' other days light green.
        Select Case InputGrid.Columns(e.Col).DataField
            Case "衭砾眫旞懤"
                ' A value that cannot be read as a date falls back to Nothing, which for a Date is
                ' its minimum value, and is coloured by that value's weekday.
                wDate = AppHelpers.ToDateOrDefault(dc("衭砾眫旞懤").CellValue(e.Row), Nothing)
                Select Case wDate.DayOfWeek
                    Case DayOfWeek.Sunday
                        e.CellStyle.BackColor = AppHelpers.FromRgb(255, 204, 204)

                    Case DayOfWeek.Saturday
                        e.CellStyle.BackColor = AppHelpers.FromRgb(204, 255, 255)
                    Case Else
                        e.CellStyle.BackColor = AppHelpers.FromRgb(204, 255, 204)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' A row passes if any mark column in use (the first SelectRows selection columns, plus the
    ''' exclusion column when ShowZyogai) is not DBNull; hidden columns are not checked.
    ''' </summary>
    Private Function InputCheck() As Boolean
        Dim row As Integer
        Dim msg As String

        With GRD1

            For row = 0 To .RowCount - 1

                '選択対象列のいずれかが選択されていればOK
                If SelectRows >= 1 Then
                    If Not IsDBNull(.Item(row, "雃謌姽轣а")) Then Continue For
                End If

                If SelectRows >= 2 Then
                    If Not IsDBNull(.Item(row, "雃謌姽轣г")) Then Continue For
                End If

                If SelectRows >= 3 Then
                    If Not IsDBNull(.Item(row, "雃謌姽轣в")) Then Continue For
                End If

                If SelectRows >= 4 Then
                    If Not IsDBNull(.Item(row, "雃謌姽轣е")) Then Continue For
                End If

                If ShowZyogai Then
                    If Not IsDBNull(.Item(row, "陠堕姼轠")) Then Continue For
                End If

                'エラーがある場合エラーのあった行にフォーカスセット
                .Select()
                .Row = row
                .Col = .Columns.IndexOf(.Columns("釓饌"))

                msg = ""
                Dim rc As DialogResult
                rc = AppHelpers.ShowYesNoMessageDefaultNo(msg, MessageBoxIcon.Exclamation)
                ' Yes accepts this and any later unmarked rows without further prompts and returns
                ' True; No returns False and cancels the save.
                If rc = DialogResult.Yes Then
                    Exit For
                End If

                Return False

            Next

        End With

        Return True

    End Function

    '選択切替
    Private Sub GRD1_科目選択(ByVal colName As String)
        ' Works on the current row: all five mark columns are cleared, and the chosen column is
        ' marked only if it was empty before, so each row holds at most one mark this way.
        Dim isNull As Boolean
        Dim colDO As C1.Win.C1TrueDBGrid.C1DataColumn = GRD1.Columns(colName)

        If IsDBNull(colDO.Value) Then
            isNull = True
        Else
            isNull = False
        End If

        With GRD1.Columns
            .Item("雃謌姽轣а").Value = DBNull.Value
            .Item("雃謌姽轣г").Value = DBNull.Value
            .Item("雃謌姽轣в").Value = DBNull.Value
            .Item("雃謌姽轣е").Value = DBNull.Value
            .Item("陠堕姼轠").Value = DBNull.Value
        End With

        ' Example: a row marked in the first column; pressing "!" in the second finds it empty,
        ' clears the first and marks the second, while pressing it again in the second leaves the
        ' row unmarked.
        If isNull Then
            colDO.Value = "◎"
        Else
            colDO.Value = DBNull.Value
        End If

        GRD1金額カラム合計()
    End Sub

    '順番再設定
    Private Sub 順番設定(Optional ByVal sortKey As String = "")
        ' Renumbers the hidden order column to follow a sort key and then sorts the bound view by
        ' that column.
        Dim dt As DataTable
        Dim grd As UserControl.myC1TrueDBGrid = GRD1
        dt = grd.SourceTable

        ' An empty key reuses the last stored key, and a non-empty one replaces it, so a filter
        ' event that yields no key keeps the current order.
        If sortKey = String.Empty Then
            sortKey = srtOrderby
        Else
            srtOrderby = sortKey
        End If

        Dim dv As DataView = New DataView(dt, "", sortKey, DataViewRowState.CurrentRows)
        ' With no rows there is nothing to renumber and the current row is left unchanged.
        If dv.Count = 0 Then
            Exit Sub
        End If

        Dim i As Integer
        ' Example: three rows in key order receive 1, 2 and 3, which the DefaultView sort then
        ' follows.
        For i = 0 To dv.Count - 1
            dv(i)("严ㅱ騇") = i + 1
        Next

        grd.Row = 0
        dt.DefaultView.Sort = "严ㅱ騇"
    End Sub

    '選択結果作成
    Private Sub 選択結果作成()
        ' Builds one Decimal column with one row per selection column in use, in column order;
        ' SelectRows = 3 gives three rows, 0 gives an empty table, and the exclusion column never
        ' adds a row.
        Dim dt As New DataTable
        dt.Columns.Add("釓饌", GetType(Decimal))

        If SelectRows >= 1 Then
            ' Each row holds whatever DataTable.Compute returns on the source table, stored
            ' without conversion.
            dt.Rows.Add(New Object() {GRD1.SourceTable.Compute("", "")})
        End If
        If SelectRows >= 2 Then
            dt.Rows.Add(New Object() {GRD1.SourceTable.Compute("", "")})
        End If
        If SelectRows >= 3 Then
            dt.Rows.Add(New Object() {GRD1.SourceTable.Compute("", "")})
        End If
        If SelectRows >= 4 Then
            dt.Rows.Add(New Object() {GRD1.SourceTable.Compute("", "")})
        End If

        _HENKYAKU = dt
    End Sub

#End Region

#Region "MyTrancation関連"

    'ワークデータ作成
    Private Function WorkInSert() As Boolean

        Dim trans As OleDbTransaction = Nothing
        Dim rc As Boolean = False

        Try
            Dim SQLSTR As String
            Dim dtJun As DataTable
            Dim dtKamoku As DataTable
            Dim myCmParas As OleDbParameterCollection
            Dim wkZan As Decimal
            Dim i As Integer
            Dim dtMeisai As DataTable
            Dim wkKingaku As Decimal
            Dim wkSuu As Decimal
            Dim j As Integer
            Dim k As Integer

            Database2.OpenConnection()
            ' All statements below run on the shared command enlisted in this transaction, so a
            ' failure at any step undoes the whole set.
            trans = Database2.SharedConnection.BeginTransaction()
            Database2.SharedCommand.Transaction = trans

            Database2.ExecuteSql(Database2.SharedCommand, "Pōɚ䷑踰镺撟")

            SQLSTR = ""
            SQLSTR += ""
            SQLSTR += """ĩ"
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += "-Ĭȫ̪ЩԨاܪࠥ烕糭堸帇"
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += "-Ĭȫ̪ЩԨاܪࠥ齠匕僼聠"
            SQLSTR += """Ĩ"
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += "$ģȢ̩"
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""

            ' OleDb parameters are positional, so these twelve values must stay in the order the
            ' statement's placeholders expect: KamokuCD five times, the mark five times, then
            ' KamokuCD twice.
            myCmParas = Database2.SharedCommand.Parameters
            myCmParas.Add("", AppHelpers.ValueOrDbNull(KamokuCD))
            myCmParas.Add("", AppHelpers.ValueOrDbNull(KamokuCD))
            myCmParas.Add("", AppHelpers.ValueOrDbNull(KamokuCD))
            myCmParas.Add("", AppHelpers.ValueOrDbNull(KamokuCD))
            myCmParas.Add("", AppHelpers.ValueOrDbNull(KamokuCD))
            myCmParas.Add("", AppHelpers.ValueOrDbNull("◎"))
            myCmParas.Add("", AppHelpers.ValueOrDbNull("◎"))
            myCmParas.Add("", AppHelpers.ValueOrDbNull("◎"))
            myCmParas.Add("", AppHelpers.ValueOrDbNull("◎"))
            myCmParas.Add("", AppHelpers.ValueOrDbNull("◎"))
            myCmParas.Add("", AppHelpers.ValueOrDbNull(KamokuCD))
            myCmParas.Add("", AppHelpers.ValueOrDbNull(KamokuCD))
            Database2.SharedCommand.CommandText = SQLSTR
            Database2.SharedCommand.ExecuteNonQuery()

            ' The extra statement runs only when InvertSign is True.
            If InvertSign Then
                SQLSTR = ""
                SQLSTR += ""
                SQLSTR += ""
                Database2.SharedCommand.CommandText = SQLSTR
                Database2.SharedCommand.ExecuteNonQuery()
            End If

            SQLSTR = ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += "%ŢɱͭѬ"
            SQLSTR += """ĩ"
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += "$ĪȢ͠"
            SQLSTR += ""
            dtKamoku = Database2.GetDataSet(Database2.SharedCommand, SQLSTR).Tables(0)

            ' For each parent row a running balance is taken (default 0), and its detail rows are
            ' read with the parent key as the only parameter.
            For i = 0 To dtKamoku.Rows.Count - 1
                wkZan = AppHelpers.ToDecimalOrDefault(dtKamoku.Rows(i)("誦峯"), 0)

                SQLSTR = ""
                SQLSTR += ""
                SQLSTR += ""
                SQLSTR += ""
                SQLSTR += ""
                SQLSTR += "%ŢɱͭѬ"
                SQLSTR += """ĩ"
                SQLSTR += ""
                SQLSTR += ""
                SQLSTR += ""
                SQLSTR += ""
                SQLSTR += ""
                SQLSTR += "$ĪȢ͠"
                SQLSTR += ""
                SQLSTR += ""
                ' The parameter list is cleared before each statement so that only that
                ' statement's positional values are sent.
                myCmParas.Clear()
                myCmParas.Add("", dtKamoku.Rows(i)("摝袅㊰㏾㓈"))
                dtMeisai = Database2.GetDataSet(Database2.SharedCommand, SQLSTR).Tables(0)

                For j = 0 To dtMeisai.Rows.Count - 1
                    wkKingaku = AppHelpers.ToDecimalOrDefault(dtMeisai.Rows(j)("竭摱"), 0)
                    wkSuu = AppHelpers.ToDecimalOrDefault(dtMeisai.Rows(j)("箓偦鏓魌"), 0)

                    ' While the balance is non-zero, each detail row with the same sign moves its
                    ' count and the balance one step toward zero. Example: balance 2 with amounts
                    ' 100, 50, -30, 80 lowers the first two counts by 1 and reaches 0, and the
                    ' last two stay unchanged.
                    If wkKingaku <> 0 Then
                        Select Case wkZan
                            Case Is < 0
                                If wkKingaku < 0 Then
                                    wkSuu = wkSuu + 1
                                    wkZan = wkZan + 1
                                End If
                            Case Is > 0
                                If wkKingaku > 0 Then
                                    wkSuu = wkSuu - 1
                                    wkZan = wkZan - 1
                                End If
                        End Select
                    End If

                    ' Every detail row is written back, including those whose count did not
                    ' change, keyed by its own key column.
                    SQLSTR = ""
                    SQLSTR += ""
                    SQLSTR += ""
                    SQLSTR += ""
                    myCmParas.Clear()
                    myCmParas.Add("", wkSuu)
                    myCmParas.Add("", dtMeisai.Rows(j)("伙硫睨僶"))
                    Database2.SharedCommand.CommandText = SQLSTR
                    Database2.SharedCommand.ExecuteNonQuery()
                Next
            Next

            SQLSTR = ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            dtJun = Database2.GetDataSet(Database2.SharedCommand, SQLSTR).Tables(0)

            ' The update text is set once and reused; only the two positional parameters change
            ' per row.
            SQLSTR = ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            Database2.SharedCommand.CommandText = SQLSTR

            For k = 0 To dtJun.Rows.Count - 1
                myCmParas.Clear()
                ' The rows receive 1, 2, 3, … in the order the preceding query returned them.
                myCmParas.Add("", k + 1)
                myCmParas.Add("", dtJun.Rows(k)("伙硫睨僶"))
                Database2.SharedCommand.ExecuteNonQuery()
            Next

            trans.Commit()
            rc = True

        Catch ex As Exception
            ' Rollback runs only if the transaction was started; the error is logged and False is
            ' returned.
            If Not IsNothing(trans) Then
                trans.Rollback()
            End If
            AppHelpers.LogException(ex)
        Finally
            Database2.CloseConnection()
        End Try

        Return rc

    End Function

    ''' <summary>
    ''' Writes every row of myDs's first table through cm2 after the statement run first. Because
    ''' that table is the grid's source, this carries the current marks and values.
    ''' </summary>
    Private Sub SetRec(ByRef cm2 As OleDbCommand)

        Dim dsWK As DataSet = myDs
        Dim myCmParas2 As OleDbParameterCollection = cm2.Parameters

        ' Runs first on the same command, so when it is called from Insert_Or_Update it belongs to
        ' that transaction.
        Database2.ExecuteSql(cm2, "Pōɚ䷑踰镺撟")

        Dim SQLSTR As String = ""
        SQLSTR += ""
        SQLSTR += """ĩ"
        SQLSTR += ""
        SQLSTR += ""
        SQLSTR += "(ħȦ̩Ф孷愊拤"
        SQLSTR += ""
        SQLSTR += "*ĩȨ̫Ц䩺猬夰煪崌"
        SQLSTR += "*ĩȨ̫Ц慝辅㞰㣾㧈"
        SQLSTR += "(ħȦ̩Ф慛较匌"
        SQLSTR += ""
        SQLSTR += "*ĩȨ̫Ц糔烪㞰㣾㧈"
        SQLSTR += "(ħȦ̩Ф糒烬匌"
        SQLSTR += ")Ĩȧ̪Х糕热吸娇"
        SQLSTR += ""
        SQLSTR += "*ĩȨ̫Ц鏃谌峽董र"
        SQLSTR += "*ĩȨ̫Ц鏃谌峽董ळ"
        SQLSTR += "*ĩȨ̫Ц鏃谌峽董ल"
        SQLSTR += "*ĩȨ̫Ц鏃谌峽董व"
        SQLSTR += ")Ĩȧ̪Х鍠引峼葠"
        SQLSTR += """Ĩ"
        SQLSTR += ""
        SQLSTR += """ĩ"
        SQLSTR += ""
        SQLSTR += ""
        SQLSTR += ""
        SQLSTR += ""
        SQLSTR += ""
        SQLSTR += ""
        SQLSTR += ""
        SQLSTR += ""
        SQLSTR += ""
        SQLSTR += ""
        SQLSTR += ""
        SQLSTR += ""
        SQLSTR += ""
        SQLSTR += ""
        SQLSTR += ""
        SQLSTR += ""
        SQLSTR += ""
        SQLSTR += """Ĩ"
        cm2.CommandText = SQLSTR

        Dim i As Integer
        Dim dr As DataRow
        ' The loop is 1-based and indexes with i - 1, so every row from the first to the last is
        ' sent.
        For i = 1 To dsWK.Tables(0).Rows.Count
            dr = dsWK.Tables(0).Rows(i - 1)
            ' Seventeen positional values are rebuilt for each row in column order, and this order
            ' must match the placeholders in the statement text.
            myCmParas2.Clear()
            myCmParas2.Add("", AppHelpers.ValueOrDbNull(dr("逡瑫")))
            myCmParas2.Add("", AppHelpers.ValueOrDbNull(dr("伙硫睨僶")))
            myCmParas2.Add("", AppHelpers.ValueOrDbNull(dr("幷昊柤")))
            myCmParas2.Add("", AppHelpers.ValueOrDbNull(dr("佻琫就穩")))
            myCmParas2.Add("", AppHelpers.ValueOrDbNull(dr("佺琬尰穪倌")))
            myCmParas2.Add("", AppHelpers.ValueOrDbNull(dr("摝袅㊰㏾㓈")))
            myCmParas2.Add("", AppHelpers.ValueOrDbNull(dr("摛袃嘌")))
            myCmParas2.Add("", AppHelpers.ValueOrDbNull(dr("摜袂㋣㏣")))
            myCmParas2.Add("", AppHelpers.ValueOrDbNull(dr("秔矪㊰㏾㓈")))
            myCmParas2.Add("", AppHelpers.ValueOrDbNull(dr("秒矬嘌")))
            myCmParas2.Add("", AppHelpers.ValueOrDbNull(dr("秕短儸儇")))
            myCmParas2.Add("", AppHelpers.ValueOrDbNull(dr("釓饌")))
            myCmParas2.Add("", AppHelpers.ValueOrDbNull(dr("雃謌姽轣а")))
            myCmParas2.Add("", AppHelpers.ValueOrDbNull(dr("雃謌姽轣г")))
            myCmParas2.Add("", AppHelpers.ValueOrDbNull(dr("雃謌姽轣в")))
            myCmParas2.Add("", AppHelpers.ValueOrDbNull(dr("雃謌姽轣е")))
            myCmParas2.Add("", AppHelpers.ValueOrDbNull(dr("陠堕姼轠")))
            cm2.ExecuteNonQuery()
            dr = Nothing
        Next

        ' Leaves the command's parameter list empty for the statements that follow.
        cm2.Parameters.Clear()

    End Sub


    ''' <summary>
    ''' Saves the grid contents in one transaction: SetRec writes the rows, then two statements each
    ''' bound to KamokuCD run. A failure rolls everything back and returns False, which makes btnOK
    ''' show the error and keep the form open.
    ''' </summary>
    Private Function Insert_Or_Update() As Boolean

        Dim trans As OleDbTransaction = Nothing
        Dim rc As Boolean = False

        Try
            Database2.OpenConnection()
            trans = Database2.SharedConnection.BeginTransaction()
            Database2.SharedCommand.Transaction = trans

            Dim SQLSTR As String
            Dim myCmParas2 As OleDbParameterCollection = Database2.SharedCommand.Parameters

            SetRec(Database2.SharedCommand)

            SQLSTR = ""
            SQLSTR += ""
            SQLSTR += "-ŪɹͥѤԨ橽粑滽䟑耰魺溟"
            SQLSTR += ""
            Database2.SharedCommand.CommandText = SQLSTR
            ' Clears what SetRec left before binding this statement's single KamokuCD value.
            myCmParas2.Clear()
            myCmParas2.Add("", AppHelpers.ValueOrDbNull(KamokuCD))
            Database2.SharedCommand.ExecuteNonQuery()

            SQLSTR = ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            SQLSTR += ""
            Database2.SharedCommand.CommandText = SQLSTR
            myCmParas2.Clear()
            myCmParas2.Add("", AppHelpers.ValueOrDbNull(KamokuCD))
            Database2.SharedCommand.ExecuteNonQuery()

            ' Commit comes only after all three steps have succeeded.
            trans.Commit()
            rc = True

        Catch ex As Exception
            If Not IsNothing(trans) Then
                trans.Rollback()
            End If
            AppHelpers.LogException(ex)
        Finally
            Database2.CloseConnection()
        End Try

        Return rc

    End Function

#End Region

End Class
