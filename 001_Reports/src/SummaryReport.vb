' A data-bound report with five sections: report header, page header, detail, page footer and
' report footer. The constructor loads the stored layout and binds the sections, plus the Detail
' and ReportFooter controls, by index. At ReportStart it fills a DataSet through
' Database2.GetDataSet and binds the first table, so there is one Detail pass per row. Its binding
' and data steps match ListReport2, with page sections added.
Imports DataDynamics.ActiveReports     ' ActiveReportsライブラリ

Public Class SummaryReport
    Inherits DataDynamics.ActiveReports.ActiveReport

#Region " ActiveReports Designer で生成されたコード "

    Public Sub New()
        ' The base report must exist before BindSummaryControls loads the layout into it.
        MyBase.New()

        ' この呼び出しは、ActiveReports Designer で必要です。
        BindSummaryControls()
    End Sub

    ''' <summary>
    ''' The page header and page footer are bound as sections only; no control inside them is taken
    ''' into a field.
    ''' </summary>
    Private WithEvents ReportHeader As DataDynamics.ActiveReports.ReportHeader = Nothing
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing
    Private WithEvents ReportFooter As DataDynamics.ActiveReports.ReportFooter = Nothing
    Private TextBox3 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape9 As DataDynamics.ActiveReports.Shape = Nothing
    Private TextBox5 As DataDynamics.ActiveReports.TextBox = Nothing
    Private txt計 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape11 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape12 As DataDynamics.ActiveReports.Shape = Nothing
    Private Label4 As DataDynamics.ActiveReports.Label = Nothing
    Private Shape2 As DataDynamics.ActiveReports.Shape = Nothing
    Private TextBox33 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape3 As DataDynamics.ActiveReports.Shape = Nothing
#End Region

    ''' <summary>
    ''' The query runs on each start of this instance, before any section is formatted.
    ''' </summary>
    Private Sub ActiveReports_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' レポート表示開始前に発生するイベント
        ' データセット取得
        Dim sql As String = TextTransformer.TransformAndIntern(" ")       ' データセットを生成するSQL文
        ' If the set holds no table, Tables(0) throws and the report stops at start.
        Dim ds As DataSet = Database2.GetDataSet(sql)
        ' Binding the DataTable makes the report format Detail once per row, in the table's row
        ' order.
        Me.DataSource = ds.Tables(0)
    End Sub

    ''' <summary>
    ''' This is called from the constructor; every field it fills is Nothing until then.
    ''' </summary>
    Public Sub BindSummaryControls()
        Me.LoadLayout(Me.GetType, TextTransformer.TransformAndIntern(""))

        Me.ReportHeader = CType(Me.Sections(TextTransformer.TransformAndIntern("报憿摦眰")), DataDynamics.ActiveReports.ReportHeader)
        Me.PageHeader = CType(Me.Sections(TextTransformer.TransformAndIntern("页憿摦眰")), DataDynamics.ActiveReports.PageHeader)
        Me.Detail = CType(Me.Sections(TextTransformer.TransformAndIntern("娭䔨")), DataDynamics.ActiveReports.Detail)
        Me.PageFooter = CType(Me.Sections(TextTransformer.TransformAndIntern("页憿灵慯")), DataDynamics.ActiveReports.PageFooter)
        Me.ReportFooter = CType(Me.Sections(TextTransformer.TransformAndIntern("报憿灵慯")), DataDynamics.ActiveReports.ReportFooter)
        ' Detail indices 0 to 5 must match the control order in the layout's Detail section.
        Me.TextBox3 = CType(Me.Detail.Controls(0), DataDynamics.ActiveReports.TextBox)
        Me.Shape9 = CType(Me.Detail.Controls(1), DataDynamics.ActiveReports.Shape)
        Me.TextBox5 = CType(Me.Detail.Controls(2), DataDynamics.ActiveReports.TextBox)
        Me.txt計 = CType(Me.Detail.Controls(3), DataDynamics.ActiveReports.TextBox)
        Me.Shape11 = CType(Me.Detail.Controls(4), DataDynamics.ActiveReports.Shape)
        Me.Shape12 = CType(Me.Detail.Controls(5), DataDynamics.ActiveReports.Shape)
        ' ReportFooter has its own Controls collection, so its indices restart at 0.
        Me.Label4 = CType(Me.ReportFooter.Controls(0), DataDynamics.ActiveReports.Label)
        Me.Shape2 = CType(Me.ReportFooter.Controls(1), DataDynamics.ActiveReports.Shape)
        Me.TextBox33 = CType(Me.ReportFooter.Controls(2), DataDynamics.ActiveReports.TextBox)
        Me.Shape3 = CType(Me.ReportFooter.Controls(3), DataDynamics.ActiveReports.Shape)
    End Sub

End Class
