''' <summary>
''' Two ActiveReports reports that each load a stored layout, bind its sections and controls to
''' fields by position, and fill their data source in the ReportStart event. LedgerReport turns four
''' Boolean properties into four command parameters (1 to 4 when set, DBNull otherwise) on the
''' shared command of Database2, fetches a DataSet inside an open and close connection pair, and
''' binds its first table. While each group header is formatted, it writes a year heading and the
''' company name, and picks the caption of lbl1 from the text of txtCKBN. MonthlyReport takes a from
''' and to number in its constructor and joins them into the query text that ReportStart runs.
''' Because ReportStart reads the flags and the range, they must be set before the report runs.
''' </summary>
Public Class LedgerReport
    Inherits DataDynamics.ActiveReports.ActiveReport

#Region " Web フォーム デザイナで生成されたコード "


    ''' <summary>
    ''' InitializeComponent loads the layout and then looks up each section by name, so every field
    ''' below stays Nothing until this call returns.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは、Web フォーム デザイナで必要です。
        InitializeComponent()

        '初期化は InitializeComponent() 呼び出しの後で行ってください

    End Sub

    ''' <summary>
    ''' These sections are declared WithEvents so that the Handles clauses below attach once
    ''' InitializeComponent assigns them.
    ''' </summary>
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter = Nothing
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing

    '注意: 以下のプロシージャは Web フォーム デザイナで必要です。
    'Web フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Public Sub InitializeComponent()
        LoadLayout(Me.GetType, StringDecoder.Decode("ō÷ɾͻѿ԰ڻࡱ塩泬漿漰沩洰殩湡"))
        Me.PageHeader = Me.Sections.Item(StringDecoder.Decode("ĩķѰݬ䭸䭾"))
        Me.GroupHeader1 = Me.Sections.Item(StringDecoder.Decode("ǯǬֹ̽٭ֲެ࡬夶崹漿漩洲渡湰汢港殲"))
        Me.Detail = Me.Sections.Item(StringDecoder.Decode("ôœӨתשڸ"))
        Me.GroupFooter1 = Me.Sections.Item(StringDecoder.Decode("ǯǬֹ̽٭ֲخ࡬夶崹漿漰洶渡湰汢港殲"))
        Me.PageFooter = Me.Sections.Item(StringDecoder.Decode("ÿ÷Ѿույҵٱࡰ"))
        Me.lbl1 = CType(PageHeader.Controls(0), DataDynamics.ActiveReports.Label)
        Me.txtPageF = CType(PageHeader.Controls(1), DataDynamics.ActiveReports.TextBox)
        Me.txtPage = CType(PageHeader.Controls(2), DataDynamics.ActiveReports.TextBox)
        Me.lbl3 = CType(PageHeader.Controls(3), DataDynamics.ActiveReports.Label)
        Me.lbl4 = CType(PageHeader.Controls(4), DataDynamics.ActiveReports.Label)
        Me.txtToday = CType(PageHeader.Controls(5), DataDynamics.ActiveReports.TextBox)
        Me.lbl2 = CType(PageHeader.Controls(6), DataDynamics.ActiveReports.Label)
        Me.lbl5 = CType(PageHeader.Controls(7), DataDynamics.ActiveReports.Label)
        Me.Label27 = CType(PageHeader.Controls(8), DataDynamics.ActiveReports.Label)
        Me.Label19 = CType(PageHeader.Controls(9), DataDynamics.ActiveReports.Label)
        Me.Shape1 = CType(PageHeader.Controls(10), DataDynamics.ActiveReports.Shape)
        Me.lin1 = CType(PageHeader.Controls(11), DataDynamics.ActiveReports.Shape)
        Me.lin2 = CType(PageHeader.Controls(12), DataDynamics.ActiveReports.Shape)
        Me.lin6 = CType(PageHeader.Controls(13), DataDynamics.ActiveReports.Shape)
        Me.lin8 = CType(PageHeader.Controls(14), DataDynamics.ActiveReports.Shape)
        Me.txtTonaiyu = CType(PageHeader.Controls(15), DataDynamics.ActiveReports.TextBox)
        Me.txt1 = CType(Detail.Controls(0), DataDynamics.ActiveReports.TextBox)
        Me.txt5 = CType(Detail.Controls(1), DataDynamics.ActiveReports.TextBox)
        Me.txt4 = CType(Detail.Controls(2), DataDynamics.ActiveReports.TextBox)
        Me.txt3 = CType(Detail.Controls(3), DataDynamics.ActiveReports.TextBox)
        Me.txt2 = CType(Detail.Controls(4), DataDynamics.ActiveReports.TextBox)
        Me.Shape22 = CType(Detail.Controls(5), DataDynamics.ActiveReports.Shape)
        Me.Shape21 = CType(Detail.Controls(6), DataDynamics.ActiveReports.Shape)
        Me.Shape20 = CType(Detail.Controls(7), DataDynamics.ActiveReports.Shape)
        Me.Shape19 = CType(Detail.Controls(8), DataDynamics.ActiveReports.Shape)
        Me.Shape18 = CType(Detail.Controls(9), DataDynamics.ActiveReports.Shape)
        Me.txtCKBN = CType(Detail.Controls(10), DataDynamics.ActiveReports.TextBox)
    End Sub

#End Region
    'パラメータ省略判定
    Private gbSisan As Boolean = False
    ''' <summary>
    ''' When true, ReportStart adds this parameter with the value 1. When false, it sends DBNull
    ''' instead, so the parameter is still added in both cases.
    ''' </summary>
    Public Property Sisan() As Boolean
        Get
            Return gbSisan
        End Get
        Set(ByVal Value As Boolean)
            gbSisan = Value
        End Set
    End Property
    Private gbFusai As Boolean = False
    ''' <summary>
    ''' The same pattern as Sisan, except that the value sent when true is 2.
    ''' </summary>
    Public Property Fusai() As Boolean
        Get
            Return gbFusai
        End Get
        Set(ByVal Value As Boolean)
            gbFusai = Value
        End Set
    End Property
    Private gbSyunyu As Boolean = False
    ''' <summary>
    ''' The same pattern, with the value 3 when true.
    ''' </summary>
    Public Property IncludeIncome() As Boolean
        Get
            Return gbSyunyu
        End Get
        Set(ByVal Value As Boolean)
            gbSyunyu = Value
        End Set
    End Property
    Private gbSisyutu As Boolean = False
    ''' <summary>
    ''' The same pattern, with the value 4 when true.
    ''' </summary>
    Public Property Sisyutu() As Boolean
        Get
            Return gbSisyutu
        End Get
        Set(ByVal Value As Boolean)
            gbSisyutu = Value
        End Set
    End Property

    ''' <summary>
    ''' Every control field is taken from its section's Controls collection by index in
    ''' InitializeComponent. Reordering the controls in the layout silently changes which field gets
    ''' which control, or makes a CType cast fail.
    ''' </summary>
    Private lbl1 As DataDynamics.ActiveReports.Label = Nothing
    Private txtPageF As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtPage As DataDynamics.ActiveReports.TextBox = Nothing
    Private lbl3 As DataDynamics.ActiveReports.Label = Nothing
    Private lbl4 As DataDynamics.ActiveReports.Label = Nothing
    Private txtToday As DataDynamics.ActiveReports.TextBox = Nothing
    Private lbl2 As DataDynamics.ActiveReports.Label = Nothing
    Private lbl5 As DataDynamics.ActiveReports.Label = Nothing
    Private Label27 As DataDynamics.ActiveReports.Label = Nothing
    Private Label19 As DataDynamics.ActiveReports.Label = Nothing
    Private Shape1 As DataDynamics.ActiveReports.Shape = Nothing
    Private lin1 As DataDynamics.ActiveReports.Shape = Nothing
    Private lin2 As DataDynamics.ActiveReports.Shape = Nothing
    Private lin6 As DataDynamics.ActiveReports.Shape = Nothing
    Private lin8 As DataDynamics.ActiveReports.Shape = Nothing
    Private txtTonaiyu As DataDynamics.ActiveReports.TextBox = Nothing
    Private txt1 As DataDynamics.ActiveReports.TextBox = Nothing
    Private txt5 As DataDynamics.ActiveReports.TextBox = Nothing
    Private txt4 As DataDynamics.ActiveReports.TextBox = Nothing
    Private txt3 As DataDynamics.ActiveReports.TextBox = Nothing
    Private txt2 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape22 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape21 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape20 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape19 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape18 As DataDynamics.ActiveReports.Shape = Nothing
    ''' <summary>
    ''' The Text of this Detail control is what lbl1_Format reads to choose the heading caption.
    ''' </summary>
    Private txtCKBN As DataDynamics.ActiveReports.TextBox = Nothing

    Private Sub Report_Solravia_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        Me.Document.Name = StringDecoder.Decode("摚袀")
        '******************************
        'データ取得SQL作成
        '******************************
        Try
            'データベース接続を開く
            Database2.OpenConnection()

            Dim strSql As String
            Dim ds As DataSet

            '戻り値を初期化する
            strSql = StringDecoder.Decode("")

            'パラメータコレクションを設定
            With Database2.SharedCommand.Parameters
                ' All four parameters go onto Database2.SharedCommand, and that same command
                ' object is then passed to GetDataSet.
                If gbSisan = True Then
                    .Add(StringDecoder.Decode("Ø÷ӽӿ"), 1)
                Else
                    .Add(StringDecoder.Decode("Ø÷ӽӿ"), System.DBNull.Value)
                End If
                If gbFusai = True Then
                    .Add(StringDecoder.Decode("ÿÿϳӿ"), 2)
                Else
                    .Add(StringDecoder.Decode("ÿÿϳӿ"), System.DBNull.Value)
                End If
                If gbSyunyu = True Then
                    .Add(StringDecoder.Decode("ÿç־ӿӿ"), 3)
                Else
                    .Add(StringDecoder.Decode("ÿç־ӿӿ"), System.DBNull.Value)
                End If
                If gbSisyutu = True Then
                    .Add(StringDecoder.Decode("ÿÿνӿӿ"), 4)
                Else
                    .Add(StringDecoder.Decode("ÿÿνӿӿ"), System.DBNull.Value)
                End If
            End With

            'SQL作成
            ds = Database2.GetDataSet(Database2.SharedCommand, strSql)

            ' Only the first table is bound. If anything earlier throws, this line is skipped and
            ' DataSource keeps its previous value.
            Me.DataSource = ds.Tables(0)


        Catch ex As Exception
            ' The exception is logged and not rethrown, so the report still runs. The Finally
            ' block closes the connection on both the success path and the failure path.
            AppHelpers.LogException(ex)

        Finally

            'データベース接続を閉じる
            Database2.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handler runs on GroupHeader1.Format, so it fires once for each group
    ''' header that is rendered.
    ''' </summary>
    Private Sub lbl1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        Dim i As Integer = 1
        Dim intNen As Integer

        ' i is set to 1 just above, so this block runs on every call.
        If i <> 0 Then
            Dim wKaisya As ReportHelpers.CompanyInfo
            ' The year is fixed at 2016. It is joined between a decoded prefix and a decoded
            ' suffix to form the text of txtPageF.
            intNen = 2016
            Me.txtPageF.Text = StringDecoder.Decode(",") + intNen.ToString() + StringDecoder.Decode("幷匄Ȭ")
            ' The company info is loaded again on every group header, and its name is copied into
            ' txtTonaiyu.
            wKaisya = ReportHelpers.LoadCompanyInfo()
            Me.txtTonaiyu.Text = wKaisya.CompanyName.ToString()
        End If

        'パラメーターの項目表示
        Dim strKbn As String
        strKbn = Me.txtCKBN.Text
        ' Only the four listed values change lbl1. Any other text, including an empty one, leaves
        ' lbl1 showing whatever it showed before.
        Select Case strKbn
            Case StringDecoder.Decode("0")
                Me.lbl1.Text = StringDecoder.Decode("珺郒晚誀")
            Case StringDecoder.Decode("3")
                Me.lbl1.Text = StringDecoder.Decode("頔郒晚誀")
            Case StringDecoder.Decode("2")
                Me.lbl1.Text = StringDecoder.Decode("壶折晚誀")
            Case StringDecoder.Decode("5")
                Me.lbl1.Text = StringDecoder.Decode("貳折晚誀")
        End Select
    End Sub

