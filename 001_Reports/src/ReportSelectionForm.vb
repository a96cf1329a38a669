''' <summary>
''' 画面
''' </summary>
''' <remarks></remarks>
Public Class ReportSelectionForm
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Dim mctl_ClickFlg As Boolean = False

    ''' <summary>
    ''' InitializeComponent has to run first: it creates the controls, and ScaleFormForDpi is then
    ''' handed the finished form to resize.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()

        Call AppHelpers.ScaleFormForDpi(Me)

    End Sub

#End Region

#Region " フォームイベント "

    '******************************************************************************
    '機能：画面がロードされる前に発生する
    '
    '引数：sender : 呼び出し元を示すオブジェクト
    '      e      : イベントデータを格納しているオブジェクト
    '戻値：
    '
    '備考：
    '******************************************************************************
    Private Sub ComForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' All screen setup is left to InitDsp, so the combos, default radio button and titles are
        ' in place before the user can act on the form.
        Call InitDsp()

    End Sub
    '******************************************************************************
    '機能：キーが押された時に発生する
    '
    '引数：sender : 呼び出し元を示すオブジェクト
    '      e      : イベントデータを格納しているオブジェクト
    '戻値：
    '
    '備考：
    '******************************************************************************

#End Region

    ''' <summary>
    ''' Function keys reach the same handlers as the buttons through ClickMe: F3 runs export, F7
    ''' preview, F8 print and F12 cancel. Any other key is ignored here.
    ''' </summary>
    Private Sub ComForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                btnExport.ClickMe()
            Case Keys.F7
                btnPreview.ClickMe()
            Case Keys.F8
                btnPrint.ClickMe()
            Case Keys.F12
                btnCancel.ClickMe()
        End Select
    End Sub
    ''' <summary>
    ''' The export runs in three steps. First the user picks a file name, and an empty result ends
    ''' the handler with nothing written. Then ExportData() rebuilds the aggregate data inside a
    ''' transaction. Finally ExportData(strFName) writes that data to the chosen file. The status
    ''' label is set before the slow work and cleared on every path that gets past the dialog.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim strFName As String = AppHelpers.ShowSaveFileDialog("友搫翌懮豩", "`űɷ")
        If strFName = String.Empty Then
            Exit Sub
        End If

        Call ReportHelpers.SetLabelStatus(HDR_MSG, "凿原䰮㍥㑘", True)
        ' This is a single-line If, so clearing the status label and Exit Sub both run only when
        ' the aggregation returns False. The file is then not written. The failure itself has
        ' already been logged inside ExportData().
        If ExportData() = False Then ReportHelpers.SetLabelStatus(HDR_MSG, "", False) : Exit Sub
        ' Overload resolution picks the String-returning ExportData because an argument is passed.
        ' Its result is String.Empty on success, or the message of the exception it caught.
        Dim strErrMsg As String = ExportData(strFName)
        Call ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
        If IsNothing(strErrMsg) Then
            Exit Sub
        End If
        ' A zero-length result means the file was written completely. Any other text is the caught
        ' exception message, and it is shown as a warning rather than an error.
        If strErrMsg.Length = 0 Then
            AppHelpers.ShowMessage("Ŭʮ̰ҩحش݂ࡡ", MessageBoxIcon.Information)
        Else
            AppHelpers.ShowMessage("" & strErrMsg, MessageBoxIcon.Warning)
        End If

    End Sub
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' True makes PrintCheck open the viewer window instead of printing directly.
        Call PrintCheck(True)
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' False makes PrintCheck print through the viewer form without showing it.
        Call PrintCheck(False)
    End Sub
    '取消
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is attached to rdoAnbunT.CheckedChanged. After the first
    ''' change of that radio button, neither radio button can be reached with the Tab key.
    ''' </summary>
    Private Sub rdoJigetuSengetu_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoAnbunT.CheckedChanged
        rdoAnbunT.TabStop = False
        rdoAnbunK.TabStop = False
    End Sub

    ''' <summary>
    ''' The label works as an extra click target, so clicking its text selects the matching radio
    ''' button.
    ''' </summary>
    Private Sub lblAnbunT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAnbunT.Click
        rdoAnbunT.Checked = True
    End Sub

    ''' <summary>
    ''' This is the same arrangement as lblAnbunT, here for the second radio button.
    ''' </summary>
    Private Sub lblAnbunK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAnbunK.Click
        rdoAnbunK.Checked = True
    End Sub


#Region "コントロールメソッド"

    Private Sub InitDsp()
        Me.Text = "友搫翌懮豩"
        Me.lblTitle.Text = "友搫翌懮豩"
        Me.Text = Me.Text & "#įȡ" & Now.ToString("")
        ' The literal 2016 here is the same value passed as the year to DateSerial in
        ' ExportData(), so the title and the balance start stay consistent only if both are
        ' changed together.
        Me.lblTitle.Text = Me.lblTitle.Text & """Ĭ" & 2016 & "幷匄Ȭ"

        ''タイトルバーにアイコン表示
        Me.Icon = ReportHelpers.GetAppIcon(False)

        ' WinForms treats these properties as Enter triggering btnExport and Esc triggering
        ' btnCancel, in addition to the F3 and F12 handling in ComForm_KeyDown.
        Me.AcceptButton = Me.btnExport   'F3
        Me.CancelButton = Me.btnCancel  ' F12

        ' This default decides which of the two SQL branches ExportData() builds, and which label
        ' ExportData(String) writes in the file header.
        Me.rdoAnbunT.Checked = True

        ' The form is made visible during Load, before the combos are filled, so the status
        ' message set next can actually be seen while SetInitCombo runs.
        Me.Visible = True

        Call ReportHelpers.SetLabelStatus(HDR_MSG, "誨躸䰮㍥㑘", True)
        Call SetInitCombo()
        Call ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
    End Sub

    ''' <summary>
    ''' Builds a twelve-row table whose integer value column holds 1 to 12 and whose display column
    ''' holds the number followed by a suffix. That table then feeds both month combos.
    ''' </summary>
    Private Sub SetInitCombo()
        Dim dtCombo As DataTable
        Dim drTemp As DataRow

        dtCombo = New DataTable
        dtCombo.Columns.Add("KŅ", Type.GetType("System.Int32"))
        dtCombo.Columns.Add("有", Type.GetType("System.String"))
        ' Because the value column is Unique, adding a second row with a value already present
        ' would throw from Rows.Add. Each value in the combo is therefore distinct.
        dtCombo.Columns(0).Unique = True

        For ii As Integer = 1 To 12
            drTemp = dtCombo.NewRow
            drTemp.Item("KŅ") = ii
            drTemp.Item("有") = ii.ToString & "有"
            dtCombo.Rows.Add(drTemp)
        Next

        ' BeginUpdate and EndUpdate suppress repainting while DataSource, ValueMember and
        ' DisplayMember are set one after another.
        StartMonthCombo.BeginUpdate()
        StartMonthCombo.DataSource = dtCombo
        StartMonthCombo.ValueMember = "KŅ"
        StartMonthCombo.DisplayMember = "有"
        StartMonthCombo.EndUpdate()

        EndMonthCombo.BeginUpdate()
        ' The end combo gets a Copy of the table. If both combos were bound to the same DataTable
        ' they would share one binding position, and picking a month in one would move the other.
        EndMonthCombo.DataSource = dtCombo.Copy
        EndMonthCombo.ValueMember = "KŅ"
        EndMonthCombo.DisplayMember = "有"
        EndMonthCombo.EndUpdate()

        '最大月をセット
        EndMonthCombo.SelectedIndex = EndMonthCombo.Items.Count - 1

    End Sub

    ''' <summary>
    ''' Rebuilds the aggregate data with ExportData(), runs ReportLayout2 and hands its document to
    ''' a ReportViewerForm. Depending on PType the form is then shown or used to print. The wait
    ''' dialog is closed on each exit path: on aggregation failure, before display or printing, and
    ''' in the Catch. Any new early exit must also close it.
    ''' </summary>
    Private Sub PrintCheck(ByVal PType As Boolean)

        'Report起動
        Dim dlgWait As DialogLauncher = New DialogLauncher

        Dim rptViewerForm As ReportViewerForm
        Dim objReport As ReportLayout2

        Try
            ' The wait dialog is opened before the aggregation because ExportData() runs many
            ' statements and can take noticeable time.
            dlgWait.Open()

            'データソース作成
            If ExportData() = False Then dlgWait.Close() : Exit Sub

            'レポートオブジェクトをインスタンス化
            objReport = New ReportLayout2()

            'レポートの実行
            objReport.Run()

            'プレビュー画面のインスタンス化
            rptViewerForm = New ReportViewerForm()

            rptViewerForm.ReportClassName = ""

            'ページレポートにレポートオブジェクトを設定する
            rptViewerForm.Report = objReport

            'レポートタイトルをプレビュー画面に設定
            rptViewerForm.Text = "友搫翌懮豩"

            'レポートドキュメントの取得
            rptViewerForm.rptViewer.Document = objReport.Document

            '画面が開いた時点で「ページ幅」で表示する
            rptViewerForm.rptViewer.ReportViewer.Zoom = -1

            rptViewerForm.Text = rptViewerForm.Text & "#įȡ" & Now.ToString("yyyyMMddhhmmss")

            ' The wait dialog is closed before Show or PrintReport, so it does not stay open over
            ' the viewer or the print step.
            dlgWait.Close()

            If PType = True Then
                'プレビュー画面を表示
                rptViewerForm.Show()
            Else
                ' PrintReport receives this form as its owner. Both a True and a False result end
                ' the method without further action.
                Dim Ret As Boolean = rptViewerForm.PrintReport(Me)
                If Ret = True Then
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            ' Any exception from the report build, viewer setup or printing closes the wait dialog
            ' first and then shows the exception text as an error.
            dlgWait.Close()
            AppHelpers.ShowMessage(ex.Message, MessageBoxIcon.Error)
        End Try

    End Sub

    '******************************************************************************
    'Purpose 関数機能:  集計データ作成
    'Return Set  復帰値: 成功：true ; 失敗：false
    '******************************************************************************
    Private Function ExportData() As Boolean
        'トランザクション
        Dim myTrans As System.Data.OleDb.OleDbTransaction = Nothing
        ' Stays False unless the code reaches Commit, so any exception makes the function return
        ' False.
        Dim _Flag As Boolean = False
        Try
            '検索
            Dim iTukiS, iTukiE As Integer
            ' SelectedValue is the integer value column of the bound tables, that is the month
            ' number from 1 to 12.
            iTukiS = CInt(StartMonthCombo.SelectedValue)
            iTukiE = CInt(EndMonthCombo.SelectedValue)
            ' The two months are swapped so that iTukiS never exceeds iTukiE. For example, a start
            ' of 10 and an end of 3 become 3 and 10, so the range bound at 387 and the loop at 574
            ' both cover months 3 through 10.
            If iTukiS > iTukiE Then
                '開始月	>	終了月の場合、間違い　関連チェック
                Dim tmp As Integer = iTukiS : iTukiS = iTukiE : iTukiE = tmp
            End If

            Call Database2.OpenConnection()
            ' The transaction is begun on the shared connection and assigned to SharedCommand.
            ' OleDb rejects a command whose Transaction does not match a pending local transaction
            ' on its connection, so every statement below must go through SharedCommand.
            myTrans = Database2.SharedConnection.BeginTransaction

            Database2.SharedCommand.Transaction = myTrans
            ' objPMS is the parameter collection of SharedCommand itself, so each Clear and Add
            ' changes the next statement run on that command. OleDb binds parameters by position,
            ' so the Add order must match the placeholder order in COM.
            Dim objPMS As OleDb.OleDbParameterCollection = Database2.SharedCommand.Parameters
            ' These two setup statements run inside the transaction because SharedCommand already
            ' carries myTrans. A Rollback therefore undoes them too.
            Call Database2.ExecuteSql(Database2.SharedCommand, "_Ōə僋愫磌擮轩")
            Call Database2.ExecuteSql(Database2.SharedCommand, "Yņɓ僅愥磆擤软࡙浝莅夦髄蜉")

            Dim COM As String

            COM = ""
            COM &= ""
            COM &= """ĩ"
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ",īȪ̩Шԧئܩ黂茋鯓鍌"
            COM &= ",īȪ̩Шԧئܩ嗪嘖鯓鍌"
            COM &= """Ĩ"
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= "%ŢɱͭѬ"
            COM &= "$ģȢ̩"
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""

            Database2.SharedCommand.CommandText = COM
            Database2.SharedCommand.ExecuteNonQuery()

            COM = ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= "%ŢɱͭѬ"
            COM &= """ĩ"
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= "$ĪȢ͠"
            COM &= ""

            ' Each row of IS_D_1 drives a lookup of detail rows, and each detail row then gets its
            ' own adjusting statement.
            Dim IS_D_1 As DataTable = Database2.GetDataSet(Database2.SharedCommand, COM).Tables(0)

            Dim X As Integer
            For X = 0 To IS_D_1.Rows.Count - 1
                ' The value goes through ToDecimalOrDefault with 0 as the fallback. It is updated
                ' inside the inner loop, so it acts as a running budget across that row's detail
                ' rows.
                Dim SAI_ITMC As Decimal = AppHelpers.ToDecimalOrDefault(IS_D_1.Rows(X).Item("誦峯"), 0)

                COM = ""
                COM &= ""
                COM &= ""
                COM &= ""
                COM &= ""
                COM &= "%ŢɱͭѬ"
                COM &= """ĩ"
                COM &= ""
                COM &= ""
                COM &= ""
                COM &= ""
                COM &= ""
                COM &= "$ĪȢ͠"
                COM &= ""
                COM &= ""

                ' The parameters are cleared so that only the outer row's key is bound for this
                ' lookup.
                objPMS.Clear()
                objPMS.Add("", IS_D_1.Rows(X).Item("摝袅㊰㏾㓈"))
                Dim keykmd As DataTable = Database2.GetDataSet(Database2.SharedCommand, COM).Tables(0)

                Dim Y As Integer
                For Y = 0 To keykmd.Rows.Count - 1
                    Dim King_ITMC As Decimal = AppHelpers.ToDecimalOrDefault(keykmd.Rows(Y).Item("竭摱"), 0)
                    Dim PERIOD As Decimal = AppHelpers.ToDecimalOrDefault(keykmd.Rows(Y).Item("箓偦鏓魌"), 0)

                    ' A detail row is adjusted only when its own value is non-zero and has the
                    ' same sign as the remaining budget. PERIOD then moves one step, and the
                    ' budget moves one step toward zero. For example, with a budget of 2 and three
                    ' positive rows, the first two rows each get PERIOD-1 and the third is
                    ' unchanged. A budget of -1 with a negative row gives PERIOD+1. Rows with the
                    ' opposite sign are never adjusted.
                    If King_ITMC <> 0 Then
                        Select Case SAI_ITMC
                            Case Is < 0
                                If King_ITMC < 0 Then
                                    PERIOD = PERIOD + 1
                                    SAI_ITMC = SAI_ITMC + 1
                                End If
                            Case Is > 0
                                If King_ITMC > 0 Then
                                    PERIOD = PERIOD - 1
                                    SAI_ITMC = SAI_ITMC - 1
                                End If
                        End Select
                    End If

                    COM = ""
                    COM &= ""
                    COM &= ""
                    COM &= ""
                    COM &= ""
                    COM &= ""
                    ' Four positional values are bound: the adjusted PERIOD twice, the detail
                    ' row's month column and the outer row's key. The statement runs once per
                    ' detail row.
                    objPMS.Clear()
                    objPMS.Add("", PERIOD)
                    objPMS.Add("", PERIOD)
                    objPMS.Add("", keykmd.Rows(Y).Item("有"))
                    objPMS.Add("", IS_D_1.Rows(X).Item("摝袅㊰㏾㓈"))
                    Database2.SharedCommand.CommandText = COM
                    Database2.SharedCommand.ExecuteNonQuery()
                Next

            Next

            COM = ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            ' The range is bound after the swap at 236, so the first placeholder always gets the
            ' lower month.
            objPMS.Clear()
            objPMS.Add("", iTukiS)
            objPMS.Add("", iTukiE)
            Database2.SharedCommand.CommandText = COM
            Database2.SharedCommand.ExecuteNonQuery()

            COM = ""
            COM &= ""
            COM &= """ĩ"
            COM &= ""
            ' One fragment is appended for each m from 1 to 12, so the statement always spans all
            ' twelve month columns whatever range was selected.
            For m As Integer = 1 To 12
                COM = COM & "" & m.ToString("2ı")
            Next
            COM &= ""
            COM &= ".ĭȬ̫Ъԩبܫ欏嬃埪鍎漭毾"
            COM &= ""
            COM &= """Ĩ"
            COM &= ""
            ' The checked radio button selects one of two sets of twelve per-month fragments. Both
            ' branches build all twelve and differ only in their text.
            If rdoAnbunT.Checked Then
                For m As Integer = 1 To 12
                    COM = COM & "" & m & "" & m.ToString("2ı")
                Next
                COM &= ""
                COM &= ""
            Else
                For m As Integer = 1 To 12
                    COM = COM & "" & m & "" & m.ToString("2ı")
                Next
                COM &= ""
                COM &= ""
            End If
            COM &= ""
            COM &= "1Ŷɽ͡ѠԬ嗅戥痆毤良鷀蘍锁磭༢ၠ"
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= "+Īȩ̨ѦԨ郃贌㢰㧾㫈"
            Database2.SharedCommand.CommandText = COM
            Database2.SharedCommand.ExecuteNonQuery()

            ' iKey falls back to 0 when the scalar result cannot be converted. At 440 it is
            ' inserted as text into the SQL, and because it is an Integer that text is digits
            ' only.
            Dim iKey As Integer = AppHelpers.ToIntegerOrDefault(Database2.ExecuteScalar(Database2.SharedCommand, "雃謌㊰㏾㓈", "叇搧翈懪豭鏂谋鼇绯", ""), 0)

            COM = ""
            COM &= ""
            COM &= """ĩ"
            COM &= ""
            For m As Integer = 1 To 12
                COM = COM & "" & m.ToString("2ı")
            Next
            COM &= ""
            COM &= ".ĭȬ̫Ъԩبܫ欏嬃埪鍎漭毾"
            COM &= ""
            COM &= """Ĩ"
            COM = COM & "" & iKey & ")ũɴ̦鋃輌㚰㟾㣈"
            If rdoAnbunT.Checked Then
                For m As Integer = 1 To 12
                    COM = COM & "" & m & "" & m.ToString("2ı")
                Next
                COM &= ""
                COM &= ""
            Else
                For m As Integer = 1 To 12
                    COM = COM & "" & m.ToString("2ı")
                Next
                COM &= ""
                COM &= ""
            End If
            COM &= ""
            COM &= ""
            Database2.SharedCommand.CommandText = COM
            Database2.SharedCommand.ExecuteNonQuery()

            COM = ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            Database2.SharedCommand.CommandText = COM
            Database2.SharedCommand.ExecuteNonQuery()

            COM = ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            Database2.SharedCommand.CommandText = COM
            Database2.SharedCommand.ExecuteNonQuery()

            COM = ""
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= ""
            Database2.SharedCommand.CommandText = COM
            Database2.SharedCommand.ExecuteNonQuery()

            COM = ""
            COM &= ""
            COM &= """ĩ"
            COM &= ""
            COM &= ""
            For m As Integer = 1 To 12
                COM = COM & "" & m.ToString("2ı")
            Next
            COM &= ""
            COM &= ".ĭȬ̫Ъԩبܫ欏嬃埪鍎漭毾"
            COM &= ""
            COM &= """Ĩ"
            COM &= ""
            COM &= ""
            For m As Integer = 1 To 12
                COM = COM & "" & m.ToString("2ı") & "" & m.ToString("2ı")
            Next
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= "0ũɼ͢ѡԫ݂ٝࡗ嫉漩益滨蕫ยའ"
            COM &= ""
            ' The code 1999 and a label are bound positionally. ExportData(String) lists 1999
            ' among the codes whose name is moved into the item column.
            objPMS.Clear()
            objPMS.Add("", 1999)
            objPMS.Add("", "及偦嘊褉")
            Database2.SharedCommand.CommandText = COM
            Database2.SharedCommand.ExecuteNonQuery()

            COM = ""
            COM &= ""
            COM &= """ĩ"
            COM &= ""
            COM &= ""
            For m As Integer = 1 To 12
                COM = COM & "" & m.ToString("2ı")
            Next
            COM &= ""
            COM &= ".ĭȬ̫Ъԩبܫ欏嬃埪鍎漭毾"
            COM &= ""
            COM &= """Ĩ"
            COM &= ""
            COM &= ""
            For m As Integer = 1 To 12
                COM = COM & "" & m.ToString("2ı") & "" & m.ToString("2ı")
            Next
            COM &= ""
            COM &= ""
            COM &= ""
            COM &= "0ũɼ͢ѡԫ݂ٝࡗ嫉漩益滨蕫ยའ"
            COM &= ""
            objPMS.Clear()
            ' This works the same way as the statement above, with code 2999 and its own label.
            objPMS.Add("", 2999)
            objPMS.Add("", "攫價嘊褉")
            Database2.SharedCommand.CommandText = COM
            Database2.SharedCommand.ExecuteNonQuery()

            COM = ""
            COM &= ""
            COM &= """ĩ"
            COM &= ""
            COM &= ""
            COM &= """Ĩ"
            COM &= ""
            COM &= """ĩ"
            COM &= ""
            COM &= ""
            COM &= """Ĩ"
            objPMS.Clear()
            ' Code 999 is bound here. The loop at 574 later writes a month value against the same
            ' code.
            objPMS.Add("", 999)
            objPMS.Add("", "繶貏燺鋒澉鿙")
            Database2.SharedCommand.CommandText = COM
            Database2.SharedCommand.ExecuteNonQuery()

            COM = ""
            COM &= ""
            COM &= """ĩ"
            COM &= ""
            COM &= ""
            COM &= """Ĩ"
            COM &= ""
            COM &= """ĩ"
            COM &= ""
            COM &= ""
            COM &= """Ĩ"
            objPMS.Clear()
            ' Code 3999 is bound here. The loop at 574 later writes a month value against the same
            ' code.
            objPMS.Add("", 3999)
            objPMS.Add("", "珺郒榉駙")
            Database2.SharedCommand.CommandText = COM
            Database2.SharedCommand.ExecuteNonQuery()

            ' The running value starts from CalculateBalance on the first day of the start month.
            Dim iNengetuD As Decimal = ReportHelpers.CalculateBalance(DateSerial(2016, iTukiS, 1), 10100)
            ' For each month in the range, the current running value is written against code 999,
            ' the month's change is added, and the result is written against code 3999. The next
            ' month's 999 value therefore equals the previous month's 3999 value. For example, a
            ' start of 100 with a change of +30 in month 4 writes 100 and 130, and month 5 then
            ' starts at 130.
            For i As Integer = iTukiS To iTukiE
                COM = ""
                COM &= ""
                ' The month number is inserted into the SQL text to pick that month's column. Only
                ' the values are bound as parameters.
                COM = COM & "" & i.ToString("2ı") & "$ľȢ̾"
                COM &= ""
                objPMS.Clear()
                objPMS.Add("", iNengetuD)
                objPMS.Add("", 999)
                Database2.SharedCommand.CommandText = COM
                Database2.SharedCommand.ExecuteNonQuery()
                iNengetuD = iNengetuD _
                          + (AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(Database2.SharedCommand, "有" & i.ToString("2ı"), "_Ōə僋愫磌擮轩", ""), 0) _
                          - AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(Database2.SharedCommand, "有" & i.ToString("2ı"), "_Ōə僋愫磌擮轩", ""), 0))

                COM = ""
                COM &= ""
                COM = COM & "" & i.ToString("2ı") & "$ľȢ̾"
                COM &= ""
                objPMS.Clear()
                objPMS.Add("", iNengetuD)
                objPMS.Add("", 3999)
                Database2.SharedCommand.CommandText = COM
                Database2.SharedCommand.ExecuteNonQuery()
            Next

            ' Commit runs only after every statement has succeeded. Any exception earlier undoes
            ' all of this function's work.
            myTrans.Commit()
            _Flag = True

        Catch ex As Exception
            ' myTrans is still Nothing if the failure happened before BeginTransaction, for
            ' example while opening the connection. There is then nothing to roll back.
            If IsNothing(myTrans) = False Then
                myTrans.Rollback()
            End If
            AppHelpers.LogException(ex)
        Finally
            ' The shared connection is closed on success and on failure alike.
            Call Database2.CloseConnection()
        End Try

        Return _Flag

    End Function
    ''' <summary>
    ''' Reads the table built by ExportData() and writes it as a text file, overwriting any existing
    ''' file. The file starts with header lines and continues with one line per row. The result is
    ''' String.Empty on success or the caught exception message on failure. The Finally block closes
    ''' the writer on both paths, so the file handle is released even when writing fails.
    ''' </summary>
    Private Function ExportData(ByVal strFName As String) As String
        Dim myWrite As System.IO.StreamWriter = Nothing
        Dim strCOM As String = String.Empty
        Try
            strCOM = ""
            strCOM &= ""
            strCOM &= "0ũɼ͢ѡԫ݂ٝࡗ嫉漩益滨蕫ยའ"
            strCOM &= ""
            Dim dt As DataTable = Database2.GetDataSet(strCOM).Tables(0)

            Dim iRowCnt As Integer
            myWrite = New System.IO.StreamWriter(strFName, False, System.Text.Encoding.GetEncoding("ZŠɮ͠ѱԩىݫࡲ"))

            With myWrite
                .WriteLine("" & Format(Now, ""))
                .WriteLine("")
                ' The header uses the combos' display text. Unlike ExportData(), it does not swap
                ' the months, so a reversed selection appears here as chosen.
                .WriteLine("朜钑ȭ" & StartMonthCombo.Text & "｟" & EndMonthCombo.Text)
                .WriteLine("二桫愌儂踋纕ح" & IIf(rdoAnbunT.Checked, "朊匤", "秒矬値").ToString)
                .WriteLine("")
                .WriteLine("")
                For iRowCnt = 0 To dt.Rows.Count - 1
                    Dim dr As DataRow
                    dr = dt.Rows(iRowCnt)
                    Dim strItemC As String = String.Empty
                    Dim strName As String
                    strName = AppHelpers.ToStringOrDefault(dr.Item("秒矬嘌"), "")
                    ' For the listed codes, including the 999, 1999, 2999 and 3999 rows written by
                    ' ExportData(), the name moves into the item column and the name column is
                    ' left blank. Codes 1101, 1201, 2101 and 2201 get fixed item labels and keep
                    ' their name. Any other code, or 0 when the value cannot be converted, leaves
                    ' the item column empty.
                    Select Case AppHelpers.ToIntegerOrDefault(dr.Item("雃謌㊰㏾㓈"), 0)
                        Case 999, 1301, 1999, 2301, 2999, 3999
                            strItemC = strName
                            strName = ""
                        Case 1101
                            strItemC = "辶桮凌剤"
                        Case 1201
                            strItemC = "辶堕凌剤"
                        Case 2101
                            strItemC = "辶桮札勻"
                        Case 2201
                            strItemC = "辶堕札勻"
                    End Select

                    ' The fields are always written in this fixed order: item, name, twelve month
                    ' columns and three further columns. Each value falls back to an empty string
                    ' when it cannot be converted.
                    .Write("#" & strItemC & "#")
                    .Write(".ģ" & strName & "#")
                    .Write("-" & AppHelpers.ToStringOrDefault(dr.Item("朋ĲȰ"), ""))
                    .Write("-" & AppHelpers.ToStringOrDefault(dr.Item("朋Ĳȳ"), ""))
                    .Write("-" & AppHelpers.ToStringOrDefault(dr.Item("朋ĲȲ"), ""))
                    .Write("-" & AppHelpers.ToStringOrDefault(dr.Item("朋Ĳȵ"), ""))
                    .Write("-" & AppHelpers.ToStringOrDefault(dr.Item("朋Ĳȴ"), ""))
                    .Write("-" & AppHelpers.ToStringOrDefault(dr.Item("朋Ĳȷ"), ""))
                    .Write("-" & AppHelpers.ToStringOrDefault(dr.Item("朋Ĳȶ"), ""))
                    .Write("-" & AppHelpers.ToStringOrDefault(dr.Item("朋Ĳȹ"), ""))
                    .Write("-" & AppHelpers.ToStringOrDefault(dr.Item("朋Ĳȸ"), ""))
                    .Write("-" & AppHelpers.ToStringOrDefault(dr.Item("朋ĳȱ"), ""))
                    .Write("-" & AppHelpers.ToStringOrDefault(dr.Item("朋ĳȰ"), ""))
                    .Write("-" & AppHelpers.ToStringOrDefault(dr.Item("朋ĳȳ"), ""))
                    .Write("-" & AppHelpers.ToStringOrDefault(dr.Item("對謉"), ""))
                    .Write("-" & AppHelpers.ToStringOrDefault(dr.Item("挏匃忪魎札揾"), ""))
                    .Write("-" & AppHelpers.ToStringOrDefault(dr.Item("吊謉"), ""))
                    ' WriteLine ends the row after the last field has been written with Write.
                    .WriteLine("")
                Next
            End With
        Catch ex As Exception
            ' The message is returned rather than shown here. btnExport_Click displays it as a
            ' warning.
            Return ex.Message
        Finally
            If IsNothing(myWrite) = False Then
                myWrite.Close()
            End If
        End Try

        Return String.Empty
    End Function

#End Region


End Class
