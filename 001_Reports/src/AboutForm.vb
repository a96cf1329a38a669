''' <summary>
''' Fills in the support-period label and the link on Load, with the link target chosen by whether
''' ReportHelpers.IsRegistered(2016) holds. Clicking the link opens its text through Process.Start,
''' and F12 or Esc close the form through btnCancel.
''' </summary>
Public Class AboutForm

    Private Const gcstrSupportPeriod As String = ""
    Private Const C_YEAR_OF_SERVICE_LIMIT_WORD As String = ""

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Scaling runs after InitializeComponent so the controls it adjusts already exist.
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

    Private Sub frmVersion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Me.InitControls()
    End Sub

    '
    'キーを押した時のイベント
    '
    Private Sub frmVersion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                ' F12 is routed through btnCancel, so it closes the form the same way the button
                ' does.
                btnCancel.ClickMe()
        End Select
    End Sub

    Private Sub lblURL_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblURL.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        ' The label's own text is what the shell opens.
        Process.Start(lblURL.Text)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub InitControls()
        'ウィンドウタイトル
        Me.Text = "ワㇴ㊱㎳㓘㗸㛋柇倰"

        Dim supportLimit As String = CStr(2018) & gcstrSupportPeriod

        '保守サービス期限のテキストを初期化
        lblSupportLimit.Text = lblSupportLimit.Text.Replace(C_YEAR_OF_SERVICE_LIMIT_WORD, supportLimit)

        If ReportHelpers.IsRegistered(2016) Then
            lblURL.Text = AppConstants.WebPageForRegistered
        Else
            lblURL.Text = AppConstants.WebPageDefault
        End If


        ' Lets Esc trigger btnCancel as well.
        Me.CancelButton = btnCancel

    End Sub


End Class
