' Lets the user view and change a single stored value: it is read once at load through
' Database2.ExecuteScalar and written back by an UPDATE of one fixed DMO_DSPMTR row. Any save,
' whether from the OK button or from the prompt shown when closing, first passes PasswordCheck,
' which compares the entry with a confirmation box. ItemChanged is raised only by changeCheck from
' the text box's Modified flag and is cleared by ClearChangeFlag. OK and Cancel both clear it
' before calling Close, so Form_Closing does not prompt a second time.
Option Strict Off
Option Explicit On

Public Class PasswordForm

	''' <summary>
	''' Form_Closing reads this to decide whether to ask about saving; changeCheck never sets it
	''' back to False, only ClearChangeFlag or a successful save during closing do.
	''' </summary>
	Private ItemChanged As Boolean = False

	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		AppHelpers.ScaleFormForDpi(Me)
	End Sub

#Region "Form Events"

	Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		'画面に値を設定する
		SetValueToScreen()

	End Sub
	''' <summary>
	''' F10 maps to btnOK and F12 to btnCancel through ClickMe.
	''' </summary>
	Private Sub FormPassword_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Select Case eventArgs.KeyCode
			Case System.Windows.Forms.Keys.F10
				btnOK.ClickMe()
			Case System.Windows.Forms.Keys.F12
				btnCancel.ClickMe()
		End Select
	End Sub

	Private Sub Form_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

		'項目の変更チェック
		changeCheck()

		'変更されている場合
		If ItemChanged = True Then

			' No closes without saving and Cancel keeps the form open; any other answer validates
			' and saves, and a failed check or failed save cancels the close so the entry can be
			' corrected.
			Select Case AppHelpers.ShowYesNoCancelMessage("全厗㉜㍕喌庱㚕煽鬷㥓㩽㭛㰃", MessageBoxIcon.Question)
				Case DialogResult.No
					'登録せずに終了する
					Exit Sub

				Case DialogResult.Cancel
					'処理を中断する
					eventArgs.Cancel = True
					Exit Sub

				Case Else
					'パスワードチェックが成功した場合
					If PasswordCheck() Then
						Me.Cursor = Cursors.WaitCursor
						Me.Refresh()
						'データ登録処理
						Dim bRtn As Boolean
						bRtn = RegistData()
						Me.Cursor = Cursors.Default
						' On success the flag is cleared and the close goes ahead, because
						' eventArgs.Cancel is left False.
						If bRtn = True Then
							'項目が変更されていません
							ItemChanged = False
						Else
							'エラーメッセージを表示する
							AppHelpers.ShowMessage("@E00001@", MessageBoxIcon.Error)
							'事後処理画面非遷移
							eventArgs.Cancel = True
						End If

					Else
						'事後処理画面非遷移
						eventArgs.Cancel = True
					End If
			End Select
		End If
	End Sub

#End Region

#Region "Private Sub"

	'========================================================================================
	'Sub		   : btnOK_Click
	'機能名		   : OKボタンのイベントプロシージャ
	'関数名		   : btnOK_Click
	'機能説明	   : OKボタンのイベントプロシージャ
	'返り値		   : 
	'作成日/作成者 : 
	'========================================================================================
	Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click

		'パスワードをチェック
		If PasswordCheck() Then
			Dim msg As String
			' An empty entry uses an empty confirmation text, anything else uses @P01002@; in
			' either case a No answer leaves the form open with nothing saved.
			If txtPassword.Text.Length = 0 Then
				msg = ""
			Else
				msg = "@P01002@"
			End If

			Dim ret As System.Windows.Forms.DialogResult
			ret = AppHelpers.ShowYesNoMessage(msg, MessageBoxIcon.Question)
			If ret = DialogResult.No Then
				Exit Sub
			End If

			'登録成功なら
			If RegistData() Then
				'変更有りフラグをクリアして終了
				ClearChangeFlag()
				' The flag is cleared first, so Form_Closing finds no change and closes without
				' asking again.
				Me.Close()
			Else
				'エラーメッセージを表示する
				AppHelpers.ShowMessage("@E00001@", MessageBoxIcon.Error)
			End If
		End If

	End Sub

	'========================================================================================
	'Sub		   : btnCansel_Click
	'機能名		   : Cancelボタンのイベントプロシージャ
	'関数名		   : btnCansel_Click
	'機能説明	   : Cancelボタンのイベントプロシージャ
	'返り値		   : 
	'作成日/作成者 : 
	'========================================================================================
	Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
		' Clearing Modified discards the edit, so Form_Closing sees no change and closes without
		' offering to save.
		ClearChangeFlag()
		Me.Close()
	End Sub

	'========================================================================================
	'Sub		   : SetValueToScreen
	'機能名		  : 画面に値を設定する関数
	'関数名		  : SetValueToScreen
	'機能説明	  : 画面に値を設定する関数
	'返り値		  : 
	'作成日/作成者 : 
	'========================================================================================
	Private Sub SetValueToScreen()

		Me.Text = "ブㆿ㋪㏸㓊輯嶛"
		' showDate is fixed at 1, so the title always gets the suffix and the current time
		' appended.
		Dim showDate As Integer = 1
		If showDate <> 0 Then
			Me.Text = Me.Text & "#įȡ" & Now.ToString("")
		End If

		'パスワードを設定
		txtPassword.Text = AppHelpers.ToStringOrDefault(Database2.ExecuteScalar("ピㆽ㋬㏾㓈", "", ""), "")
		' IME input is turned off on both boxes, so characters are entered directly without
		' composition.
		txtPassword.ImeMode = System.Windows.Forms.ImeMode.Disable
		txtPasswordCheck.ImeMode = System.Windows.Forms.ImeMode.Disable

		' Escape then clicks btnCancel and follows the same discard-and-close path.
		Me.CancelButton = btnCancel

		'変更有りフラグをオフに設定
		ClearChangeFlag()

	End Sub

	'========================================================================================
	'Sub			: PasswordCheck
	'機能名			: パスワードチェック用関数
	'関数名			: PasswordCheck
	'機能説明		: パスワードチェック用関数
	'返り値			: PasswordCheck(Boolean) : true:チェックOK
	'								           false:チェックNG
	'作成日/作成者	:
	'========================================================================================
	Private Function PasswordCheck() As Boolean

		' Only lengths 0 to 4 pass this check, so "abcd" is accepted and "abcde" is rejected; on
		' each failure the confirmation box is emptied and focus returns to the entry box.
		If txtPassword.Text.Length >= 5 Then
			AppHelpers.ShowMessage("@E01281@", MessageBoxIcon.Exclamation)
			txtPasswordCheck.Text = String.Empty

			txtPassword.Focus()
			Return False
		End If

		' The comparison is exact and case-sensitive under the default binary compare, and an
		' empty entry with an empty confirmation passes, which allows an empty value to be saved.
		If txtPassword.Text <> txtPasswordCheck.Text Then
			AppHelpers.ShowMessage("@E00026@", MessageBoxIcon.Exclamation)
			txtPasswordCheck.Text = String.Empty

			txtPassword.Focus()
			Return False
		End If

		Return True

	End Function

	'========================================================================================
	'Sub			: RegistData
	'機能名			: データ登録用関数
	'関数名			: RegistData()
	'機能説明		: データ登録用関数
	'返り値			: RegistData(Boolean) : true:登録成功
	'								        false:登録失敗
	'作成日/作成者	:
	'========================================================================================
	Private Function RegistData() As Boolean
		' Declared outside Try so that Catch can roll back only when BeginTransaction was actually
		' reached.
		Dim myOleDbTransaction As OleDb.OleDbTransaction = Nothing

		Dim bReturnValue As Boolean = False

		Try

			'データベースとの接続
			Database2.OpenConnection()

			'//-- トランザクション開始
			myOleDbTransaction = Database2.SharedConnection.BeginTransaction

			'トランザクションを設定
			Database2.SharedCommand.Transaction = myOleDbTransaction

			'コマンド文設定
			Database2.SharedCommand.CommandText = "UPDATE DMO_DSPMTR SET DSP_SCRNAME= ? , DSP_DATA= ? , DATE_TM=Now() WHERE DSP_ID = 'IDM_D01002_Text'"

			'パラメータ生成
			Dim prms As OleDb.OleDbParameterCollection = Database2.SharedCommand.Parameters

			'パラメータ設定
			prms.Add("", AppHelpers.ValueOrDbNull(Me.Name))
			' OleDb matches parameters to the ? markers by position, so DSP_SCRNAME receives the
			' form name and DSP_DATA the entered text.
			prms.Add("", AppHelpers.ValueOrDbNull(Me.txtPassword.Text))

			'レコード更新
			Database2.SharedCommand.ExecuteNonQuery()

			'コミット
			myOleDbTransaction.Commit()
			' Set only after Commit, so any exception, including one thrown by Commit, leaves the
			' result False.
			bReturnValue = True

		Catch ex As System.Exception
			'ロールバック
			If Not IsNothing(myOleDbTransaction) Then
				myOleDbTransaction.Rollback()
			End If

			' The exception is logged and not rethrown; callers learn of the failure only through
			' the False result.
			AppHelpers.LogException(ex)
		Finally
			'データベースとの切断
			Database2.CloseConnection()

		End Try

		Return bReturnValue

	End Function

	'========================================================================================
	'Sub		   : ClearChangeFlag
	'機能名		   : 変更フラグクリア用関数
	'関数名		   : ClearChangeFlag
	'機能説明	   : 変更フラグクリア用関数
	'返り値		   : 
	'作成日/作成者 : 
	'========================================================================================
	Private Sub ClearChangeFlag()
		' Resetting Modified is what keeps changeCheck from raising ItemChanged again on the next
		' close.
		txtPassword.Modified = False
		'変更有りフラグをオフに設定
		ItemChanged = False
	End Sub

	'========================================================================================
	'Sub		   : changeCheck
	'機能名		   : 変更チェック用関数
	'関数名		   : changeCheck
	'機能説明	   : 変更チェック用関数
	'返り値		   : 
	'作成日/作成者 : 
	'========================================================================================
	Private Sub changeCheck()
		'データの変更チェック
		If txtPassword.Modified = True Then

			'変更有りフラグをオンに設定
			ItemChanged = True

		End If
	End Sub

#End Region


End Class
