''' <summary>
''' 消費税計算表の選択：簡易課税（MainForm）か一般課税（MainForm2）かを選ばせ、SelectForm で返す
''' </summary>
Public Class SelectionDialog

#Region "コンストラクタ"

    ''' <summary>
    ''' ScaleFormForDpi runs after InitializeComponent so that the controls it adjusts already
    ''' exist.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しはデザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

#End Region

    ''' <summary>選んだ計算表（OK で閉じたときだけ設定される）</summary>
    Public ReadOnly Property SelectForm() As Form
        Get
            Return mSelectForm
        End Get
    End Property
    ''' <summary>
    ''' Stays Nothing unless btnSimple or btnGeneral was clicked. Each click creates a new form that
    ''' has not yet been shown.
    ''' </summary>
    Private mSelectForm As Form = Nothing

#Region "フォームロード"

    Private Sub SelectionDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = ReportHelpers.GetAppIcon(False)
        ' Lets Esc click btnCancel, as F12 does in KeyDown.
        Me.CancelButton = btnCancel
    End Sub

#End Region

#Region "キーダウン"

    Private Sub SelectionDialog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                btnCancel.ClickMe()
        End Select
    End Sub

#End Region

#Region "ボタンクリック"

    Private Sub btnSimple_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSimple.Click
        mSelectForm = New MainForm()
        ' Setting DialogResult to OK closes a dialog shown with ShowDialog and returns OK to the
        ' caller.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnGeneral_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGeneral.Click
        mSelectForm = New MainForm2()
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing without setting a result makes ShowDialog return Cancel, and SelectForm keeps
        ' its current value.
        Me.Close()
    End Sub

#End Region

End Class
