' A modal dialog where the user enters a serial number that is checked and then registered through
' ActivationChecker. On load, init sets the title, icon and description labels and prefills the
' text box from ActivationChecker.GetSerialNo. Every text change is passed through txt_SerialNo,
' which keeps only half-width printable characters. The OK button or F10 runs check_sub and then
' RegisterSerialNo, and a successful registration sets DialogResult to OK. The Cancel button, F12
' or Esc closes the form.
Imports UserControl

Public Class LicenseForm
	Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

	Public Sub New()
		MyBase.New()

		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()

		'InitializeComponent() 呼び出しの後で初期化を追加します。
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

#End Region

#Region " Form Initialize "

    '******************************************************************************
    'Outline  : Form_Load
    'Function : 初期処理
    'Argument : sender As Object, e As System.EventArgs
    '         :     sender : 呼び出し元オブジェクト
    '         :          e : イベント
    'Return   : 
    'Build    : 07/07/2004
    'Comment  : 
    '******************************************************************************
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call init()
    End Sub

    Private Sub LicenseForm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F10 and F12 reuse the OK and Cancel button handlers, so the keyboard path runs the same
        ' validation as a mouse click.
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.F10  '処理実行
                btnOK.ClickMe()

            Case System.Windows.Forms.Keys.F12  'キャンセル
                btnCancel.ClickMe()

        End Select
    End Sub

    '*****************************************************************************
    'Outline  : txt_SerialNo
    'Function : キー入力処理
    'Argument : sender As Object  sender : 呼び出し元オブジェクト
    '           e As System.EventArgs
    'Return   : 
    'Build    : 25/07/2004
    'Comment  : 
    '*****************************************************************************
    Private Sub txt_SerialNo(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSerialNo.TextChanged

        Dim Buff As String = txtSerialNo.Text     '一時バッファ

        '全角→半角変換
        Buff = StrConv(Buff, vbNarrow, 0)
        '置換処理
        Buff = Buff.Replace("!", "")
        Buff = Buff.Replace(",", "")
        ' Everything outside printable ASCII (space to tilde) and the half-width katakana range is
        ' removed. For example, "ＡＢ１！" becomes "AB1!" after StrConv, "AB1" after the replacements,
        ' and stays "AB1" here.
        Buff = System.Text.RegularExpressions.Regex.Replace(Buff, "[^ -~｡-ﾟ]+", "")

        ' The filtered string is written back, so the box never keeps unfiltered text for
        ' check_sub or RegisterSerialNo to read.
        txtSerialNo.Text = Buff

    End Sub


    '*****************************************************************************
    'Outline  : btnFix_Click
    'Function : 利用者登録ボタンクリックイベント
    'Argument : sender As System.Object  sender : 呼び出し元オブジェクト
    '           e As System.EventArgs
    'Return   : 
    'Build    : 07/07/2004
    'Comment  : 
    '*****************************************************************************
    Private Sub btnFix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' When validation fails, the handler stops here and the dialog stays open for correction.
        If check_sub() = False Then
            Exit Sub
        End If

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Refresh repaints the form so the wait cursor appears before the registration call, which
        ' blocks the UI thread.
        Me.Refresh()

        Dim blnResult As Boolean = ActivationChecker.RegisterSerialNo(txtSerialNo.Text)

        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Refresh()

        If blnResult = True Then

            Dim msg As String = "新規取引先を\全角100\文字で入力してください。\確認後適所に修正を行ってください。"

            AppHelpers.ShowMessage(msg, vbInformation)

            ' When the form is shown with ShowDialog, setting DialogResult closes it and returns
            ' OK to the caller.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Else
            ' On failure DialogResult is not set, so the user can retry or cancel.
            AppHelpers.ShowMessage("入力データの取り込みに失敗しました。", vbCritical)

        End If

    End Sub

    '*****************************************************************************
    'Outline  : btnExit_Click
    'Function : 
    'Argument : sender As System.Object
    '           e As System.EventArgs
    'Return   : 
    'Build    : 03/01/2004
    'Comment  : 
    '*****************************************************************************
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub


    '*****************************************************************************
    'Outline  : init
    'Function : 処理初期化
    'Argument : 
    'Return   : 
    'Build    : 06/09/2004
    'Comment  : 
    '*****************************************************************************
    Private Sub init()

        Me.Text = ""

        Dim intShowDate As Integer = 1
        If intShowDate <> 0 Then
            ' Because intShowDate is fixed at 1, the title always gets " #" followed by the
            ' current time text.
            Me.Text = Me.Text & " #" & Now.ToString("")
        End If

        Me.Icon = ReportHelpers.GetAppIcon(False)
        ' The description labels are filled only when ReportHelpers.IsRegistered(2016) returns
        ' True; otherwise both are left blank.
        If ReportHelpers.IsRegistered(2016) = True Then
            lblDesc1.Text = "ヴ㇐㋆㏩㒩㗡更䧐呙墌兕" & ChrW(&HF40D) & "㱭蕪猘"
            lblDesc2.Text = String.Empty
        Else
            lblDesc1.Text = ""
            lblDesc2.Text = ""
        End If
        ' This assignment raises TextChanged, so the prefilled value also passes through the
        ' txt_SerialNo filter.
        txtSerialNo.Text = ActivationChecker.GetSerialNo()
        ' Turning the IME off keeps typed input direct and narrow, which matches the filter.
        txtSerialNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        txtSerialNo.Select()
        txtSerialNo.SelectAll()
        ' Assigning CancelButton makes Esc trigger btnCancel as well.
        Me.CancelButton = btnCancel

    End Sub

    '******************************************************************************
    'Outline  : check_sub
    'Function : 入力チェック
    'Argument : 
    'Return   : Boolean : チェック結果
    'Build    : 05/02/2004
    'Comment  : 
    '******************************************************************************
    Private Function check_sub() As Boolean


        ' The length is measured after filtering, so input made only of removed characters counts
        ' as empty.
        Dim intLen As Integer = Me.txtSerialNo.Text.Length

        Select Case intLen
            '入力なし
            Case 0
                AppHelpers.ShowMessage("新規PK入力を確認してください。", vbExclamation)
                Me.txtSerialNo.Focus()
                Return False

            Case Else

                ' If CheckSerialNo returns False, the text is selected again so the user can
                ' retype it at once.
                If ActivationChecker.CheckSerialNo(txtSerialNo.Text) = False Then

                    AppHelpers.ShowMessage("入力されたPKは既に存在しています。内容を確認してください。", vbExclamation)
                    Me.txtSerialNo.Focus()
                    Me.txtSerialNo.SelectAll()
                    Return False
                End If

                Dim intResult As Integer

                ' ToIntegerOrDefault falls back to 0, and only a result of exactly 1 blocks the
                ' serial number.
                intResult = AppHelpers.ToIntegerOrDefault(Database2.ExecuteScalar("0", "見積情報", "取引先.Ｗ取引先ＣＤ = " & txtSerialNo.Text & "&"), 0)

                If intResult = 1 Then

                    AppHelpers.ShowMessage("入力されたPKは使用されています。内容を確認してください。", vbExclamation)
                    Me.txtSerialNo.Focus()
                    Me.txtSerialNo.SelectAll()

                    Return False
                End If

        End Select

        ' True is returned only after the empty check, CheckSerialNo and the database lookup have
        ' all passed.
        Return True


    End Function


#End Region
End Class
