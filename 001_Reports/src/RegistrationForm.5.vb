' Writes the registration form's current input to an XML file. SaveToFile creates a
' DocumentBuilder, adds the declaration and a root element with fixed attributes, and then hangs a
' child element under the root. AddHeaderRecord fills that child, and AddDetailRecords and
' AddTrailerRecord then fill a detail element inside it, in that order; the document is saved only
' after all three return. The header is a fixed skeleton, the detail section copies the form's
' text boxes and combo boxes, and the trailer adds sheet elements whose grid rows are split into
' pages of twelve. SaveToFile catches any error raised while building or saving and returns its
' message as text instead of throwing it.
Partial Public Class RegistrationForm
	Inherits Form

#Region "メンバー変数"
#End Region

#Region "画面設定"
#Region "入力欄"
#End Region

#End Region

#Region "メソッド"

#Region "XML出力"
#Region "SAveメソッド"
	''' <summary>
	''' XMLファイル出力処理
	''' </summary>
	''' <param name="I_Path">XMLファイル出力パス</param>
	''' <returns>処理結果(成功:空文字、失敗:エラーメッセージ)</returns>
	Private Function SaveToFile(ByVal I_Path As String) As String

		' The Catch covers the three helpers and every control read inside them, such as the tax
		' office cast. On any failure the caller gets ex.Message and xml.Save is never reached. An
		' empty return string is the only sign that the file was written.
		Try
			'------------------------------------------------------------
			' XML作成
			'------------------------------------------------------------
			'xmlオブジェクト
			Dim xml As New DocumentBuilder()

			'xml作成の為の初期設定
			xml.AppendDeclaration(TextTransformer.TransformAndIntern("2Ĭȱ") _
							 , TextTransformer.TransformAndIntern("pŰɥ̯й") _
							 , TextTransformer.TransformAndIntern("lŮ") _
								)

			Dim siteiNo As ElementBuilder

			siteiNo = xml.AppendRootElement(TextTransformer.TransformAndIntern("@łɖ̀"))

			' The root gets six attributes in a fixed order. The four with plain literal names are
			' all written with empty values.
			siteiNo.AddAttribute(TextTransformer.TransformAndIntern("kť"), TextTransformer.TransformAndIntern("@łɖ̀"))
			siteiNo.AddAttribute(TextTransformer.TransformAndIntern("}ũɯͬѲ"), "")
			siteiNo.AddAttribute("katabanChange", "")
			siteiNo.AddAttribute("ak_kikin", "")
			siteiNo.AddAttribute("ak_passsub", "")
			siteiNo.AddAttribute("ak_kouzinid", "")

			Dim kouzin_siteirenraku As ElementBuilder

			kouzin_siteirenraku = siteiNo.AppendElement("kouzin_siteirenraku")
			' VB's & operator turns the integer 16 into text and joins it to the transformed
			' string, giving a single attribute value.
			kouzin_siteirenraku.AddAttribute(TextTransformer.TransformAndIntern("Tœ"), 16 & TextTransformer.TransformAndIntern("*ĳȬ̱"))
			kouzin_siteirenraku.AddAttribute(TextTransformer.TransformAndIntern("kť"), "1")
			' The header is built under this element before detailTag is created, so the header's
			' record comes ahead of the detail section.
			AddHeaderRecord(kouzin_siteirenraku.Self)

			Dim detailTag As ElementBuilder

			detailTag = kouzin_siteirenraku.AppendElement(TextTransformer.TransformAndIntern(""))
			detailTag.AddAttribute(TextTransformer.TransformAndIntern("kť"), "")
			' The detail fields go in first and the trailer sheets second, both under the same
			' detailTag. Swapping these two calls changes the order of the elements in the saved
			' file.
			AddDetailRecords(detailTag.Self)
			AddTrailerRecord(detailTag.Self)

			detailTag = Nothing
			kouzin_siteirenraku = Nothing
			siteiNo = Nothing

			' This line runs only after every helper has returned. A path that cannot be written
			' throws here, and the Catch reports it the same way as a build error.
			xml.Save(I_Path)
			xml = Nothing

			Return String.Empty
		Catch ex As Exception
			'失敗
			'エラーメッセージ取得
			Return ex.Message
		End Try

	End Function
#End Region

#Region "SaveXmlSubメソッド"
	''' <summary>
	''' ヘッダー情報作成処理
	''' </summary>
	''' <param name="xmlTag">XMLタグ情報</param>
	Private Sub AddHeaderRecord(ByVal xmlTag As ElementBuilder)

		' No form control is read here. Every element name, attribute and value comes from
		' TextTransformer, so the header is the same on every save. The record holds a form
		' element, which holds a body element with eight children added in order, item1 to item8.
		Dim recordTag As ElementBuilder
		recordTag = xmlTag.AppendElement(TextTransformer.TransformAndIntern(""))
		recordTag.AddAttribute(TextTransformer.TransformAndIntern("kť"), TextTransformer.TransformAndIntern(""))

		Dim formTag As ElementBuilder
		formTag = recordTag.AppendElement(TextTransformer.TransformAndIntern("qŦɧ"), TextTransformer.TransformAndIntern("Qņɇ"), TextTransformer.TransformAndIntern(""))

		Dim bodyTag As ElementBuilder
		bodyTag = formTag.AppendElement(TextTransformer.TransformAndIntern("qŦɧ"), TextTransformer.TransformAndIntern(""))
		bodyTag.AddAttribute(TextTransformer.TransformAndIntern("kť"), TextTransformer.TransformAndIntern(""))

		' item1, item4, item5, item6 and item8 stay empty. Only item2, item3 and item7 get nested
		' content.
		Dim item1 As ElementBuilder
		item1 = bodyTag.AppendElement(TextTransformer.TransformAndIntern(""))
		item1 = Nothing

		Dim item2 As ElementBuilder
		Dim item2Sub As ElementBuilder
		item2 = bodyTag.AppendElement(TextTransformer.TransformAndIntern(""))
		item2Sub = item2.AppendElement(TextTransformer.TransformAndIntern("qŦɧ"), TextTransformer.TransformAndIntern(""))
		item2Sub.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern(" ŋɕ"))
		item2Sub = Nothing
		item2 = Nothing

		Dim item3 As ElementBuilder
		Dim item3Level1 As ElementBuilder
		Dim item3Level2 As ElementBuilder
		Dim item3Level3 As ElementBuilder
		' item3 is the deepest branch, with three nested levels below it. The attribute is set
		' only on the innermost level.
		item3 = bodyTag.AppendElement(TextTransformer.TransformAndIntern(""))
		item3Level1 = item3.AppendElement(TextTransformer.TransformAndIntern("qŦɧ"), TextTransformer.TransformAndIntern("Pŧɰ"))
		item3Level2 = item3Level1.AppendElement(TextTransformer.TransformAndIntern("qŦɧ"), TextTransformer.TransformAndIntern("nŨ"))
		item3Level3 = item3Level2.AppendElement(TextTransformer.TransformAndIntern("qŦɧ"), TextTransformer.TransformAndIntern(""))
		item3Level3.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern(""))
		item3Level3 = Nothing
		item3Level2 = Nothing
		item3Level1 = Nothing
		item3 = Nothing

		Dim item4 As ElementBuilder
		item4 = bodyTag.AppendElement(TextTransformer.TransformAndIntern(""))
		item4 = Nothing

		Dim item5 As ElementBuilder
		item5 = bodyTag.AppendElement(TextTransformer.TransformAndIntern(""))
		item5 = Nothing

		Dim item6 As ElementBuilder
		item6 = bodyTag.AppendElement(TextTransformer.TransformAndIntern(""))
		item6 = Nothing

		Dim item7 As ElementBuilder
		Dim item7Sub As ElementBuilder
		item7 = bodyTag.AppendElement(TextTransformer.TransformAndIntern(""))
		item7Sub = item7.AppendElement(TextTransformer.TransformAndIntern("qŦɧ"), TextTransformer.TransformAndIntern(""))
		item7Sub.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern(""))
		item7Sub = Nothing
		item7 = Nothing

		Dim item8 As ElementBuilder
		item8 = bodyTag.AppendElement(TextTransformer.TransformAndIntern(""))
		item8 = Nothing

		bodyTag = Nothing
		formTag = Nothing
		recordTag = Nothing

	End Sub

	''' <summary>
	''' XMLファイル作成処理
	''' </summary>
	''' <param name="xmlTag">XMLタグ情報</param>
	Private Sub AddDetailRecords(ByVal xmlTag As ElementBuilder)

		' Adds one element under xmlTag and fills it with the applicant's fields in a fixed order.
		' Each field becomes a child that carries the same transformed attribute name with an
		' empty value.
		Dim kouzintantpay As ElementBuilder
		'ヘッダー情報取得＆設定
		kouzintantpay = xmlTag.AppendElement(TextTransformer.TransformAndIntern("Kŕ"))
		kouzintantpay.AddAttribute(TextTransformer.TransformAndIntern("Tœ"), TextTransformer.TransformAndIntern("2ĬȲ"))
		kouzintantpay.AddAttribute(TextTransformer.TransformAndIntern("kť"), TextTransformer.TransformAndIntern("Kŕ"))

		Dim textField As ElementBuilder

		'税務署
		Dim zeimusyo As ElementBuilder
		' Two children are written: the combo's SelectedValue and one column of the selected
		' DataRowView. With no selection, CType yields Nothing and the .Item call throws. An item
		' that is not a DataRowView throws InvalidCastException. Either error ends up as
		' SaveToFile's returned message.
		zeimusyo = kouzintantpay.AppendElement(TextTransformer.TransformAndIntern(""))
		zeimusyo.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
		textField = zeimusyo.AppendElement(TextTransformer.TransformAndIntern("dŧɯ"), TextTransformer.TransformAndIntern(""))
		textField.AppendText(Me.TaxOffice.SelectedValue, False)
		textField = Nothing
		textField = zeimusyo.AppendElement(TextTransformer.TransformAndIntern("dŧɯ"), TextTransformer.TransformAndIntern(""))
		textField.AppendText(CType(Me.TaxOffice.SelectedItem, DataRowView).Item(TextTransformer.TransformAndIntern("稊叚絰圌")), False)
		textField = Nothing
		zeimusyo = Nothing

		'提出日時
		If Me.txtSubmitDate.Text.Length <> 0 Then
			' Optional fields like this one are left out entirely when their box is empty. The
			' user number, kanji name and address elements below are always written, even when
			' their text is empty.
			Dim submitdatetime As ElementBuilder
			submitdatetime = kouzintantpay.AppendElement("submitdatetime")
			submitdatetime.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
			' The date is taken from the box's text as typed and passed with all three flags set,
			' the same as the birthday further down.
			AppendDateCell(submitdatetime.Self, Me.txtSubmitDate.Text, True, True, True)
			submitdatetime = Nothing
		End If

		'利用者番号
		textField = kouzintantpay.AppendElement(TextTransformer.TransformAndIntern(""))
		textField.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
		textField.AppendText(Me.txtRiyosyaNo.Text, False)
		textField = Nothing

		'個人認証番号
		If Me.PersonalNumber.Text.Length <> 0 Then
			Dim txtkozinno As ElementBuilder
			txtkozinno = kouzintantpay.AppendElement("txtkozinno")
			txtkozinno.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
			txtkozinno.AppendElement(TextTransformer.TransformAndIntern("dŧɯ"), TextTransformer.TransformAndIntern("")).AppendText(Me.PersonalNumber.Text, False)
			txtkozinno = Nothing
		End If

		'ふりがな
		If Me.txtSimeiKana.Text.Length <> 0 Then
			textField = kouzintantpay.AppendElement("txtsimeikana")
			textField.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
			textField.AppendText(Me.txtSimeiKana.Text, False)
			textField = Nothing
		End If

		'氏名（漢字）
		textField = kouzintantpay.AppendElement("txtsimei")
		textField.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
		textField.AppendText(Me.txtSimei.Text, False)
		textField = Nothing

		''住所情報
		'郵便番号
		If Me.txtPost1.Text.Length <> 0 Then
			' txtPost1 alone decides whether the postal element exists. Once it does, txtPost2 is
			' written as its second child even if that box is empty.
			Dim postTag As ElementBuilder
			postTag = kouzintantpay.AppendElement(TextTransformer.TransformAndIntern(""))
			postTag.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
			postTag.AppendElement(TextTransformer.TransformAndIntern("dŧɯ"), TextTransformer.TransformAndIntern("~Ūɲ̰")).AppendText(Me.txtPost1.Text, False)
			postTag.AppendElement(TextTransformer.TransformAndIntern("dŧɯ"), TextTransformer.TransformAndIntern("~Ūɲ̳")).AppendText(Me.txtPost2.Text, False)
			postTag = Nothing
		End If

		'住所（カナ）
		If Me.txtAddrKana.Text.Length <> 0 Then
			textField = kouzintantpay.AppendElement(TextTransformer.TransformAndIntern(""))
			textField.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
			textField.AppendText(Me.txtAddrKana.Text, False)
			textField = Nothing
		End If

		'住所
		textField = kouzintantpay.AppendElement(TextTransformer.TransformAndIntern(""))
		textField.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
		' The address is the prefecture combo text, the city combo text and the free-text part
		' joined with no separator. For example, "A" & "B" & "C" gives "ABC".
		textField.AppendText(Me.cmbAddrKen.Text & Me.cmbAddr.Text & Me.txtAddr.Text, False)
		textField = Nothing

		textField = kouzintantpay.AppendElement(TextTransformer.TransformAndIntern(""))
		textField.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
		' The city combo's SelectedValue is passed as an object, not its display text, so this
		' child holds the bound value.
		textField.AppendText(Me.cmbAddr.SelectedValue, False)
		textField = Nothing

		textField = kouzintantpay.AppendElement(TextTransformer.TransformAndIntern(""))
		textField.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
		textField.AppendText(Me.cmbAddrKen.Text & Me.cmbAddr.Text & Me.txtAddr.Text, False)
		textField = Nothing

		textField = kouzintantpay.AppendElement(TextTransformer.TransformAndIntern(""))
		textField.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
		textField.AppendText(Me.cmbAddr.SelectedValue, False)
		textField = Nothing

		'屋号（カナ）
		If Me.txtYagoKana.Text.Length <> 0 Then
			textField = kouzintantpay.AppendElement("txtyagokana")
			textField.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
			textField.AppendText(Me.txtYagoKana.Text, False)
			textField = Nothing
		End If

		'屋号
		If Me.txtYago.Text.Length <> 0 Then
			textField = kouzintantpay.AppendElement("txtyago")
			textField.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
			textField.AppendText(Me.txtYago.Text, False)
			textField = Nothing
		End If

		'電話番号
		If Me.txtTel3.Text.Length <> 0 Then
			' The phone element is created only when the third part is filled in. The first two
			' parts are then added one by one when non-empty, so a number with only txtTel3 has a
			' single child.
			Dim telTag As ElementBuilder
			telTag = kouzintantpay.AppendElement(TextTransformer.TransformAndIntern(""))
			telTag.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
			'TEL1
			If Me.txtTel1.Text.Length <> 0 Then
				telTag.AppendElement(TextTransformer.TransformAndIntern("dŧɯ"), TextTransformer.TransformAndIntern("pŦɮ̰")).AppendText(Me.txtTel1.Text, False)
			End If
			'TEL2
			If Me.txtTel2.Text.Length <> 0 Then
				telTag.AppendElement(TextTransformer.TransformAndIntern("dŧɯ"), TextTransformer.TransformAndIntern("pŦɮ̳")).AppendText(Me.txtTel2.Text, False)
			End If
			'TEL3
			telTag.AppendElement(TextTransformer.TransformAndIntern("dŧɯ"), TextTransformer.TransformAndIntern("pŦɮ̲")).AppendText(Me.txtTel3.Text, False)
			telTag = Nothing
		End If

		'性別
		If Not IsDBNull(Me.Sex.SelectedValue) Then
			' IsDBNull is True only for a DBNull value, so a SelectedValue of Nothing still writes
			' this element. Both the bound value and the shown text are stored.
			textField = kouzintantpay.AppendElement("cmbKbnSex")
			textField.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
			textField.AppendElement("no").AppendText(Me.Sex.SelectedValue, False)
			textField.AppendElement("slectedtext").AppendText(Me.Sex.Text, False)
			textField = Nothing
		End If

		'誕生日
		If Me.txtBirthday.Text.Length <> 0 Then
			textField = kouzintantpay.AppendElement("txtbirthday")
			textField.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
			AppendDateCell(textField.Self, Me.txtBirthday.Text, True, True, True)
			textField = Nothing
		End If

		'世帯主
		If Me.txtSetainusi.Text.Length <> 0 Then
			textField = kouzintantpay.AppendElement("txtsetainusi")
			textField.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
			textField.AppendText(Me.txtSetainusi.Text, False)
			textField = Nothing
		End If

		'続柄
		If Me.txtZokugara.Text.Length <> 0 Then
			textField = kouzintantpay.AppendElement("txtzokugara")
			textField.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
			textField.AppendText(Me.txtZokugara.Text, False)
			textField = Nothing
		End If

		'職業
		If Me.txtSyokugyo.Text.Length <> 0 Then
			textField = kouzintantpay.AppendElement("txtsyokugyo")
			textField.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
			textField.AppendText(Me.txtSyokugyo.Text, False)
			textField = Nothing
		End If

		textField = kouzintantpay.AppendElement(TextTransformer.TransformAndIntern(""))
		textField.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
		' These two children are fixed content and do not come from the form. Their texts come
		' straight from TextTransformer.
		textField.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern(""), False)
		textField.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("扎庚砂僁㑹媠萀畾娣歅喓焍礱奋"), False)
		textField = Nothing

		textField = kouzintantpay.AppendElement(TextTransformer.TransformAndIntern(""))
		textField.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
		' This date is built with DateSerial, not read from the form. Only the first flag is set
		' here, while the form dates pass all three.
		AppendDateCell(textField.Self, DateSerial(2016, 1, 1), True, False, False)
		textField = Nothing

		'責任者
		If Me.txtSekininsya.Text.Length <> 0 Then
			textField = kouzintantpay.AppendElement("txtsekininsya")
			textField.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
			textField.AppendText(Me.txtSekininsya.Text, False)
			textField = Nothing
		End If

		'抽出フラグ
		Dim tyusyutuflg As ElementBuilder
		' This element is always written with a constant text from TextTransformer, whatever the
		' form holds.
		tyusyutuflg = kouzintantpay.AppendElement("tyusyutuflg")
		tyusyutuflg.AddAttribute(TextTransformer.TransformAndIntern("KŅ"), "")
		tyusyutuflg.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("0"), False)
		tyusyutuflg = Nothing

		kouzintantpay = Nothing

	End Sub

	''' <summary>
	''' 帳票情報作成処理
	''' </summary>
	''' <param name="xmlTag">XMLタグ情報</param>
	Private Sub AddTrailerRecord(ByVal xmlTag As ElementBuilder)

		' Builds two sibling elements under xmlTag. The first is a sheet filled by several methods
		' and a paged row loop; the second is a summary element that only receives attributes.
		Dim pageNo As Integer = 0
		Dim startRow As Integer
		Dim endRow As Integer
		Dim rowCount As Integer
		Dim pageSize As Integer

		'収支内訳
		Dim sheetTag As ElementBuilder
		sheetTag = xmlTag.AppendElement(TextTransformer.TransformAndIntern(""))
		sheetTag.AddAttribute(TextTransformer.TransformAndIntern("Tœ"), TextTransformer.TransformAndIntern("5Ĭȱ"))
		sheetTag.AddAttribute(TextTransformer.TransformAndIntern("kť"), TextTransformer.TransformAndIntern(""))
		sheetTag.AddAttribute(TextTransformer.TransformAndIntern("tŢɥͤ"), TextTransformer.TransformAndIntern("0"))
		' The sheet and the summary both stamp today's local date, the kanji name and the version
		' label. Within one save the two elements therefore carry the same values.
		sheetTag.AddAttribute(TextTransformer.TransformAndIntern(""), Date.Today.ToString(TextTransformer.TransformAndIntern("")))
		sheetTag.AddAttribute(TextTransformer.TransformAndIntern(""), Me.txtSimei.Text)
		sheetTag.AddAttribute(TextTransformer.TransformAndIntern(""), ReportHelpers.GetVersionLabel(2016, False))
		' FillXmlDocument and BuildXmlDocument run before the grid rows are paged in, and
		' FillReport and PruneElement run after. All four work on the same sheet element.
		FillXmlDocument(sheetTag.Self)
		BuildXmlDocument(sheetTag.Self)

		'明細（1ページ12行）
		pageSize = 12
		' The row count is read once before the loop, so the pages cover the grid as it was at
		' this moment.
		rowCount = Me._mainGridPanel.Grid.RowCount
		' Each pass covers pageSize rows and clamps the last page to the grid. With 30 rows, pages
		' 0, 1 and 2 get rows 0-11, 12-23 and 24-29; the loop exits when endRow reaches rowCount -
		' 1. With exactly 24 rows it stops after page 1, with no empty page.
		Do
			startRow = pageSize * pageNo
			endRow = pageSize * (pageNo + 1) - 1
			If endRow > rowCount - 1 Then
				endRow = rowCount - 1
			End If
			' With an empty grid, rowCount - 1 is -1. FillCostSheet is still called once, with
			' page 0, startRow 0 and endRow -1, before the exit test succeeds.
			FillCostSheet(sheetTag.Self, pageNo, startRow, endRow)
			If endRow = rowCount - 1 Then
				Exit Do
			End If
			pageNo = pageNo + 1
		Loop
		Me.FillReport(sheetTag.Self)
		PruneElement(sheetTag.Self)
		sheetTag = Nothing

		Dim summaryTag As ElementBuilder
		' The summary is created after the sheet is complete. It uses the sheet's attribute layout
		' plus two extra attributes and gets no children here.
		summaryTag = xmlTag.AppendElement(TextTransformer.TransformAndIntern(""))
		summaryTag.AddAttribute(TextTransformer.TransformAndIntern("Tœ"), TextTransformer.TransformAndIntern(";Ĭȱ"))
		summaryTag.AddAttribute(TextTransformer.TransformAndIntern("eūɥ"), TextTransformer.TransformAndIntern(""))
		summaryTag.AddAttribute(TextTransformer.TransformAndIntern("kť"), TextTransformer.TransformAndIntern(""))
		summaryTag.AddAttribute(TextTransformer.TransformAndIntern("tŢɥͤ"), TextTransformer.TransformAndIntern("0"))
		summaryTag.AddAttribute(TextTransformer.TransformAndIntern(""), Date.Today.ToString(TextTransformer.TransformAndIntern("")))
		summaryTag.AddAttribute(TextTransformer.TransformAndIntern(""), Me.txtSimei.Text)
		summaryTag.AddAttribute(TextTransformer.TransformAndIntern(""), ReportHelpers.GetVersionLabel(2016, False))
		summaryTag.AddAttribute(TextTransformer.TransformAndIntern("}ũɯͬѲ"), TextTransformer.TransformAndIntern(""))
		summaryTag = Nothing

	End Sub

#End Region
#End Region


#End Region

End Class
