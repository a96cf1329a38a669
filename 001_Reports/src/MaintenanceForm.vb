' Dialog that runs database maintenance jobs for the 2016 year and can carry data over from 2015.
' The backup, restore and clear handlers each start an external process whose argument string is
' built from decoded fragments, a data folder and AppSettings.DatabaseFileName. Restore and clear
' then reload the environment and login when needed. Carryover checks the activation state and
' then runs CarryOverData's chain of checks on the 2015 install. It then starts one more process
' and reports success through DataCarryovered. Setting DataCarryover before the form is shown
' makes Load run carryover without any user input.
Imports System.IO
Imports System.Threading

Partial Public Class MaintenanceForm

    ''' <summary>
    ''' DPI scaling must come after InitializeComponent so that the controls it adjusts already
    ''' exist.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        '初期化処理を InitializeComponent() 呼び出しの後で追加します。
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

    ''' <summary>繰越処理を行うならTrue</summary>
    Private m_DataCarryover As Boolean = False
    ''' <summary>繰越処理を行うならTrue</summary>
    Public Property DataCarryover() As Boolean
        Get
            ' Load reads this flag once, so it only has effect if it is set before the form is
            ' shown.
            Return m_DataCarryover
        End Get
        Set(ByVal Value As Boolean)
            Me.m_DataCarryover = Value
        End Set
    End Property
    ''' <summary>繰越されたかどうか</summary>
    Private m_DataCarryovered As Boolean = False
    ''' <summary>繰越されたかどうか</summary>
    Public ReadOnly Property DataCarryovered() As Boolean
        Get
            ' Cleared at the start of every carryover run and set only when the result file
            ' appears after the final process. Callers should read it after the dialog has closed.
            Return Me.m_DataCarryovered
        End Get
    End Property

#Region "〇〇〇イベント"
    ''' <summary>
    ''' When DataCarryover is set, the carryover handler runs inside Load and the form closes before
    ''' the user sees it.
    ''' </summary>
    Private Sub Frm_inpMente_FK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call InitializeScreen()

        If (Me.m_DataCarryover = True) Then    'データの繰り越し処理
            Call Me.btnDataCarryover_Click(sender, e)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' キーダウンイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Frm_inpMente_FK_KeyDown(ByVal sender As System.Object, _
                                        ByVal e As System.Windows.Forms.KeyEventArgs) _
                                                    Handles MyBase.KeyDown

        ' Only F12 is handled here. It is passed on to btnCancel through ClickMe.
        Select Case (e.KeyCode)
            Case Keys.F12
                Me.btnCancel.ClickMe()
        End Select

    End Sub

    ''' <summary>
    ''' The process is started from targetFld. Its argument holds the year as text ("2016"), then
    ''' the data folder and database file name joined by decoded separators.
    ''' </summary>
    Private Sub BackButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        Dim backupFld As String = AppHelpers.GetOfficeInstallFolder(2016) + StringDecoder.Decode("]")
        Dim backupFnm As String = AppSettings.DatabaseFileName
        Dim targetFld As String = AppHelpers.GetOfficeInstallFolder(2016) + StringDecoder.Decode("")
        Dim Query As String = StringDecoder.Decode("*ŗȣ̳С") + (2016).ToString() + StringDecoder.Decode("") + StringDecoder.Decode("!") + StringDecoder.Decode("5ĵȬ̳") + StringDecoder.Decode("") + StringDecoder.Decode("""ģ") + _
                                                backupFld + StringDecoder.Decode("#") + StringDecoder.Decode("!") + backupFnm

        Call ProcessLauncherForm.LaunchProcess(targetFld, Query)
        Me.Close()
    End Sub

    ''' <summary>
    ''' The database file's write time is taken before the external process runs and again
    ''' afterwards. Only a changed time leads to the environment and login being reloaded.
    ''' </summary>
    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        Dim BackupDate As System.DateTime
        Dim Fld As String
        Dim Fnm As String

        Fld = AppHelpers.GetOfficeInstallFolder(2016) + StringDecoder.Decode("]")
        Fnm = AppSettings.DatabaseFileName
        BackupDate = IO.Directory.GetLastWriteTime((Fld + Fnm))

        Dim targetFld As String = AppHelpers.GetOfficeInstallFolder(2016) + StringDecoder.Decode("")
        Dim Query As String = StringDecoder.Decode("*Ŗȣ̳С") + (2016).ToString() + StringDecoder.Decode("") + StringDecoder.Decode("!") + StringDecoder.Decode("5ĵȬ̳") + StringDecoder.Decode("") + StringDecoder.Decode("""ģ") + _
                                                Fld + StringDecoder.Decode("#") + StringDecoder.Decode("!") + Fnm

        Call ProcessLauncherForm.LaunchProcess(targetFld, Query)
        ' Close is called here, but the rest of the handler still runs afterwards.
        Me.Close()

        ' An equal write time means the process left the file untouched, so nothing needs
        ' reloading.
        If (BackupDate = IO.Directory.GetLastWriteTime((Fld + Fnm))) Then
            Exit Sub
        End If

        ' A failed reload ends the whole application rather than just this dialog.
        If (Startup.InitializeEnvironment() = False) Then
            Application.Exit()
            Exit Sub
        End If

        ' The user must log in again to the 2016 data. If the login is declined, the application
        ' exits.
        If (Startup.ShowLogin(2016) = False) Then
            Application.Exit()
        End If
    End Sub


    ''' <summary>
    ''' Both confirmations default to No. The first process starts right after the first Yes, so
    ''' declining the second prompt still leaves that process's work done.
    ''' </summary>
    Private Sub btnDataClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDataClear.Click
        If (AppHelpers.ShowYesNoMessageDefaultNo(StringDecoder.Decode("<dialog>
    <msg>通常は使用しない機能です。
使用してしまった場合は、バックアップコピーを復元してください。

初期化を行いますか？</msg>
</dialog>"), MessageBoxIcon.Information) = DialogResult.No) Then
            Exit Sub
        End If

        Dim tgtFld As String = AppHelpers.GetOfficeInstallFolder(2016) + StringDecoder.Decode("]")
        Dim tgtFnm As String = AppSettings.DatabaseFileName
        Dim orgFld As String = AppHelpers.GetOfficeInstallFolder(2016) + StringDecoder.Decode("")

        Dim Query As String = StringDecoder.Decode("*ŗȣ̳С") + (2016).ToString() + StringDecoder.Decode("") + StringDecoder.Decode("!") + StringDecoder.Decode("5ĵȬ̳") + StringDecoder.Decode("") + StringDecoder.Decode("""ģ") + _
                                                tgtFld + StringDecoder.Decode("#") + StringDecoder.Decode("!") + tgtFnm

        Call ProcessLauncherForm.LaunchProcess(orgFld, Query)

        '旧サブフォルダに移動された場合
        If (AppHelpers.ShowYesNoMessageDefaultNo(StringDecoder.Decode("<dialog>
    <msg>旧データが検出されました。移動を行いますか？
    </msg>
</dialog>"), MessageBoxIcon.Warning) = DialogResult.No) Then
            ' Leaving here skips Me.Close, so the dialog stays open.
            Exit Sub
        End If

        orgFld = AppHelpers.GetOfficeInstallFolder(2016) + StringDecoder.Decode("")
        ' This argument has the same shape as the first one, but its leading decoded fragment
        ' differs.
        Query = StringDecoder.Decode("*Ņȣ̳С") + (2016).ToString() + StringDecoder.Decode("") + StringDecoder.Decode("!") + StringDecoder.Decode("5ĵȬ̳") + StringDecoder.Decode("") + StringDecoder.Decode("""ģ") + _
                                                tgtFld + StringDecoder.Decode("#") + StringDecoder.Decode("!") + tgtFnm

        Call ProcessLauncherForm.LaunchProcess(orgFld, Query)

        ' A copy failure shows an error and still closes the form. A failed environment reload
        ' exits the application without closing it first.
        If (CopyOldData() = False) Then
            Call AppHelpers.ShowMessage(StringDecoder.Decode("トㇲ㊲㍢嘖戕唟㝣儶汑㩒㭺㱔㵝㸃"), MessageBoxIcon.Error)
        ElseIf (Startup.InitializeEnvironment() = False) Then
            Call Application.Exit()
            Exit Sub
        Else
            Call AppHelpers.ShowMessage(StringDecoder.Decode(""), MessageBoxIcon.Information)
        End If

        Me.Close()
    End Sub

    Private Sub btnDataCompact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDataCompact.Click
        ' The form stays open whether compaction succeeds or fails. Only a message reports the
        ' outcome.
        If (Database2.CompactDatabases()) Then
            Call AppHelpers.ShowMessage(StringDecoder.Decode(""), MessageBoxIcon.Information)
        Else
            Call AppHelpers.ShowMessage(StringDecoder.Decode("トㇲ㊲㍢挋镣唟㝣儶汑㩒㭺㱔㵝㸃"), MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub btnDataCarryover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDataCarryover.Click
        ' Clearing the flag first means an early exit at any check below reports no carryover.
        Me.m_DataCarryovered = False

        ' If activation is needed, Me.Owner must be set, or the Refresh call below throws. A
        ' declined or failed activation ends the handler with the form still open.
        If (ActivationChecker.IsActivated(ActivationChecker.GetActivationCode()) = False) Then
            If (ActivationChecker.Activate(Me) = False) Then
                Exit Sub
            End If
            Me.Owner.Refresh()
            Me.Refresh()
        End If

        ' CarryOverData has already shown its own warning when it returns False.
        If (CarryOverData() = False) Then
            Exit Sub
        End If

        Dim resultFile As String = AppHelpers.GetOfficeInstallFolder(2016) + StringDecoder.Decode("]") + AppSettings.CarryoverResultFileName
        ' The result file is deleted before the process runs, so its presence afterwards can only
        ' come from this run. File.Delete does not throw when the file is absent.
        File.Delete(resultFile)

        Dim sFld As String = AppHelpers.GetOfficeInstallFolder(2016) + StringDecoder.Decode("")
        ' The argument is the full database path wrapped in decoded delimiter fragments.
        Dim Query As String = StringDecoder.Decode("#") + AppHelpers.GetOfficeInstallFolder(2016) + StringDecoder.Decode("]") + AppSettings.DatabaseFileName + StringDecoder.Decode("#")
        Call ProcessLauncherForm.LaunchProcess(sFld, Query)

        ' The result file is the only success signal that is checked. It is removed again so the
        ' next run starts clean.
        If (File.Exists(resultFile)) Then
            Me.m_DataCarryovered = True
            File.Delete(resultFile)
        End If

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
#End Region

#Region "○○○関数"
    ''' <summary>
    ''' 画面初期処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitializeScreen()
        ' DebugTitle is fixed at 1, so the suffix and the current time, in a decoded format, are
        ' always added to the title.
        Me.Text = StringDecoder.Decode("ヂㇸ㊼碣瀇")
        Dim DebugTitle As Integer = 1                      'デバッグ時フォームタイトル確認用
        If (DebugTitle <> 0) Then
            Me.Text = Me.Text + StringDecoder.Decode("#įȡ") + DateAndTime.Now.ToString(StringDecoder.Decode(""))
        End If

        ' Escape triggers btnCancel, which closes the form.
        Me.CancelButton = Me.btnCancel

    End Sub
#End Region

#Region "△△△ファンクション"
    ''' <summary>
    ''' 旧データサブフォルダから現データフォルダへ移動
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CopyOldData() As Boolean

        ' Copies the backup database file over the current one in the same decoded data folder,
        ' overwriting it. Any exception is logged and turned into False.
        Try
            'ファイルをコピーする (上書き OK)
            System.IO.File.Copy(AppHelpers.GetOfficeInstallFolder(2016) + StringDecoder.Decode("]") + AppSettings.BackupDatabaseFileName, AppHelpers.GetOfficeInstallFolder(2016) + StringDecoder.Decode("]") + AppSettings.DatabaseFileName, True)
            Return True
        Catch ex As Exception
            '例外が発生した時の処理
            Call AppHelpers.LogException(ex)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' データの繰り越し
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CarryOverData() As Boolean
        ' Runs a fixed chain of checks against the 2015 install, and each failure warns and
        ' returns False. The chain is: registry value present, version comparison, mutex probe,
        ' flag in the old database, and old-year login. The last step is running the old
        ' executable.
        Dim VFXfileMutex As Mutex = Nothing
        Dim OldYear As Integer
        Dim RetVal As Integer
        Dim NewYear As Integer
        Dim p As Process
        Dim psi As ProcessStartInfo
        Dim Result As Boolean = False

        NewYear = 2016
        OldYear = 2015

        Dim VFXfile As String = AppHelpers.GetOfficeRegistryValue(OldYear)

        ' An empty registry value means no 2015 entry was found.
        If (VFXfile.Length = 0) Then
            Call AppHelpers.ShowMessage(CStr(OldYear) + StringDecoder.Decode("") + CStr(OldYear) + StringDecoder.Decode(""), MessageBoxIcon.Warning)
            Return Result
        End If

        ' Carryover is refused when the decoded reference version compares greater than the value
        ' read from the registry.
        If (AppHelpers.CompareVersionStrings(StringDecoder.Decode("5ĶȬ̱"), VFXfile) > 0) Then
            Call AppHelpers.ShowMessage(CStr(OldYear) + StringDecoder.Decode("") + CStr(NewYear) + StringDecoder.Decode(""), MessageBoxIcon.Warning)
            Return Result
        End If

        ' Acquiring the mutex is only a probe. It is released at once in both branches, so it is
        ' not held while the carryover runs.
        If (AppHelpers.TryAcquireAppMutex(VFXfileMutex, OldYear) = False) Then
            Call AppHelpers.ReleaseAppMutex(VFXfileMutex)
            Call AppHelpers.ShowMessage(CStr(OldYear) + StringDecoder.Decode("幹獄㉇墕豅䬥㙠㝟㠇उਉଏఋ") + CStr(OldYear) + StringDecoder.Decode(""), MessageBoxIcon.Warning)
            Return Result
        End If
        Call AppHelpers.ReleaseAppMutex(VFXfileMutex)

        ' The scalar result is read from the 2015 database and converted with a default of False.
        ' A null or unconvertible result therefore blocks carryover just like a stored False does.
        If (AppHelpers.ToBooleanOrDefault(Database2.ExecuteScalar(OldYear, AppSettings.DatabaseFileName, StringDecoder.Decode("尋偡㋖㏫㒱"), StringDecoder.Decode(""), StringDecoder.Decode("")), False) = False) Then
            Call AppHelpers.ShowMessage(CStr(OldYear) + StringDecoder.Decode("幣獞㉻㏲㓯㖤曔弡㡃罵餿㭙㲇㵬㹍㽶⁜↕∇ጉᐉᔏᘋ") + CStr(OldYear) + StringDecoder.Decode(""), MessageBoxIcon.Warning)
            Return Result
        End If

        If (Startup.ShowLogin(OldYear) = False) Then
            Return Result
        End If

        ' WaitForExit blocks the UI thread until the 2015 executable, started with
        ' AppSettings.InitSwitch, ends.
        psi = New ProcessStartInfo(AppHelpers.GetOfficeExecutablePath(OldYear), AppSettings.InitSwitch)
        p = System.Diagnostics.Process.Start(psi)
        p.WaitForExit()

        RetVal = p.ExitCode
        p.Close()

        ' Only exit code 1 counts as success. For example, exit code 0 shows the warning and
        ' returns False.
        If (RetVal = 1) Then
            Result = True
        Else
            Call AppHelpers.ShowMessage(StringDecoder.Decode(""), MessageBoxIcon.Warning)
        End If

        Return Result

    End Function

#End Region

End Class
