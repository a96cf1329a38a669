' Lays out a grouped ActiveReports document from the first table of a queried data set, and
' decides page breaks itself by tracking how much page height has been used. ReportStart binds the
' data, works out the usable height and resets the tracking state. Each section's BeforePrint
' handler adds its measured height to intSumHeight, and GroupHeader1_Format zeroes it when a group
' begins. FetchData compares that total with the usable height and sets NewPage on the detail or
' group footer before they are laid out. FetchData also fills a computed amount for records where
' that field is null, and switches TextBox10 between a page total and a plain value, which
' PageStart then reads. BindSections must run before any event handler, since every handler uses
' the fields it sets.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Public Class InvoiceReport

    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' When True, ReportStart makes every group begin on a new page, and FetchData then skips the
    ''' lookahead that would otherwise push a new group onto the next page.
    ''' </summary>
    Public Property Kaipage As Boolean = False
    ''' <summary>
    ''' Heights are in report units. The page header margin is subtracted once from the printable
    ''' height. The three section heights are only starting values: each BeforePrint handler
    ''' replaces them with the real section height, so FetchData's lookahead uses these defaults
    ''' only until that section has printed once.
    ''' </summary>
    Dim MarginPageHeader As Single = 0.333F            'Page Header
    Dim intGroupHeader1Height As Single = 0.504F       'Group Header1
    Dim intDetailHeight As Single = 0.252F             'Detail
    Dim intGroupFooter1Height As Single = 0.504F       'Group Footer1
    ''' <summary>
    ''' Usable body height per page, set in ReportStart; despite the name, it is the height left
    ''' after the page header margin.
    ''' </summary>
    Dim HeaderHeight As Single
    ''' <summary>
    ''' Height used so far, counted from the current group header; every page break decision in
    ''' FetchData compares it with HeaderHeight.
    ''' </summary>
    Dim intSumHeight As Single
    ''' <summary>
    ''' Key of the group currently being laid out; Nothing until the first record is fetched.
    ''' </summary>
    Dim GroupValue As Object

    Public Sub New()
        MyBase.New()
        'この呼び出しは、ActiveReports デザイナで必要です。
        BindSections()
    End Sub

#Region " ActiveReports デザイナで生成されたコード "

    'メモ: 以下のプロシージャは ActiveReports デザイナで必要です。
    'ActiveReports デザイナを使用して変更できます。
    'コード エディタを使用して変更しないでください。
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing

    Private Label1 As DataDynamics.ActiveReports.Label = Nothing
    Private TextBox1 As DataDynamics.ActiveReports.TextBox = Nothing
    Private TextBox2 As DataDynamics.ActiveReports.TextBox = Nothing
    Private TextBox3 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Label2 As DataDynamics.ActiveReports.Label = Nothing
    Private TextBox11 As DataDynamics.ActiveReports.TextBox = Nothing
    Private TextBox4 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape1 As DataDynamics.ActiveReports.Shape = Nothing
    Private Label3 As DataDynamics.ActiveReports.Label = Nothing
    Private Label4 As DataDynamics.ActiveReports.Label = Nothing
    Private Label5 As DataDynamics.ActiveReports.Label = Nothing
    Private Shape2 As DataDynamics.ActiveReports.Shape = Nothing
    Private Label6 As DataDynamics.ActiveReports.Label = Nothing
    Private TextBox5 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Label7 As DataDynamics.ActiveReports.Label = Nothing
    Private Shape3 As DataDynamics.ActiveReports.Shape = Nothing
    Private Label8 As DataDynamics.ActiveReports.Label = Nothing
    Private Shape4 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape5 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape6 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape7 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape8 As DataDynamics.ActiveReports.Shape = Nothing
    Private TextBox7 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape9 As DataDynamics.ActiveReports.Shape = Nothing
    Private TextBox8 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape10 As DataDynamics.ActiveReports.Shape = Nothing
    Private TextBox9 As DataDynamics.ActiveReports.TextBox = Nothing
    Private TextBox10 As DataDynamics.ActiveReports.TextBox = Nothing
    Private TextBox12 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape11 As DataDynamics.ActiveReports.Shape = Nothing
    Private TextBox13 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape12 As DataDynamics.ActiveReports.Shape = Nothing
    Private TextBox14 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape13 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape14 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape15 As DataDynamics.ActiveReports.Shape = Nothing
    Private TextBox15 As DataDynamics.ActiveReports.TextBox = Nothing
    Private TextBox16 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape16 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape17 As DataDynamics.ActiveReports.Shape = Nothing
    Private Label9 As DataDynamics.ActiveReports.Label = Nothing
    Private Shape18 As DataDynamics.ActiveReports.Shape = Nothing

    ''' <summary>
    ''' Loads the layout embedded for this type, then binds the section fields by name and the
    ''' control fields by position. The indices must follow the control order in the layout, so
    ''' reordering controls in the designer makes these casts fail or bind the wrong control.
    ''' </summary>
    Public Sub BindSections()
        'レイアウト ファイルを読み込みます。
        LoadLayout(Me.GetType(), TextTransformer.TransformAndIntern(""))

        Me.PageHeader = CType(Sections(TextTransformer.TransformAndIntern("")), DataDynamics.ActiveReports.PageHeader)
        Me.GroupHeader1 = CType(Sections(TextTransformer.TransformAndIntern("")), DataDynamics.ActiveReports.GroupHeader)
        Me.Detail = CType(Sections(TextTransformer.TransformAndIntern("")), DataDynamics.ActiveReports.Detail)
        Me.GroupFooter1 = CType(Sections(TextTransformer.TransformAndIntern("")), DataDynamics.ActiveReports.GroupFooter)
        Me.PageFooter = CType(Sections(TextTransformer.TransformAndIntern("")), DataDynamics.ActiveReports.PageFooter)

        Me.Label1 = CType(PageHeader.Controls(0), DataDynamics.ActiveReports.Label)
        Me.TextBox1 = CType(PageHeader.Controls(1), DataDynamics.ActiveReports.TextBox)
        Me.TextBox2 = CType(PageHeader.Controls(2), DataDynamics.ActiveReports.TextBox)
        Me.TextBox3 = CType(PageHeader.Controls(3), DataDynamics.ActiveReports.TextBox)
        Me.Label2 = CType(PageHeader.Controls(4), DataDynamics.ActiveReports.Label)
        Me.TextBox11 = CType(PageHeader.Controls(5), DataDynamics.ActiveReports.TextBox)
        Me.TextBox4 = CType(GroupHeader1.Controls(0), DataDynamics.ActiveReports.TextBox)
        Me.Shape1 = CType(GroupHeader1.Controls(1), DataDynamics.ActiveReports.Shape)
        Me.Label3 = CType(GroupHeader1.Controls(2), DataDynamics.ActiveReports.Label)
        Me.Label4 = CType(GroupHeader1.Controls(3), DataDynamics.ActiveReports.Label)
        Me.Label5 = CType(GroupHeader1.Controls(4), DataDynamics.ActiveReports.Label)
        Me.Shape2 = CType(GroupHeader1.Controls(5), DataDynamics.ActiveReports.Shape)
        Me.Label6 = CType(GroupHeader1.Controls(6), DataDynamics.ActiveReports.Label)
        Me.TextBox5 = CType(GroupHeader1.Controls(7), DataDynamics.ActiveReports.TextBox)
        Me.Label7 = CType(GroupHeader1.Controls(8), DataDynamics.ActiveReports.Label)
        Me.Shape3 = CType(GroupHeader1.Controls(9), DataDynamics.ActiveReports.Shape)
        Me.Label8 = CType(GroupHeader1.Controls(10), DataDynamics.ActiveReports.Label)
        Me.Shape4 = CType(GroupHeader1.Controls(11), DataDynamics.ActiveReports.Shape)
        Me.Shape5 = CType(GroupHeader1.Controls(12), DataDynamics.ActiveReports.Shape)
        Me.Shape6 = CType(GroupHeader1.Controls(13), DataDynamics.ActiveReports.Shape)
        Me.Shape7 = CType(GroupHeader1.Controls(14), DataDynamics.ActiveReports.Shape)
        Me.Shape8 = CType(GroupHeader1.Controls(15), DataDynamics.ActiveReports.Shape)
        Me.TextBox7 = CType(Detail.Controls(0), DataDynamics.ActiveReports.TextBox)
        Me.Shape9 = CType(Detail.Controls(1), DataDynamics.ActiveReports.Shape)
        Me.TextBox8 = CType(Detail.Controls(2), DataDynamics.ActiveReports.TextBox)
        Me.Shape10 = CType(Detail.Controls(3), DataDynamics.ActiveReports.Shape)
        Me.TextBox9 = CType(Detail.Controls(4), DataDynamics.ActiveReports.TextBox)
        Me.TextBox10 = CType(Detail.Controls(5), DataDynamics.ActiveReports.TextBox)
        Me.TextBox12 = CType(Detail.Controls(6), DataDynamics.ActiveReports.TextBox)
        Me.Shape11 = CType(Detail.Controls(7), DataDynamics.ActiveReports.Shape)
        Me.TextBox13 = CType(Detail.Controls(8), DataDynamics.ActiveReports.TextBox)
        Me.Shape12 = CType(Detail.Controls(9), DataDynamics.ActiveReports.Shape)
        Me.TextBox14 = CType(Detail.Controls(10), DataDynamics.ActiveReports.TextBox)
        Me.Shape13 = CType(Detail.Controls(11), DataDynamics.ActiveReports.Shape)
        Me.Shape14 = CType(Detail.Controls(12), DataDynamics.ActiveReports.Shape)
        Me.Shape15 = CType(Detail.Controls(13), DataDynamics.ActiveReports.Shape)
        Me.TextBox15 = CType(GroupFooter1.Controls(0), DataDynamics.ActiveReports.TextBox)
        Me.TextBox16 = CType(GroupFooter1.Controls(1), DataDynamics.ActiveReports.TextBox)
        Me.Shape16 = CType(GroupFooter1.Controls(2), DataDynamics.ActiveReports.Shape)
        Me.Shape17 = CType(GroupFooter1.Controls(3), DataDynamics.ActiveReports.Shape)
        Me.Label9 = CType(GroupFooter1.Controls(4), DataDynamics.ActiveReports.Label)
        Me.Shape18 = CType(GroupFooter1.Controls(5), DataDynamics.ActiveReports.Shape)
    End Sub

