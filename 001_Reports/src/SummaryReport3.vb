''' <summary>
''' Loads a report layout from an embedded resource and binds its sections and controls to fields by
''' position, then at report start attaches three subreports that each get the MainForm2 passed to
''' the constructor. The constructor binds controls first, because the ReportStart and
''' GroupHeader.Format handlers use those fields. Each time the group header is formatted, Label1 is
''' filled with an era name and era year for 2016 plus a fixed suffix, and Label2 gets the current
''' page number.
''' </summary>
Public Class SummaryReport3
    Inherits DataDynamics.ActiveReports.ActiveReport
    Dim WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Dim WithEvents GroupHeader As DataDynamics.ActiveReports.GroupHeader
    Dim WithEvents Detail As DataDynamics.ActiveReports.Detail
    Dim WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Dim WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    '逐次処理宣言除外--2006/04/14

    Dim Label1 As DataDynamics.ActiveReports.Label
    Dim Label2 As DataDynamics.ActiveReports.Label
    Dim Label3 As DataDynamics.ActiveReports.Label
    Dim TextBox1 As DataDynamics.ActiveReports.TextBox
    Dim PageBreak1 As DataDynamics.ActiveReports.PageBreak
    Dim SubReport1 As DataDynamics.ActiveReports.SubReport
    Dim SubReport2 As DataDynamics.ActiveReports.SubReport
    Dim PageBreak2 As DataDynamics.ActiveReports.PageBreak
    Dim SubReport3 As DataDynamics.ActiveReports.SubReport

    Dim Label4 As DataDynamics.ActiveReports.Label
    Dim Label5 As DataDynamics.ActiveReports.Label
    Dim Label6 As DataDynamics.ActiveReports.Label
    Dim Label7 As DataDynamics.ActiveReports.Label
    Dim Label8 As DataDynamics.ActiveReports.Label
    Dim Label9 As DataDynamics.ActiveReports.Label
    Dim Label10 As DataDynamics.ActiveReports.Label
    Dim Line1 As DataDynamics.ActiveReports.Line

    ''' <summary>
    ''' Kept so ReportStart can hand the same object to every subreport; BindControls does not use
    ''' it.
    ''' </summary>
    Dim aB_Inji As MainForm2
    Public Sub New(ByVal a_Inji As MainForm2)
        MyBase.New()

        ' Binding here sets the WithEvents section fields before any report event can fire.
        BindControls()
        aB_Inji = a_Inji
    End Sub

    'レイアウト割当宣言
    Public Sub BindControls()
        ' The section names looked up below must match the names in this layout resource.
        LoadLayout(Me.GetType, "Report.Rp3_01.rpx")
        Me.PageHeader = Sections("PageHeader")
        Me.GroupHeader = Sections("GroupHeader")
        Me.Detail = Sections("Detail")
        Me.GroupFooter1 = Sections("GroupFooter1")
        Me.PageFooter = Sections("PageFooter")
        ' Adding or reordering controls in the layout shifts these indices and can put the wrong
        ' control into a field.
        Me.Label1 = PageHeader.Controls(0) '引数は配置された順序
        Me.Label2 = PageHeader.Controls(1)
        Me.Label3 = PageHeader.Controls(2)
        Me.TextBox1 = PageHeader.Controls(3)
        ' The group header is bound in this order: break, subreport, subreport, break, subreport.
        Me.PageBreak1 = GroupHeader.Controls(0)
        Me.SubReport1 = GroupHeader.Controls(1)
        Me.SubReport2 = GroupHeader.Controls(2)
        Me.PageBreak2 = GroupHeader.Controls(3)
        Me.SubReport3 = GroupHeader.Controls(4)

        ' The footer holds eight controls; index 7 is the line.
        Me.Label4 = PageFooter.Controls(0)
        Me.Label5 = PageFooter.Controls(1)
        Me.Label6 = PageFooter.Controls(2)
        Me.Label7 = PageFooter.Controls(3)
        Me.Label8 = PageFooter.Controls(4)
        Me.Label9 = PageFooter.Controls(5)
        Me.Label10 = PageFooter.Controls(6)
        Me.Line1 = PageFooter.Controls(7)

    End Sub
    '逐次処理２イベント
    Private Sub ReportStart(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles MyBase.ReportStart
        '***　ﾄﾞｷｭﾒﾝﾄ名設定　***
        Me.Document.Name = "傷害部位内訳.txt"
        'レポートオブジェクトを設定
        Me.SubReport1.Report = New StatementReport(Me.aB_Inji)
        ' A new instance of each subreport is made per report run, and all of them share aB_Inji.
        Me.SubReport2.Report = New Form6Report(Me.aB_Inji)
        Me.SubReport3.Report = New TaxFormReport(Me.aB_Inji)
    End Sub


    '逐次処理３イベント
    Private Sub GroupHeader_Format(ByVal sender As System.Object, ByVal eArgs As System.EventArgs) Handles GroupHeader.Format
        ' The year is fixed at 2016, and later lines append to this era name.
        Me.Label1.Text = AppHelpers.GetJapaneseEraName(2016)

        Dim v_Flg As Integer = 1
        If v_Flg <> 0 Then
            Me.Label1.Text = Me.Label1.Text & AppHelpers.GetJapaneseEraYear(2016)
        Else
            Me.Label1.Text = Me.Label1.Text & "$ģȢ̡"
        End If
        Me.Label1.Text = Me.Label1.Text & "年発生分"
        ' This is the page number at the moment the group header is formatted.
        Me.Label2.Value = Me.PageNumber
    End Sub

End Class
