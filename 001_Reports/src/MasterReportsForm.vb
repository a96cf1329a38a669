' Three ActiveReports report classes fill printed forms from data sets. DataReport takes its data
' source at report start. Each time its detail band formats, it fills labels from properties, a
' report date and two further queries, placing rows into fixed labels either by row position or by
' a code column. DetailReport and MainReport load their layouts in the constructor and then take
' section and control references by index, so the order of controls in the layout must match those
' indexes. MainReport attaches a new DetailReport as its subreport at report start and rebuilds
' its header text each time the page header formats.
Option Explicit On

Imports DataDynamics.ActiveReports
Imports System.Text.RegularExpressions

Partial Public Class DataReport
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Runs once on ReportStart, before any section formats; the first table of the returned set
    ''' becomes the data source, so the Detail band repeats once per row of that table.
    ''' </summary>
    Private Sub LoadSourceData(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Document.Name = ""

        Dim pDs As DataSet
        Dim strJyoken As String = ""
        pDs = Database2.GetDataSet(strJyoken)

        DataSource = pDs.Tables(0)
    End Sub

    ''' <summary>
    ''' Handles every Detail format, so both queries below are issued again for each detail row
    ''' rather than once per report.
    ''' </summary>
    Private Sub FormatDetail(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim pDs As DataSet
        Dim pDt As DataTable
        Dim strJyoken As String

        ' Substring needs the formatted year text to hold at least two characters; the first and
        ' second characters go to separate single-character labels.
        Dim ss As String = AppHelpers.GetJapaneseEraYear(2016).ToString(TextTransformer.TransformAndIntern("2ı"))

        _label127.Text = ss.Substring(0, 1)
        _label128.Text = ss.Substring(1, 1)

        _part1Box.Text = Part1
        _part3Box.Text = Part3
        _part2Box.Text = Part2
        _part6Box.Text = Part6
        _part4Box.Text = Part4
        _part5Box.Text = Part5
        _part6Box.Text = Part6

        ' A missing date blanks all three date labels; otherwise CDate converts it and it is split
        ' into era year, month and day, with no zero padding, so the 5th of March shows month "3"
        ' and day "5".
        If IsNothing(ReportDate) Then
            _dateLabel.Text = ""
            _label119.Text = ""
            _dayLabel.Text = ""
        Else
            Dim issueDate As DateTime = CDate(ReportDate)
            _dateLabel.Text = AppHelpers.GetJapaneseEraYear(issueDate).ToString
            _label119.Text = issueDate.Month.ToString
            _dayLabel.Text = issueDate.Day.ToString
        End If

        _label168.Text = Regex.Replace(Note, "", TextTransformer.TransformAndIntern("'ĳȡ"))

        strJyoken = ""

        pDs = Database2.GetDataSet(strJyoken)
        pDt = pDs.Tables(0)

        ' Rows are placed by position: the first row's value goes to _label105, the second to
        ' _label103, and so on through the 23rd. Rows past 23 fall to Case Else and are dropped,
        ' and with fewer rows the remaining labels keep their earlier text. The loop counts from
        ' 1, so i - 1 is the zero-based row index.
        For i As Integer = 1 To pDt.Rows.Count
            Dim tunki As String = AppHelpers.ToStringOrDefault(pDt.Rows(i - 1).Item(TextTransformer.TransformAndIntern("秒矬嘌")), "")
            Select Case i
                Case 1
                    _label105.Text = tunki
                Case 2
                    _label103.Text = tunki
                Case 3
                    _label104.Text = tunki
                Case 4
                    _label102.Text = tunki
                Case 5
                    _label101.Text = tunki
                Case 6
                    _label100.Text = tunki
                Case 7
                    _label99.Text = tunki
                Case 8
                    _label98.Text = tunki
                Case 9
                    _label97.Text = tunki
                Case 10
                    _label96.Text = tunki
                Case 11
                    _label65.Text = tunki
                Case 12
                    _label66.Text = tunki
                Case 13
                    _label67.Text = tunki
                Case 14
                    _label68.Text = tunki
                Case 15
                    _label69.Text = tunki
                Case 16
                    _label70.Text = tunki
                Case 17
                    _label64.Text = tunki
                Case 18
                    _label71.Text = tunki
                Case 19
                    _label19.Text = tunki
                Case 20
                    _label22.Text = tunki
                Case 21
                    _label21.Text = tunki
                Case 22
                    _label20.Text = tunki
                Case 23
                    _label72.Text = tunki
                Case Else
            End Select
        Next

        pDs = Database2.GetDataSet("")

        ' Here rows are placed by the value of a code column instead of by position: only codes
        ' 38, 39, 43 and 44 fill a label, rows with other codes are skipped, and if two rows share
        ' a code the later row overwrites the earlier one.
        For i As Integer = 1 To pDs.Tables(0).Rows.Count
            With pDs.Tables(0).Rows(i - 1)
                Dim tunki As String = AppHelpers.ToStringOrDefault(.Item(TextTransformer.TransformAndIntern("秒矬嘌")), "")
                Select Case .Item(TextTransformer.TransformAndIntern("WŖɀ̰"))
                    Case 38
                        _label16.Text = tunki
                    Case 39
                        _label15.Text = tunki
                    Case 43
                        _label17.Text = tunki
                    Case 44
                        _label18.Text = tunki
                End Select
            End With
        Next

        ' Each control in the section whose name matches is cast to a TextBox, so a matching
        ' control of any other type makes CType throw InvalidCastException.
        For Each ctl As DataDynamics.ActiveReports.ARControl In Sections("").Controls
            If Regex.IsMatch(ctl.Name, "") Then
                With CType(ctl, DataDynamics.ActiveReports.TextBox)
                    .Text = Regex.Replace(.Text, "", TextTransformer.TransformAndIntern("'ĳȡ"))
                End With
            End If
        Next

        ' Both branches load an image resource; only the branch without an image also passes the
        ' whole report to ApplyBlackPrintColors.
        If HasImage Then
            Photo.Image = ReportHelpers.LoadImageResource("")
        Else
            Photo.Image = ReportHelpers.LoadImageResource("")
            ReportHelpers.ApplyBlackPrintColors(Me)
        End If

        ' A Static local in an instance method keeps its value for the life of the report
        ' instance, so the shift runs only on the first detail format. Without the flag every
        ' later row would move the controls another 0.006 down.
        Static blnAdjusted As Boolean = False
        If Not blnAdjusted Then
            For Each ctl As DataDynamics.ActiveReports.ARControl In Sections("").Controls
                With ctl
                    .Location = New System.Drawing.PointF(.Location.X + 0.0F, .Location.Y + 0.006F)
                End With
            Next
            PrintWidth = PrintWidth + 0.0F
            ' The section grows by the same 0.006 that the controls moved, so the shifted controls
            ' still fit inside it.
            Sections("").Height += 0.006F
            blnAdjusted = True
        End If

    End Sub

End Class

''' <summary>
''' Subreport that loads its layout in the constructor and, at report start, takes the first table
''' of a query result as its data source.
''' </summary>
Public Class DetailReport
    Inherits DataDynamics.ActiveReports.ActiveReport

    Public Sub New()
        BindControls()
    End Sub

    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private m_lblGakunen As DataDynamics.ActiveReports.TextBox = Nothing
    Private m_lblKumi As DataDynamics.ActiveReports.TextBox = Nothing
    Private m_shp1 As DataDynamics.ActiveReports.Shape = Nothing
    Private m_shp2 As DataDynamics.ActiveReports.Shape = Nothing

    ''' <summary>
    ''' References must be read after LoadLayout, because the layout provides the sections and
    ''' controls. Controls are taken by position 0 to 3 and converted implicitly to the typed
    ''' fields, so reordering the layout's controls breaks these assignments.
    ''' </summary>
    Public Sub BindControls()

        'レイアウトを読み込む
        Me.LoadLayout(Me.GetType, "")

        'コントロールの参照をコントロール配列から取得する
        Me.Detail = Me.Sections("Detail")

        Me.m_lblGakunen = Me.Detail.Controls(0)
        Me.m_lblKumi = Me.Detail.Controls(1)
        Me.m_shp1 = Me.Detail.Controls(2)
        Me.m_shp2 = Me.Detail.Controls(3)
    End Sub

    Private Sub ShowReport(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        Dim pDs As DataSet
        Dim strJyoken As String = ""
        pDs = Database2.GetDataSet(strJyoken)

        DataSource = pDs.Tables(0)
    End Sub

End Class

''' <summary>
''' Main report that loads its layout, exposes the header, detail and footer sections through
''' WithEvents fields, and hosts DetailReport inside its subreport control.
''' </summary>
Public Class MainReport
    Inherits DataDynamics.ActiveReports.ActiveReport

    Public Sub New()
        BindControls()
    End Sub

    ''' <summary>
    ''' Because these fields are WithEvents, SetHeaderText's Handles PageHeader.Format connects only
    ''' when BindControls assigns the section; before that assignment no header handler is attached.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing
    Private lblHyoujimei As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtHeader2 As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtHeader3 As DataDynamics.ActiveReports.TextBox = Nothing
    Private lblHeader1 As DataDynamics.ActiveReports.Label = Nothing
    Private lblHeader2 As DataDynamics.ActiveReports.Label = Nothing
    Private lblNengappi As DataDynamics.ActiveReports.TextBox = Nothing
    Private lblDetail1 As DataDynamics.ActiveReports.Label = Nothing
    Private lblDetail2 As DataDynamics.ActiveReports.Label = Nothing
    Private shpDetail1 As DataDynamics.ActiveReports.Shape = Nothing
    Private lblDetail3 As DataDynamics.ActiveReports.Label = Nothing
    Private lblDetail4 As DataDynamics.ActiveReports.Label = Nothing
    Private lblDetail5 As DataDynamics.ActiveReports.Label = Nothing
    Private shpDetail2 As DataDynamics.ActiveReports.Shape = Nothing
    Private shpDetail3 As DataDynamics.ActiveReports.Shape = Nothing
    Private subDetail As DataDynamics.ActiveReports.SubReport = Nothing
    Private lblDetail6 As DataDynamics.ActiveReports.Label = Nothing
    Private lblDetail7 As DataDynamics.ActiveReports.Label = Nothing
    Private shpDetail4 As DataDynamics.ActiveReports.Shape = Nothing
    Private shpDetail5 As DataDynamics.ActiveReports.Shape = Nothing
    Private shpDetail6 As DataDynamics.ActiveReports.Shape = Nothing
    Private shpDetail7 As DataDynamics.ActiveReports.Shape = Nothing

    Public Sub BindControls()

        'レイアウトを読み込む
        Me.LoadLayout(Me.GetType, "")

        'コントロールの参照をコントロール配列から取得する
        Me.PageHeader = Me.Sections("")
        Me.Detail = Me.Sections("")
        Me.PageFooter = Me.Sections("")

        ' Each index must match the control order in the loaded layout; position 8 of the detail
        ' section must be the SubReport control that ShowReport later fills.
        Me.lblHyoujimei = Me.PageHeader.Controls(0)
        Me.txtHeader2 = Me.PageHeader.Controls(1)
        Me.txtHeader3 = Me.PageHeader.Controls(2)
        Me.lblHeader1 = Me.PageHeader.Controls(3)
        Me.lblHeader2 = Me.PageHeader.Controls(4)
        Me.lblNengappi = Me.PageHeader.Controls(5)
        Me.lblDetail1 = Me.Detail.Controls(0)
        Me.lblDetail2 = Me.Detail.Controls(1)
        Me.shpDetail1 = Me.Detail.Controls(2)
        Me.lblDetail3 = Me.Detail.Controls(3)
        Me.lblDetail4 = Me.Detail.Controls(4)
        Me.lblDetail5 = Me.Detail.Controls(5)
        Me.shpDetail2 = Me.Detail.Controls(6)
        Me.shpDetail3 = Me.Detail.Controls(7)
        Me.subDetail = Me.Detail.Controls(8)
        Me.lblDetail6 = Me.Detail.Controls(9)
        Me.lblDetail7 = Me.Detail.Controls(10)
        Me.shpDetail4 = Me.Detail.Controls(11)
        Me.shpDetail5 = Me.Detail.Controls(12)
        Me.shpDetail6 = Me.Detail.Controls(13)
        Me.shpDetail7 = Me.Detail.Controls(14)
    End Sub

    ''' <summary>
    ''' Each report run creates a fresh DetailReport, whose constructor loads its own layout, and
    ''' sets it as the subreport's report.
    ''' </summary>
    Private Sub ShowReport(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        Document.Name = TextTransformer.TransformAndIntern("及偦篓痯")
        subDetail.Report = New DetailReport()
    End Sub

    ''' <summary>
    ''' Runs each time the page header formats, so these texts are rebuilt on every page: the title
    ''' joins transformed text around the year 2016, and lblNengappi receives the company name from
    ''' ReportHelpers.LoadCompanyInfo.
    ''' </summary>
    Private Sub SetHeaderText(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblHyoujimei.Text = TextTransformer.TransformAndIntern(",") & 2016.ToString & TextTransformer.TransformAndIntern("幷匄Ȭ")
        lblNengappi.Text = ReportHelpers.LoadCompanyInfo().CompanyName.ToString
    End Sub

End Class
