' Starts the desktop application and gates entry to the main window behind a chain of checks. A
' command-line switch runs only environment setup and exits; otherwise a splash form appears, the
' install location and a single-instance mutex are checked, and arguments are validated.
' InitializeEnvironment then relinks tables, probes the connection, checks the database year and
' version and clears work tables. After that come an optional password login and a licence check.
' The mutex is released after every branch.
Imports System.IO
Imports System.Data.OleDb

Friend Module Startup
#Region "main"
    <STAThread()> Public Sub Main()
        Dim objMutex As System.Threading.Mutex = Nothing

        System.Windows.Forms.Application.EnableVisualStyles()
        System.Windows.Forms.Application.DoEvents()

        Dim cmds As String()
        Dim f As SplashForm

        '日本国以外でも日本向けの文字列を表示する
        Dim ci As New System.Globalization.CultureInfo("ja-JP", False)
        System.Threading.Thread.CurrentThread.CurrentCulture = ci

        cmds = Environment.GetCommandLineArgs()
        ' IndexOf is compared with 0 because index 0 holds the executable path, so the switch
        ' counts only as a real argument.
        Dim isMyAppCmdIndex As Integer = Array.IndexOf(cmds, AppSettings.InitSwitch)

        ' With the switch present, no window is shown: the process ends with exit code 1 when
        ' setup succeeds and 0 when it fails.
        If isMyAppCmdIndex > 0 Then
            If InitializeEnvironment() Then
                Environment.Exit(1)
            Else
                Environment.Exit(0)
            End If
        End If

        f = New SplashForm()
        f.Show()

        ' A missing config file combined with a different registered executable path for 2016
        ' stops startup with a warning. The paths are lowercased so case alone never causes a
        ' mismatch.
        If Not ReportHelpers.ConfigFileExists() AndAlso AppHelpers.GetOfficeExecutablePath(2016).ToLower() <> System.Windows.Forms.Application.ExecutablePath.ToLower() Then
            AppHelpers.ShowMessage("現在、青色申告システムは別のフォルダで運用されています。" & Environment.NewLine & Environment.NewLine & "古いバージョンのアプリケーションが起動している可能性があります。", MessageBoxIcon.Exclamation)
        ElseIf Not AppHelpers.TryAcquireAppMutex(objMutex, 2016) Then
            '他のインスタンスが起動しているか
            AppHelpers.ShowMessage("システムは終了しました。", MessageBoxIcon.Exclamation)
        Else
            ' A failed argument check only shows a message; startup continues.
            If Not ValidateArguments(cmds) Then
                AppHelpers.ShowMessage("", MessageBoxIcon.Exclamation)
            End If

            If InitializeEnvironment() Then
                'アプリケーション・スレッドの例外ハンドラ
                AddHandler System.Windows.Forms.Application.ThreadException, AddressOf AppHelpers.HandleThreadException

                If ShowLogin(2016) Then
                    ' Short-circuit order means Activate runs only when the system is registered
                    ' and the stored licence info is not accepted. The splash is disposed only on
                    ' this path.
                    If Not ReportHelpers.IsRegistered(2016) OrElse ActivationChecker.IsLicensed(ActivationChecker.GetLicenseInfo()) OrElse ActivationChecker.Activate(f) Then
                        f.Dispose()
                        System.Windows.Forms.Application.Run(New MainForm5)
                    End If
                End If
            End If
        End If

        ' The mutex is released here, after whichever branch ran.
        AppHelpers.ReleaseAppMutex(objMutex)
    End Sub
#End Region

