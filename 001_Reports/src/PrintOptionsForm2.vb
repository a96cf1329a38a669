''' <summary>
''' A print-options dialog that fills two combos with months 1 to 12, and on print rebuilds summary
''' rows in the database for the chosen month range before building a page report. The report is
''' then either previewed or printed directly. SP1_Exec must finish before PageReport.Run, and
''' SP1_Exec uses the shared Database2 command and connection for every statement. A failure inside
''' SP1_Exec is logged there and rethrown, so the print handler's catch shows it to the user.
''' </summary>
Public Class PrintOptionsForm2

#Region "定数"
    ' 繰越集計テーブルと列の名前（隠されている）
    Private Const c_TBL_KURI As String = ""
    Private Const c_KURI_DATE As String = ""
    Private Const c_KURI_NO As String = ""
    Private Const c_KURI_SYU As String = ""
    Private Const c_KURI_KNO As String = ""
    Private Const c_KURI_KNAME As String = ""
    Private Const c_KURI_INO As String = ""
    Private Const c_KURI_INAME As String = ""
    Private Const c_KURI_NHASU As String = ""
    Private Const c_KURI_ARARIKIN As String = ""
    Private Const c_KURI_SEGAKIN As String = ""
    Private Const c_KURI_NEBIKIKIN As String = ""
    Private Const c_KURI_NIAGE As String = ""
    Private Const c_UTI_NO As String = ""
    Private Const c_KETSUGO As String = ""
#End Region

    Public Sub New()
        InitializeComponent()
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

    '*** Form_Load ***
    Private Sub PrintOptionsForm2_Load( _
            ByVal sender As System.Object, _
            ByVal e As System.EventArgs) _
            Handles MyBase.Load

        '画面初期化
        Call Sub_WindowInit()

    End Sub
    '*** Key_Down ***
    Private Sub PrintOptionsForm2_KeyDown( _
            ByVal sender As Object, _
            ByVal e As System.Windows.Forms.KeyEventArgs) _
            Handles MyBase.KeyDown

        '各キー押下時処理
        Select Case e.KeyCode
            ' F8 and F12 go through the buttons' own click path, so key presses and mouse clicks
            ' run the same handlers.
            Case Keys.F8 : btnPrint.ClickMe() '印刷
            Case Keys.F12 : btnCancel.ClickMe() '閉じる
        End Select

    End Sub
#Region "ボタンイベント"
    '*** 印刷　クリック ***
    Private Sub btnPrint_Click( _
            ByVal sender As System.Object, _
            ByVal e As System.EventArgs) _
            Handles btnPrint.Click

        Dim db As New DialogLauncher
        Try

            db.SP_OPEN()

            SP1_Exec()

            Dim prd As New PageReport
            ' The new-page option is copied into the report before Run, so it applies to this run.
            prd.Kaipage = Me.chkKaipage.Checked
            prd.Run()

            '印刷プレビュー
            Dim frm As New ReportViewerForm
            frm.ReportClassName = ""
            frm.Report = prd
            frm.Text = "挫柼䴟穩"
            frm.rptViewer.Document = prd.Document
            frm.rptViewer.ReportViewer.Zoom = -1
            frm.Text &= "#įȡ" & Now.ToString("")

            ' The DialogLauncher is closed once the report is built, before the preview is shown
            ' or printing starts; the catch closes it on any earlier failure.
            db.SP_CLOSE()

            '印刷プレビューチェック
            If Me.chkPreview.Checked = True Then
                '印刷プレビュー画面を表示
                frm.Show()
            Else
                '印刷を行う
                If frm.PrintReport(Me) = True Then
                    '画面をクローズ
                    Me.Close()
                End If
            End If

        Catch ex As Exception
            db.SP_CLOSE()
            Call AppHelpers.ShowMessage(ex.Message, MessageBoxIcon.Error)
        End Try

    End Sub
    '*** クローズ　クリック ***
    Private Sub btnCancel_Click( _
            ByVal sender As System.Object, _
            ByVal e As System.EventArgs) _
            Handles btnCancel.Click

        Me.Close() '閉じる

    End Sub
#End Region
#Region "画面初期化処理"
    '*** 画面初期化 ***
    Private Sub Sub_WindowInit()

        'フォームタイトル
        Me.Text = "挩柺䴙穫坲圶"
        Me.Text &= "#įȡ" & Now.ToString("")

        '月間指定
        Me.StartMonthCombo.Select()
        Me.chkKaipage.Checked = False
        ' Preview is on by default, so the report is printed straight away only when the user
        ' clears it. The end combo is then set to its last item, which is 12 because
        ' Sub_cmbTukiInit always adds exactly twelve rows.
        Me.chkPreview.Checked = True
        '対象月コンボ初期表示内容設定
        Call Sub_cmbTukiInit()
        '対象月最終月を初期表示
        Me.EndMonthCombo.SelectedIndex = Me.EndMonthCombo.Items.Count - 1

        '各ボタンデフォルト設定
        Me.AcceptButton = Me.btnPrint
        Me.CancelButton = Me.btnCancel

    End Sub
    '*** 対象月コンボ初期表示内容設定 ***
    Private Sub Sub_cmbTukiInit()

        ' Builds a two-column table where the value is the month number and the display text is
        ' the number plus 月. For example, i = 3 gives value 3 and text "3月".
        Dim dt As New DataTable
        Dim dr As DataRow

        'テーブル定義
        dt.Columns.Add("month", Type.GetType(""))
        dt.Columns.Add("月", Type.GetType(""))

        'レコード定義
        dt.Columns(0).Unique = True '年月列の一意制約
        For i As Integer = 1 To 12
            dr = dt.NewRow() : dr("month") = i : dr("月") = i.ToString & "月" : dt.Rows.Add(dr)
        Next

        '対象月コンボに反映
        With Me.StartMonthCombo
            .BeginUpdate()
            ' DataSource is set before ValueMember and DisplayMember, all inside
            ' BeginUpdate/EndUpdate, so the list is redrawn once.
            .DataSource = dt
            .ValueMember = "month"
            .DisplayMember = "月"
            .EndUpdate()
        End With
        With Me.EndMonthCombo
            .BeginUpdate()
            ' The end combo gets a copy of the table. Two combos bound to the same DataTable on
            ' one form share a binding position, and choosing a month in one would change the
            ' other.
            .DataSource = dt.Copy
            .ValueMember = "month"
            .DisplayMember = "月"
            .EndUpdate()
        End With

    End Sub
#End Region
#Region "出力テーブル作成"
    Private Sub SP1_Exec()
        Try

            Dim sql As String
            Dim da As OleDb.OleDbDataAdapter
            Dim dt As DataTable

            '月対象開始～終了
            Database2.OpenConnection()
            ' SelectedValue is the month column's integer value from the bound table.
            Dim tukiMin As Integer = Me.StartMonthCombo.SelectedValue
            Dim tukiMax As Integer = Me.EndMonthCombo.SelectedValue
            ' The range is made ascending: start 10 and end 3 become 3 to 10.
            If tukiMin > tukiMax Then
                Dim swap As Integer
                swap = tukiMin : tukiMin = tukiMax : tukiMax = swap
            End If
            'テーブルの更新機能をオフにする
            Database2.ExecuteSql(Database2.SharedCommand, c_TBL_KURI)
            Dim targetTukiStart As Date
            Dim targetTukiEnd As Date
            ' The year is fixed at 2016, and the range starts on the first day of the start month.
            targetTukiStart = DateSerial(2016, tukiMin, 1)
            ' The end date is the last day of the end month, found as the first of the next month
            ' minus one day. For example, tukiMax = 2 gives 2016-03-01 − 1 = 2016-02-29, because
            ' 2016 is a leap year.
            targetTukiEnd = DateAdd("d", -1, DateAdd("m", 1, DateSerial(2016, tukiMax, 1)))

            '勘定科目残高を更新
            sql = ""
            ' One batch deletes existing rows, then inserts one aggregated row per date in the
            ' range: the minimum number and the column sums, with fixed labels for the type, code
            ' and name columns.
            sql &= "delete′from" & c_TBL_KURI & "′where"
            sql &= """ĩ"
            sql &= "′and′″" & c_KURI_ARARIKIN & "″=′″" & c_KURI_SEGAKIN & "″-″" & c_KURI_NEBIKIKIN & "″"
            sql &= "′"
            sql &= "insert′into" & c_TBL_KURI & "′("
            sql &= "″" & c_KURI_DATE & "″,"
            sql &= "0įȮ̭Ьԫتܥࠨ夘澿狔竪㶰㻾㿈"
            sql &= ".ĭȬ̫Ъԩبܫࠦ多澽狒竬夌"
            sql &= "″" & c_KURI_NO & "″,"
            sql &= "″" & c_KURI_SYU & "″,"
            sql &= "0įȮ̭Ьԫتܥࠨ薿澿狔竪㶰㻾㿈"
            sql &= ".ĭȬ̫Ъԩبܫࠦ薽澽狒竬夌"
            sql &= "″" & c_KURI_KNO & "″,"
            sql &= """Ĩ"
            sql &= "″" & c_KURI_KNAME & "″,"
            sql &= "″" & c_KURI_INO & "″,"
            sql &= "″" & c_KURI_INAME & "″,"
            sql &= "″" & c_KURI_NHASU & "″,"
            sql &= "″" & c_KURI_ARARIKIN & "″,"
            sql &= "″" & c_KURI_SEGAKIN & "″,"
            sql &= "″" & c_KURI_NEBIKIKIN & "″,"
            sql &= "″" & c_KURI_NIAGE & "″)"
            sql &= "′Select′"
            sql &= c_KURI_DATE & ","
            sql &= "Min(′" & c_UTI_NO & "′) as cnt,"
            sql &= "′" & c_KETSUGO & "′ As ″" & c_KURI_SYU & "″,"
            sql &= "′0 As ″" & c_KURI_KNO & "″,"
            sql &= "′""ＡＳｉⅱｉＳ"" As ″" & c_KURI_KNAME & "″,"
            sql &= "$ģȢ̩"
            sql &= "′0 As ″" & c_KURI_INO & "″,"
            ' Each inserted total row gets code 0 for both number columns and the name 計.
            sql &= "′""計"" As ″" & c_KURI_INAME & "″,"
            sql &= "Sum(′" & c_KURI_NHASU & "′) as huke,"
            sql &= "Sum(′" & c_KURI_ARARIKIN & "′) as huka,"
            sql &= "Sum(′" & c_KURI_SEGAKIN & "′) as keiku,"
            sql &= "Sum(′" & c_KURI_NEBIKIKIN & "′) as huuri,"
            sql &= "Sum(′" & c_KURI_NIAGE & "′) as nomi "
            sql &= "′from′" & c_TBL_KURI & "′where"
            sql &= "′" & c_KURI_DATE & "″>=ǁ?ǁ and ″" & c_KURI_DATE & "″<=ǁ?ǁ"
            sql &= "′group′by′"
            sql &= c_KURI_DATE
            ' OleDb binds ? placeholders by position, not by name, so the start date must be added
            ' before the end date.
            Database2.SharedCommand.Parameters.Add("ストアドプロシージャ名", AppHelpers.ValueOrDbNull(targetTukiStart))
            Database2.SharedCommand.Parameters.Add("ストアドプロシージャ名", AppHelpers.ValueOrDbNull(targetTukiEnd))
            Database2.SharedCommand.CommandText = sql
            Database2.SharedCommand.ExecuteNonQuery()

            '作ったデータを確認
            sql = ""
            ' Reads every row back, ordered by date, then type descending, then number. The
            ' numbering loop below depends on the date order.
            sql &= "select′"
            sql &= "″" & c_KURI_DATE & "″,"
            sql &= "″" & c_KURI_NO & "″,"
            sql &= "″" & c_KURI_SYU & "″,"
            sql &= "″" & c_KURI_KNO & "″,"
            sql &= "″" & c_KURI_KNAME & "″"
            sql &= "′from′" & c_TBL_KURI & "′"
            sql &= "′order′by′"
            sql &= "″" & c_KURI_DATE & "″,"
            sql &= "″" & c_KURI_SYU & "″ desc,"
            sql &= "″" & c_KURI_NO & "″"

            '対象データを一覧表示
            da = New OleDb.OleDbDataAdapter
            ' The read runs on the shared command, which still holds the parameters added for the
            ' previous statement.
            dt = Database2.GetDataSet(Database2.SharedCommand, da, sql).Tables(0)

            '取得データを勘定科目残高に格納

            sql = ""
            sql &= "insert into" & "′sum_ka_" & "′"
            sql &= "(""urikin1"",""date"",""kano"")"
            sql &= " values"
            sql &= "(@urikin1,@date,@kano)"
            Database2.SharedCommand.CommandText = sql
            Dim target_date As Date
            Dim cnt As Integer

            ' A running counter numbers the rows within each date. It resets to 1 whenever the
            ' date changes, so the dates A, A, B get 1, 2, 1. target_date starts as the default
            ' Date, so the first row resets the counter unless its date equals that default.
            For i As Integer = 0 To dt.Rows.Count - 1
                If target_date <> AppHelpers.ToDateOrDefault(dt.Rows(i).Item("取引日"), Nothing) Then
                    cnt = 1
                    target_date = AppHelpers.ToDateOrDefault(dt.Rows(i).Item("取引日"), Nothing)
                End If
                ' Parameters are cleared each time, so every insert carries exactly the three
                ' values for this row.
                Database2.SharedCommand.Parameters.Clear()
                Database2.SharedCommand.Parameters.Add("@urikin1", CType(cnt, Object))
                Database2.SharedCommand.Parameters.Add("@date", CType(target_date, Object))
                Database2.SharedCommand.Parameters.Add("@kano", CType(dt.Rows(i).Item("科目"), Object))
                Database2.SharedCommand.ExecuteNonQuery()
                cnt = cnt + 1
            Next

        Catch ex As Exception
            ' The exception is logged here and rethrown to the caller. Finally closes the
            ' connection on both success and failure.
            Call AppHelpers.LogException(ex)
            Throw
        Finally
            Call Database2.CloseConnection() '書込終了
        End Try
    End Sub
#End Region

End Class
