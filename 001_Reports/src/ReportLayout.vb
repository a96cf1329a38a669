' Builds a report whose page header, detail and footer sections and their controls come from an
' embedded layout resource rather than from designer code. The constructor loads that layout and
' binds each field to a section or control by name or by index. When the report starts, it names
' the output document and attaches a new SummaryReport to the detail's subreport. Each time the
' page header is formatted, it writes an era-based year label and the company name into header
' text boxes.
Option Strict Off
Option Explicit On
Public Class ReportLayout
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' BindControls runs here, so every field is set before the ReportStart and Format handlers
    ''' touch it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        BindControls()
    End Sub

    ''' <summary>
    ''' WithEvents is required on the section fields so the Handles PageHeader.Format clause can
    ''' attach to the section loaded from the layout.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing
    Private TextBox6 As DataDynamics.ActiveReports.TextBox = Nothing
    Private TextBox7 As DataDynamics.ActiveReports.TextBox = Nothing
    Private TextBox8 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Label22 As DataDynamics.ActiveReports.Label = Nothing
    Private Label23 As DataDynamics.ActiveReports.Label = Nothing
    Private TextBox9 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Label24 As DataDynamics.ActiveReports.Label = Nothing
    Private Label25 As DataDynamics.ActiveReports.Label = Nothing
    Private Label26 As DataDynamics.ActiveReports.Label = Nothing
    Private Shape7 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape8 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape9 As DataDynamics.ActiveReports.Shape = Nothing
    Private SubReport1 As DataDynamics.ActiveReports.SubReport = Nothing

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Public Sub BindControls()
        ' The layout must contain sections named PageHeader, Detail and PageFooter, or the casts
        ' below get Nothing.
        LoadLayout(Me.GetType, "PelroRa.rp_Nougyou_Seisan_16_02.rpx")
        Me.PageHeader = CType(Me.Sections("PageHeader"), DataDynamics.ActiveReports.PageHeader)
        Me.Detail = CType(Me.Sections("Detail"), DataDynamics.ActiveReports.Detail)
        Me.PageFooter = CType(Me.Sections("PageFooter"), DataDynamics.ActiveReports.PageFooter)
        ' Controls are picked by position, so reordering controls in the layout makes a cast fail
        ' or binds a field to the wrong control.
        Me.TextBox6 = CType(Me.PageHeader.Controls(0), DataDynamics.ActiveReports.TextBox)
        Me.TextBox7 = CType(Me.PageHeader.Controls(1), DataDynamics.ActiveReports.TextBox)
        Me.TextBox8 = CType(Me.PageHeader.Controls(2), DataDynamics.ActiveReports.TextBox)
        Me.Label22 = CType(Me.PageHeader.Controls(3), DataDynamics.ActiveReports.Label)
        Me.Label23 = CType(Me.PageHeader.Controls(4), DataDynamics.ActiveReports.Label)
        Me.TextBox9 = CType(Me.PageHeader.Controls(5), DataDynamics.ActiveReports.TextBox)
        Me.Label24 = CType(Me.Detail.Controls(0), DataDynamics.ActiveReports.Label)
        Me.Label25 = CType(Me.Detail.Controls(1), DataDynamics.ActiveReports.Label)
        Me.Label26 = CType(Me.Detail.Controls(2), DataDynamics.ActiveReports.Label)
        Me.Shape7 = CType(Me.Detail.Controls(3), DataDynamics.ActiveReports.Shape)
        Me.Shape8 = CType(Me.Detail.Controls(4), DataDynamics.ActiveReports.Shape)
        Me.Shape9 = CType(Me.Detail.Controls(5), DataDynamics.ActiveReports.Shape)
        Me.SubReport1 = CType(Me.Detail.Controls(6), DataDynamics.ActiveReports.SubReport)
    End Sub

    ''' <summary>
    ''' The subreport gets its report here, before any detail section is rendered.
    ''' </summary>
    Private Sub rp_NōrinSeisanhyō_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        Me.Document.Name = "農林漁業メインレポート"
        Me.SubReport1.Report = New SummaryReport
    End Sub

    ''' <summary>
    ''' This runs on every page header, so the company information is loaded again for each page.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        Dim holiday As Integer = 1
        If holiday <> 0 Then
            ' The label joins the era name, the era year and the suffix 年, all computed for the
            ' year 2016.
            Me.TextBox6.Text = AppHelpers.GetJapaneseEraName(2016) & AppHelpers.GetJapaneseEraYear(2016) & "年"
            Me.TextBox9.Text = ReportHelpers.LoadCompanyInfo().CompanyName.ToString()
        End If
    End Sub

End Class
