' A start-up choice form that offers new registration, data carryover, restore or cancel, and
' tells its caller through Registed whether one of them succeeded. New registration and restore
' first require activation, or a SelectionDialog2 result other than Cancel. Carryover runs
' MaintenanceForm and then reopens RegistrationForm2 until registration succeeds. Restore launches
' an external process and continues to environment set-up and login only if the database file's
' last write time changed.
Imports System.IO

Public Class MainForm6
    Inherits System.Windows.Forms.Form
#Region " Windows フォーム デザイナで生成されたコード "
    '-----------------------------------------------
    '初回登録フラグ
    '-----------------------------------------------
    Private mRegisted As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The caller reads this after the form closes to tell success from cancel.
    ''' </summary>
    Public ReadOnly Property Registed() As Boolean
        Get
            Return mRegisted
        End Get
    End Property

#End Region

#Region "画面初期化処理"
    Private Sub MainForm6_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FunctionStart()
    End Sub

    '------------------------------------------------
    '画面初期化処理
    '------------------------------------------------
    Private Sub FunctionStart()
        ' The title is rebuilt from empty on each load, and the current date is appended in year,
        ' month and day form.
        Me.Text = ""
        If True Then
            Me.Text = Me.Text + "#įȡ" + Now.ToString("  yyyy年M月d日")
        End If

        Me.Icon = ReportHelpers.GetAppIcon(False)
        ' With CancelButton set, Esc triggers btnCancel, the same action F12 triggers in KeyDown.
        Me.CancelButton = Me.btnCancel
    End Sub
#End Region
#Region "ファンクションキーの制御"
    '-----------------------------------------------------------------------------
    'ファンクションキーの制御  
    '-----------------------------------------------------------------------------
    Private Sub MainForm6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyVal As Keys = e.KeyCode

        Select Case KeyVal
            Case Keys.F12
                ' F12 goes through the cancel button's click, so it closes the form the same way;
                ' other keys are ignored.
                btnCancel.ClickMe()
            Case Else
        End Select
    End Sub
#End Region

    Private Sub btnAddnew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddnew.Click
        ' When a value exists for 2015, the user must confirm a warning whose default is No, and
        ' No returns early.
        If AppHelpers.GetOfficeRegistryValue(2015) <> "" Then
            If AppHelpers.ShowYesNoMessageDefaultNo(ReportHelpers.GetVersionLabel(2015, False) + "", MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        ' Without activation, SelectionDialog2 acts as a gate: only Cancel aborts, and any other
        ' result continues.
        If Not ActivationChecker.IsActivated(ActivationChecker.GetActivationCode()) Then
            Dim result As Windows.Forms.DialogResult
            With New SelectionDialog2
                result = .ShowDialog(Me)
                .Dispose()
            End With
            Select Case result
                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
            End Select
        End If

        ' The result is read before Dispose, and the form closes only on success, so the user can
        ' choose again otherwise.
        With New RegistrationForm2
            .ShowDialog(Me)
            If .Registed Then
                mRegisted = True
            End If
            .Dispose()
        End With

        If mRegisted Then
            Me.Close()
        End If
    End Sub

    Private Sub btnDataCarryover_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDataCarryover.Click
        '繰越し済かを調べる
        Dim d As Boolean
        ' The DataCarryover flag is set before the dialog is shown, and DataCarryovered reports
        ' whether a carryover happened; without one, nothing more runs.
        With New MaintenanceForm
            .DataCarryover = True
            .ShowDialog(Me)
            d = .DataCarryovered
            .Dispose()
        End With

        If Not d Then
            Exit Sub
        End If

        ' This loop exits only when registration succeeds; each refusal shows a warning and
        ' reopens the form.
        Do
            With New RegistrationForm2
                .ShowDialog(Me)
                If .Registed Then
                    mRegisted = True
                End If
                .Dispose()
            End With

            If mRegisted Then
                Me.Close()
                Exit Do
            End If

            Call AppHelpers.ShowMessage("繰越し前に一度登録を行ってください。", MessageBoxIcon.Warning)
        Loop

    End Sub

    Private Sub btnRestore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRestore.Click

        If Not ActivationChecker.IsActivated(ActivationChecker.GetActivationCode()) Then
            Dim result As Windows.Forms.DialogResult
            With New SelectionDialog2
                result = .ShowDialog(Me)
                .Dispose()
            End With
            Select Case result
                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
            End Select
        End If

        Dim dt月次 As DateTime
        Dim strArgs As String
        Dim strFolder As String
        Dim strFile As String
        Dim dt月次old As String

        ' The database file's last write time is taken before the launch so that a change made by
        ' the external process can be detected afterwards.
        strFolder = AppHelpers.GetOfficeInstallFolder(2016) + "]"
        strFile = AppSettings.DatabaseFileName
        dt月次 = Directory.GetLastWriteTime(strFolder + strFile)

        dt月次old = AppHelpers.GetOfficeInstallFolder(2016) + ""

        strArgs = "*Ŗȣ̳С" + 2016.ToString() + "" + "!" + "5ĵȬ̳" + "" + """ģ" + strFolder + "#" + "!" + strFile
        Call ProcessLauncherForm.LaunchProcess(dt月次old, strArgs)

        ' If the time equals the earlier value, the method returns and this form stays open.
        If dt月次 = Directory.GetLastWriteTime(strFolder + strFile) Then Exit Sub

        ' The flag is set and the form closed only when environment set-up and login both succeed;
        ' either failure ends the application.
        If Startup.InitializeEnvironment() Then
            If Startup.ShowLogin(2016) Then
                '正常終了
                mRegisted = True
                Me.Close()
            Else
                '異常終了
                Application.Exit()
            End If
        Else
            '異常終了
            Application.Exit()
            Exit Sub
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing here leaves mRegisted unchanged, so Registed reports False unless an earlier
        ' action succeeded.
        Me.Close()
    End Sub


End Class
