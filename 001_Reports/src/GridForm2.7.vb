' Sets up a fixed, read-only grid layout and colours each cell by its column and row.
' ApplyGridLayout configures DetailGrid5: captions, number formats, IME modes, widths, borders and
' two hidden columns. It then turns on FetchStyle for every display column and refreshes the grid.
' OnFetchCellStyle maps a cell's data field and row number to a style kind from 0 to 5.
' ApplyCellStyleByKind paints that kind onto the event's cell style, and kind 0 leaves the style
' untouched.
Partial Public Class GridForm2
	Inherits System.Windows.Forms.Form

#Region "ïż©Eïżœïżœïżœïżœï[ïżœïżœïżœïżœïżœïżœ"

	''' <summary>
	''' Columns are looked up by data field name, so the grid's columns must already exist. Adding,
	''' deleting, sorting and column moves are switched off, so rows keep the positions that
	''' OnFetchCellStyle tests.
	''' </summary>
	Private Sub ApplyGridLayout()
		With DetailGrid5
			.AllowAddNew = False
			.AllowDelete = False
			.AllowColMove = False
			.AllowSort = False
			.AllowColSelect = False
			.AllowHorizontalSplit = False
			.AllowVerticalSplit = False
			.RecordSelectors = False
			.BorderStyle = System.Windows.Forms.BorderStyle.None

			.RowDivider.Color = System.Drawing.Color.Black

			.HScrollBar.Style = CType(0, C1.Win.C1TrueDBGrid.ScrollBarStyleEnum)
			.VScrollBar.Style = CType(0, C1.Win.C1TrueDBGrid.ScrollBarStyleEnum)

			.WrapCellPointer = True
			.TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.GridNavigation
			.FlatStyle = C1.Win.C1TrueDBGrid.FlatModeEnum.System

			.Font = AppHelpers.CreateFont(11.25!, "ïżœlïżœr ïżœSïżœVïżœbïżœN", System.Drawing.FontStyle.Regular)

			.ColumnHeaders = True
			.Splits(0).ColumnCaptionHeight = 41

			.ColumnFooters = False
			.Splits(0).ColumnFooterHeight = 19

			.RowHeight = 21

			.Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center

			.AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None

			.Columns("ïżœÊîœÔï").Caption = "ïżœÊîœÔï"
			.Columns("ïżœÆïż˜").Caption = "ïżœÆïż˜"
			.Columns("ïżœïœ»").Caption = "ïżœïœ»"
			.Columns("ïżœ[ïżœïż˜ïżœvïżœ»ïżœ””„ïżœïœz").Caption = "ïżœ[ïżœïż˜ïżœvïżœ»ïżœ””„ïżœïœzïżœïżœïżœ…‚ÝŠ|ïżœïżœ)ïżœ‚QVer.202222"
			.Columns("ïżœwïżœïœïżœï").Caption = "ïżœwïżœïœïżœï"
			.Columns("ïżœïșïż˜ïżœ„Œïżœ").Caption = "ïżœïșïż˜ïżœ„Œïżœ"
			.Columns("ïżœÆïż˜ïżœ„Œïżœ").Caption = "ïżœÆïż˜ïżœ„Œïżœ"
			.Columns("ïżœywïżœ‚ïżœ").Caption = "ïżœwïżœïœ„ïżœ””„Kïżœï§–Ú•Wxïżœ””=ïżœ[ïżœÆïż˜x/ïżœïœ»””€ïżœïœz]*100"

			' The format groups thousands and always shows at least one digit, so 1234567 displays
			' as 1,234,567 and 0 displays as 0.
			.Columns("ïżœïœ»").NumberFormat = "###,##0"
			.Columns("ïżœ[ïżœïż˜ïżœvïżœ»ïżœ””„ïżœïœz").NumberFormat = "###,##0"
			.Columns("ïżœwïżœïœïżœï").NumberFormat = "###,##0"
			.Columns("ïżœïșïż˜ïżœ„Œïżœ").NumberFormat = "###,##0"
			.Columns("ïżœÆïż˜ïżœ„Œïżœ").NumberFormat = "###,##0"
			.Columns("ïżœywïżœ‚ïżœ").NumberFormat = "###,##0"

			' The two text columns take Hiragana input, while every numeric column disables the
			' IME.
			.CellImeMode("ïżœÊîœÔï") = System.Windows.Forms.ImeMode.Hiragana
			.CellImeMode("ïżœÆïż˜") = System.Windows.Forms.ImeMode.Hiragana
			.CellImeMode("ïżœïœ»") = System.Windows.Forms.ImeMode.Disable
			.CellImeMode("ïżœ[ïżœïż˜ïżœvïżœ»ïżœ””„ïżœïœz") = System.Windows.Forms.ImeMode.Disable
			.CellImeMode("ïżœwïżœïœïżœï") = System.Windows.Forms.ImeMode.Disable
			.CellImeMode("ïżœïșïż˜ïżœ„Œïżœ") = System.Windows.Forms.ImeMode.Disable
			.CellImeMode("ïżœÆïż˜ïżœ„Œïżœ") = System.Windows.Forms.ImeMode.Disable
			.CellImeMode("ïżœywïżœ‚ïżœ") = System.Windows.Forms.ImeMode.Disable

		End With

		Dim myCol As C1.Win.C1TrueDBGrid.C1DisplayColumn
		For Each myCol In DetailGrid5.Splits(0).DisplayColumns
			With myCol
				.HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
				.HeadingStyle.BackColor = AppHelpers.FromRgb(0, 98, 196)
				.HeadingStyle.ForeColor = System.Drawing.Color.White
				.HeadingStyle.Borders.Color = System.Drawing.Color.Black
				.HeadingStyle.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
				.HeadingStyle.Borders.Left = 0
				.HeadingStyle.Borders.Top = 1
				.HeaderDivider = True
				.AllowSizing = False
				.ColumnDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.None
				.ColumnDivider.Color = System.Drawing.Color.Black
				.Style.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
				.Style.Borders.Color = System.Drawing.Color.Black
				' Each column draws only its right border, so neighbouring cells share one line.
				' The first column in the Case list below adds a left border to close the grid's
				' outer edge.
				.Style.Borders.Right = 1
				.Style.Borders.Left = 0
				Select Case .DataColumn.DataField

					' These two fields stay bound but are not shown. OnFetchCellStyle skips hidden
					' columns, so they are never styled.
					Case "ïżœ[ïżœïżœïżœX"
						.Visible = False

					Case "ïżœwïżœïœïż˜Ę””Ôiïżœïżœâ¬’Ô””ïżœ"
						.Visible = False

					Case "ïżœÊîœÔï"
						.Width = 97
						.HeadingStyle.Borders.Left = 1
						.Style.Borders.Left = 1
						.Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center

					Case "ïżœÆïż˜"
						.Width = 44
						.Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center

					Case "ïżœïœ»"
						.Width = 40
						.Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far

					Case "ïżœ[ïżœïż˜ïżœvïżœ»ïżœ””„ïżœïœz"
						.Width = 40
						.Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far

					Case "ïżœwïżœïœïżœï", "ïżœïșïż˜ïżœ„Œïżœ", "ïżœÆïż˜ïżœ„Œïżœ"
						.Width = 76
						.HeadingStyle.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Bottom
						.Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far

					Case "ïżœywïżœ‚ïżœ"
						.Width = 76
						.Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far

				End Select

			End With
		Next

		Dim wkSplit_01 As C1.Win.C1TrueDBGrid.Split
		Dim wkDispCol_01 As C1.Win.C1TrueDBGrid.C1DisplayColumn

		' FetchStyle makes the grid raise FetchCellStyle for each cell it draws, which is what
		' lets the per-row colours apply. It is set on every split, not only split 0.
		For Each wkSplit_01 In DetailGrid5.Splits
			For Each wkDispCol_01 In wkSplit_01.DisplayColumns
				wkDispCol_01.FetchStyle = True
			Next
		Next

		DetailGrid5.Refresh()

		' Scaling comes last, after the widths and row height above are set.
		DetailGrid5.ScaleRowCol(AppSettings.iAdjMonW, AppSettings.iAdjMonH)

	End Sub

	''' <summary>
	''' Most columns only change style at row 4. The column in the last Case colours rows 0 to 3 one
	''' way and row 4 another way. Any other row leaves i at 0. For example, row 7 of that last
	''' column keeps its default style.
	''' </summary>
	Private Sub OnFetchCellStyle(ByRef Sgrd As UserControl.myC1TrueDBGrid, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs)

		Dim i As Integer
		Dim rowCell As Integer

		With Sgrd.Columns

			If e.Column.Visible = True Then

				i = 0

				Select Case Sgrd.Columns(e.Col).DataField

					Case "ïżœÊîœÔï"
						rowCell = e.Row
						Select Case rowCell
							Case 4
								i = 3
							Case Else

						End Select

					Case "ïżœÆïż˜", "ïżœïœ»"
						rowCell = e.Row
						Select Case rowCell
							Case 4
								i = 1
							Case Else

						End Select

					Case "ïżœ[ïżœïż˜ïżœvïżœ»ïżœ””„ïżœïœz", "ïżœwïżœïœïżœï", "ïżœïșïż˜ïżœ„Œïżœ", "ïżœywïżœ‚ïżœ"
						rowCell = e.Row
						Select Case rowCell
							Case 4
								i = 2
							Case Else

						End Select

					Case "ïżœÆïż˜ïżœ„Œïżœ"
						Select Case e.Row
							Case 0 To 3
								i = 4
							Case 4
								i = 5
							Case Else

						End Select

				End Select

				' Row 4 of a column in the third Case gives i = 2, a locked pale green cell. Row 2
				' of the last Case gives i = 4, a locked light cyan cell.
				Call ApplyCellStyleByKind(i, e)

			End If

		End With

	End Sub

	''' <summary>
	''' Kinds 1 to 5 each set a background colour, a foreground colour and Locked = True. Any other
	''' value, including 0, matches no Case and changes nothing. The method is Shared and reads only
	''' its arguments.
	''' </summary>
	Friend Shared Sub ApplyCellStyleByKind(ByVal i As Integer, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs)

		With e.CellStyle
			Select Case i

				Case 1
					.BackColor = System.Drawing.SystemColors.Control
					.ForeColor = System.Drawing.Color.Black
					.Locked = True

				Case 2
					.BackColor = AppHelpers.FromRgb(204, 255, 204)
					.ForeColor = System.Drawing.Color.Black
					.Locked = True

				' Kind 3 reuses the heading blue with white text, so row 4 of the first column
				' looks like a header cell.
				Case 3
					.BackColor = AppHelpers.FromRgb(0, 98, 196)
					.ForeColor = System.Drawing.Color.White
					.Locked = True

				Case 4
					.BackColor = AppHelpers.FromRgb(204, 255, 255)
					.ForeColor = System.Drawing.Color.Black
					.Locked = True

				Case 5
					.BackColor = AppHelpers.FromRgb(255, 221, 187)
					.ForeColor = System.Drawing.Color.Black
					.Locked = True

			End Select
		End With

	End Sub

#End Region

End Class
