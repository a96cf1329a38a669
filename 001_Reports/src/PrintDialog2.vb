' Lets the user choose any of four ledger report sections and builds a LedgerReport from those
' choices, then either previews it in a viewer window or prints it directly. Load sets the
' defaults through InitForm, and F8 and F12 call ClickMe on the print and cancel buttons. The
' print handler opens a DialogLauncher connection around the report run and closes it on success
' and on failure.
Option Strict On
Option Explicit On 

Public Class PrintDialog2

    Public Sub New()
        MyBase.New()

        'Windows フォーム デザイナーに必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
        AppHelpers.ScaleFormForDpi(Me)

    End Sub

    Private Sub PrintDialog2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '初期フォーカス設定 
        Call InitForm()

    End Sub

    Private Sub PrintDialog2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F8
                btnPrint.ClickMe()
            Case Keys.F12
                btnCancel.ClickMe()
        End Select
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        '未選択チェック
        If chkPrint01.Checked = False _
        And chkPrint02.Checked = False _
        And chkPrint03.Checked = False _
        And chkPrint04.Checked = False Then
            ' With all four boxes unchecked no report is built; the user is warned and focus
            ' returns to the first box.
            AppHelpers.ShowMessage("チェックボックスのいずれかにチェックしてください", MessageBoxIcon.Warning)
            chkPrint01.Focus()
            Exit Sub
        End If

        With Me
            Dim gm As DialogLauncher = New DialogLauncher
            Try
                '受け渡しパラメータの設定
                gm.OpenConn()
                Dim prt As LedgerReport = New LedgerReport()

                'レポート作成実行　パラメータでレポートを選択する
                prt.Sisan = chkPrint01.Checked
                prt.Fusai = chkPrint02.Checked
                prt.IncludeIncome = chkPrint03.Checked
                prt.Sisyutu = chkPrint04.Checked

                ' Run comes after all four flags are set, because the flags choose which sections
                ' the report contains.
                prt.Run()

                '帳票出力の指定
                Dim frm As New ReportViewerForm
                frm.ReportClassName = "cz"
                frm.Report = prt
                frm.Text = "帳票"
                frm.rptViewer.Document = prt.Document
                frm.rptViewer.ReportViewer.Zoom = -1       '最大ページ表示

                'フォーム名称にタイムスタンプを付与する場合
                If (True) Then
                    frm.Text = frm.Text & " - " & Now.ToString("")
                End If

                ' The connection is closed once the report has run, before the viewer is shown or
                ' printing starts.
                gm.CloseConn()

                '印刷プレビュー
                If chkPreview.Checked = True Then
                    frm.Show()
                ElseIf frm.PrintReport(Me) Then '印刷
                    Me.Close()
                End If

            Catch ex As Exception
                ' Any exception also closes the connection, including one thrown by OpenConn
                ' itself.
                gm.CloseConn()
                AppHelpers.ShowMessage(ex.Message, MessageBoxIcon.Error)
            End Try
        End With

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub InitForm()

        Me.Text = "印刷選択"

        '画面タイトルにタイムスタンプを付与する場合
        If (True) Then
            Me.Text = Me.Text & " - " & Now.ToString("")
        End If

        'チェックボックスにフォーカス 
        chkPrint01.Select()

        'チェックボックスにデフォルトでチェックを入れておく。
        chkPrint01.Checked = True
        chkPrint02.Checked = True
        chkPrint03.Checked = True
        chkPrint04.Checked = True

        'プレビュー
        chkPreview.Checked = True

        ' These let Enter run the print handler and Escape run cancel.
        Me.AcceptButton = btnPrint
        Me.CancelButton = btnCancel

    End Sub

End Class
