''' <summary>
''' Lays out a grouped ActiveReports report from an embedded layout and controls where pages break,
''' based on the heights of the bands already printed. The constructor binds named sections and
''' indexed controls to fields. ReportStart loads the data table and computes the usable height. The
''' BeforePrint handlers add each printed band's real height to BandHeight, and GroupHeader1_Format
''' resets it for each group. FetchData reads those figures before each record to decide whether the
''' Detail row or the GroupFooter1 must move to a new page. The page header handlers fill header
''' text and show or hide one set of columns according to a code field.
''' </summary>
Public Class PageReport
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Read only in ReportStart and FetchData, so it must be set before the report runs. When True,
    ''' every group starts on a new page and FetchData skips its check for a break after the footer.
    ''' </summary>
    Public Property Kaipage As Boolean = False

    '改ページ制御用変数
    Private PageHeight As Single = 0.333
    ''' <summary>
    ''' Starting estimate of the GroupHeader1 height. GroupHeader1_BeforePrint overwrites it with
    ''' the real section height, and FetchData adds it to BandHeight after a Detail page break.
    ''' </summary>
    Private HeaderHeight As Single = 0.48
    ''' <summary>
    ''' Starting estimate, replaced in Detail_BeforePrint by the Detail section's height, so
    ''' FetchData tests room for one more detail row with it.
    ''' </summary>
    Private FooterHeight As Single = 0.24
    ''' <summary>
    ''' Starting estimate, replaced in GroupFooter1_BeforePrint by the real group footer height.
    ''' </summary>
    Private FooterHeight2 As Single = 0.48
    ''' <summary>
    ''' Usable height per page, set in ReportStart; every break test compares a projected BandHeight
    ''' against it.
    ''' </summary>
    Private BorderHeight As Single
    ''' <summary>
    ''' Running height of the bands printed in the current group or page, in the same units as the
    ''' section heights.
    ''' </summary>
    Private BandHeight As Single
    ''' <summary>
    ''' Group key of the record before the current one; FetchData compares it with each new record
    ''' to detect a group change.
    ''' </summary>
    Private KeyValue As Object

    ''' <summary>
    ''' WithEvents is required so the Handles clauses below can attach to these sections once
    ''' InitializeControls assigns them.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing

#Region "変数設定"
    'フィールド定義用
    Private Label1 As DataDynamics.ActiveReports.Label = Nothing
    Private txtDate As DataDynamics.ActiveReports.TextBox = Nothing
    Private TextBox8 As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtTime As DataDynamics.ActiveReports.TextBox = Nothing
    Private Label47 As DataDynamics.ActiveReports.Label = Nothing
    Private txtPage As DataDynamics.ActiveReports.TextBox = Nothing
    Private txt番号 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape3 As DataDynamics.ActiveReports.Shape = Nothing
    Private Label11 As DataDynamics.ActiveReports.Label = Nothing
    Private Line1 As DataDynamics.ActiveReports.Shape = Nothing
    Private Label2 As DataDynamics.ActiveReports.Label = Nothing
    Private Line2 As DataDynamics.ActiveReports.Shape = Nothing
    Private Label31 As DataDynamics.ActiveReports.Label = Nothing
    Private Label38 As DataDynamics.ActiveReports.Label = Nothing
    Private Shape1 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape2 As DataDynamics.ActiveReports.Shape = Nothing
    Private Label43 As DataDynamics.ActiveReports.Label = Nothing
    Private Label44 As DataDynamics.ActiveReports.Label = Nothing
    Private Shape4 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape5 As DataDynamics.ActiveReports.Shape = Nothing
    Private Label45 As DataDynamics.ActiveReports.Label = Nothing
    Private Line13 As DataDynamics.ActiveReports.Shape = Nothing
    Private Textbox21 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape6 As DataDynamics.ActiveReports.Shape = Nothing
    Private TextBox1 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape18 As DataDynamics.ActiveReports.Shape = Nothing
    Private TextBox5 As DataDynamics.ActiveReports.TextBox = Nothing
    Private TextBox6 As DataDynamics.ActiveReports.TextBox = Nothing
    Private TextBox13 As DataDynamics.ActiveReports.TextBox = Nothing
    Private TextBox14 As DataDynamics.ActiveReports.TextBox = Nothing
    Private TextBox23 As DataDynamics.ActiveReports.TextBox = Nothing
    Private TextBox24 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape22 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape23 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape24 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape25 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape26 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape27 As DataDynamics.ActiveReports.Shape = Nothing
    Private TextBox41 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape36 As DataDynamics.ActiveReports.Shape = Nothing
    Private Label46 As DataDynamics.ActiveReports.Label = Nothing
    Private Shape10 As DataDynamics.ActiveReports.Shape = Nothing
    Private Textbox45 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Textbox47 As DataDynamics.ActiveReports.TextBox = Nothing
    Private TextBox34 As DataDynamics.ActiveReports.TextBox = Nothing
    Private TextBox36 As DataDynamics.ActiveReports.TextBox = Nothing
    Private TextBox38 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape7 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape8 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape9 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape11 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape12 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape13 As DataDynamics.ActiveReports.Shape = Nothing
    Private Line14 As DataDynamics.ActiveReports.Line = Nothing
#End Region

    Public Sub New()
        MyBase.New()
        InitializeControls()
    End Sub

    Public Sub InitializeControls()
        ' The layout comes from an embedded resource. Sections are then found by name and controls
        ' by index, so reordering controls in that layout would make a CType throw or bind the
        ' wrong control.
        Me.LoadLayout(Me.GetType, "PelroRa.Report.NK番号別出荷確認表.rpx")
        Me.PageHeader = CType(Me.Sections("PageHeader"), DataDynamics.ActiveReports.PageHeader)
        Me.GroupHeader1 = CType(Me.Sections("GroupHeader1"), DataDynamics.ActiveReports.GroupHeader)
        Me.Detail = CType(Me.Sections("Detail"), DataDynamics.ActiveReports.Detail)
        Me.GroupFooter1 = CType(Me.Sections("GroupFooter1"), DataDynamics.ActiveReports.GroupFooter)
        Me.PageFooter = CType(Me.Sections("PageFooter"), DataDynamics.ActiveReports.PageFooter)
        Me.Label1 = CType(Me.PageHeader.Controls(0), DataDynamics.ActiveReports.Label)
        Me.txtDate = CType(Me.PageHeader.Controls(1), DataDynamics.ActiveReports.TextBox)
        Me.TextBox8 = CType(Me.PageHeader.Controls(2), DataDynamics.ActiveReports.TextBox)
        Me.txtTime = CType(Me.PageHeader.Controls(3), DataDynamics.ActiveReports.TextBox)
        Me.Label47 = CType(Me.PageHeader.Controls(4), DataDynamics.ActiveReports.Label)
        Me.txtPage = CType(Me.PageHeader.Controls(5), DataDynamics.ActiveReports.TextBox)
        Me.txt番号 = CType(Me.GroupHeader1.Controls(0), DataDynamics.ActiveReports.TextBox)
        Me.Shape3 = CType(Me.GroupHeader1.Controls(1), DataDynamics.ActiveReports.Shape)
        Me.Label11 = CType(Me.GroupHeader1.Controls(2), DataDynamics.ActiveReports.Label)
        Me.Line1 = CType(Me.GroupHeader1.Controls(3), DataDynamics.ActiveReports.Shape)
        Me.Label2 = CType(Me.GroupHeader1.Controls(4), DataDynamics.ActiveReports.Label)
        Me.Line2 = CType(Me.GroupHeader1.Controls(5), DataDynamics.ActiveReports.Shape)
        Me.Label31 = CType(Me.GroupHeader1.Controls(6), DataDynamics.ActiveReports.Label)
        Me.Label38 = CType(Me.GroupHeader1.Controls(7), DataDynamics.ActiveReports.Label)
        Me.Shape1 = CType(Me.GroupHeader1.Controls(8), DataDynamics.ActiveReports.Shape)
        Me.Shape2 = CType(Me.GroupHeader1.Controls(9), DataDynamics.ActiveReports.Shape)
        Me.Label43 = CType(Me.GroupHeader1.Controls(10), DataDynamics.ActiveReports.Label)
        Me.Label44 = CType(Me.GroupHeader1.Controls(11), DataDynamics.ActiveReports.Label)
        Me.Shape4 = CType(Me.GroupHeader1.Controls(12), DataDynamics.ActiveReports.Shape)
        Me.Shape5 = CType(Me.GroupHeader1.Controls(13), DataDynamics.ActiveReports.Shape)
        Me.Label45 = CType(Me.GroupHeader1.Controls(14), DataDynamics.ActiveReports.Label)
        Me.Line13 = CType(Me.GroupHeader1.Controls(15), DataDynamics.ActiveReports.Shape)
        Me.Textbox21 = CType(Me.GroupHeader1.Controls(16), DataDynamics.ActiveReports.TextBox)
        Me.Shape6 = CType(Me.GroupHeader1.Controls(17), DataDynamics.ActiveReports.Shape)
        Me.TextBox1 = CType(Me.Detail.Controls(0), DataDynamics.ActiveReports.TextBox)
        Me.Shape18 = CType(Me.Detail.Controls(1), DataDynamics.ActiveReports.Shape)
        Me.TextBox5 = CType(Me.Detail.Controls(2), DataDynamics.ActiveReports.TextBox)
        Me.TextBox6 = CType(Me.Detail.Controls(3), DataDynamics.ActiveReports.TextBox)
        Me.TextBox13 = CType(Me.Detail.Controls(4), DataDynamics.ActiveReports.TextBox)
        Me.TextBox14 = CType(Me.Detail.Controls(5), DataDynamics.ActiveReports.TextBox)
        Me.TextBox23 = CType(Me.Detail.Controls(6), DataDynamics.ActiveReports.TextBox)
        Me.TextBox24 = CType(Me.Detail.Controls(7), DataDynamics.ActiveReports.TextBox)
        Me.Shape22 = CType(Me.Detail.Controls(8), DataDynamics.ActiveReports.Shape)
        Me.Shape23 = CType(Me.Detail.Controls(9), DataDynamics.ActiveReports.Shape)
        Me.Shape24 = CType(Me.Detail.Controls(10), DataDynamics.ActiveReports.Shape)
        Me.Shape25 = CType(Me.Detail.Controls(11), DataDynamics.ActiveReports.Shape)
        Me.Shape26 = CType(Me.Detail.Controls(12), DataDynamics.ActiveReports.Shape)
        Me.Shape27 = CType(Me.Detail.Controls(13), DataDynamics.ActiveReports.Shape)
        Me.TextBox41 = CType(Me.Detail.Controls(14), DataDynamics.ActiveReports.TextBox)
        Me.Shape36 = CType(Me.Detail.Controls(15), DataDynamics.ActiveReports.Shape)
        Me.Label46 = CType(Me.GroupFooter1.Controls(0), DataDynamics.ActiveReports.Label)
        Me.Shape10 = CType(Me.GroupFooter1.Controls(1), DataDynamics.ActiveReports.Shape)
        Me.Textbox45 = CType(Me.GroupFooter1.Controls(2), DataDynamics.ActiveReports.TextBox)
        Me.Textbox47 = CType(Me.GroupFooter1.Controls(3), DataDynamics.ActiveReports.TextBox)
        Me.TextBox34 = CType(Me.GroupFooter1.Controls(4), DataDynamics.ActiveReports.TextBox)
        Me.TextBox36 = CType(Me.GroupFooter1.Controls(5), DataDynamics.ActiveReports.TextBox)
        Me.TextBox38 = CType(Me.GroupFooter1.Controls(6), DataDynamics.ActiveReports.TextBox)
        Me.Shape7 = CType(Me.GroupFooter1.Controls(7), DataDynamics.ActiveReports.Shape)
        Me.Shape8 = CType(Me.GroupFooter1.Controls(8), DataDynamics.ActiveReports.Shape)
        Me.Shape9 = CType(Me.GroupFooter1.Controls(9), DataDynamics.ActiveReports.Shape)
        Me.Shape11 = CType(Me.GroupFooter1.Controls(10), DataDynamics.ActiveReports.Shape)
        Me.Shape12 = CType(Me.GroupFooter1.Controls(11), DataDynamics.ActiveReports.Shape)
        Me.Shape13 = CType(Me.GroupFooter1.Controls(12), DataDynamics.ActiveReports.Shape)
        Me.Line14 = CType(Me.GroupFooter1.Controls(13), DataDynamics.ActiveReports.Line)
    End Sub

    Private Sub NK番号別出荷確認表2_方向2_箇所_ReportStart(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles Me.ReportStart
        'DataSource設定
        Me.Document.Name = TextTransformer.TransformAndIntern("秖矨倠杜趂鏄谉")
        Dim ds As DataSet
        Dim pgCaption As String = ""
        ' Only the first table of the returned DataSet becomes the data source.
        ds = Database2.GetDataSet(pgCaption)
        Me.DataSource = ds.Tables(0)

        '改ページ制御
        If Kaipage = True Then
            ' Forces each group header onto a fresh page, which makes the look-ahead break in
            ' FetchData unnecessary.
            Me.GroupHeader1.NewPage = DataDynamics.ActiveReports.NewPage.Before
        End If

        ' Resetting the counters lets a second run of the same instance start clean.
        BandHeight = 0.0
        KeyValue = Nothing

        'ボーダー切替用
        BorderHeight = AppHelpers.GetPrintableArea(PageSettings).Height
        BorderHeight -= PageHeight
        BorderHeight -= 0.01F

    End Sub

    Private Sub NK番号別出荷確認表2_方向2_箇所_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData

        '改ページ制御
        Me.Detail.NewPage = DataDynamics.ActiveReports.NewPage.None
        Me.GroupFooter1.NewPage = DataDynamics.ActiveReports.NewPage.None

        If eArgs.EOF = False Then
            ' Reads this record's value of the field that GroupHeader1 groups on.
            Dim pNewKeyValue As Object = Me.Fields(Me.GroupHeader1.DataField).Value

            ' The first record seeds KeyValue, so it is treated as the same group and no footer
            ' check runs.
            If IsNothing(KeyValue) Then KeyValue = pNewKeyValue

            If pNewKeyValue.Equals(KeyValue) Then
                'Detailセクション改ページ処理
                If BandHeight + FooterHeight > BorderHeight Then
                    Me.Detail.NewPage = DataDynamics.ActiveReports.NewPage.Before
                    ' Restarts the count for the new page at the header height. Detail_BeforePrint
                    ' then adds the row itself.
                    BandHeight = HeaderHeight
                End If
            Else
                ' A key change means the previous group's footer prints before this record's
                ' header, so the footer is checked against the space left.
                KeyValue = pNewKeyValue
                ' If the footer itself would not fit, it moves to the next page.
                If BandHeight + FooterHeight2 > BorderHeight Then
                    Me.GroupFooter1.NewPage = DataDynamics.ActiveReports.NewPage.Before
                ElseIf Kaipage = False Then
                    'フッターの高さが空ページでないか判定
                    If BandHeight + FooterHeight2 + HeaderHeight + FooterHeight > BorderHeight Then
                        Me.GroupFooter1.NewPage = DataDynamics.ActiveReports.NewPage.After
                    End If
                End If
            End If
        Else
            '最終フッターの改ページ判定
            If BandHeight + FooterHeight2 > BorderHeight Then
                ' At EOF only the last group's footer remains, so only its fit is checked.
                Me.GroupFooter1.NewPage = DataDynamics.ActiveReports.NewPage.Before
            End If
        End If

    End Sub

    ''' <summary>
    ''' Handles PageHeader.Format like PageHeader_Format below, so it runs on every page and loads
    ''' the company info each time. txtPage receives the company name and txtDate combines the
    ''' transformed texts with pYear.
    ''' </summary>
    Private Sub SetHeaderText(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles PageHeader.Format
        Dim pFlg As Integer = 1
        If pFlg <> 0 Then
            Dim pYear As Integer
            Dim pInfo As ReportHelpers.CompanyInfo
            pYear = 2016
            txtDate.Text = TextTransformer.TransformAndIntern(",") & pYear.ToString() & TextTransformer.TransformAndIntern("幷匄Ȭ")
            pInfo = ReportHelpers.LoadCompanyInfo()
            txtPage.Text = pInfo.CompanyName.ToString()
        End If

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles PageHeader.Format
        Dim pHanteiFLG As Boolean

        ' A value that cannot be converted gives 0, which is outside the range and so hides the
        ' columns.
        Dim pWork As Integer = AppHelpers.ToIntegerOrDefault(Me.Fields(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")).Value, 0)
        pHanteiFLG = False

        Select Case pWork
            ' The range is inclusive: 40100 and 42200 show the columns, and 42201 hides them.
            Case 40100 To 42200 '処理コード＝40100～42200の場合、表示する
                pHanteiFLG = True
        End Select

        ' The controls toggled here belong to GroupHeader1, Detail and GroupFooter1. The setting
        ' made when the page header formats therefore stays in force for those bands until the
        ' next page header.
        Line2.Visible = pHanteiFLG
        Shape2.Visible = pHanteiFLG
        Shape1.Visible = pHanteiFLG
        Label2.Visible = pHanteiFLG
        Label38.Visible = pHanteiFLG
        Label31.Visible = pHanteiFLG
        Shape23.Visible = pHanteiFLG
        Shape26.Visible = pHanteiFLG
        Shape27.Visible = pHanteiFLG
        TextBox13.Visible = pHanteiFLG
        TextBox6.Visible = pHanteiFLG
        TextBox5.Visible = pHanteiFLG
        Shape13.Visible = pHanteiFLG
        Shape11.Visible = pHanteiFLG
        Shape12.Visible = pHanteiFLG
        Line14.Visible = pHanteiFLG
        TextBox36.Visible = pHanteiFLG
        TextBox38.Visible = pHanteiFLG

    End Sub
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles GroupHeader1.Format
        '行数のリセット
        BandHeight = 0.0
    End Sub

    Private Sub GroupHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.BeforePrint
        ' Keeps HeaderHeight equal to the real section height, which can differ from its starting
        ' value, for later use in FetchData.
        HeaderHeight = Me.GroupHeader1.Height
        BandHeight += HeaderHeight
    End Sub

    Private Sub GroupFooter1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.BeforePrint
        ' The group footer's real height is both stored for the next footer check and added to the
        ' running total.
        FooterHeight2 = Me.GroupFooter1.Height
        BandHeight += FooterHeight2
    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        ' The Detail height is stored in FooterHeight, which is the value FetchData uses to test
        ' whether another row fits.
        FooterHeight = Me.Detail.Height
        BandHeight += FooterHeight
    End Sub

End Class
