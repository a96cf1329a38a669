' A report form that loads account rows into a read-only grid and lets the user tick rows in the
' hidden 削除 column, either one at a time or by account class. The user can then preview the
' report, print it, or export it to an Excel sheet copied from a template. Loading runs
' InitilizeForm, which calls CreateComboMonth, then InitGrid (BindingGrid, then SetGrid), then
' SetFilterKamoku. Every change to the ticks ends in SetSelectAllButtonEnable, which recomputes
' which select and release buttons are enabled. Print, preview and export all call UpdateData
' first, which runs a fixed chain of commands in one transaction using the chosen month range and
' the ticked account codes. The grid's SourceTable, its DefaultView.RowFilter and the shared
' Database2 connection and command are the state these methods share.
Option Explicit On 

Imports System.Data.OleDb
Imports C1.Win.C1TrueDBGrid

Public Class MonthlyReportForm

    '---------------------------------------------------------------------------
    ' 有姿勢参照紙
    '---------------------------------------------------------------------------

#Region "メンバー変数"

    Private kaipageFlg As Boolean = False

    Private mMotoKitKosuu As Integer = 0

#End Region

#Region "コンストラクタ"
    ''' <summary >コンストラクタ</summary>
    ''' <remarks></remarks>
    Public Sub New()
        MyBase.New()
        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' Runs after InitializeComponent so that the controls being scaled already exist.
        AppHelpers.ScaleFormForDpi(Me)
    End Sub
#End Region

