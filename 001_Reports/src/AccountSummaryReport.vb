' Defines a DataDynamics ActiveReports report that loads its layout from a resource, queries a
' data set and prints it in nested groups with subtotal, cumulative and grand-total footers. The
' constructor calls InitializeReport, which binds every section and control field by name or
' index. ReportStart then reads the public properties and the display style selected by KamokuCD,
' and uses them to set up data binding and hide sections or shapes. For each row, FetchData
' updates three unbound fields: a formatted value, two running totals and a running balance. The
' BeforePrint handlers copy header text and the final totals into controls.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Public Class AccountSummaryReport
	Inherits ActiveReport
	''' <summary>
	''' The layout and field binding happen here, so the public properties can still be changed
	''' after construction, because they are not read until ReportStart.
	''' </summary>
	Public Sub New()
		MyBase.New()
		'
		' ActiveReports デザイナ サポートに必要です
		'
		InitializeReport()
	End Sub
	
	''' <summary>
	''' Every field below refers to an object created by LoadLayout, so this must run before any
	''' event handler touches a section or control.
	''' </summary>
	Public Sub InitializeReport()
		' The layout resource is found through this type plus the transformed name, so renaming or
		' moving the class changes the lookup.
		Me.LoadLayout(Me.GetType, TextTransformer.TransformAndIntern(""))
           ' Sections are fetched by name and cast to their concrete section type, so a name
           ' missing from the layout or a different section type fails here, before the report
           ' runs.
           Me.ReportHeader = CType(Me.Sections(TextTransformer.TransformAndIntern("")), DataDynamics.ActiveReports.ReportHeader)
           Me.PageHeader = CType(Me.Sections(TextTransformer.TransformAndIntern("")), DataDynamics.ActiveReports.PageHeader)
           Me.GroupHeader4 = CType(Me.Sections(TextTransformer.TransformAndIntern("")), DataDynamics.ActiveReports.GroupHeader)
           Me.GroupHeader1 = CType(Me.Sections(TextTransformer.TransformAndIntern("")), DataDynamics.ActiveReports.GroupHeader)
           Me.GroupHeader2 = CType(Me.Sections(TextTransformer.TransformAndIntern("")), DataDynamics.ActiveReports.GroupHeader)
           Me.GroupHeader3 = CType(Me.Sections(TextTransformer.TransformAndIntern("")), DataDynamics.ActiveReports.GroupHeader)
           Me.Detail = CType(Me.Sections(TextTransformer.TransformAndIntern("")), DataDynamics.ActiveReports.Detail)
           Me.GroupFooter3 = CType(Me.Sections(TextTransformer.TransformAndIntern("")), DataDynamics.ActiveReports.GroupFooter)
           Me.GroupFooter2 = CType(Me.Sections(TextTransformer.TransformAndIntern("")), DataDynamics.ActiveReports.GroupFooter)
           Me.GroupFooter1 = CType(Me.Sections(TextTransformer.TransformAndIntern("")), DataDynamics.ActiveReports.GroupFooter)
           Me.GroupFooter4 = CType(Me.Sections(TextTransformer.TransformAndIntern("")), DataDynamics.ActiveReports.GroupFooter)
           Me.PageFooter = CType(Me.Sections(TextTransformer.TransformAndIntern("")), DataDynamics.ActiveReports.PageFooter)
           Me.ReportFooter = CType(Me.Sections(TextTransformer.TransformAndIntern("")), DataDynamics.ActiveReports.ReportFooter)
           ' Controls are taken by their position in each section's Controls collection, not by
           ' name. Reordering controls in the layout can swap fields or cause an invalid cast.
           Me.Label1 = CType(Me.PageHeader.Controls(0), DataDynamics.ActiveReports.Label)
           Me.Label2 = CType(Me.PageHeader.Controls(1), DataDynamics.ActiveReports.Label)
           Me.Label3 = CType(Me.PageHeader.Controls(2), DataDynamics.ActiveReports.Label)
           Me.Label4 = CType(Me.PageHeader.Controls(3), DataDynamics.ActiveReports.Label)
           Me.Label31 = CType(Me.PageHeader.Controls(4), DataDynamics.ActiveReports.Label)
           Me.Line1 = CType(Me.PageHeader.Controls(5), DataDynamics.ActiveReports.Shape)
           Me.Line2 = CType(Me.PageHeader.Controls(6), DataDynamics.ActiveReports.Shape)
           Me.Label5 = CType(Me.PageHeader.Controls(7), DataDynamics.ActiveReports.Label)
           Me.Shape1 = CType(Me.PageHeader.Controls(8), DataDynamics.ActiveReports.Shape)
           Me.Shape2 = CType(Me.PageHeader.Controls(9), DataDynamics.ActiveReports.Shape)
           Me.Shape3 = CType(Me.PageHeader.Controls(10), DataDynamics.ActiveReports.Shape)
           Me.Shape4 = CType(Me.PageHeader.Controls(11), DataDynamics.ActiveReports.Shape)
           Me.Label6 = CType(Me.PageHeader.Controls(12), DataDynamics.ActiveReports.Label)
           Me.tbIDOYM = CType(Me.PageHeader.Controls(13), DataDynamics.ActiveReports.TextBox)
           Me.tbIDOYD = CType(Me.PageHeader.Controls(14), DataDynamics.ActiveReports.TextBox)
           Me.tbIDOYY = CType(Me.PageHeader.Controls(15), DataDynamics.ActiveReports.TextBox)
           Me.Label7 = CType(Me.PageHeader.Controls(16), DataDynamics.ActiveReports.Label)
           Me.tbINOJIKAN = CType(Me.PageHeader.Controls(17), DataDynamics.ActiveReports.TextBox)
           ' Detail controls are also bound by index, starting again at 0 for this section.
           Me.TextBox45 = CType(Me.Detail.Controls(0), DataDynamics.ActiveReports.TextBox)
           Me.TextBox46 = CType(Me.Detail.Controls(1), DataDynamics.ActiveReports.TextBox)
           Me.TextBox1 = CType(Me.Detail.Controls(2), DataDynamics.ActiveReports.TextBox)
           Me.Shape7 = CType(Me.Detail.Controls(3), DataDynamics.ActiveReports.Shape)
           Me.Shape8 = CType(Me.Detail.Controls(4), DataDynamics.ActiveReports.Shape)
           Me.Shape9 = CType(Me.Detail.Controls(5), DataDynamics.ActiveReports.Shape)
           Me.TextBox2 = CType(Me.Detail.Controls(6), DataDynamics.ActiveReports.TextBox)
           Me.TextBox3 = CType(Me.Detail.Controls(7), DataDynamics.ActiveReports.TextBox)
           Me.Shape10 = CType(Me.Detail.Controls(8), DataDynamics.ActiveReports.Shape)
           Me.Shape11 = CType(Me.Detail.Controls(9), DataDynamics.ActiveReports.Shape)
           Me.TextBox6 = CType(Me.Detail.Controls(10), DataDynamics.ActiveReports.TextBox)
           Me.Shape13 = CType(Me.Detail.Controls(11), DataDynamics.ActiveReports.Shape)
           Me.TextBox7 = CType(Me.Detail.Controls(12), DataDynamics.ActiveReports.TextBox)
           Me.Shape14 = CType(Me.Detail.Controls(13), DataDynamics.ActiveReports.Shape)
           ' Each footer's index numbering restarts at 0. GroupFooter3 and GroupFooter4 hold only
           ' shapes here, so hiding them in ReportStart removes just drawn lines and frames.
           Me.Shape15 = CType(Me.GroupFooter3.Controls(0), DataDynamics.ActiveReports.Shape)
           Me.Shape16 = CType(Me.GroupFooter3.Controls(1), DataDynamics.ActiveReports.Shape)
           Me.Shape17 = CType(Me.GroupFooter3.Controls(2), DataDynamics.ActiveReports.Shape)
           Me.Shape18 = CType(Me.GroupFooter3.Controls(3), DataDynamics.ActiveReports.Shape)
           Me.TextBox15 = CType(Me.GroupFooter2.Controls(0), DataDynamics.ActiveReports.TextBox)
           Me.Shape22 = CType(Me.GroupFooter2.Controls(1), DataDynamics.ActiveReports.Shape)
           Me.TextBox11 = CType(Me.GroupFooter2.Controls(2), DataDynamics.ActiveReports.TextBox)
           Me.Shape6 = CType(Me.GroupFooter2.Controls(3), DataDynamics.ActiveReports.Shape)
           Me.Label8 = CType(Me.GroupFooter2.Controls(4), DataDynamics.ActiveReports.Label)
           Me.Shape26 = CType(Me.GroupFooter2.Controls(5), DataDynamics.ActiveReports.Shape)
           Me.Shape25 = CType(Me.GroupFooter2.Controls(6), DataDynamics.ActiveReports.Shape)
           ' tbSSGk and tbKKKMK sit in GroupFooter1, so they disappear whenever ShowCumulative is
           ' False.
           Me.tbSSGk = CType(Me.GroupFooter1.Controls(0), DataDynamics.ActiveReports.TextBox)
           Me.tbKKKMK = CType(Me.GroupFooter1.Controls(1), DataDynamics.ActiveReports.TextBox)
           Me.Shape31 = CType(Me.GroupFooter1.Controls(2), DataDynamics.ActiveReports.Shape)
           Me.Shape32 = CType(Me.GroupFooter1.Controls(3), DataDynamics.ActiveReports.Shape)
           Me.Label16 = CType(Me.GroupFooter1.Controls(4), DataDynamics.ActiveReports.Label)
           Me.Shape33 = CType(Me.GroupFooter1.Controls(5), DataDynamics.ActiveReports.Shape)
           Me.Shape37 = CType(Me.GroupFooter1.Controls(6), DataDynamics.ActiveReports.Shape)
           Me.Shape19 = CType(Me.GroupFooter4.Controls(0), DataDynamics.ActiveReports.Shape)
           Me.Shape20 = CType(Me.GroupFooter4.Controls(1), DataDynamics.ActiveReports.Shape)
           Me.Shape21 = CType(Me.GroupFooter4.Controls(2), DataDynamics.ActiveReports.Shape)
           Me.Shape45 = CType(Me.GroupFooter4.Controls(3), DataDynamics.ActiveReports.Shape)
           ' These two text boxes receive the grand totals in ReportFooter_BeforePrint.
           Me.tbGSSUM = CType(Me.ReportFooter.Controls(0), DataDynamics.ActiveReports.TextBox)
           Me.tbKKKGKS = CType(Me.ReportFooter.Controls(1), DataDynamics.ActiveReports.TextBox)
           Me.Shape40 = CType(Me.ReportFooter.Controls(2), DataDynamics.ActiveReports.Shape)
           Me.Shape41 = CType(Me.ReportFooter.Controls(3), DataDynamics.ActiveReports.Shape)
           Me.Label32 = CType(Me.ReportFooter.Controls(4), DataDynamics.ActiveReports.Label)
           Me.Shape42 = CType(Me.ReportFooter.Controls(5), DataDynamics.ActiveReports.Shape)
           Me.Shape43 = CType(Me.ReportFooter.Controls(6), DataDynamics.ActiveReports.Shape)
       End Sub
	
	#Region "固定フィールド"
       ''' <summary>
       ''' Sections are declared WithEvents so the Handles clauses on GroupHeader1 and ReportFooter
       ''' can attach to them.
       ''' </summary>
       Private WithEvents ReportHeader As DataDynamics.ActiveReports.ReportHeader
       Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
       Private WithEvents GroupHeader4 As DataDynamics.ActiveReports.GroupHeader
       Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
       Private WithEvents GroupHeader2 As DataDynamics.ActiveReports.GroupHeader
       Private WithEvents GroupHeader3 As DataDynamics.ActiveReports.GroupHeader
       Private WithEvents Detail As DataDynamics.ActiveReports.Detail
       Private WithEvents GroupFooter3 As DataDynamics.ActiveReports.GroupFooter
       Private WithEvents GroupFooter2 As DataDynamics.ActiveReports.GroupFooter
       Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
       Private WithEvents GroupFooter4 As DataDynamics.ActiveReports.GroupFooter
       Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
       Private WithEvents ReportFooter As DataDynamics.ActiveReports.ReportFooter
       Private Label1 As DataDynamics.ActiveReports.Label
       Private Label2 As DataDynamics.ActiveReports.Label
       Private Label3 As DataDynamics.ActiveReports.Label
       Private Label4 As DataDynamics.ActiveReports.Label
       Private Label31 As DataDynamics.ActiveReports.Label
       Private Line1 As DataDynamics.ActiveReports.Shape
       Private Line2 As DataDynamics.ActiveReports.Shape
       Private Label5 As DataDynamics.ActiveReports.Label
       Private Shape1 As DataDynamics.ActiveReports.Shape
       Private Shape2 As DataDynamics.ActiveReports.Shape
       Private Shape3 As DataDynamics.ActiveReports.Shape
       Private Shape4 As DataDynamics.ActiveReports.Shape
       Private Label6 As DataDynamics.ActiveReports.Label
       Private tbIDOYM As DataDynamics.ActiveReports.TextBox
       Private tbIDOYD As DataDynamics.ActiveReports.TextBox
       Private tbIDOYY As DataDynamics.ActiveReports.TextBox
       Private Label7 As DataDynamics.ActiveReports.Label
       Private tbINOJIKAN As DataDynamics.ActiveReports.TextBox
       Private TextBox45 As DataDynamics.ActiveReports.TextBox
       Private TextBox46 As DataDynamics.ActiveReports.TextBox
       Private TextBox1 As DataDynamics.ActiveReports.TextBox
       Private Shape7 As DataDynamics.ActiveReports.Shape
       Private Shape8 As DataDynamics.ActiveReports.Shape
       Private Shape9 As DataDynamics.ActiveReports.Shape
       Private TextBox2 As DataDynamics.ActiveReports.TextBox
       Private TextBox3 As DataDynamics.ActiveReports.TextBox
       Private Shape10 As DataDynamics.ActiveReports.Shape
       Private Shape11 As DataDynamics.ActiveReports.Shape
       Private TextBox6 As DataDynamics.ActiveReports.TextBox
       Private Shape13 As DataDynamics.ActiveReports.Shape
       Private TextBox7 As DataDynamics.ActiveReports.TextBox
       Private Shape14 As DataDynamics.ActiveReports.Shape
       Private Shape15 As DataDynamics.ActiveReports.Shape
       Private Shape16 As DataDynamics.ActiveReports.Shape
       Private Shape17 As DataDynamics.ActiveReports.Shape
       Private Shape18 As DataDynamics.ActiveReports.Shape
       Private TextBox15 As DataDynamics.ActiveReports.TextBox
       Private Shape22 As DataDynamics.ActiveReports.Shape
       Private TextBox11 As DataDynamics.ActiveReports.TextBox
       Private Shape6 As DataDynamics.ActiveReports.Shape
       Private Label8 As DataDynamics.ActiveReports.Label
       Private Shape26 As DataDynamics.ActiveReports.Shape
       Private Shape25 As DataDynamics.ActiveReports.Shape
       Private tbSSGk As DataDynamics.ActiveReports.TextBox
       Private tbKKKMK As DataDynamics.ActiveReports.TextBox
       Private Shape31 As DataDynamics.ActiveReports.Shape
       Private Shape32 As DataDynamics.ActiveReports.Shape
       Private Label16 As DataDynamics.ActiveReports.Label
       Private Shape33 As DataDynamics.ActiveReports.Shape
       Private Shape37 As DataDynamics.ActiveReports.Shape
       Private Shape19 As DataDynamics.ActiveReports.Shape
       Private Shape20 As DataDynamics.ActiveReports.Shape
       Private Shape21 As DataDynamics.ActiveReports.Shape
       Private Shape45 As DataDynamics.ActiveReports.Shape
       Private tbGSSUM As DataDynamics.ActiveReports.TextBox
       Private tbKKKGKS As DataDynamics.ActiveReports.TextBox
       Private Shape40 As DataDynamics.ActiveReports.Shape
       Private Shape41 As DataDynamics.ActiveReports.Shape
       Private Label32 As DataDynamics.ActiveReports.Label
       Private Shape42 As DataDynamics.ActiveReports.Shape
       Private Shape43 As DataDynamics.ActiveReports.Shape
