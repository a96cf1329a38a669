' Lets the user choose up to four reports with check boxes, combines the chosen ones into one
' document, and then previews or prints it. Load calls InitForm, which checks every box, including
' preview. F8 and F12 go to the print and cancel buttons, which Enter and Esc also reach. The
' print handler first requires at least one checked report, then calls cPrnt.SetTaisyoKuriki
' before building any report. It runs the combined document and closes the database link on both
' the success and the error path.
Option Strict Off
Option Explicit On

Partial Public Class PrintOptionsForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent runs first so that the controls exist when the form is handed to
    ''' AppHelpers.ScaleFormForDpi.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

#Region "プロパティー"

    '//---------------------------------------------------------------------------------
    '// <概　要>  フォームの読込処理
    '// <戻り値>  
    '// <備　考>  
    '//---------------------------------------------------------------------------------
    Private Sub PrintOptionsForm3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '// フォームの初期化

        Call Me.InitForm()
    End Sub


    '//---------------------------------------------------------------------
    '// <概　要>	[ｷｰ押した時処理]
    '// <備　考>	
    '//---------------------------------------------------------------------
    Private Sub PrintOptionsForm3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Only F8 and F12 are handled and every other key is ignored; both call the buttons'
        ' ClickMe, so this handler holds no print or close logic of its own.
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.F8   '// 印刷
                btnPrint.ClickMe()

            Case System.Windows.Forms.Keys.F12  '// 戻る
                btnCancel.ClickMe()

        End Select
    End Sub

#End Region

#Region "ボタンイベント"
    '//-----------------------------------------------------------------------------------
    '// 印刷ボタンクリック時に発生
    '//-----------------------------------------------------------------------------------
    Private Sub btnPrint_ClickEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.ClickEvent

        ' Each variable stays Nothing unless its box is checked, so the array built below keeps
        ' Nothing in the slot of every unchecked report.
        Dim r01 As DetailReport2
        Dim r02 As ReportLayout
        Dim r03 As MainReport
        Dim r04 As MainReport2

        '// 存在チェック
        If _
        chkPrint01.Checked = False And _
        chkPrint02.Checked = False And _
        chkPrint03.Checked = False And _
        chkPrint04.Checked = False Then

            ' This returns before the DialogLauncher is created, so no database work starts when
            ' nothing is selected.
            AppHelpers.ShowMessage("出力を指定して下さい", MessageBoxIcon.Warning)
            chkPrint01.Focus()
            Return
        End If

        Dim cPrnt As New DialogLauncher
        Dim rep As ReportDocument2
        Dim frmBSPreview As ReportViewerForm

        ' Any exception from SetTaisyoKuriki, report creation, Run or the viewer jumps to Catch,
        ' which closes the database link and shows the message.
        Try
            '// 集計書込み
            Call cPrnt.SetTaisyoKuriki()

            '// 帳票インスタンスの生成
            If chkPrint01.Checked = True Then r01 = New DetailReport2
            If chkPrint02.Checked = True Then r02 = New ReportLayout
            If chkPrint03.Checked = True Then r03 = New MainReport
            If chkPrint04.Checked = True Then r04 = New MainReport2

            rep = New ReportDocument2
            rep.Document.Name = "農業所・人事給与"

            ' The slot order is fixed as r01, r02, r03, r04, whichever boxes are checked.
            rep.Reports = New DataDynamics.ActiveReports.ActiveReport() { _
                                                                    r01, _
                                                                    r02, _
                                                                    r03, _
                                                                    r04}

            ' Margins are given in centimetres and converted to inches: 2.54 cm becomes 1 inch on
            ' the left, and 1.5 cm becomes about 0.59 inch on the other sides.
            rep.PageSettings.Margins.Top = DataDynamics.ActiveReports.ActiveReport.CmToInch(1.5F)
            rep.PageSettings.Margins.Bottom = DataDynamics.ActiveReports.ActiveReport.CmToInch(1.5F)
            rep.PageSettings.Margins.Left = DataDynamics.ActiveReports.ActiveReport.CmToInch(2.54F)
            rep.PageSettings.Margins.Right = DataDynamics.ActiveReports.ActiveReport.CmToInch(1.5F)
            '// 印刷の向き指定
            rep.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait
            ' Run builds the pages before rep.Document is handed to the viewer below.
            Call rep.Run()

            frmBSPreview = New ReportViewerForm
            frmBSPreview.ReportClassName = ""
            frmBSPreview.Report = rep
            frmBSPreview.Text = "農業所・人事給与"
            frmBSPreview.rptViewer.Document = rep.Document
            frmBSPreview.rptViewer.ReportViewer.Zoom = -1

            '// データベース切断
            cPrnt.CloseDB()

            ' With preview checked, the viewer opens modelessly and this form stays open;
            ' otherwise the form closes only when PrintReport returns True.
            If chkPreview.Checked = True Then
                frmBSPreview.Show()
            Else
                If frmBSPreview.PrintReport(Me) = True Then
                    Me.Close()
                End If
            End If
            ' Activate is reached on both branches, even after Me.Close in the print path.
            frmBSPreview.Activate()

        Catch exp As Exception
            '// データベース切断
            cPrnt.CloseDB()
            '// エラーメッセージ
            AppHelpers.ShowMessage(exp.Message, MessageBoxIcon.Error)
        End Try

    End Sub
    '//-----------------------------------------------------------------------------------
    '// キャンセルボタンクリック時に発生
    '//-----------------------------------------------------------------------------------
    Private Sub btnCancel_ClickEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.ClickEvent

        Me.Close()

    End Sub
#End Region

#Region "フォームメソッド"
    '//---------------------------------------------------------------------
    '// フォームの初期化
    '//---------------------------------------------------------------------
    Private Sub InitForm()
        Me.Text = "人事給与範囲指定"
        Me.Text = Me.Text & "" & Now.ToString("")

        ' By default all four reports and preview are selected.
        Call chkPrint01.Select()
        chkPrint01.Checked = True
        chkPrint02.Checked = True
        chkPrint03.Checked = True
        chkPrint04.Checked = True
        chkPreview.Checked = True

        ' Enter triggers print and Esc triggers cancel through the form's accept and cancel
        ' buttons.
        Me.AcceptButton = btnPrint
        Me.CancelButton = btnCancel
    End Sub
#End Region

End Class
