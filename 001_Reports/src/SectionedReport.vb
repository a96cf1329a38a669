''' <summary>
''' Builds a report whose sections and controls come from a layout resource loaded in the
''' constructor, with fields bound to those sections by position. When the report starts, it names
''' the document and attaches two subreports, each given the owning form. Each time the page header
''' formats, it composes the title from helper-supplied era text plus a fixed string and shows the
''' current page number. LoadSections must run before any event fires, because the handlers use the
''' fields it sets.
''' </summary>
Public Class SectionedReport
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Owning form, handed to both subreports at report start; it is assigned after LoadSections,
    ''' which does not read it.
    ''' </summary>
    Private mainForm As MainForm

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents GroupHeader As DataDynamics.ActiveReports.GroupHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing
    Private lblTitle As DataDynamics.ActiveReports.Label = Nothing
    Private lblPageNumber As DataDynamics.ActiveReports.Label = Nothing
    Private lblHeader As DataDynamics.ActiveReports.Label = Nothing
    Private txtHeader As DataDynamics.ActiveReports.TextBox = Nothing
    Private pageBreak1 As DataDynamics.ActiveReports.PageBreak = Nothing
    Private subReport1 As DataDynamics.ActiveReports.SubReport = Nothing
    Private subReport2 As DataDynamics.ActiveReports.SubReport = Nothing

    Public Sub New(ByVal owner As MainForm)

        MyBase.New()

        LoadSections()

        mainForm = owner
    End Sub

    Public Sub LoadSections()
        ' The layout name is the type's full name, taken from the third character after its first
        ' underscore. For A_xyName, InStr gives 2 and Mid starts at 5, giving Name. With no
        ' underscore, InStr gives 0 and the first two characters are dropped.
        Me.LoadLayout(Me.GetType, Mid(Me.GetType.FullName, _
            InStr(Me.GetType.FullName, "_") + 3))

        Me.PageHeader = Me.Sections(DataDynamics.ActiveReports.SectionType.PageHeader)
        Me.GroupHeader = Me.Sections(DataDynamics.ActiveReports.SectionType.GroupHeader)
        Me.Detail = Me.Sections(DataDynamics.ActiveReports.SectionType.Detail)
        Me.GroupFooter1 = Me.Sections(DataDynamics.ActiveReports.SectionType.GroupFooter)
        Me.PageFooter = Me.Sections(DataDynamics.ActiveReports.SectionType.PageFooter)
        ' Controls are taken by index, so a layout with fewer or reordered controls breaks these
        ' assignments.
        Me.lblTitle = Me.PageHeader.Controls(0)
        Me.lblPageNumber = Me.PageHeader.Controls(1)
        Me.lblHeader = Me.PageHeader.Controls(2)
        Me.txtHeader = Me.PageHeader.Controls(3)
        Me.pageBreak1 = Me.GroupHeader.Controls(0)
        Me.subReport1 = Me.GroupHeader.Controls(1)
        Me.subReport2 = Me.GroupHeader.Controls(2)
    End Sub

    Private Sub SectionedReport_ReportStart(ByVal sender As Object, ByVal eArgs As System.EventArgs) _
        Handles MyBase.ReportStart
        Document.Name = "A蓈안"
        ' Fresh subreport instances are created on every report start.
        subReport1.Report = New SummaryReport2(mainForm)
        subReport2.Report = New PageReport2(mainForm)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal eArgs As System.EventArgs) _
        Handles PageHeader.Format

        ' The title is reassigned rather than appended first, so text does not pile up across
        ' pages.
        lblTitle.Text = AppHelpers.GetJapaneseEraName(2016)
        Dim showYear As Integer = 1
        If showYear <> 0 Then
            lblTitle.Text &= AppHelpers.GetJapaneseEraYear(2016)
        Else
            lblTitle.Text &= "년"
        End If
        lblTitle.Text &= "대외감사현황 사업보고서 제출대상법인 주식 소유현황표"
        ' Read during header formatting, so each page shows its own number.
        lblPageNumber.Value = Me.PageNumber
    End Sub

End Class
