''' <summary>
''' Runs an external program and blocks the caller until it ends. LaunchProcess stores the file name
''' and arguments on a new instance, shows it modally, and disposes it once ShowDialog returns. The
''' form is shrunk to zero size at construction. On its first activation it starts the process with
''' shell execution off and a Windows error dialog parented to itself, then waits for the process's
''' Exited event. Either that exit or a failed start, which is logged, closes the form and ends the
''' modal wait.
''' </summary>
Public Class ProcessLauncherForm

    Private procFileName As String
    Private procArguments As String

    Public Sub New()
        InitializeComponent()
        InitializeComponent2()
    End Sub

    Public Shared Sub LaunchProcess(ByVal fileName As String, ByVal arguments As String)

        Dim frm As New ProcessLauncherForm

        frm.procFileName = fileName
        frm.procArguments = arguments
        '子画面を表示します
        frm.ShowDialog()

        '子画面が閉じられるまでは、次の行へ行きません！

        '子画面は閉じられていますが、変数にはインスタンスが残っているので、
        'Dispose()でインスタンスを消去します
        frm.Dispose()
        frm = Nothing

    End Sub
    Private Sub Form_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        ' Unhooked on the first call so that later activations, such as the dialog regaining
        ' focus, do not start the program a second time.
        RemoveHandler Activated, AddressOf Me.Form_Activated
        Dim myProcess As System.Diagnostics.Process
        Dim myProcessStartInfo As System.Diagnostics.ProcessStartInfo
        Try
            myProcessStartInfo = New System.Diagnostics.ProcessStartInfo()
            With myProcessStartInfo
                .FileName = procFileName
                .Arguments = procArguments
                'UseShellExecuteをTrueにするとErrorDialogとCreateNoWindowの
                '設定を無視されるので注意  
                .UseShellExecute = False
                'UseShellExecuteをTrueにしてexeファイルに関連付けられている
                '実際に起動するファイル名を取得する場合、ErrorDialogをFalseにし、
                'Windowsのエラー画面を表示しないようにする  
                '（同時にアプリケーションに定義されたエラー処理が動作する）
                .ErrorDialog = True
                .ErrorDialogParentHandle = Me.Handle
                'アプリケーションがコンソールアプリケーションの場合の  
                'コンソールを開くかどうか  
                .CreateNoWindow = False
            End With
            'アプリケーションを起動する
            myProcess = System.Diagnostics.Process.Start(myProcessStartInfo)
            'プロセスが終了した時にExited イベントを発生させるようにする
            myProcess.EnableRaisingEvents = True
            'Exitedイベントを発生させるオブジェクトを指定する(省略可能）
            myProcess.SynchronizingObject = Me
            'プロセス終了時のイベントハンドラの追加
            AddHandler myProcess.Exited, AddressOf Process_Exited

        Catch ex As Exception
            AppHelpers.LogException(ex)
            ' Closing here ends ShowDialog, so LaunchProcess still returns when the program could
            ' not be started.
            Me.Close()

        End Try
    End Sub

    Private Sub Process_Exited(ByVal sender As Object, ByVal e As System.EventArgs)

        Me.Close()

    End Sub

    Private Sub InitializeComponent2()

        Me.Size = New System.Drawing.Size(0, 0)

    End Sub
End Class
