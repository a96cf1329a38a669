''' <summary>
''' Shows a WaitDialog modally on a background thread and closes it from the calling thread. Open
''' starts that thread only when none is recorded. Close waits for the form and its window handle,
''' marshals Close onto the dialog thread, joins it and resets the fields so Open can run again.
''' Most other public subs simply call Open or Close. The database subs open a Database2 connection
''' and run a statement (SetTaisyoKuriki), run further statements, or close the connection
''' (CloseDB).
''' </summary>
Public Class DialogLauncher
	Private thd As Threading.Thread
	Private dialogForm As WaitDialog
	Delegate Sub DialogCallback()
	Private Sub ShowDialog()
		Me.dialogForm = New WaitDialog
		Me.dialogForm.ShowDialog()
		Me.dialogForm.Dispose()
	End Sub

	'印刷用の集計・データ書込み（SQL は隠されている）
	Private Const SQL_TAISYO_KURIKI As String = ""
	Private Const SQL_PRINT_DATA_INIT As String = ""
	Private Const SQL_PRINT_DATA_WRITE As String = ""

	'待機ダイアログを別スレッドで表示する
	Public Sub Open()
		If Not thd Is Nothing Then Exit Sub
		thd = New Threading.Thread(AddressOf ShowDialog)
		thd.IsBackground = True
		thd.Start()
	End Sub

	'待機ダイアログを閉じる（表示されるのを待ってから閉じる）
	Public Sub Close()
		If thd Is Nothing Then Exit Sub
		' Invoke needs a created handle, so this polls every 10 ms until the form exists or the
		' thread has ended.
		Do While thd.IsAlive AndAlso (Me.dialogForm Is Nothing OrElse Not Me.dialogForm.IsHandleCreated)
			Threading.Thread.Sleep(10)
		Loop
		' If the thread has already ended, the dialog is gone and only the join remains.
		If thd.IsAlive Then Me.dialogForm.Invoke(New DialogCallback(AddressOf Me.dialogForm.Close))
		thd.Join()
		thd = Nothing
		Me.dialogForm = Nothing
	End Sub

	Public Sub OpenConn()
		Open()
	End Sub

	Public Sub CloseConn()
		Close()
	End Sub

	Public Sub SP_OPEN()
		Open()
	End Sub

	Public Sub SP_CLOSE()
		Close()
	End Sub

	Public Sub Start()
		Open()
	End Sub

	Public Sub Stop_()
		Close()
	End Sub

	Public Sub Message_form()
		Open()
	End Sub

	Public Sub Message_form_end()
		Close()
	End Sub

	Public Sub ShowWaitDialog()
		Open()
	End Sub

	Public Sub CloseWaitDialog()
		Close()
	End Sub

	Public Sub PrepareForPreview()
		Open()
	End Sub

	Public Sub FinishPreview()
		Close()
	End Sub

	Public Sub StartExc()
		Open()
	End Sub

	Public Sub DisposeXls()
		Close()
	End Sub

	'集計書込み: データベースに接続して印刷用の集計を書き込む（接続は CloseDB で切る）
	Public Sub SetTaisyoKuriki()
		Database2.OpenConnection()
		Database2.ExecuteSql(Database2.SharedCommand, SQL_TAISYO_KURIKI)
	End Sub

	'データベース切断
	Public Sub CloseDB()
		Database2.CloseConnection()
	End Sub

	'印刷用のデータテーブルを初期化
	Public Sub InitializePrintData()
		Database2.ExecuteSql(SQL_PRINT_DATA_INIT)
	End Sub

	'印刷用のデータをテーブルに書き込み
	Public Sub WritePrintData()
		Database2.ExecuteSql(SQL_PRINT_DATA_WRITE)
	End Sub
End Class
