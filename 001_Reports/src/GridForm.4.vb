' Event handlers for the form's main grid that keep it consistent while rows are edited, inserted
' and deleted. After a delete, rows are renumbered and totals recalculated. Column edits are
' checked against a drop-down list, a fixed set of codes and an era-date parser, and are cancelled
' when they fail. On each cell move, the line buttons are enabled or disabled and some cells are
' skipped depending on other values in the row. The _editingColumn flag is set in BeginColumnEdit
' and cleared in EndColumnEdit, and LoadLines sets _isInited only after InitializeGrids returns.
Imports C1.Win.C1TrueDBGrid
Imports UserControl

Partial Public Class GridForm
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

#End Region


	Private Sub RenumberLines(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid.AfterDelete
		' Runs after a row is gone, so the renumbering below sees the remaining rows only.
		_gridChanged = True
		Dim dv As DataTable
		dv = _gridDataSet.Tables(0)

		Dim wRow As Integer

		' Numbers rows through DefaultView, so they follow the view's current order rather than
		' table order; if EndRowNo is 2, the rows at indices 0, 1 and 2 get 1, 2 and 3.
		For wRow = 0 To Grid.EndRowNo
			dv.DefaultView.Item(wRow).Item(TextTransformer.TransformAndIntern("严ㅱ騇")) = wRow + 1
		Next wRow

		dv = Nothing
		RecalculateTotals()

		' When the cursor lands on the new-row line, no row-level button applies, so all four are
		' disabled.
		If Grid.IsNewRow Then
			btnLineUp.Enabled = False
			btnLineDown.Enabled = False
			btnLineInsert.Enabled = False
			btnLineDelete.Enabled = False
		End If
	End Sub

	Private Sub ValidateColumnUpdate(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.BeforeColUpdateEventArgs) Handles Grid.BeforeColUpdate

		Select Case e.Column.DataColumn.DataField
			Case TextTransformer.TransformAndIntern("儚剰枺濗а")
				Dim wDrop As myC1TrueDBDropdown
				wDrop = drpList1
				Dim wItem As String
				wItem = AppHelpers.ToStringOrDefault(e.Column.DataColumn.Text, TextTransformer.TransformAndIntern(""))

				Dim dv As DataTable
				' Works on a copy so the sorted view built next does not change the drop-down's
				' own table. DataView.Find needs the sort on ListField that the constructor sets.
				dv = wDrop.SourceTable.Copy
				Dim dvv As DataView
				dvv = New DataView(dv, TextTransformer.TransformAndIntern(""), wDrop.ListField, DataViewRowState.CurrentRows)

				Dim wIdx As Integer
				wIdx = -1
				Try
					' Any exception from Find is swallowed, leaving wIdx at -1, so the text is
					' treated as not in the list.
					wIdx = dvv.Find(wItem)
				Catch ex As Exception
				End Try

				' Empty text is accepted. Otherwise the text must match a list entry, or the edit
				' is cancelled and Alt+Down is sent, which opens the list in Windows drop-down
				' controls.
				If (wItem.Length = 0) OrElse _
					(wIdx >= 0) Then
				Else
					AppHelpers.ShowMessage(TextTransformer.TransformAndIntern("丩袏㉌襔孶㕽㚨㞠㡏㥬㩝㮔㱣㵇㺈㼘နᄒሚጜ娕鲳⚁齺愫⥇⨎⭓Ᵽ匡⹀⾃끱䎖ቐ፠ᑊᕤᙖᝆ᠃"), MessageBoxIcon.Exclamation)
					e.Cancel = True
					KeyboardHelper.SendKeyStroke(Keys.Down Or Keys.Alt)
				End If

			Case TextTransformer.TransformAndIntern("儚剰攜隑а")

			Dim wSetformat As String

			wSetformat = AppHelpers.ToStringOrDefault(Grid.Columns(e.ColIndex).Value, TextTransformer.TransformAndIntern(""))

			Select Case wSetformat
				' Only the listed codes pass. Any other value shows a message and resets the cell
				' to 0, then exits without setting e.Cancel.
				Case TextTransformer.TransformAndIntern("1"), TextTransformer.TransformAndIntern("0"), TextTransformer.TransformAndIntern("3"), TextTransformer.TransformAndIntern("2"), TextTransformer.TransformAndIntern("5"), TextTransformer.TransformAndIntern("4"), TextTransformer.TransformAndIntern("7"), TextTransformer.TransformAndIntern("6"), TextTransformer.TransformAndIntern("9"), TextTransformer.TransformAndIntern("8"), TextTransformer.TransformAndIntern("3ı"), TextTransformer.TransformAndIntern("3İ"), TextTransformer.TransformAndIntern("3ĳ")
				Case Else
					AppHelpers.ShowMessage(TextTransformer.TransformAndIntern(""), MessageBoxIcon.Exclamation)
					Grid.Columns(e.ColIndex).Value = 0
					Exit Sub
			End Select

			If AppHelpers.ToStringOrDefault(Grid.Columns(e.ColIndex).Value, TextTransformer.TransformAndIntern("")).Length = 0 Then
				Exit Sub
			Else
				Dim wVal As Integer
				wVal = AppHelpers.ToIntegerOrDefault(Grid.Columns(e.ColIndex).Value, 0)
				Dim i As Integer
				' ValueItems is zero-based, hence i - 1. With values 1, 2, 3 and an entry of 5,
				' nothing matches, so the old value is restored and the update is cancelled.
				For i = 1 To Grid.Columns(e.ColIndex).ValueItems.Values.Count
					If wVal = AppHelpers.ToIntegerOrDefault(Grid.Columns(e.ColIndex).ValueItems.Values(i - 1).Value, 0) Then
						Exit Sub
					End If
				Next
				Grid.Columns(e.ColIndex).Value = e.OldValue	'チェックに反応しないのでムリやり元の値を設定
				e.Cancel = True
			End If

			Case TextTransformer.TransformAndIntern("叓库屷搊а")

				Dim wDt As String
			wDt = Trim(Grid.Columns(e.ColIndex).Text)
			' A blank entry is normalised rather than parsed.
			If wDt = TextTransformer.TransformAndIntern("") Then
				Grid.Columns(e.ColIndex).Text = TextTransformer.TransformAndIntern("")
			Else
				Dim wValidDateText As DateTime
				wValidDateText = AppHelpers.ParseEraDateFromCode(wDt, 2016)
				' A DateTime compared with Nothing is its default value, which is how a failed
				' parse is detected here. Escape then backs out of the edit.
				If wValidDateText = Nothing Then
					AppHelpers.ShowMessage(TextTransformer.TransformAndIntern(""), MessageBoxIcon.Exclamation)
					e.Cancel = True
					KeyboardHelper.SendKeyStroke(Keys.Escape)
					Exit Sub
				Else
					' On success the cell text is rewritten in the fixed display format, whatever
					' form was typed.
					Grid.Columns(e.ColIndex).Text = wValidDateText.ToString(TextTransformer.TransformAndIntern(""))
				End If
			End If

		End Select
	End Sub

	Private Sub ConfirmFormClosing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.BeforeDelete
		' Rows that IsRowExcluded reports for this row's number cannot be deleted. All other rows
		' need a Yes answer, and No is the default button.
		If IsRowExcluded(AppHelpers.ToIntegerOrDefault(Grid.Columns(TextTransformer.TransformAndIntern("严ㅱ騇")).Value, 0)) Then
			AppHelpers.ShowMessage(TextTransformer.TransformAndIntern(""), MessageBoxIcon.Exclamation)
			e.Cancel = True
		Else
			Dim nTmpD As String
			nTmpD = AppHelpers.ToStringOrDefault(Grid.Columns(TextTransformer.TransformAndIntern("后磲Ȱ")).Value, TextTransformer.TransformAndIntern(""))
			Dim msgID As DialogResult = AppHelpers.ShowYesNoMessageDefaultNo(TextTransformer.TransformAndIntern("吉磳ȸ㌍") & nTmpD & TextTransformer.TransformAndIntern("「") & TextTransformer.TransformAndIntern("") & TextTransformer.TransformAndIntern(""), MessageBoxIcon.Question)
			If msgID = DialogResult.No Then
				e.Cancel = True
			End If
		End If
	End Sub


	Private Sub ValidateRowChange(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.CancelEventArgs) Handles Grid.BeforeInsert
		' An insert is allowed only when CheckGridState returns True. Otherwise the status is
		' cleared, the insert is cancelled and Escape discards the pending new row.
		If CheckGridState() Then
			Return
		End If

		ClearStatus()
		e.Cancel = True
		KeyboardHelper.SendKeyStroke(Keys.Escape)

	End Sub

	Private Sub UpdateButtonStates(ByVal sender As System.Object, ByVal e As myC1TrueDBGrid.RowColChangeEventArgs) Handles Grid.RowColChange
		With Grid
			If .IsNewRow Then
				btnLineUp.Enabled = False
				btnLineDown.Enabled = False
				btnLineInsert.Enabled = False
				btnLineDelete.Enabled = False
			Else
				btnLineUp.Enabled = True
				btnLineDown.Enabled = True
				btnLineInsert.Enabled = True
				btnLineDelete.Enabled = True
			End If

			' When the move came from one of the first two columns, only the buttons are updated
			' and no cell skipping happens.
			If e.LastCol <= 1 Then
				Return
			End If

				Select Case .Columns(.Col).DataField

					Case TextTransformer.TransformAndIntern("牙颭")

						' The cell is skipped when the first tested column differs from the
						' required value or the second holds any of three listed values.
						If AppHelpers.ToStringOrDefault(.Item(.Row, TextTransformer.TransformAndIntern("匹匄Ȱ")), TextTransformer.TransformAndIntern("")) <> TextTransformer.TransformAndIntern("枟欻灚") OrElse _
						   AppHelpers.ToStringOrDefault(.Item(.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), TextTransformer.TransformAndIntern("")) = TextTransformer.TransformAndIntern("旤媘熆") OrElse _
						   AppHelpers.ToStringOrDefault(.Item(.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), TextTransformer.TransformAndIntern("")) = TextTransformer.TransformAndIntern("4ĵȴ̦徘皆") OrElse _
						   AppHelpers.ToStringOrDefault(.Item(.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), TextTransformer.TransformAndIntern("")) = TextTransformer.TransformAndIntern("4İȴ̦徘皆") Then

					    	Call ReportHelpers.MoveToNextEditableCell(Grid)
						End If

					' Same rule as above, but with a different required value and a fourth
					' excluded value.
					Case TextTransformer.TransformAndIntern("焣幣")

						If AppHelpers.ToStringOrDefault(.Item(.Row, TextTransformer.TransformAndIntern("匹匄Ȱ")), TextTransformer.TransformAndIntern("")) <> TextTransformer.TransformAndIntern("辱歝卶") OrElse _
						   AppHelpers.ToStringOrDefault(.Item(.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), TextTransformer.TransformAndIntern("")) = TextTransformer.TransformAndIntern("旤媘熆") OrElse _
						   AppHelpers.ToStringOrDefault(.Item(.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), TextTransformer.TransformAndIntern("")) = TextTransformer.TransformAndIntern("4ĵȴ̦徘皆") OrElse _
						   AppHelpers.ToStringOrDefault(.Item(.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), TextTransformer.TransformAndIntern("")) = TextTransformer.TransformAndIntern("4İȴ̦徘皆") OrElse _
						   AppHelpers.ToStringOrDefault(.Item(.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), TextTransformer.TransformAndIntern("")) = TextTransformer.TransformAndIntern("1彷啅硈") Then

							Call ReportHelpers.MoveToNextEditableCell(Grid)
						End If

					Case TextTransformer.TransformAndIntern("殏婛偰圉")

						' The cell stays editable only when the first column has the required
						' value and the second holds one of two listed values; otherwise it is
						' skipped.
						If AppHelpers.ToStringOrDefault(.Item(.Row, TextTransformer.TransformAndIntern("匹匄Ȱ")), TextTransformer.TransformAndIntern("")) <> TextTransformer.TransformAndIntern("枟欻灚") OrElse _
						   (AppHelpers.ToStringOrDefault(.Item(.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), TextTransformer.TransformAndIntern("")) <> TextTransformer.TransformAndIntern("旤媘驌") AndAlso _
						    AppHelpers.ToStringOrDefault(.Item(.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), TextTransformer.TransformAndIntern("")) <> TextTransformer.TransformAndIntern("1彷啅硈")) Then
							Call ReportHelpers.MoveToNextEditableCell(Grid)
						End If

					Case TextTransformer.TransformAndIntern("攽媙凔岖")
						' The cell stays editable only for two listed values of this column.
						If AppHelpers.ToStringOrDefault(.Item(.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), TextTransformer.TransformAndIntern("")) <> TextTransformer.TransformAndIntern("4ĵȴ̦徘皆") AndAlso _
						   AppHelpers.ToStringOrDefault(.Item(.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), TextTransformer.TransformAndIntern("")) <> TextTransformer.TransformAndIntern("4İȴ̦徘皆") Then
							Call ReportHelpers.MoveToNextEditableCell(Grid)
						End If
				End Select
		End With
	End Sub

	Private Sub EndColumnEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles Grid.AfterColEdit
		_editingColumn = False
	End Sub


	Private Sub BeginColumnEdit(ByVal sender As System.Object, ByVal e As myC1TrueDBGrid.BeforeColEditEventArgs) Handles Grid.BeforeColEdit
		'対象Grid1上のドロップダウンを取得してフォントを設定
		_editingColumn = True

		Dim cc As System.Windows.Forms.Control
		' Every drop-down hosted in the grid takes the edited column's font. Its row height is set
		' to 4 less than the grid's row height.
		For Each cc In Grid.Controls
			If TypeOf (cc) Is C1.Win.C1TrueDBGrid.C1TrueDBDropdown Then
				Dim dbgc As C1.Win.C1TrueDBGrid.C1TrueDBDropdown

				dbgc = CType(cc, C1.Win.C1TrueDBGrid.C1TrueDBDropdown)
				dbgc.Font = e.Column.Style.Font
				dbgc.RowHeight = Grid.RowHeight - 4
			End If
		Next
	End Sub

	Private Sub ApplyCellStyle(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles Grid.FetchCellStyle, DetailGrid.FetchCellStyle
		' Passes the work to the overload taking the grid as myC1TrueDBGrid. The button check that
		' follows always reads Grid, even when the event came from DetailGrid.
		Me.ApplyCellStyle(CType(sender, myC1TrueDBGrid), e)
		If Grid.IsNewRow Then
			btnLineInsert.Enabled = False
			btnLineDown.Enabled = False
			btnLineDelete.Enabled = False
			btnLineUp.Enabled = False
		End If
	End Sub

	Public Sub LoadLines()

		' _isInited is set only after the grids are built, so anything that checks it sees a fully
		' initialised grid.
		InitializeGrids()

		_isInited = True

	End Sub

End Class
