''' <summary>
''' Renders a multi-section ActiveReports report whose layout is loaded from a resource tied to this
''' type. Section fields are then looked up by name and control fields by position index. The
''' constructor runs InitializeComponent before storing the main form, which is only read later when
''' ReportStart attaches three subreports to the group header, each built with that form. Each page
''' header format writes a title from the era name and era year of 2016, then the current page
''' number.
''' </summary>
Public Class LayoutReport
    Inherits DataDynamics.ActiveReports.ActiveReport

#Region "プロパティ"
    '----- ページヘッダー -----
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing

    '----- グループヘッダー -----
    Private WithEvents GroupHeader As _
        DataDynamics.ActiveReports.GroupHeader = Nothing

    '----- 明細部 -----
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing

    '----- グループフッター -----
    Private WithEvents GroupFooter1 As _
        DataDynamics.ActiveReports.GroupFooter = Nothing

    '----- ページフッター -----
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing
#End Region

    Private frmMain As MainForm

    '----- ラベル -----
    Private lblTitle As DataDynamics.ActiveReports.Label = Nothing
    ''' <summary>
    ''' Page header controls are bound by index 0 to 3 in InitializeComponent, so reordering the
    ''' layout's controls breaks these casts.
    ''' </summary>
    Private lblPage As DataDynamics.ActiveReports.Label = Nothing
    Private lblDate As DataDynamics.ActiveReports.Label = Nothing

    '----- テキストボックス -----
    Private txtPage As DataDynamics.ActiveReports.TextBox = Nothing

    '----- ページブレーク -----
    Private pb1 As DataDynamics.ActiveReports.PageBreak = Nothing

    '----- サブレポート -----
    Private svs1 As DataDynamics.ActiveReports.SubReport = Nothing
    Private svs2 As DataDynamics.ActiveReports.SubReport = Nothing

    '----- ページブレーク -----
    Private pb3 As DataDynamics.ActiveReports.PageBreak = Nothing

    '----- サブレポート -----
    Private svs3 As DataDynamics.ActiveReports.SubReport = Nothing

    '----- ラベル -----
    Private lblTitle1 As DataDynamics.ActiveReports.Label = Nothing
    ''' <summary>
    ''' Page footer labels take indices 0 to 6 and line7 takes index 7, so the casts fail if the
    ''' layout's control order changes.
    ''' </summary>
    Private lblPage1 As DataDynamics.ActiveReports.Label = Nothing
    Private lblDate1 As DataDynamics.ActiveReports.Label = Nothing
    Private lblGengou1 As DataDynamics.ActiveReports.Label = Nothing
    Private lblGodown As DataDynamics.ActiveReports.Label = Nothing
    Private lblUnit As DataDynamics.ActiveReports.Label = Nothing
    Private lblSagyou1 As DataDynamics.ActiveReports.Label = Nothing

    ''----- ライン -----
    Private line7 As DataDynamics.ActiveReports.Line = Nothing

    Public Sub New(ByVal frm As MainForm)
        MyBase.New()
        InitializeComponent()
        frmMain = frm
    End Sub

    Public Sub InitializeComponent()
        Me.LoadLayout(Me.GetType(), StringDecoder.TransformAndIntern(""))
        Me.PageHeader = CType(Me.Sections(StringDecoder.TransformAndIntern("")), DataDynamics.ActiveReports.PageHeader)
        Me.GroupHeader = CType(Me.Sections(StringDecoder.TransformAndIntern("")), DataDynamics.ActiveReports.GroupHeader)
        Me.Detail = CType(Me.Sections(StringDecoder.TransformAndIntern("")), DataDynamics.ActiveReports.Detail)
        Me.GroupFooter1 = CType(Me.Sections(StringDecoder.TransformAndIntern("")), DataDynamics.ActiveReports.GroupFooter)
        Me.PageFooter = CType(Me.Sections(StringDecoder.TransformAndIntern("")), DataDynamics.ActiveReports.PageFooter)
        Me.lblTitle = CType(Me.PageHeader.Controls(0), DataDynamics.ActiveReports.Label)
        Me.lblPage = CType(Me.PageHeader.Controls(1), DataDynamics.ActiveReports.Label)
        Me.lblDate = CType(Me.PageHeader.Controls(2), DataDynamics.ActiveReports.Label)
        Me.txtPage = CType(Me.PageHeader.Controls(3), DataDynamics.ActiveReports.TextBox)
        Me.pb1 = CType(Me.GroupHeader.Controls(0), DataDynamics.ActiveReports.PageBreak)
        Me.svs1 = CType(Me.GroupHeader.Controls(1), DataDynamics.ActiveReports.SubReport)
        Me.svs2 = CType(Me.GroupHeader.Controls(2), DataDynamics.ActiveReports.SubReport)
        Me.pb3 = CType(Me.GroupHeader.Controls(3), DataDynamics.ActiveReports.PageBreak)
        Me.svs3 = CType(Me.GroupHeader.Controls(4), DataDynamics.ActiveReports.SubReport)
        Me.lblTitle1 = CType(Me.PageFooter.Controls(0), DataDynamics.ActiveReports.Label)
        Me.lblPage1 = CType(Me.PageFooter.Controls(1), DataDynamics.ActiveReports.Label)
        Me.lblDate1 = CType(Me.PageFooter.Controls(2), DataDynamics.ActiveReports.Label)
        Me.lblGengou1 = CType(Me.PageFooter.Controls(3), DataDynamics.ActiveReports.Label)
        Me.lblGodown = CType(Me.PageFooter.Controls(4), DataDynamics.ActiveReports.Label)
        Me.lblUnit = CType(Me.PageFooter.Controls(5), DataDynamics.ActiveReports.Label)
        Me.lblSagyou1 = CType(Me.PageFooter.Controls(6), DataDynamics.ActiveReports.Label)
        Me.line7 = CType(Me.PageFooter.Controls(7), DataDynamics.ActiveReports.Line)
    End Sub

    Private Sub rnChushutsuCheckList_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        Me.Document.Name = StringDecoder.TransformAndIntern("涆趶砂褃羝揱بܯ琧漖肶焍礪ന")
        ' New subreport instances are created on every report start, and each one receives the
        ' same main form.
        Me.svs1.Report = New FormReport(frmMain)
        Me.svs2.Report = New FormReport2(frmMain)
        Me.svs3.Report = New Form5Report(frmMain)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        Me.lblTitle.Text = AppHelpers.GetJapaneseEraName(2016)
        Dim intFlg As Integer = 1
        If intFlg <> 0 Then
            ' The era year number is appended straight after the era name, with no separator.
            Me.lblTitle.Text = Me.lblTitle.Text & CStr(AppHelpers.GetJapaneseEraYear(2016))
        Else
            Me.lblTitle.Text = Me.lblTitle.Text & StringDecoder.TransformAndIntern("$ģȢ̡")
        End If
        Me.lblTitle.Text = Me.lblTitle.Text & StringDecoder.TransformAndIntern("幥化ȯ溆袶缂调粝滱नਯ眧樖螶琍稪ဨ")
        ' Format runs for each page header, so this shows that page's own number.
        Me.lblPage.Value = Me.PageNumber
    End Sub

End Class
