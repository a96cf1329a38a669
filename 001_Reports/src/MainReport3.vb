''' <summary>
''' A main ActiveReports report that loads its layout and binds two page-header text boxes and two
''' subreport controls. At report start it names the document and attaches a new DetailReport3 and a
''' new DataReport2, both built with ShowSubReports. Each time the Detail section is formatted, the
''' header boxes get a year label and the _footerText value.
''' </summary>
Public Class MainReport3
    Inherits DataDynamics.ActiveReports.ActiveReport

    Public Sub New()
        ' この呼び出しは、Active Report デザイナで必要です。
        BindControls()
        ' ActiveReport_Initialize の後の初期化タスクをここに記述.
    End Sub

    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    ''' <summary>
    ''' Read only when ReportStart builds the subreports, so it must be set before the report runs;
    ''' True by default.
    ''' </summary>
    Public ShowSubReports As Boolean = True
    Public ShowTotals As Boolean = False
    ''' <summary>
    ''' Copied into txtSHAIN on each Detail format; empty by default.
    ''' </summary>
    Public _footerText As String = String.Empty
    Public _headerNote As String = String.Empty
    Private txtYYMM As DataDynamics.ActiveReports.TextBox
    Private txtSHAIN As DataDynamics.ActiveReports.TextBox
    Private srp1 As DataDynamics.ActiveReports.SubReport
    Private srp2 As DataDynamics.ActiveReports.SubReport

#Region "ActiveReports デザイナで生成されたコード"
    Public Sub BindControls()
        Me.LoadLayout(Me.GetType, "dreamReports.aosinNogyoShinsei_Insu.rpx") '※.rpx は必ず追加
        '--- 生成されたコード
        PageHeader = Sections("PageHeader")
        Detail = Sections("Detail")
        PageFooter = Sections("PageFooter")
        txtYYMM = PageHeader.Controls(0)
        txtSHAIN = PageHeader.Controls(1)
        srp1 = Detail.Controls(0)
        srp2 = Detail.Controls(1)
    End Sub
#End Region

    Private Sub AosinNogyoInsuSheet_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Document.Name = "あおばねんきん保険料"

        ' New subreport instances are created on every run, so each keeps the flag value from
        ' start time.
        srp1.Report = New DetailReport3(ShowSubReports)
        srp2.Report = New DataReport2(ShowSubReports)
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim nendo As Integer
        Dim i As Integer
        i = 1
        If i <> 0 Then
            nendo = 2016
            txtYYMM.Text = "" & nendo.ToString() & "年分"
            txtSHAIN.Text = _footerText
        End If
    End Sub
End Class
