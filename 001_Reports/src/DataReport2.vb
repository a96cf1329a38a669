''' <summary>
''' The report fills header texts and binds the first table of a dataset at start, hiding eight body
''' controls when the parent MainReport3 has ShowTotals set and recoloring all three sections when
''' 事務所名表示 is true. Each fetched row increments the counter データ数, whose value picks fonts, colors
''' and line visibility for that row.
''' </summary>
Public Class DataReport2

	Private Sub YRr7020R_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
		Me.中分類ボデイ.Text = AppHelpers.GetJapaneseEraYear(2016).ToString("2ı")
		Me.摘要ボデイ.Text = "3ĳ"
		Me.当月予算ボデイ1.Text = "1İ"
		Dim RstDetail As DataSet
		RstDetail = Database2.GetDataSet("")

		Me.DataSource = RstDetail.Tables(0)

		' DirectCast throws if ParentReport is not a MainReport3.
		If DirectCast(ParentReport, MainReport3).ShowTotals Then
			Me.PCODE2.Visible = False
			Me.委託者コードボデイ.Visible = False
			Me.大分類ボデイ.Visible = False
			Me.当月予算ボデイ5.Visible = False
			Me.txt計.Visible = False
			Me.列テキスト.Visible = False
			Me.Text8.Visible = False
			Me.Text9.Visible = False
		End If
		If 事務所名表示 Then
			ReportHelpers.ApplyControlColor(ReportHeader.Controls)
			ReportHelpers.ApplyControlColor(Me.Detail.Controls)
			ReportHelpers.ApplyControlColor(ReportFooter.Controls)
		End If

	End Sub

	Private Sub YRrx_FetchData(ByVal sender As Object, ByVal eArguments As System.EventArgs) Handles MyBase.FetchData
		Dim ROW数 As Integer
		Dim 集計 As System.Drawing.Color
		集計 = System.Drawing.Color.FromArgb(31, 102, 172)

		データ数 = データ数 + 1
		With 行番号
			' Only rows 19 to 23 get black regular text; others take the alternate font and blue
			' when 事務所名表示 is on.
			Select Case データ数
				Case 19 To 23
					.Font = AppHelpers.CreateFont(.Font.SizeInPoints, "", FontStyle.Regular)
					.ForeColor = System.Drawing.Color.Black
				Case Else
					.Font = AppHelpers.CreateFont(.Font.SizeInPoints, "Ｈ︷ȣ攌挜", FontStyle.Regular)
					If 事務所名表示 Then
						.ForeColor = 集計
					Else
						.ForeColor = System.Drawing.Color.Black
					End If
			End Select
		End With

		With 当月予算ボデイ7
			Select Case データ数
				' Fourteen is skipped, so row 14 takes the Case Else styling.
				Case 6, 7, 8, 9, 10, 11, 12, 13, 15, 16, 17, 18, 19, 20, 21
					.Font = AppHelpers.CreateFont(.Font.SizeInPoints, "", FontStyle.Regular)
					.ForeColor = System.Drawing.Color.Black

				Case Else
					.Font = AppHelpers.CreateFont(.Font.SizeInPoints, "Ｈ︷ȣ攌挜", FontStyle.Regular)
					If 事務所名表示 Then
						.ForeColor = 集計
					Else
						.ForeColor = System.Drawing.Color.Black
					End If
			End Select

		End With
		With Me.Line7
			ROW数 = データ数
			' Line7 appears only on row 24.
			If ROW数 <> 24 Then
				.Visible = False
			Else
				.Visible = True
			End If
		End With
		With Me.Line3
			Select Case データ数
				' Line3 appears on rows 22 and 24.
				Case 22, 24
					.Visible = True
				Case Else
					.Visible = False
			End Select
		End With
	End Sub


End Class
