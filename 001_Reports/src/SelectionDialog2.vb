''' <summary>
''' A modal dialog that offers two choices and a cancel path. Loading sets the title, icon and
''' cancel button. One choice returns OK only when ActivationChecker.TryActivate succeeds. The other
''' returns OK only after the user confirms that no report will be made. F12, Esc and the cancel
''' button close the dialog without OK.
''' </summary>
Public Class SelectionDialog2

#Region "コンストラクタ"

    Public Sub New()
        ' DPI scaling runs after InitializeComponent so that it acts on the controls the designer
        ' created.
        MyBase.New()

        'この呼び出しはデザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

#End Region

#Region "フォームロード"

    Private Sub SelectionDialog2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fo_init()   '画面の初期化
    End Sub

#End Region

#Region "キーダウン"

    Private Sub SelectionDialog2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                ' F12 goes through the cancel button so that it closes the dialog the same way a
                ' click does.
                btnCancel.ClickMe()
        End Select
    End Sub

#End Region

#Region "明細表ボタンクリック"

    Private Sub btnSeihin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSeihin.Click
        If ActivationChecker.TryActivate(Me) Then
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

#End Region

#Region "集計表ボタンクリック"

    Private Sub btnTaiken_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTaiken.Click
        ' Answering No leaves the dialog open, with no result set.
        If AppHelpers.ShowYesNoMessageDefaultNo("帳票は作成されません", MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        ' Setting DialogResult on a modal form hides it and returns OK to ShowDialog.
        Me.DialogResult = DialogResult.OK
    End Sub

#End Region

#Region "キャンセルボタンクリック"

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing a modal form without setting a result makes ShowDialog return Cancel.
        Me.Close()
    End Sub

#End Region

#Region "画面の初期化を行う"

    ''' <summary>
    ''' 画面の初期化を行う
    ''' </summary>
    Private Sub fo_init()
        Dim li_Row As Integer
        Me.Text = "資料指定"
        li_Row = 1
        If li_Row <> 0 Then
            Me.Text = Me.Text & "#" & Now.ToString("")
        End If
        Me.Icon = ReportHelpers.GetAppIcon(False)

        ' Registering btnCancel as CancelButton makes the Esc key click it as well.
        Me.CancelButton = btnCancel

    End Sub
#End Region
End Class
