Partial Public Class DataEntryForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The tab index is held in _selectedTabIndex only while the modal dialog is open. It is reset
    ''' to -1 once ShowDialog returns, so a later show without a mode does not pick up the old
    ''' index. The dialog result is passed back unchanged.
    ''' </summary>
    Public Function ShowWithMode(ByVal owner As System.Windows.Forms.IWin32Window, ByVal tabIndex As Integer) As System.Windows.Forms.DialogResult
        Me._selectedTabIndex = tabIndex
        Dim rtn As DialogResult = ShowDialog(owner)
        Me._selectedTabIndex = -1
        Return rtn
    End Function

    ''' <summary>
    ''' The Load event fires on each ShowDialog, so InitializeForm runs again every time the form is
    ''' opened.
    ''' </summary>
    Private Sub HandleRefresh(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitializeForm()
    End Sub

    Private Sub HandleKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' While _canClose is True, all function keys F1 to F12 are swallowed here, before the
        ' mapping below is reached.
        Select Case e.KeyCode
            Case Keys.F1 To Keys.F12
                If Me._canClose = True Then
                    Exit Sub
                End If
        End Select
        ' F6, F8, F10 and F12 press the Excel, print, OK and cancel buttons, so their Click
        ' handlers run as if clicked. F7, F9, F11 and all other keys have empty cases and do
        ' nothing.
        Select Case e.KeyCode
            Case Keys.F6
                btnExcel.ClickMe()
            Case Keys.F7
            Case Keys.F8
                btnPrint.ClickMe()
            Case Keys.F9
            Case Keys.F10
                btnOK.ClickMe()
            Case Keys.F11
            Case Keys.F12
                btnCancel.ClickMe()
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' 各グリッドの編集中の値をデータへ書き込む
    ''' </summary>
    Private Sub UpdateGridData()
        ' LBound and UBound cover both dimensions of _grids, whatever their bounds are. UpdateData
        ' pushes a cell that is still being edited into the bound data before saving or
        ' validating. Every element must cast to C1TrueDBGrid, or DirectCast throws.
        For i1 As Integer = LBound(_grids, 1) To UBound(_grids, 1)
            For i2 As Integer = LBound(_grids, 2) To UBound(_grids, 2)
                DirectCast(_grids(i1, i2), C1.Win.C1TrueDBGrid.C1TrueDBGrid).UpdateData()
            Next
        Next
    End Sub

    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' A form with no unsaved edits closes without asking.
        If Me._isDirty = False Then
            Exit Sub
        End If
        Dim system_sub_messagebox_result2 As DialogResult = AppHelpers.ShowYesNoCancelMessage(StringDecoder.Decode("全厗㉜㍕喌庱㚕煽鬷㥓㩽㭛㰃"), MessageBoxIcon.Question)
        ' No closes and discards the edits, and Cancel keeps the form open. Every other result,
        ' such as Yes, saves before closing.
        Select Case system_sub_messagebox_result2
            Case DialogResult.No
            Case DialogResult.Cancel
                e.Cancel = True
            Case Else
                UpdateGridData()

                ' A failed check cancels the close, so the user stays on the form to correct the
                ' data.
                If CheckAnyChanges() = False Then
                    e.Cancel = True
                    Exit Sub
                End If
                ReportHelpers.SetLabelStatus(HDR_MSG, StringDecoder.Decode("百鈶䰮㍥㑘"), True)
                ' The status label is set before the save and cleared after it. A failed save
                ' shows an error and keeps the form open.
                Dim rtn As Boolean = SaveAllInTransaction()
                ReportHelpers.SetLabelStatus(HDR_MSG, StringDecoder.Decode(""), False)
                If rtn = False Then
                    AppHelpers.ShowMessage(StringDecoder.Decode("摗袏拈嬽㑥獱锻㝣儶汑㩒㭺㱔㵝㸃"), MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End If

                ' The dirty flag is cleared only after a successful save, so the prompt stays
                ' active after a failed attempt.
                Me._isDirty = False
        End Select
    End Sub

    Private Sub HandleApply(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        ' The import needs an installed Office. Without it, the handler stops after a message.
        If AppHelpers.IsOfficeInstalled() = False Then
            AppHelpers.ShowMessage(StringDecoder.Decode(""), MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim ok_flg As Boolean = True
        ' With unsaved edits, No abandons the import entirely. Yes saves first, and the import
        ' dialog opens only if that save succeeds, tracked by ok_flg. With no edits, ok_flg stays
        ' True and the dialog opens at once.
        If Me._isDirty = True Then
            Dim rrr As DialogResult = AppHelpers.ShowYesNoMessage(StringDecoder.Decode(""), MessageBoxIcon.Question)
            Select Case rrr
                Case DialogResult.No
                    Exit Sub
                Case Else
                    UpdateGridData()

                    If CheckAnyChanges() = False Then
                        Exit Sub
                    End If

                    ReportHelpers.SetLabelStatus(HDR_MSG, StringDecoder.Decode("百鈶䰮㍥㑘"), True)
                    ok_flg = SaveAllInTransaction()
                    ReportHelpers.SetLabelStatus(HDR_MSG, StringDecoder.Decode(""), False)

                    If ok_flg = True Then
                        Me._isDirty = False
                    End If
            End Select
        End If
        If ok_flg = True Then
            Dim f As New ImportForm2
            f.ShowDialog(Me)
            ' Imported is read before Dispose so the result is still available after the dialog is
            ' released.
            Dim imported As Boolean = f.Imported
            f.Dispose()
            If imported = True Then
                Dim i1 As Integer
                Dim i2 As Integer

                ' Fixed bounds of 4 by 2 reload every grid pair. For each pair, LoadGridData runs
                ' before ConfigureGrid.
                For i1 = 1 To 4
                    For i2 = 1 To 2
                        LoadGridData(i1, i2)
                        ConfigureGrid(i1, i2)
                    Next
                Next
            End If
        Else
            AppHelpers.ShowMessage(StringDecoder.Decode("摗袏拈嬽㑥獱锻㝣儶汑㩒㭺㱔㵝㸃"), MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub HandleExport(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Same save-first flow as the import. No aborts, a failed save shows the error, and only a
        ' successful or unneeded save opens the print dialog.
        Dim ok_flg As Boolean = True
        If Me._isDirty = True Then
            Dim rrr As DialogResult = AppHelpers.ShowYesNoMessage(StringDecoder.Decode(""), MessageBoxIcon.Question)
            Select Case rrr
                Case DialogResult.No
                    Exit Sub
                Case Else
                    UpdateGridData()

                    If CheckAnyChanges() = False Then
                        Exit Sub
                    End If

                    ReportHelpers.SetLabelStatus(HDR_MSG, StringDecoder.Decode("百鈶䰮㍥㑘"), True)
                    ok_flg = SaveAllInTransaction()
                    ReportHelpers.SetLabelStatus(HDR_MSG, StringDecoder.Decode(""), False)

                    If ok_flg = True Then
                        Me._isDirty = False
                    End If
            End Select
        End If

        If ok_flg = True Then
            Dim f As New PrintDialog2
            f.ShowDialog(Me)
            f.Dispose()
        Else
            AppHelpers.ShowMessage(StringDecoder.Decode("摗袏拈嬽㑥獱锻㝣儶汑㩒㭺㱔㵝㸃"), MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub HandleValidate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim i1 As Integer
        Dim i2 As Integer

        ' This runs even when _isDirty is False, so OK always commits pending edits, checks them
        ' and saves.
        UpdateGridData()

        If CheckAnyChanges() = False Then
            Exit Sub
        End If
        ReportHelpers.SetLabelStatus(HDR_MSG, StringDecoder.Decode("百鈶䰮㍥㑘"), True)
        Dim rtn As Boolean = SaveAllInTransaction()
        ReportHelpers.SetLabelStatus(HDR_MSG, StringDecoder.Decode(""), False)
        If rtn = False Then
            AppHelpers.ShowMessage(StringDecoder.Decode("摗袏拈嬽㑥獱锻㝣儶汑㩒㭺㱔㵝㸃"), MessageBoxIcon.Error)
            Exit Sub
        End If
        AppHelpers.ShowMessage(StringDecoder.Decode(""), MessageBoxIcon.Information)
        Me._isDirty = False

        ' AcceptChanges runs only after the save has succeeded and the message has been shown. On
        ' failure, the pending row changes stay in place for another attempt.
        For i1 = LBound(_dataSets, 1) To UBound(_dataSets, 1)
            For i2 = LBound(_dataSets, 2) To UBound(_dataSets, 2)
                Me._dataSets(i1, i2).AcceptChanges()
            Next
        Next
    End Sub

    Private Sub HandleCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Close raises the Closing event, so the save prompt in HandleFormClosing still applies.
        Me.Close()
    End Sub

    Private Sub HandleDeleteRow(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLineDelete.Click
        Dim t As UserControl.myC1TrueDBGrid
        ' The first grid index comes from tabTab1. The second comes from the inner tab control of
        ' that page, which is tabTab2 to tabTab5 for pages 0 to 3. The inner Case Else blocks
        ' simply use the current inner index.
        Select Case tabTab1.SelectedIndex
            Case 0
                Select Case tabTab2.SelectedIndex
                    Case Else
                        t = Me._grids(tabTab1.SelectedIndex, tabTab2.SelectedIndex)
                End Select
            Case 1
                Select Case tabTab3.SelectedIndex
                    Case Else
                        t = Me._grids(tabTab1.SelectedIndex, tabTab3.SelectedIndex)
                End Select
            Case 2
                Select Case tabTab4.SelectedIndex
                    Case Else
                        t = Me._grids(tabTab1.SelectedIndex, tabTab4.SelectedIndex)
                End Select
            Case 3
                t = Me._grids(tabTab1.SelectedIndex, tabTab5.SelectedIndex)
        End Select

        ' DeleteWithEvent removes the row, and Select returns focus to the grid, not the button.
        t.DeleteWithEvent()
        t.Select()
    End Sub

    Private Sub HandleCellValueChanged(ByVal sender As Object, ByVal e As UserControl.myC1TrueDBGrid.ColEventArgs) Handles GRD1.AfterColUpdate, GRD2.AfterColUpdate, GRD3.AfterColUpdate, GRD4.AfterColUpdate, GRD5.AfterColUpdate, GRD6.AfterColUpdate, GRD7.AfterColUpdate, GRD8.AfterColUpdate
        ' Any cell commit in the eight grids marks the form dirty, which arms the prompts in the
        ' close, import and print handlers.
        Me._isDirty = True
        Dim t As UserControl.myC1TrueDBGrid
        t = DirectCast(sender, UserControl.myC1TrueDBGrid)

        ' The value is normalised first. A value that is blank or only spaces after trimming is
        ' then stored as DBNull, not as an empty string.
        t.Columns(e.ColIndex).Value = AppHelpers.ValueOrDbNull(t.Columns(e.ColIndex).Value)

        If Trim(AppHelpers.ToStringOrDefault(t.Columns(e.ColIndex).Value, StringDecoder.Decode(""))) = String.Empty Then
            t.Columns(e.ColIndex).Value = DBNull.Value
        End If

        ' Sort direction is cleared on every column after each edit.
        For i As Integer = 0 To t.Columns.Count - 1
            t.Columns(i).SortDirection = C1.Win.C1TrueDBGrid.SortDirEnum.None
        Next

        ' A DBNull in this column is taken as a row that has not been numbered yet. It then gets a
        ' value from CountSourceRows for this grid and one from CountRows.
        If IsDBNull(t.Columns.Item(StringDecoder.Decode("摝袅㊰㏾㓈")).Value) Then
            t.Columns.Item(StringDecoder.Decode("逡瑫")).Value = CountSourceRows(t)
            t.Columns.Item(StringDecoder.Decode("摝袅㊰㏾㓈")).Value = CountRows()

            ' The grid name picks a fixed pair of values, with the first from 1 to 4 and the
            ' second from 1 or 2. The eight names map to the eight combinations, for example
            ' (1,1), (1,2), (2,1) up to (4,2). A name not listed leaves both columns untouched.
            Select Case t.Name
                Case StringDecoder.Decode("CőɆ̰")
                    t.Columns.Item(StringDecoder.Decode("佻琫就穩")).Value = 1
                    t.Columns.Item(StringDecoder.Decode("摜袂儸儇")).Value = 1
                Case StringDecoder.Decode("CőɆ̳")
                    t.Columns.Item(StringDecoder.Decode("佻琫就穩")).Value = 1
                    t.Columns.Item(StringDecoder.Decode("摜袂儸儇")).Value = 2
                Case StringDecoder.Decode("CőɆ̲")
                    t.Columns.Item(StringDecoder.Decode("佻琫就穩")).Value = 2
                    t.Columns.Item(StringDecoder.Decode("摜袂儸儇")).Value = 1
                Case StringDecoder.Decode("CőɆ̵")
                    t.Columns.Item(StringDecoder.Decode("佻琫就穩")).Value = 2
                    t.Columns.Item(StringDecoder.Decode("摜袂儸儇")).Value = 2
                Case StringDecoder.Decode("CőɆ̴")
                    t.Columns.Item(StringDecoder.Decode("佻琫就穩")).Value = 3
                    t.Columns.Item(StringDecoder.Decode("摜袂儸儇")).Value = 1
                Case StringDecoder.Decode("CőɆ̷")
                    t.Columns.Item(StringDecoder.Decode("佻琫就穩")).Value = 3
                    t.Columns.Item(StringDecoder.Decode("摜袂儸儇")).Value = 2
                Case StringDecoder.Decode("CőɆ̶")
                    t.Columns.Item(StringDecoder.Decode("佻琫就穩")).Value = 4
                    t.Columns.Item(StringDecoder.Decode("摜袂儸儇")).Value = 1
                Case StringDecoder.Decode("CőɆ̹")
                    t.Columns.Item(StringDecoder.Decode("佻琫就穩")).Value = 4
                    t.Columns.Item(StringDecoder.Decode("摜袂儸儇")).Value = 2
            End Select
        End If

        ' Follow-up rules depend on which data field was edited. Edits to any other field end the
        ' handler here.
        Select Case t.Columns(e.ColIndex).DataField
            Case StringDecoder.Decode("秔矪㊰㏾㓈")
                ' Clearing this field also clears the two columns that depend on it.
                If IsDBNull(t.Columns(e.ColIndex).Value) Then
                    t.Columns.Item(StringDecoder.Decode("秕短嘏̳")).Value = DBNull.Value
                    t.Columns.Item(StringDecoder.Decode("亏桮偰圉")).Value = DBNull.Value
                Else
                    ' The filter is built with String.Format from the entered value and run
                    ' against the dropdown's SourceTable. Only the first matching row is used.
                    ' With no match, the dependent columns keep their current values.
                    Dim src_table As UserControl.myC1TrueDBDropdown = DirectCast(t.Columns(e.ColIndex).DropDown, UserControl.myC1TrueDBDropdown)
                    Dim select_target_table As DataTable = src_table.SourceTable
                    Dim select_target_tekiyou As String = String.Format(StringDecoder.Decode(""), t.Columns(e.ColIndex).Value)
                    Dim select_target_rows() As DataRow = select_target_table.Select(select_target_tekiyou)

                    If select_target_rows.Length > 0 Then
                        t.Columns.Item(StringDecoder.Decode("秕短嘏̳")).Value = select_target_rows(0).Item(StringDecoder.Decode("秒矬嘌"))

                        ' A numeric value from 40100 to 42200 inclusive fills the second column
                        ' with 100, but only if it is empty. For example, 41000 gives 100 on an
                        ' empty cell and keeps an existing value. 50000, or text that converts to
                        ' 0, clears the column.
                        Dim sp As Decimal = AppHelpers.ToDecimalOrDefault(t.Columns(e.ColIndex).Value, 0)
                        If sp >= 40100 AndAlso sp <= 42200 Then
                            If IsDBNull(t.Columns.Item(StringDecoder.Decode("亏桮偰圉")).Value) Then
                                t.Columns.Item(StringDecoder.Decode("亏桮偰圉")).Value = 100
                            End If
                        Else
                            t.Columns.Item(StringDecoder.Decode("亏桮偰圉")).Value = DBNull.Value
                        End If
                    End If
                End If
            Case StringDecoder.Decode("亏桮偰圉")
                ' The value is clamped to the range 0 to 100. For example, 150 becomes 100 and -5
                ' becomes 0. A value that converts to the default 0 is also stored as 0.
                If AppHelpers.ToDecimalOrDefault(t.Columns.Item(StringDecoder.Decode("亏桮偰圉")).Value, 0) > 100 Then
                    t.Columns.Item(StringDecoder.Decode("亏桮偰圉")).Value = 100
                End If

                If AppHelpers.ToDecimalOrDefault(t.Columns.Item(StringDecoder.Decode("亏桮偰圉")).Value, 0) <= 0 Then
                    t.Columns.Item(StringDecoder.Decode("亏桮偰圉")).Value = 0
                End If
        End Select
    End Sub

End Class
