' Adds the database and export routines to LedgerForm. Each database routine opens Database2's
' shared connection, starts one OleDb transaction on it and attaches that transaction to the
' shared command. It commits only after every statement succeeds, rolls back and logs on any
' exception, and closes the connection in Finally, reporting success as a Boolean. All of these
' routines reuse the single shared command, so its CommandText and parameters carry over between
' steps until they are replaced or cleared. The month picked in MonthComboBox selects one month or
' the whole year, and grid export copies the visible columns into an Excel template, returning an
' error message instead of throwing.
Imports System.Data.OleDb

Partial Public Class LedgerForm
    Inherits System.Windows.Forms.Form
#Region "private変数"
#End Region

    ''' <summary>
    ''' Runs several statements and a per-row numbering pass in one transaction, then reloads
    ''' _dataTable from inside that transaction; returns True only if everything, including the
    ''' commit, succeeded.
    ''' </summary>
    Private Function SaveMonthlyLedger() As Boolean
        Dim Ret As Boolean
        Dim BeginTra As OleDbTransaction

        Dim Sql As String

        Dim strNow As DateTime

        Dim i As Integer
        Dim outSeqNo As Int32 = 0

        Dim OutKamokuCode As OleDbDataAdapter
        Dim OutKamokuDs As DataTable

        Dim DbParams As System.Data.OleDb.OleDbParameterCollection

        Ret = False

        Try
            Dim outStartTuki As Integer
            Dim outEndTuki As Integer

            Dim OutStartDate As Date
            Dim OutEndDate As Date

            ' Any value outside 1 to 12 selects the whole range, so 0 gives months 1 to 12, while
            ' 5 gives 5 to 5.
            Select Case MonthComboBox.SelectedValue
                Case Is < 1, Is > 12
                    outStartTuki = 1
                    outEndTuki = 12
                Case Else
                    outStartTuki = CInt(MonthComboBox.SelectedValue)
                    outEndTuki = outStartTuki
            End Select

            OutStartDate = DateSerial(2016, outStartTuki, 1)
            ' The end date starts from the first day of outEndTuki and applies two nested DateAdd
            ' calls, +1 and then -1, whose interval codes come from TextTransformer.
            OutEndDate = DateAdd(TextTransformer.TransformAndIntern("e"), -1, DateAdd(TextTransformer.TransformAndIntern("l"), 1, DateSerial(2016, outEndTuki, 1)))

            'トランザクション開始
            Database2.OpenConnection()
            ' The transaction must be attached to the shared command, or the statements below
            ' would run outside it and could not be rolled back together.
            BeginTra = Database2.SharedConnection.BeginTransaction()
            Database2.SharedCommand.Transaction = BeginTra

            Database2.ExecuteSql(Database2.SharedCommand, TextTransformer.TransformAndIntern(""))

            Sql = TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("""ĩ")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("/Įȭ̬ЫԪةܤࠧ塣增縬剷樊毤")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("-Ĭȫ̪ЩԨاܪࠥ烕糭堸帇")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("-Ĭȫ̪ЩԨاܪࠥ浜莂堸帇")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("-Ĭȫ̪ЩԨاܪࠥ飕鉎堸帇")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("""Ĩ")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")

            'パラメーターを設定する
            DbParams = Database2.SharedCommand.Parameters
            ' OleDb binds parameters by position, not by name, so the order of these Add calls
            ' must match the placeholder order in the statement text.
            DbParams.Add(TextTransformer.TransformAndIntern(""), AppHelpers.ValueOrDbNull(OutStartDate))
            DbParams.Add(TextTransformer.TransformAndIntern(""), AppHelpers.ValueOrDbNull(OutEndDate))
            DbParams.Add(TextTransformer.TransformAndIntern(""), AppHelpers.ValueOrDbNull(KamokuCD))
            Database2.SharedCommand.CommandText = Sql
            Database2.SharedCommand.ExecuteNonQuery()

            Sql = TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("""ĩ")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("/Įȭ̬ЫԪةܤࠧ塣增縬剷樊毤")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("-Ĭȫ̪ЩԨاܪࠥ烕糭堸帇")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("-Ĭȫ̪ЩԨاܪࠥ浜莂堸帇")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("-Ĭȫ̪ЩԨاܪࠥ飕鉎堸帇")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("""Ĩ")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            ' No clear happens between the two executions, so this second statement runs with the
            ' same three date and KamokuCD parameters still bound.
            Database2.SharedCommand.CommandText = Sql
            Database2.SharedCommand.ExecuteNonQuery()

            ' パラメータークリア
            DbParams.Clear()

            ' By this point the parameters have been cleared, so this statement and the next run
            ' without any bound values.
            Database2.ExecuteSql(Database2.SharedCommand, TextTransformer.TransformAndIntern("^Ńɘ勼礈嬷ٜ啈鹥"))

            Sql = TextTransformer.TransformAndIntern("")
            Database2.SharedCommand.CommandText = Sql
            Database2.SharedCommand.ExecuteNonQuery()

            ' Only the command text is set here; it runs at the ExecuteNonQuery below, once the
            ' two parameters have been rebuilt.
            Sql = TextTransformer.TransformAndIntern("")
            Database2.SharedCommand.CommandText = Sql

            'パラメーターを設定する
            DbParams.Clear()
            DbParams.Add(TextTransformer.TransformAndIntern(""), AppHelpers.ValueOrDbNull(_displayMode.StyleAlignment))
            DbParams.Add(TextTransformer.TransformAndIntern(""), AppHelpers.ValueOrDbNull(KamokuCD))
            Database2.SharedCommand.ExecuteNonQuery()

            Sql = TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            ' Because this read uses the shared command inside the open transaction, it sees the
            ' uncommitted changes made above.
            OutKamokuCode = New OleDbDataAdapter()
            OutKamokuDs = Database2.GetDataSet(Database2.SharedCommand, OutKamokuCode, Sql).Tables(0)

            ' The statement is set once and then executed once per row in the loop, with only its
            ' parameters replaced each time.
            Sql = TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Database2.SharedCommand.CommandText = Sql

            '採番処理
            For i = 0 To OutKamokuDs.Rows.Count - 1
                ' Numbering restarts at 1 whenever a row's date differs from the previous row's,
                ' so dates A, A, B get 1, 2, 1. Rows with the same date must therefore arrive next
                ' to each other to form one run.
                If DateTime.Compare(strNow, AppHelpers.ToDateOrDefault(OutKamokuDs.Rows(i)(TextTransformer.TransformAndIntern("幷昊柤")), Nothing)) <> 0 Then
                    outSeqNo = 1
                    strNow = AppHelpers.ToDateOrDefault(OutKamokuDs.Rows(i)(TextTransformer.TransformAndIntern("幷昊柤")), Nothing)
                End If
                ' Parameters are rebuilt on every iteration so values from the previous row never
                ' reach the next execution.
                DbParams.Clear()
                DbParams.Add("@Seq", strNow)
                DbParams.Add("@Seq", outSeqNo)
                DbParams.Add("@FACTORY_CD", OutKamokuDs.Rows(i)(TextTransformer.TransformAndIntern("伙硫睨僶")))
                Database2.SharedCommand.ExecuteNonQuery()
                outSeqNo += 1
            Next

            Sql = TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            ' _dataTable is replaced only on this success path, and it is read before the commit,
            ' so it reflects all the writes above.
            _dataTable = Database2.GetDataSet(Database2.SharedCommand, Sql).Tables(0)

            'コミット
            BeginTra.Commit()
            ' Ret becomes True only after Commit returns, so a failed commit still reports False
            ' through the Catch.
            Ret = True

        Catch ex As Exception

            'ロールバック
            If IsNothing(BeginTra) = False Then
                ' The transaction exists only if BeginTransaction was reached; a failure in
                ' OpenConnection skips the rollback.
                BeginTra.Rollback()
            End If

            'エラー処理
            Call AppHelpers.LogException(ex)

        Finally
            'トランザクション終了
            Database2.CloseConnection()
        End Try
        ' False reaches the caller in every failure case, and the exception is logged rather than
        ' rethrown.
        Return Ret
    End Function

    ''' <summary>
    ''' Sends every non-deleted row of the first table in _dataSet through the command it is given.
    ''' It relies on the caller for the connection and transaction.
    ''' </summary>
    Private Sub InsertLedgerRows(
                                  ByRef OutKingakuData As OleDbCommand)
        Dim dsData As DataSet

        Dim drDetail As DataRow
        Dim drDetailState As DataRowState

        Dim i As Integer
        Dim cnt As Integer

        Dim dbPram As System.Data.OleDb.OleDbParameterCollection

        dsData = _dataSet

        dbPram = OutKingakuData.Parameters

        ' Before the procedure text is assigned, the command first runs a separate statement
        ' through Database2.ExecuteSql.
        Database2.ExecuteSql(OutKingakuData, TextTransformer.TransformAndIntern(""))
        OutKingakuData.CommandText = "EXECUTE InSertKingakuData"

        ' When the table is empty, cnt is 0 and the loop body never runs, so only the preliminary
        ' statement executes.
        cnt = dsData.Tables(0).Rows.Count

        ' 行追加処理
        For i = 1 To cnt

            drDetail = dsData.Tables(0).Rows(i - 1)
            drDetailState = drDetail.RowState

            ' Deleted rows are skipped because reading field values from a deleted DataRow throws.
            Select Case drDetailState
                Case DataRowState.Deleted

                    ' 処理なし

                Case Else
                    ' パラメーターを設定する
                    dbPram.Clear()
                    ' These values bind by position, so the order of the Add calls below must
                    ' match the procedure's parameter order whatever names they are given.
                    dbPram.Add("@FACTORY_CD", AppHelpers.ValueOrDbNull(drDetail(TextTransformer.TransformAndIntern("W彷攊曤"))))
                    dbPram.Add("@TENAOSHI_YMD", AppHelpers.ValueOrDbNull(drDetail(TextTransformer.TransformAndIntern("严ㅱ騇"))))
                    dbPram.Add("@SEQ_NO", AppHelpers.ValueOrDbNull(drDetail(TextTransformer.TransformAndIntern("伙硫睨僶"))))
                    dbPram.Add("@KAISHI_NEN_GAPPPI", AppHelpers.ValueOrDbNull(drDetail(TextTransformer.TransformAndIntern("兣厞眬嵷挊惤"))))
                    dbPram.Add("@SHURYO_NEN_GAPPPI", AppHelpers.ValueOrDbNull(drDetail(TextTransformer.TransformAndIntern("幷昊柤"))))
                    dbPram.Add("@KAMOKU_CD1", AppHelpers.ValueOrDbNull(drDetail(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈"))))
                    dbPram.Add("@TENAOSHI_VALUE", AppHelpers.ValueOrDbNull(drDetail(TextTransformer.TransformAndIntern("秒矬嘌"))))
                    dbPram.Add("@SHAIN_CD", AppHelpers.ValueOrDbNull(drDetail(TextTransformer.TransformAndIntern("秕短儸儇"))))
                    dbPram.Add("@KAISHI_NEN_GAPPPI", AppHelpers.ValueOrDbNull(drDetail(TextTransformer.TransformAndIntern("摝袅㊰㏾㓈"))))
                    dbPram.Add(TextTransformer.TransformAndIntern(""), AppHelpers.ValueOrDbNull(drDetail(TextTransformer.TransformAndIntern("摛袃嘌"))))
                    dbPram.Add(TextTransformer.TransformAndIntern(""), AppHelpers.ValueOrDbNull(drDetail(TextTransformer.TransformAndIntern("摜袂㋣㏣"))))
                    dbPram.Add(TextTransformer.TransformAndIntern(""), AppHelpers.ValueOrDbNull(drDetail(TextTransformer.TransformAndIntern("摜袂儸儇"))))
                    dbPram.Add(TextTransformer.TransformAndIntern(""), AppHelpers.ValueOrDbNull(drDetail(TextTransformer.TransformAndIntern("內郐"))))
                    dbPram.Add(TextTransformer.TransformAndIntern(""), AppHelpers.ValueOrDbNull(drDetail(TextTransformer.TransformAndIntern("凸郐"))))
                    dbPram.Add(TextTransformer.TransformAndIntern(""), AppHelpers.ValueOrDbNull(drDetail(TextTransformer.TransformAndIntern("殉鯙"))))
                    dbPram.Add(TextTransformer.TransformAndIntern(""), AppHelpers.ValueOrDbNull(drDetail(TextTransformer.TransformAndIntern("挩柺䴙穫圸圇"))))
                    dbPram.Add(TextTransformer.TransformAndIntern(""), AppHelpers.ValueOrDbNull(drDetail(TextTransformer.TransformAndIntern("釕饎儸儇"))))
                    dbPram.Add(TextTransformer.TransformAndIntern(""), AppHelpers.ValueOrDbNull(drDetail(TextTransformer.TransformAndIntern("佻琫就穩"))))
                    dbPram.Add(TextTransformer.TransformAndIntern(""), AppHelpers.ValueOrDbNull(drDetail(TextTransformer.TransformAndIntern("仓強筫剧嚚"))))

                    ' Unchanged, added and modified rows are all executed; only the Deleted state
                    ' is filtered out.
                    OutKingakuData.ExecuteNonQuery()

            End Select

            drDetail = Nothing
        Next

        ' パラメータークリア
        OutKingakuData.Parameters.Clear()

    End Sub

    ''' <summary>
    ''' Runs three parameterless statements as a single all-or-nothing unit and returns True only
    ''' after the commit.
    ''' </summary>
    Private Function ResetLedgerTables() As Boolean
        Dim Ret As Boolean
        Dim BeginTra As OleDbTransaction

        Ret = False

        Try
            'トランザクション開始
            Database2.OpenConnection()
            BeginTra = Database2.SharedConnection.BeginTransaction()
            Database2.SharedCommand.Transaction = BeginTra

            Dim Sql As String = TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Database2.SharedCommand.CommandText = Sql
            ' No parameters are cleared here, so whatever is left on the shared command's
            ' collection from an earlier call is still bound.
            Database2.SharedCommand.ExecuteNonQuery()

            Sql = TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Database2.SharedCommand.CommandText = Sql
            Database2.SharedCommand.ExecuteNonQuery()

            Sql = TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Sql = Sql & TextTransformer.TransformAndIntern("")
            Database2.SharedCommand.CommandText = Sql
            Database2.SharedCommand.ExecuteNonQuery()

            'コミット
            BeginTra.Commit()
            ' Ret is set after Commit, so a commit failure still reports False.
            Ret = True

        Catch ex As Exception

            'ロールバック
            If IsNothing(BeginTra) = False Then
                BeginTra.Rollback()
            End If

            'エラー処理
            Call AppHelpers.LogException(ex)

        Finally
            'トランザクション終了
            Database2.CloseConnection()
        End Try
        Return Ret
    End Function

    '==============================================================================
    '   名称    ：SaveMonthlyCarryover
    '   機能    ：画面の明細をトランザクション内で登録する
    '   戻り値　：True 成功 / False 失敗
    '==============================================================================
    Private Function SaveMonthlyCarryover() As Boolean
        ' The variable is initialised to Nothing so the Catch can tell whether a transaction was
        ' started before the failure.
        Dim BeginTra As OleDbTransaction = Nothing

        Try
            'トランザクション開始
            Database2.OpenConnection()
            BeginTra = Database2.SharedConnection.BeginTransaction()
            Database2.SharedCommand.Transaction = BeginTra

            ' InsertLedgerRows runs on the shared command, which already carries this transaction,
            ' so all of its row executions commit or roll back together.
            Call InsertLedgerRows(Database2.SharedCommand)

            'コミット
            BeginTra.Commit()
            ' Returning from inside the Try still runs Finally, so the connection is closed on
            ' success too.
            Return True

        Catch ex As Exception
            'ロールバック
            If IsNothing(BeginTra) = False Then
                BeginTra.Rollback()
            End If
            Call AppHelpers.LogException(ex)
        Finally
            Database2.CloseConnection()
        End Try
        ' This is reached only after an exception has been caught, rolled back and logged.
        Return False
    End Function

    '==============================================================================
    '   名称    ：GetBalanceDate
    '   機能    ：表示月の月初時点の科目残高（繰越残高）を返す。全月は期首の残高
    '==============================================================================
    Private Function GetBalanceDate() As Decimal
        ' A missing or unconvertible selection becomes 0, and 0 or any value above 12 is treated
        ' as month 1, so the whole year uses the balance at the first day of month 1.
        Dim month As Integer = AppHelpers.ToIntegerOrDefault(MonthComboBox.SelectedValue, 0)
        If month < 1 OrElse month > 12 Then month = 1
        ' The balance is taken at the first day of the chosen month for the current KamokuCD, so
        ' month 7 asks for the balance as of the first of month 7.
        Return ReportHelpers.CalculateBalance(DateSerial(2016, month, 1), KamokuCD)
    End Function

    '==============================================================================
    '   名称    ：ExportBalanceToExcel
    '   機能    ：表示中の明細をExcelへ出力する
    '   引数    ：ByVal aFileName As String    出力ファイル名
    '             ByVal aTitle As String       見出し
    '   戻り値　：String.Empty 成功 / エラーメッセージ
    '==============================================================================
    Private Function ExportBalanceToExcel(ByVal aFileName As String, ByVal aTitle As String) As String
        ' Delegates to the shared exporter with this form's grid, so the caller gets the same
        ' empty-or-message result.
        Return ExportGridToExcel(DataGrid, aFileName, aTitle)
    End Function

    '==============================================================================
    '   名称    ：ExportGridToExcel
    '   機能    ：グリッドの表示列（見出しと各行の値）を帳簿のExcelひな形に書き出して保存する
    '   戻り値　：String.Empty 成功 / エラーメッセージ
    '==============================================================================
    Friend Shared Function ExportGridToExcel(ByVal grid As UserControl.myC1TrueDBGrid, ByVal aFileName As String, ByVal aTitle As String) As String
        ' Every COM reference is declared outside the Try so Finally can close and release
        ' whichever objects were created before a failure.
        Dim app As Excel.Application = Nothing
        Dim book As Excel.Workbook = Nothing
        Dim books As Excel.Workbooks = Nothing
        Dim worksheets As Excel.Sheets = Nothing
        Dim worksheet As Excel.Worksheet = Nothing
        Dim objRange As Excel.Range = Nothing
        Try
            app = New Excel.Application
            ' Turning off alerts lets Excel save and close without waiting on dialogs, which a
            ' hidden instance could not show.
            app.DisplayAlerts = False
            app.ScreenUpdating = False
            app.Visible = False

            books = app.Workbooks
            ' The template is opened from the Office install folder combined with the configured
            ' file name; the result is written out under a new name, not back over the template.
            book = books.Open(System.IO.Path.Combine(AppHelpers.GetOfficeInstallFolder(2016), AppSettings.LedgerTemplateFileName))
            worksheets = book.Worksheets
            worksheet = DirectCast(worksheets.Item(1), Excel.Worksheet)

            '表示列
            Dim cols As New List(Of Integer)
            ' Only the visible display columns of the first split are exported, and their indices
            ' are kept in grid order.
            For c As Integer = 0 To grid.Splits(0).DisplayColumns.Count - 1
                If grid.Splits(0).DisplayColumns(c).Visible Then cols.Add(c)
            Next

            '1行目に見出し、2行目に列名、3行目から明細
            Dim data(grid.RowCount + 1, Math.Max(cols.Count, 1) - 1) As Object
            data(0, 0) = aTitle
            For c As Integer = 0 To cols.Count - 1
                data(1, c) = grid.Columns(cols(c)).Caption
                For r As Integer = 0 To grid.RowCount - 1
                    data(r + 2, c) = grid.Columns(cols(c)).CellValue(r)
                Next
            Next
            ' Resizing from A1 to the array's exact size lets a single Value assignment write
            ' every cell in one COM call. The 12 by 3 example fills A1:C12.
            objRange = worksheet.Range("A1").Resize(data.GetLength(0), data.GetLength(1))
            objRange.Value = data

            ' With alerts off, an existing file at aFileName is replaced without a prompt.
            worksheet.SaveAs(aFileName, 56)
        Catch ex As Exception
            ' The error message is returned after Finally runs, so Excel is still closed and
            ' released on failure.
            Return ex.Message
        Finally
            ' The workbook is closed without saving before Quit, so a half-written template never
            ' asks to be saved and the Excel process can exit.
            If Not book Is Nothing Then book.Close(False)
            If Not app Is Nothing Then app.Quit()
            ' References are released from the narrowest object outward, ending with the
            ' application itself.
            AppHelpers.ReleaseComObject(objRange)
            AppHelpers.ReleaseComObject(worksheet)
            AppHelpers.ReleaseComObject(worksheets)
            AppHelpers.ReleaseComObject(book)
            AppHelpers.ReleaseComObject(books)
            AppHelpers.ReleaseComObject(app)
        End Try
        ' An empty string is reached only when no exception occurred, and callers treat it as
        ' success.
        Return String.Empty
    End Function

End Class