End Class
''' <summary>
''' A report with a single Detail section whose rows come from a query limited by the from and to
''' numbers passed to the constructor.
''' </summary>
Public Class MonthlyReport
    Inherits DataDynamics.ActiveReports.ActiveReport

#Region " Web フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' The range is stored after InitializeComponent, and ReportStart reads it later, so it must be
    ''' given here before the report runs.
    ''' </summary>
    Public Sub New(ByVal WhereFrom As Integer, ByVal WhereTo As Integer)
        MyBase.New()

        'この呼び出しは、Web フォーム デザイナで必要です。
        InitializeComponent()

        '初期化は InitializeComponent() 呼び出しの後で行ってください
        intFrom = WhereFrom
        ' No check is made that WhereFrom is at most WhereTo. Both values go into the query text
        ' exactly as passed.
        intTo = WhereTo
    End Sub

    ''' <summary>
    ''' Declared WithEvents so that event handlers can be attached to the Detail section.
    ''' </summary>
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing

    '注意: 以下のプロシージャは Web フォーム デザイナで必要です。
    'Web フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Dim intFrom, intTo As Integer

    ''' <summary>
    ''' All 32 controls come from Detail.Controls by index 0 to 31 in InitializeComponent, so the
    ''' order of the layout fixes this mapping.
    ''' </summary>
    Private Shape As DataDynamics.ActiveReports.Shape = Nothing
    Private txt1 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Line23 As DataDynamics.ActiveReports.Shape = Nothing
    Private Line28 As DataDynamics.ActiveReports.Shape = Nothing
    Private Line29 As DataDynamics.ActiveReports.Shape = Nothing
    Private Line30 As DataDynamics.ActiveReports.Shape = Nothing
    Private Line39 As DataDynamics.ActiveReports.Shape = Nothing
    Private Line40 As DataDynamics.ActiveReports.Shape = Nothing
    Private Line41 As DataDynamics.ActiveReports.Shape = Nothing
    Private Line42 As DataDynamics.ActiveReports.Shape = Nothing
    Private Line43 As DataDynamics.ActiveReports.Shape = Nothing
    Private Line44 As DataDynamics.ActiveReports.Shape = Nothing
    Private Line45 As DataDynamics.ActiveReports.Shape = Nothing
    Private Line46 As DataDynamics.ActiveReports.Shape = Nothing
    Private Line47 As DataDynamics.ActiveReports.Shape = Nothing
    Private Line48 As DataDynamics.ActiveReports.Shape = Nothing
    Private Line63 As DataDynamics.ActiveReports.Shape = Nothing
    Private KmkkName As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtKamoku As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtDaikei As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtSyou As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtBu As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtKamoku2 As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtDaikei2 As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtSyou2 As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtBu2 As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtKBIKOU1 As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtKAMOKU3 As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtDAIKEI3 As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtHOJO3 As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtKBN3 As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtKBIKOU3 As DataDynamics.ActiveReports.TextBox = Nothing

    Public Sub InitializeComponent()
        LoadLayout(Me.GetType, StringDecoder.Decode("ō÷ɾʭ˻˳ʯ˩î"))
        Me.Detail = Me.Sections.Item(StringDecoder.Decode("ÿ÷ӸתКѹʭĮ"))
        Me.Shape = CType(Detail.Controls(0), DataDynamics.ActiveReports.Shape)
        Me.txt1 = CType(Detail.Controls(1), DataDynamics.ActiveReports.TextBox)
        Me.Line23 = CType(Detail.Controls(2), DataDynamics.ActiveReports.Shape)
        Me.Line28 = CType(Detail.Controls(3), DataDynamics.ActiveReports.Shape)
        Me.Line29 = CType(Detail.Controls(4), DataDynamics.ActiveReports.Shape)
        Me.Line30 = CType(Detail.Controls(5), DataDynamics.ActiveReports.Shape)
        Me.Line39 = CType(Detail.Controls(6), DataDynamics.ActiveReports.Shape)
        Me.Line40 = CType(Detail.Controls(7), DataDynamics.ActiveReports.Shape)
        Me.Line41 = CType(Detail.Controls(8), DataDynamics.ActiveReports.Shape)
        Me.Line42 = CType(Detail.Controls(9), DataDynamics.ActiveReports.Shape)
        Me.Line43 = CType(Detail.Controls(10), DataDynamics.ActiveReports.Shape)
        Me.Line44 = CType(Detail.Controls(11), DataDynamics.ActiveReports.Shape)
        Me.Line45 = CType(Detail.Controls(12), DataDynamics.ActiveReports.Shape)
        Me.Line46 = CType(Detail.Controls(13), DataDynamics.ActiveReports.Shape)
        Me.Line47 = CType(Detail.Controls(14), DataDynamics.ActiveReports.Shape)
        Me.Line48 = CType(Detail.Controls(15), DataDynamics.ActiveReports.Shape)
        Me.Line63 = CType(Detail.Controls(16), DataDynamics.ActiveReports.Shape)
        Me.KmkkName = CType(Detail.Controls(17), DataDynamics.ActiveReports.TextBox)
        Me.txtKamoku = CType(Detail.Controls(18), DataDynamics.ActiveReports.TextBox)
        Me.txtDaikei = CType(Detail.Controls(19), DataDynamics.ActiveReports.TextBox)
        Me.txtSyou = CType(Detail.Controls(20), DataDynamics.ActiveReports.TextBox)
        Me.txtBu = CType(Detail.Controls(21), DataDynamics.ActiveReports.TextBox)
        Me.txtKamoku2 = CType(Detail.Controls(22), DataDynamics.ActiveReports.TextBox)
        Me.txtDaikei2 = CType(Detail.Controls(23), DataDynamics.ActiveReports.TextBox)
        Me.txtSyou2 = CType(Detail.Controls(24), DataDynamics.ActiveReports.TextBox)
        Me.txtBu2 = CType(Detail.Controls(25), DataDynamics.ActiveReports.TextBox)
        Me.txtKBIKOU1 = CType(Detail.Controls(26), DataDynamics.ActiveReports.TextBox)
        Me.txtKAMOKU3 = CType(Detail.Controls(27), DataDynamics.ActiveReports.TextBox)
        Me.txtDAIKEI3 = CType(Detail.Controls(28), DataDynamics.ActiveReports.TextBox)
        Me.txtHOJO3 = CType(Detail.Controls(29), DataDynamics.ActiveReports.TextBox)
        Me.txtKBN3 = CType(Detail.Controls(30), DataDynamics.ActiveReports.TextBox)
        Me.txtKBIKOU3 = CType(Detail.Controls(31), DataDynamics.ActiveReports.TextBox)
    End Sub

#End Region

    ''' <summary>
    ''' The query is built by appending decoded fragments in a fixed order, and the range numbers
    ''' are placed between them. The result is run through Database2.GetDataSet(String), and its
    ''' first table becomes DataSource. Unlike LedgerReport, this method has no Try block and no
    ''' explicit open or close of the connection.
    ''' </summary>
    Private Sub Report_Solravia_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        '******************************
        'データ取得SQL作成
        '******************************

        Dim strSql As String

        ' The next assignment overwrites this value, so the first decoded fragment is where the
        ' query text actually starts.
        strSql = String.Empty

        'クエリー
        strSql = StringDecoder.Decode("ÿ÷ӸתКѹʭĮ")
        strSql = strSql + StringDecoder.Decode("ÿ÷Ӹ⽥۽ʭĮîµÿ÷𽥽۽ʭĮᖳʭĮɾÿ÷𽥽ӸתКѹʭĮ޷ôô•÷𽥽ӸתКѹʭĮ﷉ÿ÷𽥽۽õ÷í޽ӸתКѹõ÷")
        strSql = strSql + StringDecoder.Decode("0ũɼ͢ѡԫ݂ٝࡗ嫉漩益滨蕫ยའ")
        ' intFrom goes in as decimal digits, so a from value of 4 adds the character 4 to the
        ' query text.
        strSql = strSql + StringDecoder.Decode("÷") + intFrom.ToString
        ' The & operator turns intTo into its digits. For example, a range of 4 to 9 places 4 and
        ' then 9 into the text with a fixed fragment between them.
        strSql = strSql + StringDecoder.Decode("÷að÷í") & intTo
        ' This closing fragment completes the statement that is passed to GetDataSet.
        strSql = strSql + StringDecoder.Decode("ðͱðëð`ðÿÿȵÿÿȶðÿÿȷ÷")


        'SQL文作成
        Me.DataSource = Database2.GetDataSet(strSql).Tables(0)

    End Sub

End Class