#End Region

    Private Sub ActiveReport_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        Dim ds As DataSet
        Dim Buf As String = String.Empty
        Me.Document.Name = TextTransformer.TransformAndIntern("勜媙十崲")
        Buf = TextTransformer.TransformAndIntern("")
        Buf += TextTransformer.TransformAndIntern("")
        Buf += TextTransformer.TransformAndIntern("/Įȭ̬ЫԪةܤࡥन珔緪弹弄娌")
        Buf += TextTransformer.TransformAndIntern("1Ŷɽ͡ѠԬٜ݁ࡖ烙糩夣楱礂倰༢ၠ")
        Buf += TextTransformer.TransformAndIntern("")
        Buf += TextTransformer.TransformAndIntern("")
        ' The query text assembled above is run, and only the first table of the returned set is
        ' bound; any further tables are ignored.
        ds = Database2.GetDataSet(Buf)
        Me.DataSource = ds.Tables(0)
        If Kaipage Then
            ' Forcing a break before every group header is what allows FetchData to skip its group
            ' lookahead when Kaipage is set.
            GroupHeader1.NewPage = DataDynamics.ActiveReports.NewPage.Before
        End If
        ' Resetting here makes each run of the report start from an empty page with no current
        ' group.
        intSumHeight = 0
        GroupValue = Nothing

        HeaderHeight = AppHelpers.GetPrintableArea(Me.PageSettings).Height

        'レポートの高さを求める
        HeaderHeight = HeaderHeight - MarginPageHeader
        ' Example: a printable height of 10.5 gives 10.5 - 0.333 - 0.01 = 10.157 usable.
        HeaderHeight = HeaderHeight - 0.01F  '一応余裕をみておく
    End Sub

    ''' <summary>
    ''' Runs once per record, before that record's sections are laid out. It sets the NewPage flags
    ''' that the following sections will obey.
    ''' </summary>
    Private Sub ActiveReport_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData
        Dim intsum As Decimal

        '常に
        Detail.NewPage = DataDynamics.ActiveReports.NewPage.None
        ' NewPage settings stay on the section until changed, so without this reset a single
        ' forced break would repeat on every later record.
        GroupFooter1.NewPage = DataDynamics.ActiveReports.NewPage.None

        ' The loop body ends with Exit Sub, so each call handles at most one record; the code
        ' after Loop runs only on the call that reports EOF.
        Do Until eArgs.EOF
            If IsDBNull(Fields(TextTransformer.TransformAndIntern("殉鯙")).Value) Then
                TextBox10.SummaryType = DataDynamics.ActiveReports.SummaryType.PageTotal
                ' intsum is a procedure local, so it starts at zero on each call, and codes other
                ' than 1 to 4 leave it at zero. Example: with the first amount 500 and the second
                ' 200, code 1 gives 300 and code 2 gives -300.
                Select Case AppHelpers.ToIntegerOrDefault(Fields(TextTransformer.TransformAndIntern("秕短儸儇")).Value, 0)
                    Case 2, 3
                        intsum = intsum - AppHelpers.ToDecimalOrDefault(Fields(TextTransformer.TransformAndIntern("倛撺鏓魌")).Value, 0D)
                        intsum = intsum + AppHelpers.ToDecimalOrDefault(Fields(TextTransformer.TransformAndIntern("貼撺鏓魌")).Value, 0D)
                    Case 1, 4
                        intsum = intsum + AppHelpers.ToDecimalOrDefault(Fields(TextTransformer.TransformAndIntern("倛撺鏓魌")).Value, 0D)
                        intsum = intsum - AppHelpers.ToDecimalOrDefault(Fields(TextTransformer.TransformAndIntern("貼撺鏓魌")).Value, 0D)
                End Select
                ' The result is written back into the field, so PageStart and any control bound to
                ' it see the computed value.
                Fields(TextTransformer.TransformAndIntern("殉鯙")).Value = intsum
            Else
                ' Records that already carry a value show it as is; PageStart copies it into
                ' TextBox10 when a page starts.
                TextBox10.SummaryType = DataDynamics.ActiveReports.SummaryType.None
            End If

            '------------------------------------------
            '改頁処理
            '------------------------------------------

            Dim GroupKey As Object = Fields(Me.GroupHeader1.DataField).Value

            ' The first record seeds GroupValue, so it always counts as the same group.
            If IsNothing(GroupValue) Then GroupValue = GroupKey
            If GroupKey.Equals(GroupValue) Then

                '同じグループの場合

                If intSumHeight + intDetailHeight > HeaderHeight Then
                    Detail.NewPage = DataDynamics.ActiveReports.NewPage.Before
                    intSumHeight = intGroupHeader1Height
                End If

            Else

                ' A key change is seen when the first record of the next group is fetched, so the
                ' footer judged below is the one closing the previous group, whose height is not
                ' yet in intSumHeight.
                GroupValue = GroupKey

                If intSumHeight + intGroupFooter1Height > HeaderHeight Then
                    GroupFooter1.NewPage = DataDynamics.ActiveReports.NewPage.Before
                ElseIf Not Kaipage Then
                    ' This is the lookahead: if the footer, the next group header and one detail
                    ' row would not all fit, the break goes after the footer so the new group
                    ' starts on a fresh page. Example: 9.0 + 0.504 + 0.504 + 0.252 = 10.26 >
                    ' 10.157, so the break is set after the footer.
                    If intSumHeight + intGroupFooter1Height + intGroupHeader1Height + intDetailHeight > HeaderHeight Then
                        GroupFooter1.NewPage = DataDynamics.ActiveReports.NewPage.After
                    End If
                End If

            End If

            '------------------------------------------
            '------------------------------------------


            Exit Sub
        Loop

        ' On the EOF call, the last group's footer is still to be laid out, so the same fit check
        ' used for a group change applies here.
        If intSumHeight + intGroupFooter1Height > HeaderHeight Then
            GroupFooter1.NewPage = DataDynamics.ActiveReports.NewPage.Before
        End If

    End Sub

    ''' <summary>
    ''' TextBox10 gets an explicit value only in plain value mode. In PageTotal mode the report
    ''' engine sums the field over the page instead.
    ''' </summary>
    Private Sub ActiveReport_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PageStart

        Select Case TextBox10.SummaryType

            Case DataDynamics.ActiveReports.SummaryType.None
                TextBox10.Value = Fields(TextTransformer.TransformAndIntern("殉鯙")).Value

        End Select

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        Dim EMonth As Integer = 2016

        ' The text is built from a fixed number placed between two texts, so it is the same on
        ' every page.
        TextBox1.Text = TextTransformer.TransformAndIntern(",") + EMonth.ToString + TextTransformer.TransformAndIntern("幷匄Ȭ")
        ' The company info is loaded again each time a page header is formatted.
        TextBox11.Text = ReportHelpers.LoadCompanyInfo().CompanyName.ToString()

        Exit Sub

    End Sub

    ''' <summary>
    ''' Codes 1 and 2 share one caption, and 3 and 4 share another; any other code leaves Label6
    ''' with whatever text it already had. The caption pairing differs from the sign pairing in
    ''' FetchData, where 1 goes with 4 and 2 goes with 3.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Select Case AppHelpers.ToIntegerOrDefault(Fields(TextTransformer.TransformAndIntern("秕短儸儇")).Value, 0)
            Case 1, 2
                Label6.Text = TextTransformer.TransformAndIntern("殈Ģ飙")
            Case 3, 4
                Me.Label6.Text = TextTransformer.TransformAndIntern("紬Ģ蠉")
            Case Else
        End Select
    End Sub

    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        ' Each group starts its height count at zero. GroupHeader1_BeforePrint then adds the
        ' header's own height.
        intSumHeight = 0
    End Sub

    Private Sub GroupHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.BeforePrint
        ' Storing the measured height means later lookahead checks in FetchData use the actual
        ' size instead of the default.
        intGroupHeader1Height = Me.GroupHeader1.Height
        intSumHeight = intSumHeight + intGroupHeader1Height
    End Sub

    Private Sub GroupFooter1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.BeforePrint
        ' The footer height is recorded and counted the same way, so the next fit check sees it.
        intGroupFooter1Height = Me.GroupFooter1.Height
        intSumHeight = intSumHeight + intGroupFooter1Height
    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        ' Each printed detail row adds its measured height. This running total is what FetchData
        ' tests before placing the next record.
        intDetailHeight = Me.Detail.Height
        intSumHeight = intSumHeight + intDetailHeight
    End Sub
End Class
