' Checks and edits the rows of a ledger grid bound to a DataSet table, and works out 連番 sequence
' numbers for its rows. The required-cell check moves the grid cursor to the first empty required
' cell. Cell editing opens a date picker or a calculator next to the cell and writes the chosen
' value back. The sequence helpers read 連番 through DataTable.Compute, either across the whole
' table or within one 日付. The month check passes the selected month to a shared row validator for
' 仮払金.
Option Strict Off
Option Explicit On
Imports UserControl
Partial Public Class LedgerForm
	Inherits System.Windows.Forms.Form
	
	'DataSet保存用
	
	'================================================
	'機能：入力チェック
	'================================================
	Private Function CheckRequiredCells() As Boolean
		
		Dim i As Integer
		
		With DataGrid
			' Rows are checked top to bottom, and the first failure stops the loop with the cursor
			' left on the offending cell.
			For i = 0 To .RowCount - 1
				If IsDBNull(.Item(i, "交通機関")) = True Then
					.Row = i
					.Col = .Columns.IndexOf(.Columns("交通機関"))
					Return False
				End If
				If IsDBNull(.Item(i, "わりあて科目")) = True Then
					.Row = i
					.Col = .Columns.IndexOf(.Columns("わりあて科目"))
					Return False
				End If
				' This fails only when both cells are null. A 処理区分 that is missing or not numeric
				' defaults to 0, so the cursor lands on 内容.
				If IsDBNull(.Item(i, "内容")) = True And IsDBNull(.Item(i, "金額")) = True Then
					.Row = i
					Select Case AppHelpers.ToIntegerOrDefault(.Item(i, "処理区分"), 0)
						Case 0, 1
							.Col = .Columns.IndexOf(.Columns("内容"))
						Case Else '2
							.Col = .Columns.IndexOf(.Columns("金額"))
					End Select
					Return False
				End If
			Next 
		End With
		
		Return True
		
	End Function
	
	'○=============================================================================
	'引数  ：カラムNo
	'=============================================================================
	Private Sub EditCell(ByVal iCol As Integer)
		
		Dim R As Rectangle
		Dim bFlg As Boolean = False
		
		Dim c As String
		Dim DATA As String
		
		With DataGrid
			' The cell bounds are turned into screen coordinates so the dialog can be placed over
			' the cell.
			R = .Splits(.SplitIndex).GetCellBounds(.Row, iCol)
			'座標をスクリーン座標に変換
			R = .RectangleToScreen(R)
			
			c = .Columns(iCol).DataField
			
			Select Case c
				Case "交通機関", "内容", "金額"
				Case Else
					Exit Sub
			End Select
			
			'行が編集モードになっていれば、編集モードを抜ける
			'※編集中でのファンクション呼び出しは操作を受け付けない
			If .EditActive = True Then
				' If leaving edit mode is refused, EditActive stays True and the dialog is not
				' opened.
				.EditActive = False
				If .EditActive = True Then
					Exit Sub
				End If
			Else
				' The grid enters edit mode once to confirm the cell accepts edits, then leaves it
				' and restores DataChanged so the trial does not mark the row as changed.
				bFlg = .DataChanged
				If .EditActivate() = True Then
					.EditActive = False
					.DataChanged = bFlg
				Else
					Exit Sub
				End If
			End If
			
			DATA = .Columns(iCol).DataField
			
			Select Case DATA
				Case "交通機関"
					Dim dx As New DatePickerForm(AppHelpers.ToDateOrDefault(.Columns("交通機関").Value, Nothing))
					AppHelpers.PositionFormNearRect(dx, R)
					dx.ShowDialog()
					Select Case dx.DialogResult
						Case Windows.Forms.DialogResult.OK
							.EditActivate()
							' The date is written as month/day text, for example 3/5.
							.Columns(iCol).Text = dx.SelectedDay.ToString("M/d")
							.EditActive = False
							KeyboardHelper.gKeybd_Event(Keys.Enter)
					End Select
					dx.Dispose()
					
				Case "内容", "金額"
					Dim dx As New CalculatorForm
					AppHelpers.PositionFormNearRect(dx, R)
					dx.ValueInit = AppHelpers.ToDecimalOrDefault(.Columns(iCol).Value, 0)
					dx.ShowDialog()
					Select Case dx.DialogResult
						Case Windows.Forms.DialogResult.OK
							.EditActivate()
							.Columns(iCol).Text = dx.ValueCalc.ToString
							.EditActive = False
							KeyboardHelper.gKeybd_Event(Keys.Enter)
					End Select
					dx.Dispose()
					
			End Select
		End With
		
	End Sub
	
	Private Function CountRows() As Integer
		
		With _dataSet.Tables(0)
			' On an empty table Compute yields DBNull, which becomes 0, so the result is 1. If the
			' current maximum is 7, the result is 8.
			Return AppHelpers.ToIntegerOrDefault(.Compute("Max(連番)", ""), 0) + 1
		End With
		
	End Function
	
	Private Function CountRowsForDate(ByVal iDATA As Object) As Integer
		
		Dim c As String
		
		If IsDBNull(iDATA) = False Then
			c = CDate(iDATA).ToString("")
		Else
			' Leaving here returns 0 when the date is null.
			Exit Function
		End If
		
		Dim wOrder As String = "日付='" & c & "'"
		
		With _dataSet.Tables(0)
			
			Return AppHelpers.ToIntegerOrDefault(.Compute("Max(連番)", wOrder), 0) + 1
			
		End With
		
	End Function
	
	'機能：MAX連番
	Private Function GetRowNumberForDate(ByVal bFlg As Boolean) As Integer
		
		Dim iRow As Integer
		Dim r As DataRow
		
		With DataGrid.SourceTable
			iRow = DataGrid.Row
			
			' The grid row index is mapped through DefaultView, so the chosen row matches the
			' order the grid displays.
			r = .DefaultView(iRow).Row()
			
			Dim TmpDate As String = CDate(r("日付")).ToString("")
			Dim TmpRen As Integer = AppHelpers.ToIntegerOrDefault(r("連番"), 0)
			
			Dim se As String = "日付='" & TmpDate & "'"
			
			' With same-date 連番 values 1, 2, 3 and 5 and a current row of 3, False returns 5 and
			' True returns 2. When no neighbour exists, the result is 0.
			If bFlg = False Then
				se = se & " and 連番>" & TmpRen
				Return AppHelpers.ToIntegerOrDefault(.Compute("Min(連番)", se), 0)
			Else
				se = se & " and 連番<" & TmpRen
				Return AppHelpers.ToIntegerOrDefault(.Compute("Max(連番)", se), 0)
			End If
			
		End With
		
	End Function
	
	
	Private Sub RemoveAndRenumberRows()
		
		With _dataSet.Tables(0)
			For Each r As DataRow In .Select("")
				.Rows.Remove(r)
			Next 
			
			' Rows are numbered 1, 2, 3 and onward in 日付 order, then by their old 連番.
			Dim DATA As DataRow() = _dataSet.Tables(0).Select("", "日付,連番")
			For i As Integer = 0 To DATA.Length - 1
				DATA(i)("連番") = i + 1
			Next 
		End With
		
	End Sub
	
	'科目の入力チェック関数
	Private Function IsMonthValid() As Boolean
		
		Dim Ret As Integer
		Dim ti As Integer = AppHelpers.ToIntegerOrDefault(MonthComboBox.SelectedValue, 0)
		
		' A month above 12 leaves Ret at 0 before validation.
		If ti <= 12 Then
			Ret = AppHelpers.ToIntegerOrDefault(MonthComboBox.SelectedValue, 0)
		End If
		
		IsMonthValid = ReportHelpers.ValidateGridRows("仮払金", DataGrid, Ret, KamokuCD)
	End Function
	
	'科目表示
	Private Sub ClearAccountSelection()
		
		Call ReportHelpers.ShowWarning("仮払金")
	End Sub
	
End Class
