' Builds a paged sales listing with ActiveReports. The constructor loads a stored layout and binds
' each section and control field by name or position. ReportStart then fills the data source from
' a query and attaches four subreports, and the Format and FetchData handlers shape each page as
' the engine renders it. _groupingEnabled and _footerNote are public fields that the caller sets
' after construction and before the report runs. FetchData pads the data with blank rows up to a
' multiple of AppConstants.RowsPerPage, the same constant that is spliced into the query text.
Imports DataDynamics.ActiveReports
Imports System.Text.RegularExpressions


''' <summary>
''' The event handlers run in the engine's order: ReportStart once, FetchData for each record, and
''' each Format handler as its section is laid out.
''' </summary>
Public Class SalesReport
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Read only in ReportStart, where it is passed to each subreport's constructor and, when True,
    ''' triggers ReportHelpers.ApplyControlColor on three sections. It must be set before the report
    ''' runs, because no shown code reads it again after ReportStart.
    ''' </summary>
    Public _groupingEnabled As Boolean = True
    ''' <summary>
    ''' Copied into txtNote each time the page header formats, so each page shows whatever value the
    ''' field holds at that moment.
    ''' </summary>
    Public _footerNote As String = String.Empty
    Public _reportTitle As String = String.Empty
    ''' <summary>
    ''' Number of FetchData calls so far, counting real and padding rows alike. ReportStart resets
    ''' it to zero, and FetchData compares it with AppConstants.RowsPerPage to decide whether to add
    ''' another blank row.
    ''' </summary>
    Private _rowCount As Integer
    Private _pageRowCount As Integer

    ''' <summary>
    ''' The layout is loaded here, so every section and control field is set before any engine event
    ''' fires.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeControls()
    End Sub

#Region " ActiveReports デザイナで生成されたコード "

    ''' <summary>
    ''' Declared WithEvents so the Format handlers can attach through Handles. These fields start as
    ''' Nothing and receive their objects from the loaded layout in InitializeControls.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing

    ''' <summary>
    ''' Each control field is bound by its position in its section's control list, so reordering
    ''' controls in the layout changes which object each name receives.
    ''' </summary>
    Private txtTitle As TextBox = Nothing
    Private txtNote As TextBox = Nothing
    Private lblPageNumber As Label = Nothing
    Private lblPageCaption As Label = Nothing
    ''' <summary>
    ''' Lives in the page header. PageFooter_Format reads its value as an integer flag that shows or
    ''' hides the page number controls.
    ''' </summary>
    Private txtPageFlag As TextBox = Nothing
    Private shpHeader01 As Shape = Nothing
    Private shpHeader02 As Shape = Nothing
    Private shpHeader03 As Shape = Nothing
    Private shpHeader04 As Shape = Nothing
    Private shpHeader05 As Shape = Nothing
    Private shpHeader06 As Shape = Nothing
    Private shpHeader07 As Shape = Nothing
    Private shpHeader08 As Shape = Nothing
    Private shpHeader09 As Shape = Nothing
    Private shpHeader10 As Shape = Nothing
    Private shpHeader11 As Shape = Nothing
    Private shpHeader12 As Shape = Nothing
    Private shpHeader13 As Shape = Nothing
    Private shpHeader14 As Shape = Nothing
    Private shpHeader15 As Shape = Nothing
    Private shpHeader16 As Shape = Nothing
    Private lblHeader01 As Label = Nothing
    Private lblHeader02 As Label = Nothing
    Private lblHeader03 As Label = Nothing
    Private lblHeader04 As Label = Nothing
    Private lblHeader05 As Label = Nothing
    Private lblHeader06 As Label = Nothing
    Private lblHeader07 As Label = Nothing
    Private lblHeader08 As Label = Nothing
    Private lblHeader09 As Label = Nothing
    Private lblHeader10 As Label = Nothing
    Private lblHeader11 As Label = Nothing
    Private lblHeader12 As Label = Nothing
    Private lblHeader13 As Label = Nothing
    Private lblHeader14 As Label = Nothing
    Private lblHeader15 As Label = Nothing
    Private lblHeader16 As Label = Nothing
    Private lblHeader17 As Label = Nothing
    Private lblHeader18 As Label = Nothing
    Private lblHeader19 As Label = Nothing
    Private lblHeader20 As Label = Nothing
    Private shpDetail01 As Shape = Nothing
    Private shpDetail02 As Shape = Nothing
    Private shpDetail03 As Shape = Nothing
    Private shpDetail04 As Shape = Nothing
    Private shpDetail05 As Shape = Nothing
    Private shpDetail06 As Shape = Nothing
    Private shpDetail07 As Shape = Nothing
    Private shpDetail08 As Shape = Nothing
    Private shpDetail09 As Shape = Nothing
    Private shpDetail10 As Shape = Nothing
    Private shpDetail11 As Shape = Nothing
    Private shpDetail12 As Shape = Nothing
    Private shpDetail13 As Shape = Nothing
    Private shpDetail14 As Shape = Nothing
    Private shpDetail15 As Shape = Nothing
    Private shpDetail16 As Shape = Nothing
    Private txtDetail01 As TextBox = Nothing
    Private txtDetail02 As TextBox = Nothing
    ''' <summary>
    ''' The bound value is read as a date, and Detail_Format replaces it with era-based text in the
    ''' same text box.
    ''' </summary>
    Private txtContractDate As TextBox = Nothing
    Private txtDetail03 As TextBox = Nothing
    Private lblDetail01 As Label = Nothing
    ''' <summary>
    ''' Given a value only by the first Select Case branch of Detail_Format, and cleared on every
    ''' other row.
    ''' </summary>
    Private txtAmount As TextBox = Nothing
    Private txtDetail04 As TextBox = Nothing
    Private txtCodeText As TextBox = Nothing
    Private txtMark1 As TextBox = Nothing
    Private txtMark2 As TextBox = Nothing
    Private txtMark3 As TextBox = Nothing
    Private txtDetail05 As TextBox = Nothing
    Private txtDetail06 As TextBox = Nothing
    Private txtDetail07 As TextBox = Nothing
    Private txtDetail08 As TextBox = Nothing
    Private txtDetail09 As TextBox = Nothing
    Private txtDetail10 As TextBox = Nothing
    Private txtDetail11 As TextBox = Nothing
    Private shpFooter01 As Shape = Nothing
    ''' <summary>
    ''' The four subreport controls get their report objects in ReportStart, not from the layout
    ''' code.
    ''' </summary>
    Private subReport1 As SubReport = Nothing
    Private shpFooter02 As Shape = Nothing
    Private lblFooter01 As Label = Nothing
    ''' <summary>
    ''' Sits in the group footer but is filled by PageHeader_Format. Because it is a TextBox,
    ''' GroupFooter1_Format also hides it on every page after the first.
    ''' </summary>
    Private txtFooterText As TextBox = Nothing
    Private subReport2 As SubReport = Nothing
    Private subReport3 As SubReport = Nothing
    Private subReport4 As SubReport = Nothing
    Private shpFooter03 As Shape = Nothing
    Private shpFooter04 As Shape = Nothing
    Private shpFooter05 As Shape = Nothing
    Private shpFooter06 As Shape = Nothing
    Private shpFooter07 As Shape = Nothing
    Private shpFooter08 As Shape = Nothing
    Private shpFooter09 As Shape = Nothing
    Private shpFooter10 As Shape = Nothing
    Private shpFooter11 As Shape = Nothing
    Private shpFooter12 As Shape = Nothing
    Private shpFooter13 As Shape = Nothing
    Private shpFooter14 As Shape = Nothing
    Private shpFooter15 As Shape = Nothing
    Private shpFooter16 As Shape = Nothing
    Private shpFooter17 As Shape = Nothing
    Private shpFooter18 As Shape = Nothing
    Private lblFooter02 As Label = Nothing
    Private lnFooter01 As Line = Nothing
    Private lnFooter02 As Line = Nothing
    Private lnFooter03 As Line = Nothing
    Private lnFooter04 As Line = Nothing
    Private lnFooter05 As Line = Nothing
    Private lnFooter06 As Line = Nothing
    Private lnFooter07 As Line = Nothing
    Private lnFooter08 As Line = Nothing
    Private txtFooter01 As TextBox = Nothing
    Private txtFooter02 As TextBox = Nothing
    Private txtFooter03 As TextBox = Nothing
    Private lnFooter09 As Line = Nothing
    Private txtFooter04 As TextBox = Nothing
    Private txtFooter05 As TextBox = Nothing

    'メモ: 以下のプロシージャは ActiveReports デザイナで必要とされます。デザイナを使用して変更できます。
    'Visual Studio IDE を使用して変更しないでください。
    Public Sub InitializeControls()
        ' LoadLayout reads the stored layout for this type, and every section and control lookup
        ' below depends on it having run first.
        Me.LoadLayout(Me.GetType, TextTransformer.TransformAndIntern("幄匄玂४ॆ旈焊掊潤Գ᭜Ёؤޠ"))
        ' Sections are fetched by name. If a name is absent from the layout, or names a section of
        ' another type, the cast fails during construction.
        Me.PageHeader = CType(Me.Sections(TextTransformer.TransformAndIntern("澎挏")), DataDynamics.ActiveReports.PageHeader)
        Me.GroupHeader1 = CType(Me.Sections(TextTransformer.TransformAndIntern("敎昆")), DataDynamics.ActiveReports.GroupHeader)
        Me.Detail = CType(Me.Sections(TextTransformer.TransformAndIntern("杋椉")), DataDynamics.ActiveReports.Detail)
        Me.GroupFooter1 = CType(Me.Sections(TextTransformer.TransformAndIntern("桟旣晁樁伋")), DataDynamics.ActiveReports.GroupFooter)
        Me.PageFooter = CType(Me.Sections(TextTransformer.TransformAndIntern("昋椉")), DataDynamics.ActiveReports.PageFooter)
        ' Page header controls sit at indices 0 to 4. Each CType throws if the layout places a
        ' control of a different type at that index.
        Me.txtTitle = CType(Me.PageHeader.Controls(0), DataDynamics.ActiveReports.TextBox)
        Me.txtNote = CType(Me.PageHeader.Controls(1), DataDynamics.ActiveReports.TextBox)
        Me.lblPageNumber = CType(Me.PageHeader.Controls(2), DataDynamics.ActiveReports.Label)
        Me.lblPageCaption = CType(Me.PageHeader.Controls(3), DataDynamics.ActiveReports.Label)
        Me.txtPageFlag = CType(Me.PageHeader.Controls(4), DataDynamics.ActiveReports.TextBox)
        ' Group header indices 0 to 15 must be shapes, and indices 16 to 35 must be labels.
        Me.shpHeader01 = CType(Me.GroupHeader1.Controls(0), DataDynamics.ActiveReports.Shape)
        Me.shpHeader02 = CType(Me.GroupHeader1.Controls(1), DataDynamics.ActiveReports.Shape)
        Me.shpHeader03 = CType(Me.GroupHeader1.Controls(2), DataDynamics.ActiveReports.Shape)
        Me.shpHeader04 = CType(Me.GroupHeader1.Controls(3), DataDynamics.ActiveReports.Shape)
        Me.shpHeader05 = CType(Me.GroupHeader1.Controls(4), DataDynamics.ActiveReports.Shape)
        Me.shpHeader06 = CType(Me.GroupHeader1.Controls(5), DataDynamics.ActiveReports.Shape)
        Me.shpHeader07 = CType(Me.GroupHeader1.Controls(6), DataDynamics.ActiveReports.Shape)
        Me.shpHeader08 = CType(Me.GroupHeader1.Controls(7), DataDynamics.ActiveReports.Shape)
        Me.shpHeader09 = CType(Me.GroupHeader1.Controls(8), DataDynamics.ActiveReports.Shape)
        Me.shpHeader10 = CType(Me.GroupHeader1.Controls(9), DataDynamics.ActiveReports.Shape)
        Me.shpHeader11 = CType(Me.GroupHeader1.Controls(10), DataDynamics.ActiveReports.Shape)
        Me.shpHeader12 = CType(Me.GroupHeader1.Controls(11), DataDynamics.ActiveReports.Shape)
        Me.shpHeader13 = CType(Me.GroupHeader1.Controls(12), DataDynamics.ActiveReports.Shape)
        Me.shpHeader14 = CType(Me.GroupHeader1.Controls(13), DataDynamics.ActiveReports.Shape)
        Me.shpHeader15 = CType(Me.GroupHeader1.Controls(14), DataDynamics.ActiveReports.Shape)
        Me.shpHeader16 = CType(Me.GroupHeader1.Controls(15), DataDynamics.ActiveReports.Shape)
        Me.lblHeader01 = CType(Me.GroupHeader1.Controls(16), DataDynamics.ActiveReports.Label)
        Me.lblHeader02 = CType(Me.GroupHeader1.Controls(17), DataDynamics.ActiveReports.Label)
        Me.lblHeader03 = CType(Me.GroupHeader1.Controls(18), DataDynamics.ActiveReports.Label)
        Me.lblHeader04 = CType(Me.GroupHeader1.Controls(19), DataDynamics.ActiveReports.Label)
        Me.lblHeader05 = CType(Me.GroupHeader1.Controls(20), DataDynamics.ActiveReports.Label)
        Me.lblHeader06 = CType(Me.GroupHeader1.Controls(21), DataDynamics.ActiveReports.Label)
        Me.lblHeader07 = CType(Me.GroupHeader1.Controls(22), DataDynamics.ActiveReports.Label)
        Me.lblHeader08 = CType(Me.GroupHeader1.Controls(23), DataDynamics.ActiveReports.Label)
        Me.lblHeader09 = CType(Me.GroupHeader1.Controls(24), DataDynamics.ActiveReports.Label)
        Me.lblHeader10 = CType(Me.GroupHeader1.Controls(25), DataDynamics.ActiveReports.Label)
        Me.lblHeader11 = CType(Me.GroupHeader1.Controls(26), DataDynamics.ActiveReports.Label)
        Me.lblHeader12 = CType(Me.GroupHeader1.Controls(27), DataDynamics.ActiveReports.Label)
        Me.lblHeader13 = CType(Me.GroupHeader1.Controls(28), DataDynamics.ActiveReports.Label)
        Me.lblHeader14 = CType(Me.GroupHeader1.Controls(29), DataDynamics.ActiveReports.Label)
        Me.lblHeader15 = CType(Me.GroupHeader1.Controls(30), DataDynamics.ActiveReports.Label)
        Me.lblHeader16 = CType(Me.GroupHeader1.Controls(31), DataDynamics.ActiveReports.Label)
        Me.lblHeader17 = CType(Me.GroupHeader1.Controls(32), DataDynamics.ActiveReports.Label)
        Me.lblHeader18 = CType(Me.GroupHeader1.Controls(33), DataDynamics.ActiveReports.Label)
        Me.lblHeader19 = CType(Me.GroupHeader1.Controls(34), DataDynamics.ActiveReports.Label)
        Me.lblHeader20 = CType(Me.GroupHeader1.Controls(35), DataDynamics.ActiveReports.Label)
        ' Detail indices 0 to 15 must be shapes. Indices 16 to 33 are text boxes, except index 20,
        ' which must be a label.
        Me.shpDetail01 = CType(Me.Detail.Controls(0), DataDynamics.ActiveReports.Shape)
        Me.shpDetail02 = CType(Me.Detail.Controls(1), DataDynamics.ActiveReports.Shape)
        Me.shpDetail03 = CType(Me.Detail.Controls(2), DataDynamics.ActiveReports.Shape)
        Me.shpDetail04 = CType(Me.Detail.Controls(3), DataDynamics.ActiveReports.Shape)
        Me.shpDetail05 = CType(Me.Detail.Controls(4), DataDynamics.ActiveReports.Shape)
        Me.shpDetail06 = CType(Me.Detail.Controls(5), DataDynamics.ActiveReports.Shape)
        Me.shpDetail07 = CType(Me.Detail.Controls(6), DataDynamics.ActiveReports.Shape)
        Me.shpDetail08 = CType(Me.Detail.Controls(7), DataDynamics.ActiveReports.Shape)
        Me.shpDetail09 = CType(Me.Detail.Controls(8), DataDynamics.ActiveReports.Shape)
        Me.shpDetail10 = CType(Me.Detail.Controls(9), DataDynamics.ActiveReports.Shape)
        Me.shpDetail11 = CType(Me.Detail.Controls(10), DataDynamics.ActiveReports.Shape)
        Me.shpDetail12 = CType(Me.Detail.Controls(11), DataDynamics.ActiveReports.Shape)
        Me.shpDetail13 = CType(Me.Detail.Controls(12), DataDynamics.ActiveReports.Shape)
        Me.shpDetail14 = CType(Me.Detail.Controls(13), DataDynamics.ActiveReports.Shape)
        Me.shpDetail15 = CType(Me.Detail.Controls(14), DataDynamics.ActiveReports.Shape)
        Me.shpDetail16 = CType(Me.Detail.Controls(15), DataDynamics.ActiveReports.Shape)
        Me.txtDetail01 = CType(Me.Detail.Controls(16), DataDynamics.ActiveReports.TextBox)
        Me.txtDetail02 = CType(Me.Detail.Controls(17), DataDynamics.ActiveReports.TextBox)
        Me.txtContractDate = CType(Me.Detail.Controls(18), DataDynamics.ActiveReports.TextBox)
        Me.txtDetail03 = CType(Me.Detail.Controls(19), DataDynamics.ActiveReports.TextBox)
        Me.lblDetail01 = CType(Me.Detail.Controls(20), DataDynamics.ActiveReports.Label)
        Me.txtAmount = CType(Me.Detail.Controls(21), DataDynamics.ActiveReports.TextBox)
        Me.txtDetail04 = CType(Me.Detail.Controls(22), DataDynamics.ActiveReports.TextBox)
        Me.txtCodeText = CType(Me.Detail.Controls(23), DataDynamics.ActiveReports.TextBox)
        Me.txtMark1 = CType(Me.Detail.Controls(24), DataDynamics.ActiveReports.TextBox)
        Me.txtMark2 = CType(Me.Detail.Controls(25), DataDynamics.ActiveReports.TextBox)
        Me.txtMark3 = CType(Me.Detail.Controls(26), DataDynamics.ActiveReports.TextBox)
        Me.txtDetail05 = CType(Me.Detail.Controls(27), DataDynamics.ActiveReports.TextBox)
        Me.txtDetail06 = CType(Me.Detail.Controls(28), DataDynamics.ActiveReports.TextBox)
        Me.txtDetail07 = CType(Me.Detail.Controls(29), DataDynamics.ActiveReports.TextBox)
        Me.txtDetail08 = CType(Me.Detail.Controls(30), DataDynamics.ActiveReports.TextBox)
        Me.txtDetail09 = CType(Me.Detail.Controls(31), DataDynamics.ActiveReports.TextBox)
        Me.txtDetail10 = CType(Me.Detail.Controls(32), DataDynamics.ActiveReports.TextBox)
        Me.txtDetail11 = CType(Me.Detail.Controls(33), DataDynamics.ActiveReports.TextBox)
        ' Group footer indices 0 to 38 mix shapes, labels, lines and text boxes, with subreports
        ' at indices 1, 5, 6 and 7.
        Me.shpFooter01 = CType(Me.GroupFooter1.Controls(0), DataDynamics.ActiveReports.Shape)
        Me.subReport1 = CType(Me.GroupFooter1.Controls(1), DataDynamics.ActiveReports.SubReport)
        Me.shpFooter02 = CType(Me.GroupFooter1.Controls(2), DataDynamics.ActiveReports.Shape)
        Me.lblFooter01 = CType(Me.GroupFooter1.Controls(3), DataDynamics.ActiveReports.Label)
        Me.txtFooterText = CType(Me.GroupFooter1.Controls(4), DataDynamics.ActiveReports.TextBox)
        Me.subReport2 = CType(Me.GroupFooter1.Controls(5), DataDynamics.ActiveReports.SubReport)
        Me.subReport3 = CType(Me.GroupFooter1.Controls(6), DataDynamics.ActiveReports.SubReport)
        Me.subReport4 = CType(Me.GroupFooter1.Controls(7), DataDynamics.ActiveReports.SubReport)
        Me.shpFooter03 = CType(Me.GroupFooter1.Controls(8), DataDynamics.ActiveReports.Shape)
        Me.shpFooter04 = CType(Me.GroupFooter1.Controls(9), DataDynamics.ActiveReports.Shape)
        Me.shpFooter05 = CType(Me.GroupFooter1.Controls(10), DataDynamics.ActiveReports.Shape)
        Me.shpFooter06 = CType(Me.GroupFooter1.Controls(11), DataDynamics.ActiveReports.Shape)
        Me.shpFooter07 = CType(Me.GroupFooter1.Controls(12), DataDynamics.ActiveReports.Shape)
        Me.shpFooter08 = CType(Me.GroupFooter1.Controls(13), DataDynamics.ActiveReports.Shape)
        Me.shpFooter09 = CType(Me.GroupFooter1.Controls(14), DataDynamics.ActiveReports.Shape)
        Me.shpFooter10 = CType(Me.GroupFooter1.Controls(15), DataDynamics.ActiveReports.Shape)
        Me.shpFooter11 = CType(Me.GroupFooter1.Controls(16), DataDynamics.ActiveReports.Shape)
        Me.shpFooter12 = CType(Me.GroupFooter1.Controls(17), DataDynamics.ActiveReports.Shape)
        Me.shpFooter13 = CType(Me.GroupFooter1.Controls(18), DataDynamics.ActiveReports.Shape)
        Me.shpFooter14 = CType(Me.GroupFooter1.Controls(19), DataDynamics.ActiveReports.Shape)
        Me.shpFooter15 = CType(Me.GroupFooter1.Controls(20), DataDynamics.ActiveReports.Shape)
        Me.shpFooter16 = CType(Me.GroupFooter1.Controls(21), DataDynamics.ActiveReports.Shape)
        Me.shpFooter17 = CType(Me.GroupFooter1.Controls(22), DataDynamics.ActiveReports.Shape)
        Me.shpFooter18 = CType(Me.GroupFooter1.Controls(23), DataDynamics.ActiveReports.Shape)
        Me.lblFooter02 = CType(Me.GroupFooter1.Controls(24), DataDynamics.ActiveReports.Label)
        Me.lnFooter01 = CType(Me.GroupFooter1.Controls(25), DataDynamics.ActiveReports.Line)
        Me.lnFooter02 = CType(Me.GroupFooter1.Controls(26), DataDynamics.ActiveReports.Line)
        Me.lnFooter03 = CType(Me.GroupFooter1.Controls(27), DataDynamics.ActiveReports.Line)
        Me.lnFooter04 = CType(Me.GroupFooter1.Controls(28), DataDynamics.ActiveReports.Line)
        Me.lnFooter05 = CType(Me.GroupFooter1.Controls(29), DataDynamics.ActiveReports.Line)
        Me.lnFooter06 = CType(Me.GroupFooter1.Controls(30), DataDynamics.ActiveReports.Line)
        Me.lnFooter07 = CType(Me.GroupFooter1.Controls(31), DataDynamics.ActiveReports.Line)
        Me.lnFooter08 = CType(Me.GroupFooter1.Controls(32), DataDynamics.ActiveReports.Line)
        Me.txtFooter01 = CType(Me.GroupFooter1.Controls(33), DataDynamics.ActiveReports.TextBox)
        Me.txtFooter02 = CType(Me.GroupFooter1.Controls(34), DataDynamics.ActiveReports.TextBox)
        Me.txtFooter03 = CType(Me.GroupFooter1.Controls(35), DataDynamics.ActiveReports.TextBox)
        Me.lnFooter09 = CType(Me.GroupFooter1.Controls(36), DataDynamics.ActiveReports.Line)
        Me.txtFooter04 = CType(Me.GroupFooter1.Controls(37), DataDynamics.ActiveReports.TextBox)
        Me.txtFooter05 = CType(Me.GroupFooter1.Controls(38), DataDynamics.ActiveReports.TextBox)
    End Sub

