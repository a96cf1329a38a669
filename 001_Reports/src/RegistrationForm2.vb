' Shows and edits the user's registration details (company name, postal code, address, phone, fax,
' mail) and a savings-balance display flag, and saves them to the database. sbDisp fills the
' controls from ReportHelpers.LoadCompanyInfo and Database2. Each save goes through fnTableUpdate,
' which runs two statements in one OleDb transaction on Database2's shared connection and command;
' the OK button, both registration buttons and the close prompt all reach it. After saving, online
' registration posts the fields as Shift_JIS URL-encoded form data to a URL taken from
' AppSettings, while fax registration builds a ReportDocument and shows it in a viewer. Change
' tracking is shared state: spTextModifiedChecked sets mfPasswordModified and sbClearModify resets
' it after loading and after each successful save.
Imports System.Web
Imports System.Data.OleDb

Public Class RegistrationForm2
    Inherits System.Windows.Forms.Form

#Region " 変数定義 "

    Private mfClosing As Boolean = False

    ''' <summary>
    ''' Set by spTextModifiedChecked when any text box reports Modified or the checkbox differs from
    ''' the stored value; cleared by sbClearModify; decides whether Closing offers to save.
    ''' </summary>
    Private mfPasswordModified As Boolean = False

    ''' <summary>
    ''' False while sbDisp fills the controls, so chkZandakaDisp_CheckedChanged skips its
    ''' confirmation for values set by code rather than by the user.
    ''' </summary>
    Private mfick As Boolean = False

    ''' <summary>
    ''' Becomes True after any successful table update and is never reset, so the caller can tell
    ''' through Registed that data was saved even if the form was later cancelled.
    ''' </summary>
    Private mfRegisted As Boolean = False

    Private Const ERR_MSG_TIME_OUT As String = ""
    Private Const ERR_MSG_TRIAL_STATE As String = ""
    Private Const COMPANY_NAME_STANDARD As String = ""
    Private Const URL_HOME_PAGE_STANDARD As String = ""
    Private Const DLE_SET_LE_USER_INFORMATION_SQL As String = ""
    ''' <summary>
    ''' Encoding name used to URL-encode every name and value of the POST body in fnSmtpSend.
    ''' </summary>
    Private Const SQL_INI_SET_CODE_SHIFT_JIS As String = "Shift_JIS"

#End Region

#Region " プロパティ "

    Public ReadOnly Property Registed() As Boolean
        Get
            Return mfRegisted
        End Get
    End Property


#End Region

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' Scaling runs after InitializeComponent so that all designer controls already exist.
        AppHelpers.ScaleFormForDpi(Me)

    End Sub

    Private Sub RegistrationForm2_Load _
        (ByVal sender As System.Object, _
         ByVal e As System.EventArgs) _
            Handles MyBase.Load

        ' sbDisp sets chkZandakaDisp.Checked; keeping the flag False here stops a stored True
        ' value from raising the confirmation prompt on load.
        mfick = False

        Call sbDisp()

        mfick = True

    End Sub

    Private Sub RegistrationForm2_KeyDown _
        (ByVal sender As System.Object, _
         ByVal e As System.Windows.Forms.KeyEventArgs) _
            Handles MyBase.KeyDown

        ' F7, F8, F10 and F12 route to the online, fax, OK and cancel buttons through each
        ' button's ClickMe, so the keyboard follows the same paths as the mouse.
        Select Case e.KeyCode
            Case Keys.F7
                btnOnlineRegist.ClickMe()

            Case Keys.F8
                btnFaxRegist.ClickMe()

            Case Keys.F10
                btnOK.ClickMe()

            Case Keys.F12
                btnCancel.ClickMe()

        End Select

    End Sub

    Private Sub RegistrationForm2_Closing _
        (ByVal sender As Object, _
         ByVal e As System.ComponentModel.CancelEventArgs) _
            Handles MyBase.Closing

        ' Recomputes the change flag just before deciding; other code only clears it.
        Call spTextModifiedChecked()

        If mfPasswordModified = True Then

            ' Yes saves and closes, No closes and discards edits, Cancel keeps the form open. If
            ' fnRegistData fails validation, fails the update or the user answers No to its last
            ' question, the close is cancelled so the edits are not lost.
            Select Case AppHelpers.ShowYesNoCancelMessage("未登録の内容を テーブルに登録しますか？", MessageBoxIcon.Question)
                Case DialogResult.No
                    Exit Sub

                Case DialogResult.Cancel
                    e.Cancel = True

                    Exit Sub

                Case Else
                    If fnRegistData() = False Then

                        e.Cancel = True

                        Exit Sub

                    End If

            End Select

        End If

    End Sub

    Private Sub lblUrlORG_LinkClicked _
        (ByVal sender As System.Object, _
         ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
            Handles lblUrlORG.LinkClicked

        ' Process.Start hands the label text to the shell, which opens it with the default
        ' handler, such as a browser for a URL.
        Process.Start(lblUrlORG.Text)

    End Sub

    Private Sub lblUrlOEM_LinkClicked _
        (ByVal sender As System.Object, _
         ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
            Handles lblUrlOEM.LinkClicked

        Process.Start(lblUrlOEM.Text)

    End Sub

    Private Sub btnSeihin_Click _
        (ByVal sender As System.Object, _
         ByVal e As System.EventArgs) _
            Handles btnSeihin.Click

        ' The control state is refreshed only when a serial number is accepted, and focus then
        ' returns to the user name with its text selected.
        If ActivationChecker.EnterSerialNumber(Me) = True Then

            Call sbChangeStageDataControlGroup()

            txtUserName.Select()
            txtUserName.SelectAll()

        End If

    End Sub

    Private Sub btnTaiken_Click _
        (ByVal sender As System.Object, _
         ByVal e As System.EventArgs) _
            Handles btnTaiken.Click

        ' Both warnings must be answered Yes before the trial starts, and each defaults to No.
        Select Case AppHelpers.ShowYesNoMessageDefaultNo(AppHelpers.ErrorMsg_変換エラー, MessageBoxIcon.Warning)
            Case DialogResult.No : Exit Sub
        End Select

        Select Case AppHelpers.ShowYesNoMessageDefaultNo(AppHelpers.ErrorMsg_通信エラー, MessageBoxIcon.Warning)
            Case DialogResult.No : Exit Sub
        End Select

        ' Shows a wait cursor while StartTrial runs; Refresh repaints at once instead of waiting
        ' for the message loop.
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()

        Dim fResult As Boolean = ActivationChecker.StartTrial(ActivationChecker.PROTECT_SERIAL_NO_SAITAMA)

        Me.Cursor = Cursors.Default
        Me.Refresh()

        ' On success the buttons and trial picture are re-evaluated from the now current serial
        ' number.
        If fResult = True Then

            Call sbChangeStageDataControlGroup()

            AppHelpers.ShowMessage("", MessageBoxIcon.Information)

            txtUserName.Select()
            txtUserName.SelectAll()

        Else

            AppHelpers.ShowMessage(ERR_MSG_TIME_OUT, MessageBoxIcon.Error)

        End If

    End Sub

    Private Sub chkZandakaDisp_CheckedChanged _
        (ByVal sender As System.Object, _
         ByVal e As System.EventArgs) _
            Handles chkZandakaDisp.CheckedChanged

        Dim sMsg As String = String.Empty

        ' Skips changes made by sbDisp while it loads the stored value.
        If mfick = False Then
            Exit Sub
        End If

        ' Only switching the flag on asks for confirmation. Declining sets Checked back to False,
        ' which re-enters this handler with Checked False and stops there.
        If chkZandakaDisp.Checked = True Then

            sMsg = ""

            If AppHelpers.ShowYesNoMessageDefaultNo(sMsg, MessageBoxIcon.Warning) = DialogResult.No Then
                chkZandakaDisp.Checked = False
            End If

        End If

    End Sub

    Private Sub btnPassword_Click _
        (ByVal sender As System.Object, _
         ByVal e As System.EventArgs) _
            Handles btnPassword.Click

        Dim result As DialogResult

        ' When the stored value reads back as an empty string (a missing value maps to the same
        ' default), the user is asked before the password form opens; otherwise it opens at once.
        If AppHelpers.ToStringOrDefault(Database2.ExecuteScalar("ピㆽ㋬㏾㓈", "", ""), "").Length = 0 Then
            result = AppHelpers.ShowYesNoMessageDefaultNo("", MessageBoxIcon.Question)
        Else
            result = DialogResult.Yes
        End If

        If result = DialogResult.Yes Then

            ' Shown modally and disposed explicitly, because ShowDialog does not dispose a form
            ' when it closes.
            Dim frm As PasswordForm = New PasswordForm
            frm.ShowDialog(Me)
            frm.Dispose()

        End If

    End Sub

    Private Sub btnOnlineRegist_Click _
        (ByVal sender As System.Object, _
         ByVal e As System.EventArgs) _
            Handles btnOnlineRegist.Click

        Dim sErrMsg As String

        ' Checks run in this order: trial state and contact fields with mail required (True), then
        ' the user name, then the save, and only then the question about sending.
        If fnCheckUnLockButton(True) = False Then

            Exit Sub

        End If

        If fnCheckDataInputOK() = False Then

            Exit Sub

        End If

        ' The table is saved before anything is sent, so a declined or failed send still leaves
        ' the data stored and Registed True.
        If fnTableUpdate() = False Then

            sErrMsg = "ユーザー情報テーブルの更新に失敗しました"

            AppHelpers.ShowMessage(sErrMsg, MessageBoxIcon.Error)

            Exit Sub

        Else
            sbClearModify()
            mfRegisted = True

        End If

        Select Case AppHelpers.ShowYesNoMessage("登録したサービスセンターに対してデータを登録しますか？", MessageBoxIcon.Question)
            Case DialogResult.Yes
            Case Else
                Exit Sub
        End Select

        ' fnSmtpSend returns an empty string on success; any other text is shown after the failure
        ' header.
        Dim sResult As String = fnSmtpSend()

        If sResult.Length = 0 Then

            AppHelpers.ShowMessage("データの登録に成功しました", MessageBoxIcon.Information)

            ' Close raises Closing, but sbClearModify has just cleared the tracking, so no save
            ' prompt follows unless the stored checkbox value differs from the form.
            Call Me.Close()

        Else

            Dim sError As String = "オンライン登録に失敗しました" & vbCrLf

            AppHelpers.ShowMessage(sError & sResult, MessageBoxIcon.Error)

        End If

    End Sub

    Private Sub btnFaxRegist_Click _
        (ByVal sender As System.Object, _
         ByVal e As System.EventArgs) _
            Handles btnFaxRegist.Click

        ' False makes the mail address optional for fax registration, unlike the online path.
        If fnCheckUnLockButton(False) = False Then

            Exit Sub

        End If

        If fnCheckDataInputOK() = False Then

            Exit Sub

        End If

        If fnTableUpdate() = False Then

            AppHelpers.ShowMessage("ユーザー情報テーブルの更新に失敗しました", MessageBoxIcon.Error)

            Exit Sub

        Else
            sbClearModify()
            mfRegisted = True

        End If

        Select Case AppHelpers.ShowYesNoMessage("サービスセンターにFAX送信のための印刷をしますか？", MessageBoxIcon.Question)
            Case DialogResult.Yes
            Case Else
                Exit Sub
        End Select

        Try

            ' The report is built with Run before it is given to the viewer. Show is modeless, so
            ' the registration form stays usable while the sheet is open.
            Dim rpt As ReportDocument = New ReportDocument
            rpt.Run()

            Dim frm As ReportViewerForm = New ReportViewerForm

            frm.ReportClassName = "ReportDocument"
            frm.Report = rpt
            frm.Text = "サービスセンターFAX用紙 表示"
            frm.rptViewer.Document = rpt.Document
            frm.rptViewer.ReportViewer.Zoom = -1.0F

            frm.Show()

        Catch exp As Exception
            ' Errors while building or showing the report are only displayed, because the table
            ' update has already been committed.
            AppHelpers.ShowMessage(exp.Message, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub btnOK_Click _
        (ByVal sender As System.Object, _
         ByVal e As System.EventArgs) _
            Handles btnOK.Click

        ' fnRegistData returns False on a validation or update failure, or when the user answers
        ' No to its final question, and in those cases the form stays open.
        If fnRegistData() = True Then

            Call Me.Close()

        End If

    End Sub

    Private Sub btnCancel_Click _
        (ByVal sender As System.Object, _
         ByVal e As System.EventArgs) _
            Handles btnCancel.Click

        ' Close still goes through Closing, which may offer to save and cancel the close.
        Call Me.Close()

    End Sub

#Region " FUNCTION "

    Private Sub sbDisp()

        Dim lblCompanyTmp As UserControl.myLabel
        Dim iLeft As Integer
        Dim iWidth As Integer

        Me.Text = "使用者情報"

        lblTitle.Text = ReportHelpers.GetVersionLabel(2016, False) & "&ĥɲͦѰԯ" & "5ĵȬ̳"

        ' When not registered, the OEM labels are hidden and the ORG labels take over their space,
        ' from the OEM label's left edge to grpUserInfo's right edge. For example, with
        ' lblCompanyOEM.Left 120 and grpUserInfo at Left 10 with Width 400, the ORG labels get
        ' Left 120 and Width 10 + 400 - 120 = 290.
        If ReportHelpers.IsRegistered(2016) = False Then

            'タイトル、自社名、ホームページアドレス

            lblCompanyTmp = lblCompanyOEM

            iLeft = lblCompanyTmp.Left
            iWidth = grpUserInfo.Left + grpUserInfo.Width - lblCompanyTmp.Left

            lblCompanyORG.Left = iLeft
            lblCompanyORG.Width = iWidth
            lblUrlORG.Left = iLeft
            lblUrlORG.Width = iWidth

            lblCompanyOEM.Visible = False
            lblUrlOEM.Visible = False

            lblCompanyORG.Text = COMPANY_NAME_STANDARD
            lblUrlORG.Text = URL_HOME_PAGE_STANDARD

        Else

            '会社名、ホームページアドレス

            lblCompanyORG.Text = ""
            lblCompanyOEM.Text = "発売元："
            lblUrlORG.Text = ""
            lblUrlOEM.Text = ""

        End If

        'バージョン
        Me.Text = Me.Text & "#įȡ" _
                          & Now.ToString("yyyy年 M月 発行")

        'ICONファイル
        Me.Icon = ReportHelpers.GetAppIcon(False)
        ' The icon and picture come from ReportHelpers, with the same False argument passed to
        ' both.
        picIcon.Image = ReportHelpers.GetAppImage(False)

        '使用者情報
        With ReportHelpers.LoadCompanyInfo()
            ' The six text boxes are filled from the object LoadCompanyInfo returns, in the order
            ' these property names appear.
            txtUserName.Text = .CompanyName
            txtPostNo.Text = .CompanyAddress
            txtAddr.Text = .CompanyPhone
            txtTEL.Text = .CompanyFax
            txtFAX.Text = .CompanyEmail
            txtMail.Text = .CompanyWebsite
        End With

        '体験版/正規品によるコントロール更新
        Call sbChangeStageDataControlGroup()
        ' 各テキストボックスの設定初期値
        txtUserName.ImeMode = ImeMode.Hiragana
        ' Input method is turned off for postal code, phone, fax and mail, while the name and
        ' address boxes above open in hiragana mode.
        txtPostNo.ImeMode = ImeMode.Disable
        txtAddr.ImeMode = ImeMode.Hiragana
        txtTEL.ImeMode = ImeMode.Disable
        txtFAX.ImeMode = ImeMode.Disable
        txtMail.ImeMode = ImeMode.Disable

        '貯蓄残高
        chkZandakaDisp.Checked = AppHelpers.ToBooleanOrDefault(Database2.ExecuteScalar("殌鯞詭稾ќ鴒韐", "ChoTmp1", ""), False)

        ' Selecting all the text lets the first keystroke replace the loaded name.
        Call txtUserName.Select()
        Call txtUserName.SelectAll()

        ' Makes Esc act like the cancel button.
        Me.CancelButton = btnCancel

        ' Setting Text by code can mark the boxes as Modified, so the tracking is cleared last and
        ' loaded values do not count as user edits.
        Call sbClearModify()

    End Sub

    Private Sub sbChangeStageDataControlGroup()

        ' The state depends only on whether the current serial number validates. Product: trial
        ' picture hidden, serial button off, trial button on; trial version: the reverse.
        ' btnSeihin.Enabled then serves as the trial-state test in fnCheckUnLockButton and
        ' fnRegistData.
        Dim fRRT_WhereIsNo As Boolean = ActivationChecker.IsValidSerial(ActivationChecker.GetSerialNumber())

        If fRRT_WhereIsNo = True Then
            '正規品

            With picTrial
                .Visible = False
            End With

            btnSeihin.Enabled = False

            btnTaiken.Enabled = True

        Else
            '体験版

            picTrial.Visible = True

            btnSeihin.Enabled = True

            btnTaiken.Enabled = False

        End If

    End Sub

    Private Function fnRegistData() As Boolean

        ' Validates first, saves under a wait cursor, then reloads the display, which also clears
        ' the change tracking through sbClearModify.
        If fnCheckDataInputOK() = False Then

            Return False

        End If

        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()

        Dim fRet As Boolean = fnTableUpdate()

        Me.Cursor = Cursors.Default
        Me.Refresh()

        If fRet = False Then

            AppHelpers.ShowMessage("ユーザー情報テーブルの更新に失敗しました", MessageBoxIcon.Error)

            Return False

        End If

        Call sbDisp()

        mfRegisted = True

        AppHelpers.ShowMessage("", MessageBoxIcon.Information)

        ' In the trial state it returns True right after the message. Otherwise a further Yes/No
        ' question decides, and No returns False, which keeps the form open for both OK and
        ' Closing.
        If btnSeihin.Enabled = True Then

            Return True

        End If

        If AppHelpers.ShowYesNoMessage("", MessageBoxIcon.Question) = DialogResult.No Then

            Return False

        End If

        Return True

    End Function

    Private Function fnTableUpdate() As Boolean

        ' Stays Nothing until the transaction begins, so the Catch block knows whether there is
        ' anything to roll back.
        Dim oleTrn As OleDbTransaction = Nothing

        Dim fRet As Boolean = False

        Try

            ' Both statements share one transaction, so a failure in either leaves the table as it
            ' was.
            Call Database2.OpenConnection()

            oleTrn = Database2.SharedConnection.BeginTransaction()
            Database2.SharedCommand.Transaction = oleTrn

            Database2.SharedCommand.CommandText = "UPDATE ユーザー情報 " _
                                                & "SET 貯蓄残高 = @貯蓄残高"

            ' The command is shared, so its parameters are cleared before each statement is
            ' prepared.
            With Database2.SharedCommand.Parameters
                .Clear()
                .Add("@貯蓄残高", AppHelpers.ValueOrDbNull(chkZandakaDisp.Checked))
            End With

            Database2.SharedCommand.ExecuteNonQuery()

            Call Database2.ExecuteSql(Database2.SharedCommand, "使用者情報")

            Database2.SharedCommand.CommandText = DLE_SET_LE_USER_INFORMATION_SQL

            With Database2.SharedCommand.Parameters

                .Clear()

                ' OleDb binds parameters by position rather than by name, so this Add order must
                ' match the order of the placeholders in the SQL text.
                .Add("@会社名", AppHelpers.ValueOrDbNull(txtUserName.Text))
                .Add("@郵便番号", AppHelpers.ValueOrDbNull(txtPostNo.Text))
                .Add("@住所", AppHelpers.ValueOrDbNull(txtAddr.Text))
                .Add("@電話", AppHelpers.ValueOrDbNull(txtTEL.Text))
                .Add("@ＦＡＸ", AppHelpers.ValueOrDbNull(txtFAX.Text))
                .Add("@メールアドレス", AppHelpers.ValueOrDbNull(txtMail.Text))

            End With

            Database2.SharedCommand.ExecuteNonQuery()

            oleTrn.Commit()

            fRet = True

        Catch exp As Exception

            ' Rolls back only if BeginTransaction succeeded. The exception is logged and
            ' swallowed, and the caller gets False and shows its own message.
            If IsNothing(oleTrn) = True Then

            Else

                oleTrn.Rollback()

            End If

            Call AppHelpers.LogException(exp)

        Finally

            ' The connection is closed on both the success and the failure path.
            Call Database2.CloseConnection()

        End Try

        Return fRet

    End Function

    Private Sub sbClearModify()

        txtUserName.Modified = False
        txtPostNo.Modified = False
        txtAddr.Modified = False
        txtTEL.Modified = False
        txtFAX.Modified = False
        txtMail.Modified = False

        mfPasswordModified = False

    End Sub

    Private Function fnCheckDataInputOK() As Boolean

        '使用者名
        Dim iLenght1 As Integer = txtUserName.Text.Length
        ' Only the user name is required here; the other contact fields are checked by
        ' fnCheckUnLockButton and only on the registration paths.
        If iLenght1 = 0 Then
            AppHelpers.ShowMessage("ご契約者名が入力されていません", MessageBoxIcon.Warning)
            txtUserName.Focus()
            Return False
        End If

        Return True

    End Function

    Private Function fnCheckUnLockButton(ByVal _RRT_EndedBox As Boolean) As Boolean

        ' While the serial button is enabled (the trial state), online and fax registration are
        ' refused and focus moves to that button.
        If btnSeihin.Enabled = True Then
            AppHelpers.ShowMessage(ERR_MSG_TRIAL_STATE, MessageBoxIcon.Exclamation)
            btnSeihin.Focus()
            Return False
        End If

        If txtPostNo.Text.Length = 0 Then
            AppHelpers.ShowMessage("郵便番号が入力されていません", MessageBoxIcon.Warning)
            txtPostNo.Focus()
            Return False
        End If

        If txtAddr.Text.Length = 0 Then
            AppHelpers.ShowMessage("住所が入力されていません", MessageBoxIcon.Warning)
            txtAddr.Focus()
            Return False
        End If

        If txtTEL.Text.Length = 0 Then
            AppHelpers.ShowMessage("電話が入力されていません", MessageBoxIcon.Warning)
            txtTEL.Focus()
            Return False
        End If

        ' True comes from online registration, the one path that requires a mail address.
        If _RRT_EndedBox = True Then

            If txtMail.Text.Length = 0 Then
                AppHelpers.ShowMessage("メールアドレスが入力されていません", MessageBoxIcon.Warning)
                txtMail.Focus()
                Return False
            End If

        End If

        Return True

    End Function

    Private Sub spTextModifiedChecked()
        ' Each check can only set the flag; resetting it is left to sbClearModify.
        If txtUserName.Modified = True Then
            mfPasswordModified = True
        End If
        If txtPostNo.Modified = True Then
            mfPasswordModified = True
        End If
        If txtAddr.Modified = True Then
            mfPasswordModified = True
        End If
        If txtTEL.Modified = True Then
            mfPasswordModified = True
        End If
        If txtFAX.Modified = True Then
            mfPasswordModified = True
        End If
        If txtMail.Modified = True Then
            mfPasswordModified = True
        End If
        ' The checkbox has no Modified flag, so it is compared with a fresh read of the stored
        ' value instead.
        If chkZandakaDisp.Checked <> AppHelpers.ToBooleanOrDefault(Database2.ExecuteScalar("殌鯞詭稾ќ鴒韐", "ChoTmp1", ""), False) Then
            mfPasswordModified = True
        End If
    End Sub

    Private Function fnSmtpSend() As String

        Dim sData As String
        Dim sEncorder As System.Text.Encoding

        Dim byteData As Byte()

        Dim sUrl As String
        Dim reqest As System.Net.WebRequest
        Dim sendStream As System.IO.Stream
        Dim response As System.Net.WebResponse
        Dim resStream As System.IO.Stream
        Dim reader As System.IO.StreamReader

        Dim sResponseData As String = String.Empty

        Try

            sEncorder = System.Text.Encoding.GetEncoding(SQL_INI_SET_CODE_SHIFT_JIS)

            ' Every name and value is URL-encoded as Shift_JIS bytes, so a full-width character
            ' becomes %XX%XX escapes and the whole string is ASCII. That is why ASCII.GetBytes
            ' below loses nothing.
            sData = HttpUtility.UrlEncode("会社名", sEncorder) + "=" + HttpUtility.UrlEncode(txtUserName.Text, sEncorder) _
                  + "&" + HttpUtility.UrlEncode("返信先", sEncorder) + "=" + HttpUtility.UrlEncode(txtMail.Text, sEncorder) _
                  + "&" + HttpUtility.UrlEncode("", sEncorder) + "=" + HttpUtility.UrlEncode(txtMail.Text, sEncorder) _
                  + "&" + HttpUtility.UrlEncode("会社名", sEncorder) + "=" + HttpUtility.UrlEncode(txtUserName.Text, sEncorder) _
                  + "&" + HttpUtility.UrlEncode("郵便番号", sEncorder) + "=" + HttpUtility.UrlEncode(txtPostNo.Text, sEncorder) _
                  + "&" + HttpUtility.UrlEncode("住所", sEncorder) + "=" + HttpUtility.UrlEncode(txtAddr.Text, sEncorder) _
                  + "&" + HttpUtility.UrlEncode("電話", sEncorder) + "=" + HttpUtility.UrlEncode(txtTEL.Text, sEncorder) _
                  + "&" + HttpUtility.UrlEncode("FAX", sEncorder) + "=" + HttpUtility.UrlEncode(txtFAX.Text, sEncorder) _
                  + "&" + HttpUtility.UrlEncode("メールアドレス", sEncorder) + "=" + HttpUtility.UrlEncode(txtMail.Text, sEncorder) _
                  + "&" + HttpUtility.UrlEncode("バージョン", sEncorder) + "=" + HttpUtility.UrlEncode(ReportHelpers.GetVersionLabel(2016, False), sEncorder) _
                  + "&" + HttpUtility.UrlEncode("シリアル番号", sEncorder) + "=" + HttpUtility.UrlEncode(ActivationChecker.GetSerialNumber(), sEncorder)

            byteData = System.Text.Encoding.ASCII.GetBytes(sData)

            ' The target URL depends on whether this release is registered: the product address or
            ' the trial address.
            If ReportHelpers.IsRegistered(2016) = True Then
                sUrl = AppSettings.URL_REGIST_MAIL              '製品
            Else
                sUrl = AppSettings.URL_REGIST_MAIL_TRIAL        '体験版
            End If

            'リクエスト作成
            reqest = System.Net.WebRequest.Create(sUrl)
            'メソッドをPOSTに設定
            reqest.Method = "POST"
            'ContentTypeにフォームデータを指定
            reqest.ContentType = ""
            'サイズを指定
            reqest.ContentLength = byteData.Length
            '書き込まれるストリームを取得
            sendStream = reqest.GetRequestStream()
            'POSTデータ書き込み
            sendStream.Write(byteData, 0, byteData.Length)
            ' ContentLength is set before the stream is opened and matches the byte count written,
            ' and the stream is closed before the response is requested.
            sendStream.Close()
            'レスポンス取得
            response = reqest.GetResponse()
            resStream = response.GetResponseStream()
            ' The response body is decoded as Shift-JIS to match the request.
            reader = New System.IO.StreamReader(resStream, System.Text.Encoding.GetEncoding("shift-jis"))
            'レスポンス読み込み
            sResponseData = reader.ReadToEnd()
            reader.Close()
            'レスポンスから成功フラグ確認
            Dim trangbegin As Integer = sResponseData.IndexOf(AppSettings.REQUEST_OK)
            ' Success means the response contains REQUEST_OK anywhere. In that case the text is
            ' cleared; otherwise the whole response is returned as the error detail.
            If trangbegin >= 0 Then
                sResponseData = String.Empty
            End If

        Catch exp As Exception

            ' Messages containing "550 RCPT FROM" or "55" map to the communication-failure text,
            ' and any other exception maps to the unreachable-destination text.
            If exp.Message.IndexOf("550 RCPT FROM") >= 0 Then
                sResponseData = "通信に失敗しました"
            ElseIf exp.Message.IndexOf("55") >= 0 Then
                sResponseData = "通信に失敗しました"
            Else
                sResponseData = "送信先に到達できませんでした"
            End If

        Finally

        End Try

        ' An empty string means success; any other value is the error text the caller displays.
        Return sResponseData

    End Function

#End Region

End Class
