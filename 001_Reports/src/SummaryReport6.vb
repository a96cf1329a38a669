''' <summary>
''' Builds a composite report whose page header shows an era name and year plus the page number, and
''' whose group header holds three subreports and two page breaks. The constructor stores the main
''' form, InitializeControls binds sections and controls from the saved layout, and ReportStart
''' creates each subreport with that form.
''' </summary>
Public Class SummaryReport6
    Inherits DataDynamics.ActiveReports.ActiveReport
    '
    Private MainForm As MainForm2
#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' The form is stored after InitializeControls, because only ReportStart reads it, to hand it
    ''' to each subreport.
    ''' </summary>
    Public Sub New(ByVal MainForm As MainForm2)
        MyBase.New()

        'この呼び出しは DataDynamics.ActiveReports.ActiveReport のデザイナで必要です。
        '
        InitializeControls()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.MainForm = MainForm

    End Sub
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents GroupHeader As DataDynamics.ActiveReports.GroupHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing
    Private Label1 As DataDynamics.ActiveReports.Label = Nothing
    Private Label2 As DataDynamics.ActiveReports.Label = Nothing
    Private Label3 As DataDynamics.ActiveReports.Label = Nothing
    Private TextBox1 As DataDynamics.ActiveReports.TextBox = Nothing
    Private PageBreak1 As DataDynamics.ActiveReports.PageBreak = Nothing
    Private SubReport1 As DataDynamics.ActiveReports.SubReport = Nothing
    Private SubReport2 As DataDynamics.ActiveReports.SubReport = Nothing
    Private PageBreak2 As DataDynamics.ActiveReports.PageBreak = Nothing
    Private SubReport3 As DataDynamics.ActiveReports.SubReport = Nothing
    'メモ: 以下のプロシージャは Data Dynamics ActiveReports で必要です。
    'Windows フォーム デザイナを使って変更できます。  
    'コード エディタを使って変更しないでください。
    Public Sub InitializeControls()
        Me.LoadLayout(Me.GetType, "")

        PageHeader = Sections("")
        GroupHeader = Sections("")
        Detail = Sections("")
        GroupFooter1 = Sections("")
        PageFooter = Sections("")

        ' Controls are fetched by index and cast with DirectCast, so the control order in the
        ' saved layout must match these positions; reordering them in the designer makes a cast
        ' throw or binds the wrong control.
        Label1 = DirectCast(PageHeader.Controls(0), DataDynamics.ActiveReports.Label)
        Label2 = DirectCast(PageHeader.Controls(1), DataDynamics.ActiveReports.Label)
        Label3 = DirectCast(PageHeader.Controls(2), DataDynamics.ActiveReports.Label)
        TextBox1 = DirectCast(PageHeader.Controls(3), DataDynamics.ActiveReports.TextBox)
        PageBreak1 = DirectCast(GroupHeader.Controls(0), DataDynamics.ActiveReports.PageBreak)
        SubReport1 = DirectCast(GroupHeader.Controls(1), DataDynamics.ActiveReports.SubReport)
        SubReport2 = DirectCast(GroupHeader.Controls(2), DataDynamics.ActiveReports.SubReport)
        PageBreak2 = DirectCast(GroupHeader.Controls(3), DataDynamics.ActiveReports.PageBreak)
        SubReport3 = DirectCast(GroupHeader.Controls(4), DataDynamics.ActiveReports.SubReport)

    End Sub
#End Region
    ''' <summary>
    ''' Runs as the report starts, so all three subreports are attached before the group header is
    ''' rendered.
    ''' </summary>
    Private Sub ActiveReport_ReportStart(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles MyBase.ReportStart

        Document.Name = ""
        SubReport1.Report = New SummaryReport5(MainForm)

        SubReport2.Report = New ReportLayout3(MainForm)
        SubReport3.Report = New SummaryReport4(MainForm)

    End Sub
    ''' <summary>
    ''' Runs for each page header, so the text is rebuilt from scratch every page and Label2 shows
    ''' that page's number, such as 3 on the third page.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As System.Object, ByVal eArgs As System.EventArgs) Handles PageHeader.Format
        Label1.Text = AppHelpers.GetJapaneseEraName(2016)

        ' No is fixed at 1, so Case Else runs and the era year for 2016 is appended after the era
        ' name.
        Dim No As Integer = 1
        Select Case No
            Case 0
                Label1.Text &= ""
            Case Else
                Label1.Text &= CStr(AppHelpers.GetJapaneseEraYear(2016))
        End Select

        Label1.Text &= ""
        Label2.Value = Me.PageNumber

    End Sub

End Class
