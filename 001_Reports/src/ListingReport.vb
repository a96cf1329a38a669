''' <summary>
''' An ActiveReports report that loads its layout through LoadLayout, then binds its fields to that
''' layout's controls by position within the header, detail and footer sections. When the report
''' starts, it fills its data source from the first table that Database2.GetDataSet returns. It
''' shows or hides every detail and footer text box according to the parent SalesReport's
''' IsFirstPage flag, and may then colour all three sections. As each detail row is formatted, the
''' date text box is rewritten as an era-based date.
''' </summary>
Public Class ListingReport
	Inherits DataDynamics.ActiveReports.ActiveReport
	''' <summary>
	''' The section fields are WithEvents so that Detail_Format can handle Detail.Format; the
	''' handler attaches when InitializeControls assigns the section.
	''' </summary>
	Private WithEvents ReportHeader As DataDynamics.ActiveReports.ReportHeader = Nothing
	Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
	Private WithEvents ReportFooter As DataDynamics.ActiveReports.ReportFooter = Nothing
	''' <summary>
	''' Set by the constructor and read only in ReportStart, so it decides whether
	''' ReportHelpers.ApplyControlColor runs on the three sections.
	''' </summary>
	Private applyColor As Boolean
	Private Label1 As DataDynamics.ActiveReports.Label = Nothing
	Private Label2 As DataDynamics.ActiveReports.Label = Nothing
	Private Label3 As DataDynamics.ActiveReports.Label = Nothing
	Private Label4 As DataDynamics.ActiveReports.Label = Nothing
	Private Label5 As DataDynamics.ActiveReports.Label = Nothing
	Private Label6 As DataDynamics.ActiveReports.Label = Nothing
	Private Label7 As DataDynamics.ActiveReports.Label = Nothing
	Private Label8 As DataDynamics.ActiveReports.Label = Nothing
	Private Label9 As DataDynamics.ActiveReports.Label = Nothing
	Private Label10 As DataDynamics.ActiveReports.Label = Nothing
	Private Label11 As DataDynamics.ActiveReports.Label = Nothing
	Private Label12 As DataDynamics.ActiveReports.Label = Nothing
	Private Shape1 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape2 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape3 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape4 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape5 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape6 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape7 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape8 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape9 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape10 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape11 As DataDynamics.ActiveReports.Shape = Nothing
	Private Label13 As DataDynamics.ActiveReports.Label = Nothing
	Private Label14 As DataDynamics.ActiveReports.Label = Nothing
	Private TextBox1 As DataDynamics.ActiveReports.TextBox = Nothing
	Private Shape12 As DataDynamics.ActiveReports.Shape = Nothing
	Private TextBox2 As DataDynamics.ActiveReports.TextBox = Nothing
	Private TextBox3 As DataDynamics.ActiveReports.TextBox = Nothing
	Private TextBox4 As DataDynamics.ActiveReports.TextBox = Nothing
	Private TextBox5 As DataDynamics.ActiveReports.TextBox = Nothing
	Private TextBox6 As DataDynamics.ActiveReports.TextBox = Nothing
	Private TextBox7 As DataDynamics.ActiveReports.TextBox = Nothing
	Private TextBox8 As DataDynamics.ActiveReports.TextBox = Nothing
	Private TextBox9 As DataDynamics.ActiveReports.TextBox = Nothing
	''' <summary>
	''' The only detail control that is read and rewritten per row, in Detail_Format.
	''' </summary>
	Private DateTextBox As DataDynamics.ActiveReports.TextBox = Nothing
	Private Shape13 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape14 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape15 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape16 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape17 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape18 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape19 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape20 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape21 As DataDynamics.ActiveReports.Shape = Nothing
	Private TextBox11 As DataDynamics.ActiveReports.TextBox = Nothing
	Private TextBox12 As DataDynamics.ActiveReports.TextBox = Nothing
	Private TextBox13 As DataDynamics.ActiveReports.TextBox = Nothing
	Private TextBox14 As DataDynamics.ActiveReports.TextBox = Nothing
	Private TextBox15 As DataDynamics.ActiveReports.TextBox = Nothing
	Private TextBox16 As DataDynamics.ActiveReports.TextBox = Nothing
	Private TextBox17 As DataDynamics.ActiveReports.TextBox = Nothing
	Private TextBox18 As DataDynamics.ActiveReports.TextBox = Nothing
	Private Label15 As DataDynamics.ActiveReports.Label = Nothing
	Private Line1 As DataDynamics.ActiveReports.Line = Nothing
	Private Shape22 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape23 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape24 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape25 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape26 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape27 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape28 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape29 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape30 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape31 As DataDynamics.ActiveReports.Shape = Nothing


	''' <summary>
	''' InitializeControls runs before applyColor is stored, which is safe because applyColor is
	''' read only once the report runs.
	''' </summary>
	Public Sub New(ByVal applyColorValue As Boolean)
		MyBase.New()

		Me.InitializeControls()
		applyColor = applyColorValue
	End Sub

	Public Sub InitializeControls()
		' The layout must load before the Sections lookups below, because those sections and their
		' controls come from it.
		Me.LoadLayout(Me.GetType(), TextTransformer.TransformAndIntern(""))
		Me.ReportHeader = Me.Sections(TextTransformer.TransformAndIntern(""))
		Me.Detail = Me.Sections(TextTransformer.TransformAndIntern(""))
		Me.ReportFooter = Me.Sections(TextTransformer.TransformAndIntern(""))
		' Each field takes its control by index, so the layout's control order in each section
		' must match these assignments exactly. A reordered layout puts the wrong control in a
		' field, or fails the implicit cast when the types differ.
		Label1 = Me.ReportHeader.Controls(0)
		Label2 = Me.ReportHeader.Controls(1)
		Label3 = Me.ReportHeader.Controls(2)
		Label4 = Me.ReportHeader.Controls(3)
		Label5 = Me.ReportHeader.Controls(4)
		Label6 = Me.ReportHeader.Controls(5)
		Label7 = Me.ReportHeader.Controls(6)
		Label8 = Me.ReportHeader.Controls(7)
		Label9 = Me.ReportHeader.Controls(8)
		Label10 = Me.ReportHeader.Controls(9)
		Label11 = Me.ReportHeader.Controls(10)
		Label12 = Me.ReportHeader.Controls(11)
		Shape1 = Me.ReportHeader.Controls(12)
		Shape2 = Me.ReportHeader.Controls(13)
		Shape3 = Me.ReportHeader.Controls(14)
		Shape4 = Me.ReportHeader.Controls(15)
		Shape5 = Me.ReportHeader.Controls(16)
		Shape6 = Me.ReportHeader.Controls(17)
		Shape7 = Me.ReportHeader.Controls(18)
		Shape8 = Me.ReportHeader.Controls(19)
		Shape9 = Me.ReportHeader.Controls(20)
		Shape10 = Me.ReportHeader.Controls(21)
		Shape11 = Me.ReportHeader.Controls(22)
		Label13 = Me.ReportHeader.Controls(23)
		Label14 = Me.ReportHeader.Controls(24)
		' Detail indexes start again at 0 because each section keeps its own Controls collection.
		TextBox1 = Me.Detail.Controls(0)
		Shape12 = Me.Detail.Controls(1)
		TextBox2 = Me.Detail.Controls(2)
		TextBox3 = Me.Detail.Controls(3)
		TextBox4 = Me.Detail.Controls(4)
		TextBox5 = Me.Detail.Controls(5)
		TextBox6 = Me.Detail.Controls(6)
		TextBox7 = Me.Detail.Controls(7)
		TextBox8 = Me.Detail.Controls(8)
		TextBox9 = Me.Detail.Controls(9)
		DateTextBox = Me.Detail.Controls(10)
		Shape13 = Me.Detail.Controls(11)
		Shape14 = Me.Detail.Controls(12)
		Shape15 = Me.Detail.Controls(13)
		Shape16 = Me.Detail.Controls(14)
		Shape17 = Me.Detail.Controls(15)
		Shape18 = Me.Detail.Controls(16)
		Shape19 = Me.Detail.Controls(17)
		Shape20 = Me.Detail.Controls(18)
		Shape21 = Me.Detail.Controls(19)
		' Footer controls are also indexed from 0; Line1 and the shapes sit after the eight text
		' boxes and Label15.
		TextBox11 = Me.ReportFooter.Controls(0)
		TextBox12 = Me.ReportFooter.Controls(1)
		TextBox13 = Me.ReportFooter.Controls(2)
		TextBox14 = Me.ReportFooter.Controls(3)
		TextBox15 = Me.ReportFooter.Controls(4)
		TextBox16 = Me.ReportFooter.Controls(5)
		TextBox17 = Me.ReportFooter.Controls(6)
		TextBox18 = Me.ReportFooter.Controls(7)
		Label15 = Me.ReportFooter.Controls(8)
		Line1 = Me.ReportFooter.Controls(9)
		Shape22 = Me.ReportFooter.Controls(10)
		Shape23 = Me.ReportFooter.Controls(11)
		Shape24 = Me.ReportFooter.Controls(12)
		Shape25 = Me.ReportFooter.Controls(13)
		Shape26 = Me.ReportFooter.Controls(14)
		Shape27 = Me.ReportFooter.Controls(15)
		Shape28 = Me.ReportFooter.Controls(16)
		Shape29 = Me.ReportFooter.Controls(17)
		Shape30 = Me.ReportFooter.Controls(18)
		Shape31 = Me.ReportFooter.Controls(19)
	End Sub

	Private Sub ListingReport_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
		' The query comes from TextTransformer and is passed straight to Database2.GetDataSet.
		Dim query As String = TextTransformer.TransformAndIntern("")
		Dim dataSet As DataSet = Database2.GetDataSet(query)
		' Only the first table of the returned DataSet is bound; indexing Tables(0) throws when
		' the DataSet has no tables.
		Me.DataSource = dataSet.Tables(0)
		' The report must run as a subreport of a SalesReport. Any other parent type fails the
		' CType cast, and with no parent the call to IsFirstPage throws.
		Dim myFirstPage As Boolean = CType(Me.ParentReport, SalesReport).IsFirstPage
		Dim bVisible As Boolean
		' bVisible simply ends up equal to myFirstPage, for example IsFirstPage False gives
		' bVisible False.
		If myFirstPage = False Then
			bVisible = False
		Else
			bVisible = True
		End If
		Dim datas As DataDynamics.ActiveReports.ARControl
		' Only TextBox controls are toggled, because TryCast yields Nothing for labels, shapes and
		' lines. When IsFirstPage is False, the detail rows and footer still print their shapes,
		' labels and line, but no values. The report header is not touched.
		For Each datas In Me.Detail.Controls
			Dim textBox As DataDynamics.ActiveReports.TextBox = TryCast(datas, DataDynamics.ActiveReports.TextBox)
			If Not textBox Is Nothing Then
				textBox.Visible = bVisible
			End If
		Next

		' Uses the same rule as the detail loop, so the footer's eight text boxes, including the
		' totals area, follow the first-page flag as well.
		For Each datas In Me.ReportFooter.Controls
			Dim textBox As DataDynamics.ActiveReports.TextBox = TryCast(datas, DataDynamics.ActiveReports.TextBox)
			If Not textBox Is Nothing Then
				textBox.Visible = bVisible
			End If
		Next
		' Colouring runs after the visibility loops and covers every control in all three
		' sections, header included.
		If applyColor Then
			ReportHelpers.ApplyControlColor(Me.ReportHeader.Controls)
			ReportHelpers.ApplyControlColor(Me.Detail.Controls)
			ReportHelpers.ApplyControlColor(Me.ReportFooter.Controls)
		End If
	End Sub

	''' <summary>
	''' Runs once per detail row and reformats the bound date value in place before the row is
	''' rendered.
	''' </summary>
	Private Sub Detail_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format
		' A null date is left as it is, so no conversion is attempted and the box keeps its DBNull
		' value.
		If IsDBNull(DateTextBox.Value) Then
			Exit Sub
		End If
		' CDate throws if the bound value is neither DBNull nor convertible to a date.
		Dim dt As DateTime = CDate(DateTextBox.Value)
		' The text is built as the AppHelpers.GetEraCode result, then the Japanese era year, "/",
		' the month, "/" and the day. The three numbers all use the same format string, and the
		' month and day come from the Gregorian date while only the year is era-based.
		DateTextBox.Value = AppHelpers.GetEraCode(dt) & AppHelpers.GetJapaneseEraYear(dt).ToString(TextTransformer.TransformAndIntern("1")) & TextTransformer.TransformAndIntern("/") & dt.Month.ToString(TextTransformer.TransformAndIntern("1")) & TextTransformer.TransformAndIntern("/") & dt.Day.ToString(TextTransformer.TransformAndIntern("1"))
	End Sub

End Class
