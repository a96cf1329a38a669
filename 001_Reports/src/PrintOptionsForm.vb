''' <summary>
''' A dialog that collects applicant details, saves the editable ones and combines up to four
''' reports into one landscape document, which it previews or prints. On load, 画面初期設定 checks every
''' print box and calls 表示項目設定. That method reads saved values through Database2's shared command
''' and fills the name, address and phone boxes from ReportHelpers.LoadCompanyInfo. Either print
''' button, or F8/F9, runs 入力チェック and then データ更新処理, which writes five fields inside a transaction.
''' Only after that are the report objects filled from the text boxes. The CheckedChanged handler
''' keeps each input enabled only while a report that uses it is checked, and the key and Validating
''' handlers limit and reformat the date and number boxes.
''' </summary>
Public Class PrintOptionsForm

    ''' <summary>
    ''' ScaleFormForDpi runs after InitializeComponent so that the controls it scales already exist.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

    'KeyDownイベントプロシージャ定義
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     KeyDown イベント</summary>
    ''' <param name="sender">
    '''     Event ハンドルを呼び出したオブジェクト</param>
    ''' <param name="e">
    '''     Event Data</param>
    ''' -----------------------------------------------------------------------------
    Private Sub PrintOptionsForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' F8 and F9 reach the same btnPrint handler through different buttons, and that button,
        ' passed as sender, decides each report's layout flag. F12 goes through btnCancel, and
        ' other keys are left alone.
        Select Case e.KeyCode

            Case Keys.F8
                'F8:九ポ帳票
                btnPrintC.ClickMe()

            Case Keys.F9
                'F9:福祉帳票
                btnPrintM.ClickMe()

            Case Keys.F12

                btnCancel.ClickMe()

        End Select

    End Sub

    'Loadイベントプロシージャ定義
    Private Sub PrintOptionsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '画面初期化
        画面初期設定()
    End Sub

    '発行処理
    Private Sub btnPrint(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintC.Click, btnPrintM.Click

        ' Each report variable stays Nothing unless its check box is ticked, and that Nothing is
        ' what lands in its array slot.
        Dim Frm As ReportViewerForm = Nothing
        Dim rpt41 As DataReport = Nothing
        Dim rpt42 As DataListingReport = Nothing
        Dim rpt43 As SalesReport = Nothing
        Dim rpt44 As MainReport3 = Nothing

        Dim mcm As DialogLauncher = Nothing
        Dim Obj As ReportDocument2 = Nothing
        Dim strJDate As String

        '入力チェック
        If 入力チェック() = False Then Exit Sub

        'データ更新
        データ更新処理()

        '印刷チェック
        If Me.chkPrint01.Checked = False And Me.chkPrint02.Checked = False And Me.chkPrint03.Checked = False And Me.chkPrint04.Checked = False Then
            ' This check runs after データ更新処理, so edits are already saved when the user is told that
            ' nothing is selected. The first tab is shown because the check boxes are there.
            Me.tabTab1.SelectedTab = TabPage1
            AppHelpers.ShowMessage(TextTransformer.TransformAndIntern("少なくとも一つは印刷対象を選択してください。"), MessageBoxIcon.Exclamation)
            Me.chkPrint01.Focus()
            Exit Sub
        End If

        ' The launcher is opened before any report is built. It is closed before the viewer is
        ' shown or printed, or in the Catch block if any step throws.
        mcm = New DialogLauncher()
        Try
            mcm.Open() 'オブジェクト作成処理

            ' strJDate becomes the viewer caption. It is built from transformed fragments with the
            ' number 2016 placed between them.
            strJDate = TextTransformer.TransformAndIntern("汹窕擹")
            strJDate = TextTransformer.TransformAndIntern(",") & (2016).ToString() & TextTransformer.TransformAndIntern("") & strJDate
            '印刷処理1枚目
            If Me.chkPrint01.Checked = True Then

                ' Only text that IsDate accepts is converted, so an empty or unparsable submit
                ' date leaves ReportDate at the report's own default.
                rpt41 = New DataReport()
                If IsDate(Me.txtSubmitDate.Text) = True Then
                    rpt41.ReportDate = CDate(Me.txtSubmitDate.Text)
                End If
                ' The test is True only for btnPrintC, the F8 path, and False for btnPrintM. The
                ' same test sets the layout flag of the other three reports.
                rpt41.HasImage = (sender Is btnPrintC) 'Trueなら、九ポ帳票
                ' txtAddr and txtTel1 are filled at load from CompanyPhone and CompanyFax, and the
                ' user can edit them before printing.
                rpt41.Part1 = Me.txtAddr.Text
                rpt41.Part3 = Me.txtSimeiKana.Text
                rpt41.Part2 = Me.txtSimei.Text
                rpt41.Part4 = Me.txtSyokugyo.Text
                rpt41.Part5 = Me.txtNouen.Text
                rpt41.Part6 = Me.txtTel1.Text
                rpt41.Note = Me.txtSeiriNo.Text
            End If

            '印刷処理2枚目
            If Me.chkPrint02.Checked = True Then

                rpt42 = New DataListingReport()
                rpt42.LayoutEnabled = (sender Is btnPrintC) 'Trueなら、九ポ帳票
                rpt42.SubtitleText = Me.txtSimeiKana.Text
                rpt42.TitleText = Me.txtSimei.Text
                rpt42.NoteText = Me.txtSeiriNo.Text
            End If

            '印刷処理3枚目
            If Me.chkPrint03.Checked = True Then

                rpt43 = New SalesReport()
                rpt43._groupingEnabled = (sender Is btnPrintC) 'Trueなら、九ポ帳票
                rpt43._footerNote = Me.txtSimei.Text
            End If

            '印刷処理4枚目
            If Me.chkPrint04.Checked = True Then

                rpt44 = New MainReport3()
                rpt44.ShowSubReports = (sender Is btnPrintC) 'Trueなら、九ポ帳票
                ' chkPrintEmpty can be changed only while chkPrint04 is checked, because the
                ' CheckedChanged handler enables it from that box.
                rpt44.ShowTotals = Me.chkPrintEmpty.Checked
                rpt44._footerText = Me.txtSimei.Text
            End If

            '帳票オブジェクト作成
            Obj = New ReportDocument2()
            With Obj
                .Document.Name = TextTransformer.TransformAndIntern("汹窕擹")

                ' With an upper bound of 3 the array has four slots. Their order fixes the order
                ' of the reports in the combined document, and a report that was not selected
                ' leaves Nothing in its slot.
                Dim rpt As DataDynamics.ActiveReports.ActiveReport() = New DataDynamics.ActiveReports.ActiveReport(3) {}
                rpt(0) = rpt41
                rpt(1) = rpt42
                rpt(2) = rpt43
                rpt(3) = rpt44
                .Reports = rpt

                With .PageSettings.Margins
                    ' ActiveReports page margins are in inches, applied to the whole combined
                    ' document.
                    .Top = 0.33F
                    .Bottom = 0.33F
                    .Left = 0.39F
                    .Right = 0.39F
                End With

                .PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape

                ' Run renders every report into Obj.Document, which the viewer then receives as
                ' its document.
                .Run()
            End With

            'イベントロジックオブジェクトの生成
            Frm = New ReportViewerForm()
            'ビューワのタイトル
            Frm.ReportClassName = TextTransformer.TransformAndIntern("")
            'アクティブレポートオブジェクト
            Frm.Report = Obj
            Frm.Text = strJDate
            'ドキュメントの設定
            Frm.rptViewer.Document = Obj.Document

            'ズームをページ幅に設定
            Frm.rptViewer.ReportViewer.Zoom = -1
            ' Closing the launcher here, before Show or PrintReport, stops it staying open while
            ' the user works with the viewer or the print step.
            mcm.Close()

            ' In preview mode the viewer is shown without blocking and this form stays open.
            ' Otherwise PrintReport(Me) prints, and this form closes only when it returns True.
            If chkPreview.Checked = True Then
                Frm.Show()
            Else

                If Frm.PrintReport(Me) Then
                    Me.Close()
                End If

            End If

            ' Activate runs on both branches, including after this form has been closed by a
            ' successful print.
            Frm.Activate()

        Catch ex As Exception
            ' An exception after Open closes the launcher and is only logged. If it occurs before
            ' Show, no viewer appears.
            mcm.Close()
            AppHelpers.LogException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' 画面初期設定 also assigns this button as CancelButton, so Esc closes the form the same way.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each block runs only for the boxes that affect its controls, and the boxes' current states
    ''' decide the result. Controls used only by report 1 follow chkPrint01. Kana and number follow
    ''' reports 1 or 2, the name follows any of the four, and chkPrintEmpty follows report 4. For
    ''' example, unchecking chkPrint01 while chkPrint02 stays checked disables the address fields
    ''' but leaves the kana box enabled.
    ''' </summary>
    Private Sub chkPrint01_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPrint01.CheckedChanged, chkPrint02.CheckedChanged, chkPrint03.CheckedChanged, chkPrint04.CheckedChanged

        If (sender Is chkPrint01) Then

            Dim flag As Boolean = chkPrint01.Checked

            txtSubmitDate.Enabled = flag
            txtAddr.Enabled = flag
            txtSyokugyo.Enabled = flag
            txtNouen.Enabled = flag
            txtTel1.Enabled = flag
            lblSubmitDate.Enabled = flag
            lblSubmitDateDesc.Enabled = flag
            lblAddr.Enabled = flag
            lblSyokugyo.Enabled = flag
            lblNouen.Enabled = flag
            lblTel1.Enabled = flag

        End If

        ' Reports 1 and 2 both print the kana and the number (Part3/Note and
        ' SubtitleText/NoteText), so either box keeps these enabled.
        If (sender Is Me.chkPrint01) _
          OrElse (sender Is Me.chkPrint02) _
        Then

            Dim flag As Boolean = (chkPrint01.Checked) _
                             OrElse (chkPrint02.Checked)

            txtSimeiKana.Enabled = flag
            txtSeiriNo.Enabled = flag
            lblSimeiKana.Enabled = flag
            lblSeiriNo.Enabled = flag
            lblSeiriNoDesc.Enabled = flag

        End If

        If (sender Is Me.chkPrint01) _
          OrElse (sender Is Me.chkPrint02) _
          OrElse (sender Is Me.chkPrint03) _
          OrElse (sender Is Me.chkPrint04) _
        Then

            ' txtSimei feeds all four reports, so it is disabled only when no box is checked.
            Dim flag As Boolean = (chkPrint01.Checked) _
                             OrElse (chkPrint02.Checked) _
                             OrElse (chkPrint03.Checked) _
                             OrElse (chkPrint04.Checked)

            txtSimei.Enabled = flag
            lblSimei.Enabled = flag

        End If

        If (sender Is Me.chkPrint04) Then

            Dim flag As Boolean = chkPrint04.Checked

            chkPrintEmpty.Enabled = flag

        End If

    End Sub

    ''' <summary>
    ''' This handler is attached to txtSubmitDate. Setting Handled drops the key, while digits,
    ''' control keys such as Backspace and the listed separators go through. Char.IsNumber also
    ''' accepts full-width and other Unicode digits.
    ''' </summary>
    Private Sub txtSeiriNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSubmitDate.KeyPress
        'スラッシュ、マイナス、ピリオド、スペースと「H」は入力できる
        If Char.IsNumber(e.KeyChar) = False _
           AndAlso Char.IsControl(e.KeyChar) = False _
           AndAlso e.KeyChar <> "/"c _
           AndAlso e.KeyChar <> "-"c _
           AndAlso e.KeyChar <> "."c _
           AndAlso e.KeyChar <> " "c _
           AndAlso Char.ToUpper(e.KeyChar) <> "H"c _
        Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtSubmitDate_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSubmitDate.Validating

        '検索
        Dim myctl As UserControl.myTextBox = DirectCast(sender, UserControl.myTextBox)
        ' The value is trimmed before every check. An all-space entry counts as empty and passes
        ' without a date check.
        Dim strData As String = Trim(myctl.Text)

        'Ⅰ.空ならチェック処理しない(行末へ)
        If (strData = TextTransformer.TransformAndIntern("")) Then
            myctl.Text = TextTransformer.TransformAndIntern("")
            Exit Sub
        End If

        '日付妥当性チェック
        Dim dtmp As Date = AppHelpers.ParseEraDateUsingToday(strData, Today.Year)
        ' A failed parse returns the default Date, 0001-01-01, which is what comparing with
        ' Nothing detects.
        If dtmp = Nothing Then
            Dim dtOld As Integer
            ' The error message embeds 2017 together with its era year from GetJapaneseEraYear.
            dtOld = 2017
            AppHelpers.ShowMessage(TextTransformer.TransformAndIntern("") _
                 & AppHelpers.GetJapaneseEraYear(dtOld).ToString & TextTransformer.TransformAndIntern("幷Ģȩ") & dtOld.ToString & TextTransformer.TransformAndIntern("") _
                 & AppHelpers.GetJapaneseEraYear(dtOld).ToString & TextTransformer.TransformAndIntern("") _
                 & AppHelpers.GetJapaneseEraYear(dtOld).ToString & TextTransformer.TransformAndIntern("") _
                 & dtOld.ToString & TextTransformer.TransformAndIntern("") _
                 , MessageBoxIcon.Exclamation)
            ' Cancelling the Validating event keeps focus in the box until a parsable date or an
            ' empty value is entered.
            e.Cancel = True
            Exit Sub
        End If

        '表示形式を変更する
        myctl.Text = AppHelpers.GetEraCode(dtmp) & AppHelpers.GetJapaneseEraYear(dtmp).ToString(TextTransformer.TransformAndIntern("1")) & TextTransformer.TransformAndIntern("/") & dtmp.Month.ToString(TextTransformer.TransformAndIntern("1")) & TextTransformer.TransformAndIntern("/") & dtmp.Day.ToString(TextTransformer.TransformAndIntern("1"))

    End Sub

    ''' <summary>
    ''' Only characters at code 32 or above are filtered, so Backspace (8) and other control keys
    ''' pass. For example, "5" (53) is kept, while "A" (65) and full-width digits, which are above
    ''' 57, are dropped. Pasted text is not filtered here, which is why Validating narrows the text
    ''' afterwards.
    ''' </summary>
    Private Sub txtSeiriNo_KeyPress_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSeiriNo.KeyPress
        ' 半角数字以外の入力を不許可
        If e.KeyChar >= System.Convert.ToChar(Int(32)) Then
            If (e.KeyChar < System.Convert.ToChar(Int(48)) OrElse e.KeyChar > System.Convert.ToChar(Int(57))) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtSeiriNo_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSeiriNo.Validating
        ' StrConv with Narrow turns full-width characters into half-width before the
        ' regular-expression replace, so the pattern sees the narrow forms.
        txtSeiriNo.Text = StrConv(txtSeiriNo.Text, VbStrConv.Narrow)
        txtSeiriNo.Text = System.Text.RegularExpressions.Regex.Replace(txtSeiriNo.Text, TextTransformer.TransformAndIntern("]śȴ̮л՜"), TextTransformer.TransformAndIntern("-"))
    End Sub

    '　画面初期設定
    Private Sub 画面初期設定()
        'タイトル設定
        Me.Text = TextTransformer.TransformAndIntern("汿窓擻偲嘶")
        'アプリケーションタイトル設定
        Me.Text = Me.Text & TextTransformer.TransformAndIntern("#įȡ") & DateTime.Now.ToString(TextTransformer.TransformAndIntern(""))

        ' Setting the boxes raises CheckedChanged wherever the value changes, and the enabled
        ' states of the inputs follow from that. The empty-row option starts off and preview
        ' starts on.
        Me.chkPrint01.Select()

        Me.chkPrint01.Checked = True
        Me.chkPrint02.Checked = True
        Me.chkPrint03.Checked = True
        Me.chkPrint04.Checked = True
        Me.chkPrintEmpty.Checked = False
        Me.chkPreview.Checked = True

        ' Assigning CancelButton makes Esc click btnCancel.
        Me.CancelButton = btnCancel

        ' The form is made visible before the data load so HDR_MSG can be shown with True during
        ' the load. It is called with False afterwards.
        Me.Visible = True

        '項目クリア
        ReportHelpers.SetLabelStatus(Me.HDR_MSG, TextTransformer.TransformAndIntern("誨躸䰮㍥㑘"), True)     'ヘッダーメッセージ表示

        'データ表示
        Call 表示項目設定()

        ' This runs even when 表示項目設定 returns False, because its result is not used.
        ReportHelpers.SetLabelStatus(Me.HDR_MSG, TextTransformer.TransformAndIntern(""), False)

    End Sub

    '　必須入力チェック
    Private Function 入力チェック() As Boolean

        '提出日
        If Me.txtSubmitDate.Text.Length <> 0 AndAlso AppHelpers.GetJapaneseEra(CDate(Me.txtSubmitDate.Text)) <> 4 Then
            ' Checks run in a fixed order and the first failure returns False, after switching to
            ' TabPage2, focusing the box and showing one message. A non-empty submit date must map
            ' to era 4. CDate depends on the text having passed txtSubmitDate_Validating.
            Me.tabTab1.SelectedTab = TabPage2
            Me.txtSubmitDate.Focus()
            AppHelpers.ShowMessage(TextTransformer.TransformAndIntern(""), MessageBoxIcon.Exclamation)
            Return False
        End If

        'ふりがな
        If Me.txtSimeiKana.Text.Length > 60 Then
            ' The limits count UTF-16 characters: 60 for kana, 20 for occupation, 30 for the
            ' pension field and 8 for the number. A 61-character kana therefore fails here.
            Me.tabTab1.SelectedTab = TabPage2
            Me.txtSimeiKana.Focus()
            AppHelpers.ShowMessage(TextTransformer.TransformAndIntern(""), MessageBoxIcon.Exclamation)
            Return False
        End If

        '職業
        If Me.txtSyokugyo.Text.Length > 20 Then
            Me.tabTab1.SelectedTab = TabPage2
            Me.txtSyokugyo.Focus()
            AppHelpers.ShowMessage(TextTransformer.TransformAndIntern(""), MessageBoxIcon.Exclamation)
            Return False
        End If

        '年金
        If Me.txtNouen.Text.Length > 30 Then
            Me.tabTab1.SelectedTab = TabPage2
            Me.txtNouen.Focus()
            AppHelpers.ShowMessage(TextTransformer.TransformAndIntern(""), MessageBoxIcon.Exclamation)
            Return False
        End If

        '整理番号
        If Me.txtSeiriNo.Text.Length > 8 Then
            Me.tabTab1.SelectedTab = TabPage2
            Me.txtSeiriNo.Focus()
            AppHelpers.ShowMessage(TextTransformer.TransformAndIntern(""), MessageBoxIcon.Exclamation)
            Return False
        End If

        ' True means every check passed. The caller then goes on to データ更新処理.
        Return True

    End Function

    '　データ表示処理
    Private Function 表示項目設定() As Boolean
        'データ取得
        Dim Flag As Boolean = False

        ' Flag becomes True only when every step up to the company lookup succeeds. Errors are
        ' logged, and Finally closes the shared connection on both paths.
        Try '処理例外トラップ設定

            'データリーダーオブジェクト
            Dim myReader As System.Data.OleDb.OleDbDataReader

            Dim strSQL As String = String.Empty


            ' The query text is built from transformed fragments and run through the shared
            ' command. Only its first row is read.
            Database2.OpenConnection() 'オープン処理

            ';data_kaiinテーブルを検索する

            strSQL = TextTransformer.TransformAndIntern("")
            strSQL = strSQL & TextTransformer.TransformAndIntern("")
            strSQL = strSQL & TextTransformer.TransformAndIntern("")
            strSQL = strSQL & TextTransformer.TransformAndIntern("")
            strSQL = strSQL & TextTransformer.TransformAndIntern("")
            strSQL = strSQL & TextTransformer.TransformAndIntern(".ĭȬ̫Ъԩبܫࡧफ潰缅票延")

            strSQL = strSQL & TextTransformer.TransformAndIntern("")

            Database2.SharedCommand.CommandText = strSQL

            myReader = Database2.SharedCommand.ExecuteReader()
            If myReader.Read Then

                ' A NULL date is skipped. A stored date equal to 2001-01-01 is treated as no date
                ' and leaves the box empty. Any other date is written in the same era format that
                ' Validating produces.
                If IsDBNull(myReader(TextTransformer.TransformAndIntern("揓僸柤"))) = False Then

                    Dim dtmSbmtDate As Date = CDate(myReader(TextTransformer.TransformAndIntern("揓僸柤")))
                    If dtmSbmtDate <> CDate(DateSerial(2001, 1, 1)) Then
                        '表示形式を変更する
                        Me.txtSubmitDate.Text = AppHelpers.GetEraCode(dtmSbmtDate) & AppHelpers.GetJapaneseEraYear(dtmSbmtDate).ToString(TextTransformer.TransformAndIntern("1")) & TextTransformer.TransformAndIntern("/") & dtmSbmtDate.Month.ToString(TextTransformer.TransformAndIntern("1")) & TextTransformer.TransformAndIntern("/") & dtmSbmtDate.Day.ToString(TextTransformer.TransformAndIntern("1"))
                    End If

                End If

                ' ToStringOrDefault supplies the given default when the column value cannot be
                ' used directly.
                Me.txtSimeiKana.Text = AppHelpers.ToStringOrDefault(myReader(TextTransformer.TransformAndIntern("氋唎㊩㏋")), TextTransformer.TransformAndIntern(""))

                Me.txtSyokugyo.Text = AppHelpers.ToStringOrDefault(myReader(TextTransformer.TransformAndIntern("聵桬")), TextTransformer.TransformAndIntern(""))

                Me.txtNouen.Text = AppHelpers.ToStringOrDefault(myReader(TextTransformer.TransformAndIntern("辱嘐嘌")), TextTransformer.TransformAndIntern(""))

                Me.txtSeiriNo.Text = AppHelpers.ToStringOrDefault(myReader(TextTransformer.TransformAndIntern("数甅睨僶")), TextTransformer.TransformAndIntern(""))

            End If

            ' The reader is closed before the company lookup, and the fields below are set whether
            ' or not a row was read.
            myReader.Close()

            'data_kaiinデータをコントロールに設定
            Dim dtKaiinItem As ReportHelpers.CompanyInfo = ReportHelpers.LoadCompanyInfo()

            ' These three boxes come only from LoadCompanyInfo, and データ更新処理 does not write them
            ' back.
            Me.txtSimei.Text = dtKaiinItem.CompanyName
            Me.txtAddr.Text = dtKaiinItem.CompanyPhone
            Me.txtTel1.Text = dtKaiinItem.CompanyFax

            Flag = True

        Catch ex As Exception
            AppHelpers.LogException(ex)
        Finally
            Database2.CloseConnection()
        End Try

        Return Flag

    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     データ更新処理</summary>
    ''' -----------------------------------------------------------------------------
    Private Function データ更新処理() As Boolean

        'データ更新処理の結果
        Dim Flag As Boolean = False

        ' Starts as Nothing so the Catch block can tell whether a transaction was begun before
        ' rolling back.
        Dim OleDbTrans As System.Data.OleDb.OleDbTransaction = Nothing
        Try '処理例外トラップ設定

            'コマンドオブジェクトのパラメータコレクション
            Dim OleDbParameterCollection As System.Data.OleDb.OleDbParameterCollection

            Dim strSQL As String = String.Empty


            Database2.OpenConnection() 'オープン処理

            ' The transaction is attached to the shared command so that the statement below and
            ' the update run as one unit.
            OleDbTrans = Database2.SharedConnection.BeginTransaction

            Database2.SharedCommand.Transaction = OleDbTrans

            ';data_kaiinテーブルを検索する

            If IsDBNull(Database2.ExecuteScalar(Database2.SharedCommand, TextTransformer.TransformAndIntern("0"), TextTransformer.TransformAndIntern("汽窑擽勾嚘鴇烯"), TextTransformer.TransformAndIntern(""))) Then


                '認定フラグを初期化する

                strSQL = TextTransformer.TransformAndIntern("")
                ' This statement runs only when the scalar lookup through the same command returns
                ' DBNull. It executes inside the same transaction.
                strSQL = strSQL & TextTransformer.TransformAndIntern("")
                strSQL = strSQL & TextTransformer.TransformAndIntern("""ĩ")
                strSQL = strSQL & TextTransformer.TransformAndIntern("+Īȩ̨嘮瀮蘀豜娦籨姶")
                strSQL = strSQL & TextTransformer.TransformAndIntern("""Ĩ")
                strSQL = strSQL & TextTransformer.TransformAndIntern("")
                strSQL = strSQL & TextTransformer.TransformAndIntern("""ĩ")
                strSQL = strSQL & TextTransformer.TransformAndIntern("")
                strSQL = strSQL & TextTransformer.TransformAndIntern("""Ĩ")

                Database2.SharedCommand.CommandText = strSQL
                Database2.SharedCommand.ExecuteNonQuery()

            End If

            'data_kaiinテーブルの更新
            strSQL = TextTransformer.TransformAndIntern("")
            strSQL = strSQL & TextTransformer.TransformAndIntern("/ŻɽͨѪվ٬ܨ摽犑泽嫾庘锇磯")
            strSQL = strSQL & TextTransformer.TransformAndIntern("")
            strSQL = strSQL & TextTransformer.TransformAndIntern("")
            strSQL = strSQL & TextTransformer.TransformAndIntern("")
            strSQL = strSQL & TextTransformer.TransformAndIntern("")
            strSQL = strSQL & TextTransformer.TransformAndIntern("")

            ' The update reuses the shared command, so its text and parameters replace those of
            ' the earlier statement.
            Database2.SharedCommand.CommandText = strSQL
            OleDbParameterCollection = Database2.SharedCommand.Parameters

            ' Clear drops any parameters left on the shared command. OleDb binds parameters by
            ' position, so the order of the Add calls must match the order of the placeholders in
            ' the SQL.
            OleDbParameterCollection.Clear()
            ' The submit date is converted with Nothing as the fallback, and each value passes
            ' through ValueOrDbNull before it is added.
            OleDbParameterCollection.Add(TextTransformer.TransformAndIntern(""), AppHelpers.ValueOrDbNull(AppHelpers.ToDateOrDefault(Me.txtSubmitDate.Text, Nothing))) '提出日
            OleDbParameterCollection.Add(TextTransformer.TransformAndIntern(""), AppHelpers.ValueOrDbNull(Me.txtSimeiKana.Text)) 'ふりがな
            OleDbParameterCollection.Add(TextTransformer.TransformAndIntern(""), AppHelpers.ValueOrDbNull(Me.txtSyokugyo.Text)) '職業
            OleDbParameterCollection.Add(TextTransformer.TransformAndIntern(""), AppHelpers.ValueOrDbNull(Me.txtNouen.Text)) '年金
            OleDbParameterCollection.Add(TextTransformer.TransformAndIntern(""), AppHelpers.ValueOrDbNull(Me.txtSeiriNo.Text)) '整理番号

            Database2.SharedCommand.ExecuteNonQuery()

            ' The commit happens only after both statements succeed. Any exception rolls back at
            ' the Catch block and leaves Flag False, and btnPrint continues whatever this returns.
            OleDbTrans.Commit()

            Flag = True

        Catch ex As Exception
            If IsNothing(OleDbTrans) = False Then OleDbTrans.Rollback()

            AppHelpers.LogException(ex)
        Finally
            Database2.CloseConnection()
        End Try

        Return Flag

    End Function

End Class