#Region "フォーム処理"

    Private Sub MonthlyReportForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '初期処理
        InitilizeForm()
    End Sub

    'キー押下
    '************************************************************
    '* 処 理 名 : キー押下
    '* 関 数 名 : [MonthlyReportForm_KeyDown]
    '* 引    数 :  sender: (IN) 呼び出し元のオブジェクト
    '*            e: (IN) キーイベント
    '* 戻 り 値 : なし
    '* 機能説明 :
    '* 備    考 :
    '************************************************************
    Private Sub MonthlyReportForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' F6, F7, F8 and F12 hand off to the export, preview, print and cancel buttons. F9 to F11
        ' are caught but do nothing.
        Select Case e.KeyCode
            Case Keys.F6 'F6
                Me.btnExport.ClickMe()
            Case Keys.F7 'F7
                Me.btnPreview.ClickMe()
            Case Keys.F8 'F8
                Me.btnPrint.ClickMe()
            Case Keys.F9 'F9

            Case Keys.F10 'F10

            Case Keys.F11 'F11

            Case Keys.F12 'F12
                Me.btnCancel.ClickMe()
        End Select


    End Sub

    ' Excel出力イベント用
    '************************************************************
    '* 処 理 名 : Excel出力ボタン処理
    '* 関 数 名 : [btnExport_Click]
    '* 引    数 :  sender: (IN) 呼び出し元のオブジェクト
    '*            e: (IN) イベントパラメータ
    '* 戻 り 値 : なし
    '* 機能説明 :
    '* 備    考 :
    '************************************************************
    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click

        ' Checked before any Excel automation starts, so SaveExcelDataToFile is never reached
        ' without Office.
        If Not AppHelpers.IsOfficeInstalled() Then
            AppHelpers.ShowMessage("", MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim DT As DataTable
        DT = ResultGrid.SourceTable
        ' Count() in DataTable.Compute counts non-null 削除 values across the whole table, because
        ' the filter is empty. The result is zero only when no row holds any 削除 value, ticked or
        ' not.
        Dim chkcnt As Integer = AppHelpers.ToIntegerOrDefault(DT.Compute("Count(削除)", ""), 0)
        If chkcnt <> 0 Then
            ' An empty path skips the export, so the status label and the workbook are never
            ' touched.
            Dim chkdt As String = AppHelpers.ShowSaveFileDialog("有姿勢参照紙", "{Ůɲ")
            If chkdt <> String.Empty Then
                ' The status label stays up for the whole Excel export and is cleared right after,
                ' whatever the outcome.
                ReportHelpers.SetLabelStatus(HDR_MSG, "凿原䰮㍥㑘", True)
                Dim errMsg As String = SaveExcelDataToFile(chkdt)
                ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
                ' SaveExcelDataToFile returns Nothing when UpdateData fails, and no message is
                ' shown because UpdateData has already logged the error. It returns an empty
                ' string on success and the exception text on failure.
                If IsNothing(errMsg) = False Then
                    If errMsg.Length = 0 Then
                        AppHelpers.ShowMessage("秞矠倨杔越鏌谁㞚姽宝㩒㭺㱔㵝㸃", MessageBoxIcon.Information)
                    Else
                        AppHelpers.ShowMessage("" & errMsg, MessageBoxIcon.Warning)
                    End If
                End If
            End If
        Else
            AppHelpers.ShowMessage("", MessageBoxIcon.Warning)  '対象データなし
        End If


    End Sub

    ''' <summary>
    ''' True asks PrintExec to show the viewer; btnPrint passes False to send the report straight to
    ''' the printer.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        'プレビュー処理
        PrintExec(True)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        '印刷処理
        PrintExec(False)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' CancelButton is also set to this button in InitilizeForm, so Esc and F12 close the form
        ' the same way.
        Close()
    End Sub


    ''' <summary>
    ''' Only rdoFilterKamokuN is wired. CheckedChanged fires both when it becomes checked and when
    ''' it becomes unchecked, so as long as the two radios are exclusive, either choice re-runs
    ''' SetFilterKamoku.
    ''' </summary>
    Private Sub rdoFilterKamokuN_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoFilterKamokuN.CheckedChanged
        rdoFilterKamokuN.TabStop = False
        rdoFilterKamokuY.TabStop = False
        SetFilterKamoku()
    End Sub

    ''' <summary>
    ''' Each label gives its radio button a larger click target; setting Checked raises the
    ''' CheckedChanged path above.
    ''' </summary>
    Private Sub lblFilterKamokuN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFilterKamokuN.Click
        rdoFilterKamokuN.Checked = True
    End Sub

    Private Sub lblFilterKamokuY_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFilterKamokuY1.Click, lblFilterKamokuY2.Click
        rdoFilterKamokuY.Checked = True
    End Sub

#Region "Grid処理"

    Private Sub cmdSelSisan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelSisan.Click
        ' The mode values match the 勘定科目区分 codes used in SetSelecedRows and
        ' SetSelectAllButtonEnable. Mode 0, used by cmdSelAll and cmdRelAll, matches every row.
        SetSelecedRows(3, True)     '資産
    End Sub

    Private Sub cmdRelSisan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRelSisan.Click
        SetSelecedRows(3, False)    '資産
    End Sub

    Private Sub cmdSelHusai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelHusai.Click
        SetSelecedRows(4, True)     '負債
    End Sub

    Private Sub cmdRelHusai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRelHusai.Click
        SetSelecedRows(4, False)    '負債
    End Sub

    Private Sub cmdSelSyunyu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelSyunyu.Click
        SetSelecedRows(1, True)     '収益
    End Sub

    Private Sub cmdRelSyunyu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRelSyunyu.Click
        SetSelecedRows(1, False)    '収益
    End Sub

    Private Sub cmdSelSisyutu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelSisyutu.Click
        SetSelecedRows(2, True)     '費用
    End Sub

    Private Sub cmdRelSisyutu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRelSisyutu.Click
        SetSelecedRows(2, False)    '費用
    End Sub

    Private Sub cmdSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelAll.Click
        SetSelecedRows(0, True)     '全部
    End Sub

    Private Sub cmdRelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRelAll.Click
        SetSelecedRows(0, False)    '全部
    End Sub

    Private Sub ResultGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ResultGrid.MouseDown
        Dim Cell1 As Integer
        Dim row1 As Integer

        With ResultGrid

            ' CellContaining returns the row and column under the mouse, and only a hit inside a
            ' cell flips the ticked state. Clicking any column flips that row's 削除 value. A null
            ' or non-Boolean value reads as False, so the first click sets it to True.
            If .CellContaining(e.X, e.Y, row1, Cell1) = True Then
                Dim colCode As String = "削除"
                .Item(row1, colCode) = Not AppHelpers.ToBooleanOrDefault(.Item(row1, "削除"), False)
            End If

        End With

        'ALL解除・全選択 有効/無効
        SetSelectAllButtonEnable()

    End Sub

    Private Sub ResultGrid_FetchCellStyle(ByVal sender As Object, ByVal e As FetchCellStyleEventArgs) Handles ResultGrid.FetchCellStyle
        ' Fires for every cell because SetGrid sets FetchStyle on each display column.
        FormatGrid(ResultGrid, e)     'グリッド書式設定
    End Sub

#End Region

#End Region

#Region "画面制御"

    '初期処理
    '************************************************************
    '* 処 理 名 : 初期処理
    '* 関 数 名 : [InitilizeForm]
    '* 引    数 :  なし
    '* 戻 り 値 : なし
    '* 機能説明 : 画面初期化処理
    '* 備    考 :
    '************************************************************
    Private Sub InitilizeForm()
        '変数宣言
        '処理開始

        Dim titleNm As String = "有姿勢参照紙"

        Me.Text = titleNm

        Me.lblTitle.Text = titleNm

        ' F is always 1, so the branch always runs and the window title gets today's date in
        ' yyyy/MM/dd form.
        Dim F As Integer = 1
        If F <> 0 Then
            Me.Text += " " + Now.ToString("yyyy/MM/dd")
            Me.lblTitle.Text += """Ĭ" + CStr(2016) + "幷匄Ȭ"
        End If

        Icon = ReportHelpers.GetAppIcon(False)

        AcceptButton = Nothing
        CancelButton = btnCancel
        ' The grid is hidden while it is bound and formatted, and the status label shows until the
        ' grid is made visible again below.
        Me.Visible = True
        Me.ResultGrid.Visible = False
        ReportHelpers.SetLabelStatus(Me.HDR_MSG, "誨躸䰮㍥㑘", True)

        '年月combo作成
        CreateComboMonth()

        'グリッド初期化
        InitGrid()

        ' Must follow InitGrid, because the CheckedChanged handler filters ResultGrid.SourceTable,
        ' which exists only after BindingGrid. The explicit SetFilterKamoku call below covers the
        ' case where the radio was already checked, when no change event fires.
        rdoFilterKamokuN.Checked = True

        '科目指定
        SetFilterKamoku()

        Me.ResultGrid.Visible = True
        ReportHelpers.SetLabelStatus(Me.HDR_MSG, "", False)

    End Sub

    ''' <summary>
    ''' 年月CMBの作成
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CreateComboMonth()

        '変数宣言
        '処理開始

        '試算月のCMB設定
        '-------------------------------
        ' データテーブル定義
        Dim dtTemp As New DataTable
        Dim dr As DataRow

        Dim i As Integer

        ' 列定義（列は固定）
        dtTemp.Columns.Add("月コード", Type.GetType(""))
        dtTemp.Columns.Add("月", Type.GetType(""))

        ' Makes the month code a key, so each month from 1 to 12 appears once.
        dtTemp.Columns(0).Unique = True

        ' データの作成
        For i = 1 To 12

            dr = dtTemp.NewRow
            ' 月コードをセット
            dr("月コード") = i
            ' 月名をセット
            dr("月") = i.ToString & "月"
            ' 行追加
            dtTemp.Rows.Add(dr)

        Next

        ' コンボボックスにセット
        '-------------------------------
        Me.StartMonthCombo.BeginUpdate()
        Me.StartMonthCombo.DataSource = dtTemp
        Me.StartMonthCombo.ValueMember = "月コード"
        Me.StartMonthCombo.DisplayMember = "月"
        Me.StartMonthCombo.EndUpdate()

        Me.EndMonthCombo.BeginUpdate()
        ' A copy is bound here because two controls bound to the same DataTable share one
        ' CurrencyManager, and then picking a month in one combo would move the other.
        Me.EndMonthCombo.DataSource = dtTemp.Copy
        Me.EndMonthCombo.ValueMember = "月コード"
        Me.EndMonthCombo.DisplayMember = "月"
        Me.EndMonthCombo.EndUpdate()

        ' The end combo starts on the last row (month 12) while the start combo stays on its first
        ' row, so the default range covers the whole year.
        Me.EndMonthCombo.SelectedIndex = Me.EndMonthCombo.Items.Count - 1
    End Sub

    ''' <summary>
    ''' グリッドの初期化
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitGrid()
        'グリッドバインド
        Call BindingGrid()
        'グリッドセット
        Call SetGrid()
    End Sub

    ''' <summary>
    ''' グリッドへのデータバインド
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BindingGrid()
        Try
            ' The connection is opened before the query and always closed in Finally, even when
            ' the query fails.
            Database2.OpenConnection()

            Dim grid As UserControl.myC1TrueDBGrid
            Dim adapter As OleDbDataAdapter
            Dim ds As DataSet
            Dim dt As DataTable
            Dim strSQL As String = ""
            strSQL += ""
            strSQL += ""
            strSQL += ""
            strSQL += ".ĭȬ̫Ъԩبܫࡧफ珕緭弸弇"
            strSQL += ""
            strSQL += ""
            strSQL += ""
            strSQL += ""
            strSQL += ""
            strSQL += ""
            strSQL += ""
            strSQL += ""
            strSQL += ""
            ' The configured fiscal year is spliced into the query text at this point.
            strSQL = strSQL + "" + AppSettings.FiscalYear + "("
            strSQL += ""
            strSQL += "/Įȭ̬ЫԪةܨࡥन珔緪弹弄娌"
            strSQL += ""
            strSQL += ""
            strSQL += ".ĭȬ̫Ъԩبܫࡧफ珕緭弸弇"
            strSQL += "3Ĳȱ̰ЯԮحܠࡩत珘緦帢桲稃儷ၜ弤≲"
            strSQL += ""
            strSQL += "3Ĳȱ̰ЯԮحܬࡩत珘緦帢桲稃儷ၜ弤≲"
            strSQL += ""

            adapter = New OleDbDataAdapter
            ' The first table of the result becomes the grid source. Later code reads it back
            ' through ResultGrid.SourceTable.
            ds = Database2.GetDataSet(Database2.SharedCommand, adapter, strSQL)
            dt = ds.Tables(0)

            grid = ResultGrid
            grid.SetDataBinding(dt, "")

        Catch ex As Exception
            ' Errors are logged and swallowed, so the form still opens, but the grid does not get
            ' this data.
            AppHelpers.LogException(ex)
        Finally
            Database2.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' グリッドの書式設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetGrid()
        Dim grid As UserControl.myC1TrueDBGrid = ResultGrid

        ' The grid is read-only for editing and sorting. Ticks change only through the code-driven
        ' writes to 削除 in the mouse and button handlers.
        With grid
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
            .TabAction = TabActionEnum.GridNavigation
            .FlatStyle = FlatModeEnum.System
            .RowDivider.Style = LineStyleEnum.None
            .Font = AppHelpers.CreateFont(13.0F, "", FontStyle.Regular)
            .Splits(0).ColumnCaptionHeight = 20
            .ColumnFooters = False
            .Splits(0).ColumnFooterHeight = 20
            .RowHeight = 20
            .Style.VerticalAlignment = AlignVertEnum.Center
            .AllowRowSizing = RowSizingEnum.None
            .MarqueeStyle = MarqueeEnum.HighlightRow
            .Columns(0).Caption = "匸匇"
            .Columns(1).Caption = "秒矬嘌"
        End With

        ' Each display column gets the same header colours, then width, alignment and visibility
        ' by data field name. Key and flag columns, including 削除 and 勘定科目区分, are hidden, so a tick
        ' shows only as row colour.
        For Each dispCol As C1DisplayColumn In grid.Splits(0).DisplayColumns
            With dispCol
                .HeadingStyle.HorizontalAlignment = AlignHorzEnum.Center
                .HeadingStyle.BackColor = AppHelpers.FromRgb(72, 72, 193)
                .HeadingStyle.ForeColor = Color.White
                .Style.BackColor = AppHelpers.FromRgb(204, 255, 255)

                Dim fieldName As String = .DataColumn.DataField
                If fieldName = "秔矪儹億倌" Then
                    .Width = 50
                    .Style.HorizontalAlignment = AlignHorzEnum.Center
                    .AllowFocus = False
                ElseIf fieldName = "秒矬嘌" Then
                    .Width = 280
                    .Style.HorizontalAlignment = AlignHorzEnum.Near
                    .AllowFocus = False
                ElseIf fieldName = "勘定科目コード" OrElse fieldName = "勘定科目区分" OrElse fieldName = "佺琬㋖㏫㒱" _
                        OrElse fieldName = "削除" OrElse fieldName = "胈杬儸儇" Then
                    .Visible = False
                    .AllowSizing = False
                End If
            End With
        Next

        ' Turning FetchStyle on for every column makes the grid raise FetchCellStyle per cell,
        ' which is how FormatGrid colours whole rows.
        For Each gridSplit As C1.Win.C1TrueDBGrid.Split In grid.Splits
            For Each col As C1DisplayColumn In gridSplit.DisplayColumns
                col.FetchStyle = True
            Next
        Next

        grid.Refresh()
        ' Applies the configured row and column scale after the widths above are set.
        grid.ScaleRowCol(AppSettings.RowScale, AppSettings.ColumnScale)
    End Sub

    ''' <summary>
    ''' セルの書式設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FormatGrid(ByRef grid As UserControl.myC1TrueDBGrid, ByVal e As FetchCellStyleEventArgs)
        Dim cols As C1DataColumnCollection = grid.Columns

        ' A ticked row takes the system highlight colour ahead of any band colour. Otherwise the 0
        ' or 1 band value written by SetFilterKamoku picks light green or light cyan, which
        ' alternates colour between account classes.
        If AppHelpers.ToBooleanOrDefault(cols("削除").CellValue(e.Row), False) Then
            e.CellStyle.BackColor = SystemColors.Highlight
            e.CellStyle.ForeColor = Color.White
        ElseIf AppHelpers.ToIntegerOrDefault(cols("胈杬儸儇").CellValue(e.Row), 0) = 0 Then
            e.CellStyle.BackColor = AppHelpers.FromRgb(204, 255, 204)
            e.CellStyle.ForeColor = Color.Black
        Else
            e.CellStyle.BackColor = AppHelpers.FromRgb(204, 255, 255)
            e.CellStyle.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' 科目指定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetFilterKamoku()
        Dim selectRow As Integer
        Dim kam_Kbn As Integer
        Dim tmpRow As Integer
        Dim DV As DataView
        Dim filter As String = String.Empty

        If rdoFilterKamokuY.Checked Then
            filter = ""
        End If

        ' The filter is set on the table's DefaultView, which PrintExec and
        ' SetSelectAllButtonEnable read back through RowFilter.
        DV = ResultGrid.SourceTable.DefaultView
        DV.RowFilter = filter

        selectRow = 0
        tmpRow = 0
        ' Walks the visible rows in view order and flips the band value each time 勘定科目区分 differs
        ' from the previous row. For example, classes 1,1,2,2,3 give bands 1,1,0,0,1. tmpRow
        ' starts at 0, so a leading class-0 or null row keeps band 0. Bands only line up with
        ' classes when rows of a class are adjacent in the view.
        For i As Integer = 0 To DV.Count - 1
            kam_Kbn = AppHelpers.ToIntegerOrDefault(DV.Item(i).Item("勘定科目区分"), 0)
            If kam_Kbn <> tmpRow Then
                selectRow = CInt(IIf(selectRow = 0, 1, 0))
                tmpRow = kam_Kbn
            End If
            DV.Item(i).Item("胈杬儸儇") = selectRow
        Next

        ' Ticks hidden or revealed by the new filter change the counts, so the buttons are
        ' recomputed.
        SetSelectAllButtonEnable()
    End Sub

    '''<summary>
    ''' 全選択・解除処理
    ''' </summary>
    ''' <param name="mode">勘定科目区分（0:全部,1:収益,2:費用,3:資産,4:負債）</param>
    ''' <param name="mFlg"></param>
    ''' <remarks></remarks>
    Private Sub SetSelecedRows(ByVal mode As Integer, ByVal mFlg As Boolean)
        Dim i As Integer

        ' Iterates grid rows, meaning the rows visible under the current filter, using zero-based
        ' indexes i - 1. Filtered-out rows keep their tick.
        For i = 1 To ResultGrid.RowCount
            If AppHelpers.ToIntegerOrDefault(ResultGrid.Item(i - 1, "勘定科目区分"), 0) = mode OrElse mode = 0 Then
                ResultGrid.Item(i - 1, "削除") = mFlg
            End If
        Next

        ' Called after every bulk change, so no button stays enabled for a class whose ticks have
        ' just changed.
        SetSelectAllButtonEnable()
    End Sub


    '''<summary>
    ''' 全選択・解除ボタンの有効/無効
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetSelectAllButtonEnable()

        Dim totalSelCnt As Integer = 0
        Dim totalRelCnt As Integer = 0
        Dim selButton As Button = Nothing
        Dim relButton As Button = Nothing
        Dim relCnt As Integer
        Dim selCnt As Integer

        ' Only classes 1 to 4 have button pairs, so rows of any other class never affect the
        ' per-class or total buttons.
        For kbn As Integer = 1 To 4
            Select Case kbn
                Case 3  '資産
                    selButton = cmdSelSisan
                    relButton = cmdRelSisan
                Case 4  '負債
                    selButton = cmdSelHusai
                    relButton = cmdRelHusai
                Case 1  '収益
                    selButton = cmdSelSyunyu
                    relButton = cmdRelSyunyu
                Case 2  '費用
                    selButton = cmdSelSisyutu
                    relButton = cmdRelSisyutu
            End Select

            Dim tempDT As DataTable = ResultGrid.SourceTable
            Dim filter As String = String.Empty
            ' The current row filter is wrapped and combined with the class condition, so the
            ' counts cover only rows the user can see.
            If tempDT.DefaultView.RowFilter <> "" Then
                filter = filter + "&ŤɪͧТԩ" + tempDT.DefaultView.RowFilter + "("
            End If
            filter = filter & "勘定科目区分" & " = " & vbTab & CStr(kbn)

            ' Compute sums 削除 over the combined filter. When no rows match, the result is null,
            ' which becomes 0 here and disables the button.
            relCnt = AppHelpers.ToIntegerOrDefault(tempDT.Compute("SUM(削除)", "" & filter), 0)
            selCnt = AppHelpers.ToIntegerOrDefault(tempDT.Compute("SUM(削除)", "" & filter), 0)
            totalRelCnt = totalRelCnt + relCnt
            totalSelCnt = totalSelCnt + selCnt

            ' A per-class button is enabled only when its count is nonzero. The counts also add up
            ' to the totals that drive cmdSelAll and cmdRelAll after the loop.
            relButton.Enabled = Not (relCnt = 0)
            selButton.Enabled = Not (selCnt = 0)

            ' Only the local reference is dropped; the grid's table is untouched.
            tempDT = Nothing
        Next

        '一括解除
        Me.cmdRelAll.Enabled = Not (totalRelCnt = 0)
        cmdSelAll.Enabled = Not (totalSelCnt = 0)
    End Sub


    ''' <summary >印刷処理</summary>
    ''' <param name="modeP">True=プレビュー,False=印刷</param>
    ''' <remarks></remarks>
    Private Sub PrintExec(ByVal modeP As Boolean)

        Dim tempDT As DataTable = ResultGrid.SourceTable
        Dim launcher As DialogLauncher
        Dim filter As String = ""
        ' Counts under the same row filter as the grid, so a preview is refused when nothing is
        ' visible, even if filtered-out rows hold values.
        If tempDT.DefaultView.RowFilter <> "" Then
            filter = filter + "&ŤɪͧТԩ" + tempDT.DefaultView.RowFilter + "("
        End If

        If AppHelpers.ToIntegerOrDefault(tempDT.Compute("Count(削除)", filter), 0) = 0 Then
            AppHelpers.ShowMessage("", MessageBoxIcon.Warning)  '対象データなし
            Exit Sub
        End If

        launcher = New DialogLauncher
        Dim viewer As ReportViewerForm
        Dim rpt As PageReport

        Try
            launcher.ShowWaitDialog()

            '保存処理実行
            If UpdateData() = False Then
                launcher.CloseWaitDialog()
                Exit Sub
            End If

            rpt = New PageReport
            ' The page-break option comes from chkKaipage at the moment of printing.
            rpt.Kaipage = chkKaipage.Checked
            rpt.Run()

            viewer = New ReportViewerForm
            viewer.ReportClassName = ""
            viewer.Report = rpt
            viewer.Text = "有姿勢参照紙"
            viewer.rptViewer.Document = rpt.Document
            viewer.rptViewer.ReportViewer.Zoom = -1.0F

            Dim F As Integer = 1
            If F <> 0 Then
                viewer.Text = viewer.Text + " " + Now.ToString("")
            End If

            ' The wait dialog is closed before the viewer is shown or printing starts, so it never
            ' stays over the viewer or the print dialog.
            launcher.CloseWaitDialog()

            If modeP Then
                viewer.Show()
            Else
                viewer.PrintReport(Me)
            End If

        Catch ex As Exception
            launcher.CloseWaitDialog()
            AppHelpers.ShowMessage(ex.Message, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' データの保存をします。
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function UpdateData() As Boolean

        Dim cn As OleDbTransaction = Nothing
        Dim vMakeBy As String = Nothing
        Dim result As Boolean = False
        Try

            Dim defMin As DateTime

            Dim defMax As DateTime

            Dim sMin As Integer = CInt(Me.StartMonthCombo.SelectedValue)
            Dim sMax As Integer = CInt(Me.EndMonthCombo.SelectedValue)
            ' A reversed range is swapped rather than rejected. For example, start 5 and end 2
            ' become 2 to 5, giving 2016/02/01 to 2016/05/31.
            If sMin > sMax Then
                Dim tmp As Integer
                tmp = sMin
                sMin = sMax
                sMax = tmp
            End If
            defMin = DateSerial(2016, sMin, 1)
            ' The last day of the end month is the first day of the next month minus one day. End
            ' month 2 gives 2016/03/01 minus 1, which is 2016/02/29.
            defMax = DateAdd("d", -1, DateAdd("m", 1, DateSerial(2016, sMax, 1)))

            Call Database2.OpenConnection()

            ' The shared command must carry this transaction, because an OleDb command on a
            ' connection with a pending local transaction fails unless its Transaction is set.
            cn = Database2.SharedConnection.BeginTransaction

            '更新
            Database2.SharedCommand.Transaction = cn

            Dim i As Integer
            ' Builds a dash-joined list of the ticked account codes among the visible grid rows.
            ' For example, codes 101 and 205 give "101-205". VB treats the initial Nothing as
            ' equal to String.Empty, so no leading dash is added.
            For i = 1 To ResultGrid.RowCount
                If AppHelpers.ToBooleanOrDefault(Me.ResultGrid.Item(i - 1, "削除"), False) Then

                    If vMakeBy <> String.Empty Then vMakeBy += "-"
                    vMakeBy += AppHelpers.ToStringOrDefault(ResultGrid.Item(i - 1, "勘定科目コード"), "")
                End If
            Next

            'SQLの実行
            Database2.ExecuteSql(Database2.SharedCommand, "]łɗ竖狨圠扜躂黄茉")

            Dim prm As OleDbParameterCollection
            prm = Database2.SharedCommand.Parameters
            'SQL設定
            Database2.SharedCommand.CommandText = "ex CHAR_EDT2_SQL"
            ' The parameters are cleared once and never again, so @1 and @2 stay attached to every
            ' later command text in this method.
            prm.Clear()
            prm.Add("@1", AppHelpers.ValueOrDbNull(defMin))
            prm.Add("@2", AppHelpers.ValueOrDbNull(defMax))

            'SQLの実行
            Database2.SharedCommand.ExecuteNonQuery()

            'SQL設定
            Database2.SharedCommand.CommandText = "ex CHAR_EDT3_SQL"

            'SQLの実行
            Database2.SharedCommand.ExecuteNonQuery()

            'SQL設定
            Database2.SharedCommand.CommandText = "ex CHAR_EDT4_SQL"

            'SQLの実行
            Database2.SharedCommand.ExecuteNonQuery()

            'SQL設定
            Database2.SharedCommand.CommandText = "ex CHAR_EDT5_SQL"

            'SQLの実行
            Database2.SharedCommand.ExecuteNonQuery()

            'SQL設定
            Database2.SharedCommand.CommandText = "ex CHAR_EDT6_SQL"

            'SQLの実行
            Database2.SharedCommand.ExecuteNonQuery()

            'SQL設定
            Database2.SharedCommand.CommandText = "ex CHAR_EDT7_SQL"

            'SQLの実行
            Database2.SharedCommand.ExecuteNonQuery()

            'SQL設定
            Database2.SharedCommand.CommandText = "ex CHAR_EDT8_SQL"

            'SQLの実行
            Database2.SharedCommand.ExecuteNonQuery()

            'SQL設定
            Database2.SharedCommand.CommandText = "ex CHAR_EDT9_SQL"

            'SQLの実行
            Database2.SharedCommand.ExecuteNonQuery()

            'SQL設定
            Database2.SharedCommand.CommandText = "ex CHAR_EDT10_SQL"

            'SQLの実行
            Database2.SharedCommand.ExecuteNonQuery()

            'SQL設定
            Database2.SharedCommand.CommandText = "ex CHAR_EDT11_SQL"

            'SQLの実行
            Database2.SharedCommand.ExecuteNonQuery()

            'SQL設定
            Database2.SharedCommand.CommandText = "ex CHAR_EDT12_SQL"

            'SQLの実行
            Database2.SharedCommand.ExecuteNonQuery()

            'SQL設定
            Database2.SharedCommand.CommandText = "ex CHAR_EDT13_SQL"

            'SQLの実行
            Database2.SharedCommand.ExecuteNonQuery()

            'SQL設定
            Database2.SharedCommand.CommandText = "ex CHAR_EDT14_SQL" & vMakeBy & ")"

            'SQLの実行
            Database2.SharedCommand.ExecuteNonQuery()

            'コミット
            cn.Commit()

            result = True

        Catch ex As Exception

            ' The rollback is only attempted once BeginTransaction has succeeded. The result stays
            ' False, so callers stop, and the error is logged, not shown.
            If Not IsNothing(cn) Then
                cn.Rollback()

            End If
            Call AppHelpers.LogException(ex)

        Finally

            ' Runs on every path, so each caller's next database call starts from a closed
            ' connection.
            Database2.CloseConnection()

        End Try

        Return result

    End Function

    ''' <summary>
    ''' Return"" if Excel set up are success, OtherWise return error message.
    ''' </summary>
    ''' <param name="aFileName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveExcelDataToFile(ByVal aFileName As String) As String
        Dim app As Excel.Application = Nothing
        Dim book As Excel.Workbook = Nothing
        Dim books As Excel.Workbooks = Nothing
        Dim worksheets As Excel.Sheets = Nothing
        Dim worksheet As Excel.Worksheet = Nothing
        Dim objRange As Excel.Range = Nothing
        Dim objResizeRange As Excel.Range = Nothing
        Try
            '共通
            app = New Excel.Application
            ' Excel runs hidden with alerts and screen updating off, so prompts such as overwrite
            ' confirmations do not block automation.
            app.DisplayAlerts = False
            app.ScreenUpdating = False
            app.Visible = False

            books = app.Workbooks
            book = books.Open(AppHelpers.GetOfficeInstallFolder(2016) & "]" & AppSettings.TemplateFileName, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing)
            worksheets = book.Worksheets
            worksheet = DirectCast(worksheets.Item(AppSettings.TemplateSheetName), Excel.Worksheet)

            ' Worksheet.Copy with no arguments puts the copy in a new workbook and makes it
            ' active. The reference to the template sheet is released and the variable is pointed
            ' at the copy, so the template book is never changed.
            worksheet.Copy()
            AppHelpers.ReleaseComObject(worksheet)
            worksheet = app.ActiveSheet

            ' Returning Nothing still runs Finally, which closes the template and quits Excel. The
            ' caller treats Nothing as "already handled".
            If UpdateData() = False Then Return Nothing

            Dim strSQL As String = ""
            Dim strSQL2 As String = ""

            Dim ds As DataSet = Database2.GetDataSet(strSQL)
            Dim dsisanPrint As DataTable = ds.Tables(0)

            Dim ds2 As DataSet = Database2.GetDataSet(strSQL2)
            Dim dsisanPrint2 As DataTable = ds2.Tables(0)

            ' The array has one line per detail row plus two lines per summary row, which are the
            ' summary line and a blank spacer. It fits as long as each detail row matches at most
            ' one summary row.
            Dim MyArray(dsisanPrint.Rows.Count + dsisanPrint2.Rows.Count + dsisanPrint2.Rows.Count - 1, dsisanPrint.Columns.Count - 1) As Object

            Dim i, j As Integer
            Dim Gcnt As Integer = 0
            Dim Href As Integer
            Dim parm1 As Integer
            Dim parm As Integer

            ' For each summary row, every detail row whose column 11 equals the summary's column 8
            ' is copied in order, and that summary's line follows below them.
            For i = 1 To dsisanPrint2.Rows.Count
                For j = 1 To dsisanPrint.Rows.Count
                    If AppHelpers.ToIntegerOrDefault(dsisanPrint2.Rows(i - 1).Item(8), 0) = AppHelpers.ToIntegerOrDefault(dsisanPrint.Rows(j - 1).Item(11), 0) Then
                        ' The first detail row, and any row whose key differs from the row above
                        ' it, is copied from column 0. A repeat of the previous key starts at
                        ' column index 2, leaving the first two cells blank so the group heading
                        ' prints once.
                        Select Case j
                            Case 1
                                parm = AppHelpers.ToIntegerOrDefault(dsisanPrint.Rows(j - 1).Item(11), 0)
                                Select Case parm
                                    ' Keys from 40100 to 42200 copy up to Columns.Count - 3
                                    ' columns; other keys stop at Columns.Count - 6. With 15
                                    ' columns, that is 12 columns versus 9.
                                    Case 40100 To 42200
                                        For Href = 1 To dsisanPrint.Columns.Count - 3
                                            MyArray(Gcnt, Href - 1) = dsisanPrint.Rows(j - 1).Item(Href - 1)
                                        Next
                                    Case Else
                                        For Href = 1 To dsisanPrint.Columns.Count - 6
                                            MyArray(Gcnt, Href - 1) = dsisanPrint.Rows(j - 1).Item(Href - 1)
                                        Next
                                End Select
                            Case Else
                                parm = AppHelpers.ToIntegerOrDefault(dsisanPrint.Rows(j - 1).Item(11), 0)
                                parm1 = AppHelpers.ToIntegerOrDefault(dsisanPrint.Rows(j - 2).Item(11), 0)
                                If (parm = parm1) Then
                                    parm = AppHelpers.ToIntegerOrDefault(dsisanPrint.Rows(j - 1).Item(11), 0)
                                    Select Case parm
                                        Case 40100 To 42200
                                            For Href = 3 To dsisanPrint.Columns.Count - 3
                                                MyArray(Gcnt, Href - 1) = dsisanPrint.Rows(j - 1).Item(Href - 1)
                                            Next
                                        Case Else
                                            For Href = 3 To dsisanPrint.Columns.Count - 6
                                                MyArray(Gcnt, Href - 1) = dsisanPrint.Rows(j - 1).Item(Href - 1)
                                            Next
                                    End Select
                                Else
                                    parm = AppHelpers.ToIntegerOrDefault(dsisanPrint.Rows(j - 1).Item(11), 0)
                                    Select Case parm
                                        Case 40100 To 42200
                                            For Href = 1 To dsisanPrint.Columns.Count - 3
                                                MyArray(Gcnt, Href - 1) = dsisanPrint.Rows(j - 1).Item(Href - 1)
                                            Next
                                        Case Else
                                            For Href = 1 To dsisanPrint.Columns.Count - 6
                                                MyArray(Gcnt, Href - 1) = dsisanPrint.Rows(j - 1).Item(Href - 1)
                                            Next
                                    End Select
                                End If
                        End Select
                        Gcnt = Gcnt + 1
                    End If
                Next
                MyArray(Gcnt, 2) = ""
                ' Summary items 2 to 4 land in array columns 4 to 6. Items 5 and 6 fill columns 8
                ' and 9 only for keys from 40100 to 42200.
                MyArray(Gcnt, 4) = dsisanPrint2.Rows(i - 1).Item(2)
                MyArray(Gcnt, 5) = dsisanPrint2.Rows(i - 1).Item(3)
                MyArray(Gcnt, 6) = dsisanPrint2.Rows(i - 1).Item(4)
                parm = AppHelpers.ToIntegerOrDefault(dsisanPrint2.Rows(i - 1).Item(8), 0)
                Select Case parm
                    Case 40100 To 42200
                        MyArray(Gcnt, 8) = dsisanPrint2.Rows(i - 1).Item(5)
                        MyArray(Gcnt, 9) = dsisanPrint2.Rows(i - 1).Item(6)
                End Select
                ' Skipping two lines leaves one empty spacer line after each summary line.
                Gcnt = Gcnt + 2
            Next

            objRange = worksheet.Range("Cĵ")
            ' The range is resized to exactly the array's dimensions, so one Value assignment
            ' writes every cell in a single call.
            objResizeRange = objRange.Resize(dsisanPrint.Rows.Count + dsisanPrint2.Rows.Count + dsisanPrint2.Rows.Count, dsisanPrint.Columns.Count)
            objResizeRange.Value = MyArray

            ' Excel versions up to 11 save with one file-format code and later versions with the
            ' other.
            If CDec(app.Version) <= 11 Then
                worksheet.SaveAs(aFileName, 43, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing)
            Else
                worksheet.SaveAs(aFileName, 56, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing)
            End If
        Catch ex As Exception
            ' The exception text goes back to btnExport_Click, which shows it as a warning.
            Return ex.Message
        Finally
            ' The template book is closed without saving and Excel is quit on every path. The COM
            ' references are then released from the last one acquired back to the first.
            If Not book Is Nothing Then book.Close(False, Type.Missing, Type.Missing)
            If Not app Is Nothing Then app.Quit()
            AppHelpers.ReleaseComObject(objResizeRange)
            AppHelpers.ReleaseComObject(objRange)
            AppHelpers.ReleaseComObject(worksheet)
            AppHelpers.ReleaseComObject(worksheets)
            AppHelpers.ReleaseComObject(book)
            AppHelpers.ReleaseComObject(books)
            AppHelpers.ReleaseComObject(app)
        End Try
        Return String.Empty
    End Function

#End Region

End Class
