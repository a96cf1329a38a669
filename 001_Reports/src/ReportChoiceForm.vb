''' <summary>
''' A modal dialog that lets the caller choose between two output options for a continuous print
''' run. The caller must set Gensoku and Preview before showing it, because the Load handler reads
''' them once to fill the label texts and button captions. The two choice buttons (or F8/F9) set
''' SelectRQ and return OK. Cancel (F12 or Esc) closes the dialog without OK, so the caller should
''' read SelectRQ only after an OK result.
''' </summary>
Public Class ReportChoiceForm

    Public Property Gensoku() As Boolean
        Get
            Return mfGensoku
        End Get
        Set(ByVal Value As Boolean)
            mfGensoku = Value
        End Set
    End Property
    Private mfGensoku As Boolean = False

    Public Property Preview() As Boolean
        Get
            Return mfPreview
        End Get
        Set(ByVal Value As Boolean)
            mfPreview = Value
        End Set
    End Property
    Private mfPreview As Boolean = False

    ''' <summary>
    ''' Read-only to callers; only the two choice handlers change it, so it stays False if the
    ''' dialog is cancelled.
    ''' </summary>
    Public ReadOnly Property SelectRQ() As Boolean
        Get
            Return pSelectRQ
        End Get
    End Property
    Private pSelectRQ As Boolean = False

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' Runs after InitializeComponent, so the designer-created controls already exist when it
        ' is called.
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

#End Region

#Region "フォームロード"
    ''' <summary>
    ''' Load fires when the form is first shown, so later changes to Gensoku or Preview do not
    ''' update the texts.
    ''' </summary>
    Private Sub ReportChoiceForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'システムテキストの配置処理
        subSystemTextHaiti()
    End Sub
#End Region

#Region "キーダウン処理"
    ''' <summary>
    ''' Maps F8, F9 and F12 to the two choice buttons and the cancel button through ClickMe; every
    ''' other key is ignored.
    ''' </summary>
    Private Sub f988_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F8
                btnRequired.ClickMe()
            Case Keys.F9
                btnNotRequired.ClickMe()
            Case Keys.F12
                btnCancel.ClickMe()
        End Select


    End Sub
#End Region

    Private Sub btnNormal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRequired.Click
        ' Setting DialogResult on a modal form closes it and makes ShowDialog return OK, so the
        ' choice must be stored first.
        Me.pSelectRQ = True

        '正常終了
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnNotNormal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotRequired.Click
        Me.pSelectRQ = False

        '正常終了
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        '終了
        Me.Close()
    End Sub

#Region " システムテキストの配置処理 "
    Private Sub subSystemTextHaiti()

        '画面名称＋Windows名称を配置
        Me.Text = "連続出力対象選択"

        ' Fixed at 1, so the title always ends with a full-width dash and the current date,
        ' weekday and time.
        Dim intDateDisp As Integer = 1
        If intDateDisp <> 0 Then
            Me.Text = Me.Text & "－" & Now.ToString("yyyy年MM月dd日(ddd) HH:mm")
        End If

        '全機能共通
        AcceptButton = Nothing
        CancelButton = btnCancel

        ' The two branches differ only in lblReportN3, which is filled when Gensoku is True and
        ' left empty otherwise.
        If Gensoku = True Then
            lblReportR1.Text = "１．ヽ禿妞瘰偈揹"

            lblReportR2.Text = "２．行末の｢／｣は表示しない"
            lblReportR3.Text = ""

            lblReportN1.Text = "１．行末に｢／｣を表示する"
            lblReportN2.Text = "２．行末の｢／｣は表示しない"
            lblReportN3.Text = "２．行末の｢／｣は表示しない"
        Else
            lblReportR1.Text = "１．ヽ禿妞瘰偈揹"
            lblReportR2.Text = "２．行末の｢／｣は表示しない"
            lblReportR3.Text = ""
            lblReportN1.Text = "１．行末に｢／｣を表示する"
            lblReportN2.Text = "２．行末の｢／｣は表示しない"
            lblReportN3.Text = ""
        End If

        ' In preview mode the key hints in both captions become "(F1)"; Replace leaves a caption
        ' unchanged when its hint is not found.
        If Preview = True Then
            btnRequired.Text = btnRequired.Text.Replace("(F6)", "(F1)") '「(F6)」を「(F1)」に変換
            btnNotRequired.Text = btnNotRequired.Text.Replace("(F9)", "(F1)") '「(F9)」を「(F1)」に変換
        End If

    End Sub
#End Region

End Class