#End Region

       ''' <summary>
       ''' Read only in ReportStart. When True, each GroupHeader4 group starts on a new page and
       ''' GroupFooter4 is hidden.
       ''' </summary>
       Public Property Kaipage() As Boolean
           Get
               Return Me._Kaipage
           End Get
           Set(ByVal Value As Boolean)
               Me._Kaipage = value
           End Set
       End Property
       Private _Kaipage As Boolean = False

       ''' <summary>
       ''' ReportStart passes this to ReportHelpers.LoadDisplayStyle, so it must be set before the
       ''' report runs.
       ''' </summary>
       Public Property KamokuCD() As Integer
           Get
               Return Me._KamokuCD
           End Get
           Set(ByVal Value As Integer)
               Me._KamokuCD = value
           End Set
       End Property
       Private _KamokuCD As Integer

       ''' <summary>
       ''' Controls GroupFooter2. Because the backing field defaults to True, that footer shows
       ''' unless this is set to False.
       ''' </summary>
       Public Property ShowSubtotal() As Boolean
           Get
               Return Me._InboundOutboundGoukeiHyoji
           End Get
           Set(ByVal Value As Boolean)
               Me._InboundOutboundGoukeiHyoji = value
           End Set
       End Property

       ''' <summary>
       ''' Controls GroupFooter1, in the same way ShowSubtotal controls GroupFooter2.
       ''' </summary>
       Public Property ShowCumulative() As Boolean
           Get
               Return Me._InboundOutboundRuikeiHyoji
           End Get
           Set(ByVal Value As Boolean)
               Me._InboundOutboundRuikeiHyoji = value
           End Set
       End Property

       'フィールド
       Private _InboundOutboundGoukeiHyoji As Boolean = True
       Private _InboundOutboundRuikeiHyoji As Boolean = True
       ''' <summary>
       ''' Filled in ReportStart and later read by FetchData and GroupHeader1_BeforePrint, which
       ''' therefore depend on ReportStart having run first.
       ''' </summary>
       Private _ZantakuDetail As ReportHelpers.DisplayStyle
       ''' <summary>
       ''' False means the next fetched row must seed the running balance. ReportStart resets it so
       ''' each run starts afresh.
       ''' </summary>
       Private _FirstLine As Boolean = False

       Private Sub ContentsReport_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart

           ' StyleAlignment from this style picks both the shapes to hide and the sign of the
           ' balance update in FetchData.
           Me._ZantakuDetail = ReportHelpers.LoadDisplayStyle(Me.KamokuCD)

           Me.Document.Name = Me._ZantakuDetail.StyleFontName

           Dim ds As DataSet
           Dim strSQL As String

           ' The query text comes from TextTransformer. Only the first table of the resulting data
           ' set is bound.
           strSQL = TextTransformer.TransformAndIntern("")
           '----------------------------------------------------------
           ' DataSourceプロパティへのデータテーブルの設定
           '----------------------------------------------------------
           'SQL文を実行し、データセットを取得する
           ds = Database2.GetDataSet(strSQL)

           'データソースの設定
           Me.DataSource = ds.Tables(0)

           ' Shapes are hidden only when StyleAlignment is 2 and the scalar query also converts to
           ' True. A Nothing or unconvertible result falls back to the False default passed here.
           If Me._ZantakuDetail.StyleAlignment = 2 Then
               If AppHelpers.ToBooleanOrDefault(Database2.ExecuteScalar(TextTransformer.TransformAndIntern("殌鯞詭稾ќ鴒韐"), TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("")), False) Then
                   Me.Shape4.Visible = False
                   Me.Shape14.Visible = False
                   Me.Shape18.Visible = False
                   Me.Shape37.Visible = False
                   Me.Shape16.Visible = False
                   Me.Shape26.Visible = False
                   Me.Shape37.Visible = False
                   Me.Shape20.Visible = False
                   Me.Shape40.Visible = False
                   Me.TextBox7.Visible = False
                   Me.Label1.Visible = False
               End If
           End If

           ' If ShowSubtotal is False, this footer is turned off. If it is True, the footer keeps
           ' whatever visibility the layout gave it.
           If Not Me._InboundOutboundGoukeiHyoji Then
               Me.GroupFooter2.Visible = False
           End If

           If Not Me._InboundOutboundRuikeiHyoji Then
               Me.GroupFooter1.Visible = False
           End If

           ' Not binds tighter than And, so this runs only when both footers end up hidden. Then
           ' the shape-only footers 3 and 4 are hidden as well.
           If Not Me.GroupFooter1.Visible And Not Me.GroupFooter2.Visible Then
               Me.GroupFooter3.Visible = False
               Me.GroupFooter4.Visible = False
           End If

           '改ページ
           If Me._Kaipage Then
               ' This runs after the footer checks above, so Kaipage hides GroupFooter4 whatever
               ' the subtotal and cumulative flags are.
               Me.GroupHeader4.NewPage = DataDynamics.ActiveReports.NewPage.Before
               Me.GroupFooter4.Visible = False
           End If

           ' The Static balance in FetchData survives between runs of the same instance. Clearing
           ' this flag makes the first row of the next run re-seed it.
           Me._FirstLine = False

       End Sub

       ''' <summary>
       ''' The three unbound fields are added before data is fetched. FetchData then fills them, and
       ''' ReportFooter_BeforePrint reads two of them.
       ''' </summary>
       Private Sub ContentsReport_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize

           Me.Fields.Add(TextTransformer.TransformAndIntern("并昉"))
           Me.Fields.Add(TextTransformer.TransformAndIntern("紩謍创暺闓鵌"))
           Me.Fields.Add(TextTransformer.TransformAndIntern("紩謍躼暺闓鵌"))

       End Sub

       ''' <summary>
       ''' Called once per record and once more with EOF set. Nothing is changed on that final call,
       ''' so the fields keep the values from the last real row.
       ''' </summary>
       Private Sub ContentsReport_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData

           If Not eArgs.EOF Then

               ' Reformats a bound field into the first unbound field, using the format string
               ' from TextTransformer.
               Me.Fields(TextTransformer.TransformAndIntern("并昉")).Value = Format(Me.Fields(TextTransformer.TransformAndIntern("幷昊柤")).Value, TextTransformer.TransformAndIntern(""))

               ' The unbound field keeps its value between fetches, so adding each row's first
               ' amount to it builds a running total. For example, row amounts 100 and 250 leave
               ' 350 after the second row.
               Me.Fields(TextTransformer.TransformAndIntern("紩謍创暺闓鵌")).Value = AppHelpers.ToDecimalOrDefault(Me.Fields(TextTransformer.TransformAndIntern("紩謍创暺闓鵌")).Value, 0D) + AppHelpers.ToDecimalOrDefault(Me.Fields(TextTransformer.TransformAndIntern("倛撺鏓魌")).Value, 0D)

               ' This is the same accumulation for the second amount field. Both totals count
               ' Nothing or non-numeric values using the 0 default passed to the helper.
               Me.Fields(TextTransformer.TransformAndIntern("紩謍躼暺闓鵌")).Value = AppHelpers.ToDecimalOrDefault(Me.Fields(TextTransformer.TransformAndIntern("紩謍躼暺闓鵌")).Value, 0D) + AppHelpers.ToDecimalOrDefault(Me.Fields(TextTransformer.TransformAndIntern("貼撺鏓魌")).Value, 0D)

               ' 残高
               Static Zentaku As Decimal = 0
               ' The balance is seeded once, from the first row's own balance field. Later rows'
               ' values in that field are overwritten, not read.
               If Not Me._FirstLine Then
                   Zentaku = AppHelpers.ToDecimalOrDefault(Me.Fields(TextTransformer.TransformAndIntern("殉鯙")).Value, 0D)
                   Me._FirstLine = True
               End If

               ' Alignment 1, 2 or 3 adds the first amount and subtracts the second; 4 does the
               ' reverse; any other value leaves the balance unchanged. For a seed of 1000 with
               ' amounts 200 and 50, the result is 1150 for cases 1 to 3 and 850 for case 4.
               Select Case Me._ZantakuDetail.StyleAlignment
                   Case 1, 2, 3
                       Zentaku += AppHelpers.ToDecimalOrDefault(Me.Fields(TextTransformer.TransformAndIntern("倛撺鏓魌")).Value, 0D)
                       Zentaku -= AppHelpers.ToDecimalOrDefault(Me.Fields(TextTransformer.TransformAndIntern("貼撺鏓魌")).Value, 0D)
                   Case 4
                       Zentaku -= AppHelpers.ToDecimalOrDefault(Me.Fields(TextTransformer.TransformAndIntern("倛撺鏓魌")).Value, 0D)
                       Zentaku += AppHelpers.ToDecimalOrDefault(Me.Fields(TextTransformer.TransformAndIntern("貼撺鏓魌")).Value, 0D)
                   Case Else
               End Select

               ' Writes the running balance back into the bound balance field, so the value
               ' printed for each row is the balance after that row.
               Me.Fields(TextTransformer.TransformAndIntern("殉鯙")).Value = Zentaku

           End If

       End Sub

       ''' <summary>
       ''' Fills header text each time GroupHeader1 prints, which needs _ZantakuDetail to have been
       ''' loaded by ReportStart.
       ''' </summary>
       Private Sub GroupHeader1_BeforePrint(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupHeader1.BeforePrint

           Dim nendo As Integer = 2016
           ' The text is built by joining a transformed prefix, the number and a transformed
           ' suffix.
           Me.tbIDOYM.Text = TextTransformer.TransformAndIntern(",") & nendo.ToString() & TextTransformer.TransformAndIntern("幷匄Ȭ")

           '会社名
           Me.tbINOJIKAN.Text = ReportHelpers.LoadCompanyInfo().CompanyName.ToString()

           ' Header labels show the display style's font properties as text.
           Me.Label6.Text = Me._ZantakuDetail.StyleFontName
           Me.Label3.Text = Me._ZantakuDetail.StyleFontSize
           Me.Label2.Text = Me._ZantakuDetail.StyleFontStyle

       End Sub

       ''' <summary>
       ''' By the time the report footer prints, the two unbound totals have accumulated over every
       ''' fetched row, so they hold the grand totals.
       ''' </summary>
       Private Sub ReportFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.BeforePrint

           ' The first running total goes to tbKKKGKS and the second to tbGSSUM. This crosses over
           ' from the order the fields were added in.
           Me.tbKKKGKS.Value = Me.Fields(TextTransformer.TransformAndIntern("紩謍创暺闓鵌")).Value
           Me.tbGSSUM.Value = Me.Fields(TextTransformer.TransformAndIntern("紩謍躼暺闓鵌")).Value

       End Sub
   End Class