#End Region

    ''' <summary>
    ''' True only while the engine is on page 1. GroupFooter1_Format uses it to decide whether text
    ''' boxes are visible.
    ''' </summary>
    Public ReadOnly Property IsFirstPage() As Boolean
        Get
            Return Me.PageNumber = 1
        End Get
    End Property

    ''' <summary>
    ''' Runs once before any FetchData call, so the data source, the subreports and the row counter
    ''' must all be set up here.
    ''' </summary>
    Private Sub SalesReport_ReportStart(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles MyBase.ReportStart

        ' レポートタイトル
        Me.Document.Name = TextTransformer.TransformAndIntern("らしいぬたいにやくたぼつこ")

        ' Each subreport is a new instance given the same grouping setting, so the main report and
        ' its four subreports follow one flag.
        Me.subReport1.Report = New ListingReport(Me._groupingEnabled)
        Me.subReport2.Report = New AlignedReport(Me._groupingEnabled)
        Me.subReport3.Report = New ListReport(Me._groupingEnabled)
        Me.subReport4.Report = New GridReport(Me._groupingEnabled)

        ' SQL文の作成（項目の定義）
        Dim strSQL As String = TextTransformer.TransformAndIntern("ȩ震胟裔埡熇")
        ' The query text is assembled in five pieces, and the third piece embeds
        ' AppConstants.RowsPerPage as text, the same number FetchData pads to.
        strSQL = strSQL & TextTransformer.TransformAndIntern("ȩ縊穢瀂")
        strSQL = strSQL & TextTransformer.TransformAndIntern("ȩ") & CStr(AppConstants.RowsPerPage) & TextTransformer.TransformAndIntern("")
        strSQL = strSQL & TextTransformer.TransformAndIntern("1Ŷɽ͡ѠԬٜ݁ࡖ敲熐淾ౖ൛ิ༢ၠ")
        strSQL = strSQL & TextTransformer.TransformAndIntern("ȩ閍秝搘潼瀂")

        ' SQL文の実行
        Dim dt As DataTable = Database2.GetDataSet(strSQL).Tables(0)

        ' Only the first table of the returned set is bound. The engine then pulls its rows
        ' through FetchData, which adds padding once they run out.
        Me.DataSource = dt      ' データソースのセット

        ' Reset here so that padding counts start from zero each time the report starts.
        Me._rowCount = 0
        ' Color styling goes to the group header, detail and group footer only when grouping is
        ' enabled. The page header and page footer are never passed to ApplyControlColor.
        If Me._groupingEnabled Then
            ReportHelpers.ApplyControlColor(Me.GroupHeader1.Controls)
            With Me.Detail
                ReportHelpers.ApplyControlColor(.Controls)
            End With
            ReportHelpers.ApplyControlColor(Me.GroupFooter1.Controls)
        End If
    End Sub

    ''' <summary>
    ''' Sets the header text and the page number, and also fills txtFooterText in the group footer,
    ''' once per formatted page header.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As System.Object, ByVal eArgs As System.EventArgs) Handles PageHeader.Format

        If True Then
            ' The title joins two transformed fragments around the number 2016 rendered by
            ' ToString, so it is the same text on every page.
            Me.txtTitle.Text = TextTransformer.TransformAndIntern(",") & (2016).ToString() & TextTransformer.TransformAndIntern("幷匄Ȭ")
            Me.txtNote.Text = Me._footerNote
        End If

        ' A scalar query runs each time a page header formats. ToStringOrDefault turns the result
        ' into text using the given fallback, and the value lands in a group footer text box
        ' rather than in the header.
        Me.txtFooterText.Text = AppHelpers.ToStringOrDefault(Database2.ExecuteScalar(TextTransformer.TransformAndIntern("訌窔枻濔"), TextTransformer.TransformAndIntern("^Ńɘ潼羒揼ِݝ࠹"), TextTransformer.TransformAndIntern("")), TextTransformer.TransformAndIntern(""))

        ' ページ番号の格納
        Me.lblPageNumber.Value = Me.PageNumber
    End Sub

    ''' <summary>
    ''' Shows or hides the three page-number controls based on the integer held in txtPageFlag.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As System.Object, ByVal eArgs As System.EventArgs) Handles PageFooter.Format

        ' CInt needs a value convertible to an integer. Nothing becomes 0, and a non-numeric
        ' string throws InvalidCastException.
        Dim kingaku_hk As Integer = CInt(txtPageFlag.Value)
        ' For example, a flag of 1 hides all three controls, while 0, 2 or any other integer makes
        ' them visible. Each page therefore sets the state afresh instead of keeping the previous
        ' page's state.
        If kingaku_hk = 1 Then
            lblPageNumber.Visible = False
            txtPageFlag.Visible = False
            lblPageCaption.Visible = False
        Else
            lblPageNumber.Visible = True
            txtPageFlag.Visible = True
            lblPageCaption.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Adds blank detail rows after the real data so the last page is filled out to
    ''' AppConstants.RowsPerPage rows.
    ''' </summary>
    Private Sub SalesReport_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData

        ' With RowsPerPage 10 and 7 data rows, calls 8, 9 and 10 see EOF with counts 7, 8 and 9,
        ' none a multiple of 10, and pad. Call 11 sees 10, which is a multiple, so EOF stands.
        ' With no data, the zero test forces padding until the count reaches 10.
        If (Me._rowCount = 0 OrElse Me._rowCount Mod AppConstants.RowsPerPage <> 0) AndAlso eArgs.EOF Then
            ' Clearing EOF makes the engine emit one more detail row from the current field
            ' values.
            eArgs.EOF = False
            For Each f As DataDynamics.ActiveReports.Field In Me.Fields
                ' Every field except the one named by the transformed string is set to DBNull, and
                ' that one keeps its current value. The DBNull checks in Detail_Format then skip
                ' the date and marker logic for these rows.
                If f.Name <> TextTransformer.TransformAndIntern("ベㇾ㊹") Then f.Value = DBNull.Value
            Next
        End If
        ' Incremented on every call, including padding calls, so each blank row also moves the
        ' total toward the next multiple.
        Me._rowCount += 1
    End Sub

    ''' <summary>
    ''' Turns bound values into display text for one detail row: era-style dates, marker text, and,
    ''' for two codes, an amount computed from a field and a per-row lookup.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As System.Object, ByVal eArgs As System.EventArgs) Handles Detail.Format

        ' 契約年月日
        If Not IsDBNull(Me.txtContractDate.Value) Then
            ' CType requires the bound value to be a Date or convertible to one. The replacement
            ' text joins the era code, the era year and the month, each number formatted with a
            ' pattern from TextTransformer.
            Dim keiyakunengappi As Date = CType(Me.txtContractDate.Value, Date)
            With Me
                .txtContractDate.Value = AppHelpers.GetEraCode(keiyakunengappi) & AppHelpers.GetJapaneseEraYear(keiyakunengappi).ToString(TextTransformer.TransformAndIntern("1")) & TextTransformer.TransformAndIntern("/") & keiyakunengappi.Month.ToString(TextTransformer.TransformAndIntern("1"))
            End With
        End If

        ' A missing value skips the marker. A value that ToIntegerOrDefault turns into 0 sets
        ' txtMark3, which the later branches may overwrite.
        If Not IsDBNull(Me.Fields(TextTransformer.TransformAndIntern("儚剰攜隑а")).Value) Then
            If AppHelpers.ToIntegerOrDefault(Me.Fields(TextTransformer.TransformAndIntern("儚剰攜隑а")).Value, 0) = 0 Then
                Me.txtMark3.Value = TextTransformer.TransformAndIntern("4Ĭȳ̳")
            End If
        End If

        ' Cleared on every row, so an amount set for an earlier row does not remain when this row
        ' takes another branch.
        Me.txtAmount.Value = Nothing
        ' The code string chosen here drives the branch below and, in the first branch, both the
        ' quantity lookup and the displayed code text.
        Dim hotai_no As String = AppHelpers.ToStringOrDefault(Me.Fields(TextTransformer.TransformAndIntern("儚剰枺濗а")).Value, TextTransformer.TransformAndIntern(""))

        ' 申請区分判断
        Select Case hotai_no

            ' Two code values share this branch, which multiplies a field value by a quantity
            ' fetched for each row.
            Case TextTransformer.TransformAndIntern("4ĵȴ̦徘皆"), TextTransformer.TransformAndIntern("4İȴ̦徘皆")
                Dim hotai_kubun As Integer = AppHelpers.ToIntegerOrDefault(Me.Fields(TextTransformer.TransformAndIntern("耕琬屷晲а")).Value, 0)
                ' Missing or unconvertible values default to 0 through ToDecimalOrDefault.
                Dim tanka_tmp As Decimal = AppHelpers.ToDecimalOrDefault(Me.Fields(TextTransformer.TransformAndIntern("")).Value, 0)
                ' The lookup text embeds the code with each single quote doubled, so a quote
                ' inside the code stays within its quoted literal, followed by the integer read
                ' above. One scalar query runs for each matching row.
                Dim suryo_tmp As Decimal = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(TextTransformer.TransformAndIntern("俞謾熆"), TextTransformer.TransformAndIntern("儜剶熆"), TextTransformer.TransformAndIntern("") & Replace(hotai_no, "'", "''") & TextTransformer.TransformAndIntern("*ĬɪͤѭԨ蘗爮噱汴ਣିడ") & CStr(hotai_kubun)), 0)

                ' For example, tanka_tmp 150 and suryo_tmp 4 give 600, which is passed to
                ' RoundNumber with arguments 0 and 3. If either value falls back to 0, the product
                ' is 0.
                Dim shin_tmp As Decimal = AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(tanka_tmp * suryo_tmp, 0, 3), 0)

                Me.txtAmount.Value = shin_tmp
                ' The displayed code is the code string with the transformed pattern replaced by
                ' the transformed replacement, and the bound field itself is left unchanged.
                Me.txtCodeText.Value = Regex.Replace(hotai_no, TextTransformer.TransformAndIntern("ȩˇ"), TextTransformer.TransformAndIntern("&İ"))

            ' The remaining branches only set marker text boxes and never touch txtAmount, so it
            ' stays cleared for these rows.
            Case TextTransformer.TransformAndIntern("1彷啅硈")

                Me.txtMark1.Value = TextTransformer.TransformAndIntern("，")
                Me.txtMark2.Value = TextTransformer.TransformAndIntern("，")

            ' This branch sets all three marks, so it overrides any txtMark3 value set by the zero
            ' check above.
            Case TextTransformer.TransformAndIntern("丂揭")

                Me.txtMark1.Value = TextTransformer.TransformAndIntern("，")
                Me.txtMark2.Value = TextTransformer.TransformAndIntern("2ĭȲ")
                Me.txtMark3.Value = TextTransformer.TransformAndIntern("，")

            ' This branch also assigns all three marks, again overriding the earlier txtMark3
            ' assignment.
            Case TextTransformer.TransformAndIntern("兪饌")
                Me.txtMark1.Value = TextTransformer.TransformAndIntern("，")
                Me.txtMark2.Value = TextTransformer.TransformAndIntern("，")
                Me.txtMark3.Value = TextTransformer.TransformAndIntern("，")

        End Select

    End Sub

    ''' <summary>
    ''' Shows the group footer's text boxes only on page 1, while shapes, lines, labels and
    ''' subreports keep their own visibility.
    ''' </summary>
    Private Sub GroupFooter1_Format(ByVal sender As System.Object, ByVal eArgs As System.EventArgs) Handles GroupFooter1.Format

        Dim isvisible As Boolean
        ' For example, on page 1 isvisible is True, and on page 2 or later every TextBox,
        ' including txtFooterText, is hidden.
        If IsFirstPage Then
            isvisible = True
        Else
            isvisible = False
        End If

        ' Visibility is set again on every format, so a later page never inherits page 1's state,
        ' and the type test limits the change to TextBox controls.
        For Each objCtrl As DataDynamics.ActiveReports.ARControl In Me.GroupFooter1.Controls
            If TypeOf objCtrl Is DataDynamics.ActiveReports.TextBox Then
                objCtrl.Visible = isvisible
            End If
        Next

    End Sub


End Class
