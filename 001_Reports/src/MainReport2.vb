' This report has the same structure as DetailReport2 but hosts MainListReport2. The constructor
' loads the stored layout and binds the page header, detail and page footer sections and their
' controls by position. The Detail section here has nine controls, with SubReport1 at index 8,
' where DetailReport2 has eleven. At ReportStart the document is named and the child report is
' attached. Each page header gets the 2016 heading and the company name from ReportHelpers.
Imports DataDynamics.ActiveReports     ' ActiveReportsライブラリ

Public Class MainReport2
    ' 縦帳票クラス

    Inherits DataDynamics.ActiveReports.ActiveReport

#Region " ActiveReports Designer で生成されたコード "

    Public Sub New()
        ' MyBase.New must finish before BindMainControls loads the layout into the base report.
        MyBase.New()

        ' この呼び出しは、ActiveReports Designer で必要です。
        BindMainControls()
    End Sub

    ''' <summary>
    ''' WithEvents on PageHeader is what lets PageHeader_Format attach after BindMainControls
    ''' assigns the section.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing
    ''' <summary>
    ''' Control fields are Nothing until BindMainControls assigns them.
    ''' </summary>
    Private txt財務表１ As DataDynamics.ActiveReports.TextBox = Nothing
    Private txt財務表２ As DataDynamics.ActiveReports.TextBox = Nothing
    Private TextBox3 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Label3 As DataDynamics.ActiveReports.Label = Nothing
    Private Label4 As DataDynamics.ActiveReports.Label = Nothing
    Private TextBox4 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Label1 As DataDynamics.ActiveReports.Label = Nothing
    Private Shape7 As DataDynamics.ActiveReports.Shape = Nothing
    Private Label5 As DataDynamics.ActiveReports.Label = Nothing
    Private Shape1 As DataDynamics.ActiveReports.Shape = Nothing
    Private Label7 As DataDynamics.ActiveReports.Label = Nothing
    Private Label8 As DataDynamics.ActiveReports.Label = Nothing
    Private Shape2 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape3 As DataDynamics.ActiveReports.Shape = Nothing
    Private SubReport1 As DataDynamics.ActiveReports.SubReport = Nothing
#End Region

#Region "ActiveReports Designer から生成されたコード"

    ''' <summary>
    ''' Designer のサポートに必要なメソッドです。
    ''' このメソッドの内容をコード エディタで変更しないでください。
    ''' </summary>
    Public Sub BindMainControls()
        ' All lookups below read from this loaded layout, so nothing may be bound before this
        ' call.
        Me.LoadLayout(Me.GetType, TextTransformer.TransformAndIntern(""))

        ' Section keys come from TextTransformer, and CType throws if a section found is of
        ' another type.
        Me.PageHeader = CType(Me.Sections(TextTransformer.TransformAndIntern("页憿摦眰")), DataDynamics.ActiveReports.PageHeader)
        Me.Detail = CType(Me.Sections(TextTransformer.TransformAndIntern("娭䔨")), DataDynamics.ActiveReports.Detail)
        Me.PageFooter = CType(Me.Sections(TextTransformer.TransformAndIntern("页憿灵慯")), DataDynamics.ActiveReports.PageFooter)
        ' Indices follow the control order in each section; moving controls in the designer
        ' changes what each index returns.
        Me.txt財務表１ = CType(Me.PageHeader.Controls(0), DataDynamics.ActiveReports.TextBox)
        Me.txt財務表２ = CType(Me.PageHeader.Controls(1), DataDynamics.ActiveReports.TextBox)
        Me.TextBox3 = CType(Me.PageHeader.Controls(2), DataDynamics.ActiveReports.TextBox)
        Me.Label3 = CType(Me.PageHeader.Controls(3), DataDynamics.ActiveReports.Label)
        Me.Label4 = CType(Me.PageHeader.Controls(4), DataDynamics.ActiveReports.Label)
        Me.TextBox4 = CType(Me.PageHeader.Controls(5), DataDynamics.ActiveReports.TextBox)
        ' This Detail has nine controls, so its indices differ from DetailReport2 after Label1:
        ' Shape7 is 1 here, not 2.
        Me.Label1 = CType(Me.Detail.Controls(0), DataDynamics.ActiveReports.Label)
        Me.Shape7 = CType(Me.Detail.Controls(1), DataDynamics.ActiveReports.Shape)
        Me.Label5 = CType(Me.Detail.Controls(2), DataDynamics.ActiveReports.Label)
        Me.Shape1 = CType(Me.Detail.Controls(3), DataDynamics.ActiveReports.Shape)
        Me.Label7 = CType(Me.Detail.Controls(4), DataDynamics.ActiveReports.Label)
        Me.Label8 = CType(Me.Detail.Controls(5), DataDynamics.ActiveReports.Label)
        Me.Shape2 = CType(Me.Detail.Controls(6), DataDynamics.ActiveReports.Shape)
        Me.Shape3 = CType(Me.Detail.Controls(7), DataDynamics.ActiveReports.Shape)
        ' SubReport1 is the last Detail control, at index 8; ReportStart assigns its child report.
        Me.SubReport1 = CType(Me.Detail.Controls(8), DataDynamics.ActiveReports.SubReport)
    End Sub

#End Region

    ''' <summary>
    ''' ReportStart runs before formatting begins, so the child report is set before Detail is
    ''' rendered.
    ''' </summary>
    Private Sub ActiveReports_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' レポート表示開始前に発生するイベント
        Me.Document.Name = TextTransformer.TransformAndIntern("攫價篓痯")
        ' サブレポートを設定する
        SubReport1.Report = New MainListReport2
    End Sub

    ''' <summary>
    ''' Format fires on every page header, so both boxes are refilled and LoadCompanyInfo is called
    ''' once per page.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        '見出し設定
        txt財務表１.Text = TextTransformer.TransformAndIntern(",") & (2016).ToString & TextTransformer.TransformAndIntern("幷匄Ȭ")

        '会社名
        Dim info As ReportHelpers.CompanyInfo = ReportHelpers.LoadCompanyInfo()
        ' The company name is reloaded per page, so each page shows whatever LoadCompanyInfo
        ' returns at that moment.
        TextBox4.Text = info.CompanyName.ToString

    End Sub

End Class