#Region "初期処理関数（メイン)"
    '********************************************************************************
    '*  機能：初期処理関数                                                          *
    '*  戻値：True  - 正常終了                                                      *
    '*      ：False - 異常終了                                                      *
    '********************************************************************************
    Public Function InitializeEnvironment() As Boolean
        Dim ret As Boolean = False
        Dim ex As Exception

        ' ret is never assigned in GetLastError, so ex is Nothing here and the relink step runs
        ' next.
        ex = GetLastError()
        If Not IsNothing(ex) Then
            AppHelpers.ShowMessage("" & ex.Message, MessageBoxIcon.Error)
        ElseIf Not Database2.RelinkTables() Then
            AppHelpers.ShowMessage("", MessageBoxIcon.Error)
        ElseIf Not Database2.OpenConnection() Then
            AppHelpers.ShowMessage("", MessageBoxIcon.Error)
        Else
            ' The connection is opened only to prove it can be, and is closed before the checks
            ' below open their own.
            Database2.CloseConnection()
            If CheckDatabaseVersion() Then
                CleanupWorkTables()
                ret = True
            End If
        End If

        Return ret
    End Function

    Public Function ValidateArguments(ByVal args As String()) As Boolean
        Dim ret As Boolean = True

        ' Index 0 is skipped; the first argument whose extension matches the Like pattern returns
        ' False.
        If args.Length > 1 Then
            Dim i As Integer
            For i = 1 To args.Length - 1
                If Path.GetExtension(args(i)) Like AppSettings.DataFileExtension & StringDecoder.Lookup("+") Then
                    ret = False
                    Exit For
                End If
            Next
        End If

        Return ret
    End Function

    Public Function ShowLogin(Optional ByVal nendo As Integer = 2016) As Boolean
        ' A null or missing value becomes an empty string, which skips the login dialog and
        ' returns True.
        Dim password As String = AppHelpers.ToStringOrDefault(Database2.ExecuteScalar(nendo, AppSettings.MainDbFileName, StringDecoder.Lookup("ピㆽ㋬㏾㓈"), "", ""), "")

        If password.Length <> 0 Then
            If nendo <> 2016 Then
                AppHelpers.ShowMessage(ReportHelpers.GetVersionLabel(nendo, False) & "", MessageBoxIcon.Information)
            End If

            Dim loginOk As Boolean
            Dim frmLogin As New LoginForm()
            frmLogin.Nendo = nendo
            frmLogin.Password = password
            frmLogin.ShowDialog()
            ' Logined is read before Dispose, while the form's state is still available.
            loginOk = frmLogin.Logined
            frmLogin.Dispose()

            If Not loginOk Then
                Return False
            End If
        End If

        Return True
    End Function

    Private Sub CleanupWorkTables()
        Dim schema As DataTable = Nothing
        Dim conn As New OleDbConnection(Database2.BuildConnectionString(2016, Nothing))

        Try
            conn.Open()
            schema = conn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, Nothing)

            Dim i As Integer
            For i = 0 To schema.Rows.Count - 1
                ' Column 2 of the OleDb Tables schema is TABLE_NAME.
                Dim tableName As String = schema.Rows(i).ItemArray(2).ToString()
                ' Length > 3 skips names that are only the prefix itself. For example, a
                ' three-character name is never passed to ExecuteSql.
                If tableName.Length > 3 AndAlso tableName.Substring(0, 3) = StringDecoder.Lookup("Tŉɞ") Then
                    Database2.ExecuteSql(tableName)
                End If
            Next
        Catch ex As Exception
            ' Errors are logged, not rethrown, so a cleanup failure never blocks startup. Finally
            ' still closes the connection.
            AppHelpers.LogException(ex)
        Finally
            If schema IsNot Nothing Then
                schema.Dispose()
            End If
            conn.Close()
            conn.Dispose()
        End Try
    End Sub

    Private Function CheckDatabaseVersion() As Boolean
        ' A missing or non-numeric year becomes 0 and fails the 2016 test.
        Dim dbYear As Integer = AppHelpers.ToIntegerOrDefault(Database2.ExecuteScalar(StringDecoder.Lookup("并徧"), StringDecoder.Lookup("ケㆼ㋂㏣擇崰"), ""), 0)

        If dbYear <> 2016 Then
            AppHelpers.ShowMessage("", MessageBoxIcon.Error)
            Return False
        End If

        Dim version As String = AppHelpers.ToStringOrDefault(Database2.ExecuteScalar(StringDecoder.Lookup("フㇸ㊻㏥㓲"), StringDecoder.Lookup("ケㆼ㋂㏣擇崰"), ""), "")

        ' A positive comparison result refuses the database.
        If AppHelpers.CompareVersionStrings(version, StringDecoder.Lookup("5ĵȬ̳")) > 0 Then
            AppHelpers.ShowMessage(CStr(2016) & "" & CStr(2017) & "" & version & StringDecoder.Lookup("（"), MessageBoxIcon.Exclamation)
            Return False
        End If

        Return True
    End Function
#End Region

#Region "エラーメッセージ表示"
    Public Function GetLastError() As Exception
        Dim ret As Exception = Nothing

        If IsNothing(ret) = True Then
            Return Nothing

        Else
            Return ret

        End If
    End Function

#End Region
End Module
