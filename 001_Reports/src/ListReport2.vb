' A list report that DetailReport2 creates as its subreport. The constructor binds the report
' header, detail and report footer sections, and their controls, by index from the stored layout.
' At ReportStart it gets a DataSet through Database2.GetDataSet and makes its first table the data
' source, so there is one detail pass per row of that table. The code here sets no control text.
Imports DataDynamics.ActiveReports     ' ActiveReportsライブラリ

Public Class ListReport2
    Inherits DataDynamics.ActiveReports.ActiveReport

#Region " ActiveReports Designer で生成されたコード "

    Public Sub New()
        ' The base report must exist before BindListControls loads the layout into it.
        MyBase.New()

        ' この呼び出しは、ActiveReports Designer で必要です。
        BindListControls()
    End Sub

    Private WithEvents ReportHeader As DataDynamics.ActiveReports.ReportHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents ReportFooter As DataDynamics.ActiveReports.ReportFooter = Nothing
    Private TextBox1 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape7 As DataDynamics.ActiveReports.Shape = Nothing
    Private TextBox7 As DataDynamics.ActiveReports.TextBox = Nothing
    Private txt計 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape5 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape6 As DataDynamics.ActiveReports.Shape = Nothing
    Private Label4 As DataDynamics.ActiveReports.Label = Nothing
    Private Shape9 As DataDynamics.ActiveReports.Shape = Nothing
    Private Textbox33 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape10 As DataDynamics.ActiveReports.Shape = Nothing
#End Region

    ''' <summary>
    ''' The query runs each time this instance starts, and DetailReport2 creates a new instance at
    ''' each of its own starts.
    ''' </summary>
    Private Sub ActiveReports_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' レポート表示開始前に発生するイベント
        ' データセット取得
        Dim sql As String = TextTransformer.TransformAndIntern(" ")       ' データセットを生成するSQL文
        ' If the returned set holds no table, Tables(0) throws and the report does not run.
        Dim ds As DataSet = Database2.GetDataSet(sql)
        ' Assigning a DataTable makes ActiveReports iterate its rows, formatting Detail once for
        ' each row.
        Me.DataSource = ds.Tables(0)
    End Sub

    ''' <summary>
    ''' This is called from the constructor, so the fields are filled before ReportStart uses the
    ''' report.
    ''' </summary>
    Public Sub BindListControls()
        Me.LoadLayout(Me.GetType, TextTransformer.TransformAndIntern(""))

        Me.ReportHeader = CType(Me.Sections(TextTransformer.TransformAndIntern("报憿摦眰")), DataDynamics.ActiveReports.ReportHeader)
        Me.Detail = CType(Me.Sections(TextTransformer.TransformAndIntern("娭䔨")), DataDynamics.ActiveReports.Detail)
        Me.ReportFooter = CType(Me.Sections(TextTransformer.TransformAndIntern("报憿灵慯")), DataDynamics.ActiveReports.ReportFooter)
        ' Detail indices 0 to 5 must match the control order in the Detail section of the layout.
        Me.TextBox1 = CType(Me.Detail.Controls(0), DataDynamics.ActiveReports.TextBox)
        Me.Shape7 = CType(Me.Detail.Controls(1), DataDynamics.ActiveReports.Shape)
        Me.TextBox7 = CType(Me.Detail.Controls(2), DataDynamics.ActiveReports.TextBox)
        Me.txt計 = CType(Me.Detail.Controls(3), DataDynamics.ActiveReports.TextBox)
        Me.Shape5 = CType(Me.Detail.Controls(4), DataDynamics.ActiveReports.Shape)
        Me.Shape6 = CType(Me.Detail.Controls(5), DataDynamics.ActiveReports.Shape)
        ' Footer indices restart at 0 because each section has its own Controls collection.
        Me.Label4 = CType(Me.ReportFooter.Controls(0), DataDynamics.ActiveReports.Label)
        Me.Shape9 = CType(Me.ReportFooter.Controls(1), DataDynamics.ActiveReports.Shape)
        Me.Textbox33 = CType(Me.ReportFooter.Controls(2), DataDynamics.ActiveReports.TextBox)
        Me.Shape10 = CType(Me.ReportFooter.Controls(3), DataDynamics.ActiveReports.Shape)
    End Sub

End Class
