' Builds eight data-entry grids, one for each pair of group number 1 to 4 and kind number 1 to 2,
' and each grid gets a dropdown attached to one of its columns. For every pair, the grid's table
' is loaded and numbered and the grid is laid out. Then the dropdown's table is loaded through SQL
' assembled for that group and kind, and the dropdown is laid out. Grids, dropdowns, adapters and
' datasets live in two-dimensional fields indexed by zero-based group and kind. Cell styling locks
' or unlocks one column per row from a numeric range held in another column, and re-sorting
' renumbers the numbering column while keeping the same row current.
Imports UserControl

Partial Public Class DataEntryForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The calls run in this order for each of the eight pairs. ConfigureGrid addresses columns by
    ''' index 0 to 8, which exist only once LoadGridData has bound the table. In the same way,
    ''' ConfigureDropdown captions columns of the table that LoadDropdownData binds.
    ''' </summary>
    Private Sub InitializeGrids()
        For groupNo As Integer = 1 To 4
            For kindNo As Integer = 1 To 2
                LoadGridData(groupNo, kindNo)
                ConfigureGrid(groupNo, kindNo)
                LoadDropdownData(groupNo, kindNo)
                ConfigureDropdown(groupNo, kindNo)
            Next
        Next
    End Sub
    ''' <summary>
    ''' Queries using groupNo and kindNo as parameters on the shared command, numbers the rows, and
    ''' binds the table to the grid at index (groupNo-1, kindNo-1). The adapter and dataset are kept
    ''' at the same index. Any exception is logged and swallowed, so on failure the grid and both
    ''' fields keep what they held before. The connection is closed in every case.
    ''' </summary>
    Private Sub LoadGridData(ByVal groupNo As Integer, ByVal kindNo As Integer)
        Try
            Database2.OpenConnection()

            Dim strSQL As String = StringDecoder.Decode("")
            With Database2.SharedCommand.Parameters
                ' Both keys go in as command parameters rather than as text concatenated into the
                ' SQL.
                .Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(groupNo))
                .Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(kindNo))
            End With
            Dim da = New System.Data.OleDb.OleDbDataAdapter
            Dim ds As DataSet = Database2.GetDataSet(Database2.SharedCommand, da, strSQL)

            Dim dt As DataTable = ds.Tables(0)
            ' Writes 1-based positions into the numbering column in fetched order, so three
            ' fetched rows get 1, 2 and 3.
            For i As Integer = 0 To dt.Rows.Count - 1
                dt.Rows(i)(StringDecoder.Decode("逡瑫")) = i + 1
            Next
            ' Accepting changes right after numbering returns every row to Unchanged, so the
            ' numbering by itself leaves no pending row changes in the stored dataset.
            dt.AcceptChanges()
            ' The default view sorts on the numbering column, the same sort that SortGridRows
            ' restores after renumbering.
            dt.DefaultView.Sort = StringDecoder.Decode("逡瑫")

            ' The arrays are zero-based while groupNo and kindNo start at 1, so the pair (2, 1)
            ' lands at index (1, 0).
            Dim c1GNm = _grids(groupNo - 1, kindNo - 1)
            c1GNm.SetDataBinding(dt, StringDecoder.Decode(""))
            _dataAdapters(groupNo - 1, kindNo - 1) = da
            _dataSets(groupNo - 1, kindNo - 1) = ds
        Catch ex As Exception
            AppHelpers.LogException(ex)
        Finally
            Database2.CloseConnection()
        End Try
    End Sub
    ''' <summary>
    ''' Sets editing, navigation, font and size options on the pair's grid and captions nine columns
    ''' by position. It then attaches the pair's dropdown to one column and hides, sizes and aligns
    ''' the display columns by their data field. Indexes 0 to 8 assume the bound table has at least
    ''' nine columns.
    ''' </summary>
    Private Sub ConfigureGrid(ByVal groupNo As Integer, ByVal kindNo As Integer)
        Dim c1GNm As myC1TrueDBGrid = _grids(groupNo - 1, kindNo - 1)
        Dim c1DDwNm As myC1TrueDBDropdown = _dropdowns(groupNo - 1, kindNo - 1)
        With c1GNm
            .AllowAddNew = True
            .AllowDelete = True
            .AllowColMove = False
            .AllowSort = True
            .AllowColSelect = False
            .AllowHorizontalSplit = False
            .AllowVerticalSplit = False
            .WrapCellPointer = True
            .TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.ColumnNavigation
            .FlatStyle = C1.Win.C1TrueDBGrid.FlatModeEnum.Popup
            .Font = AppHelpers.CreateFont(13, StringDecoder.Decode(""), FontStyle.Regular)
            .Splits(0).ColumnCaptionHeight = 20
            .ColumnFooters = False
            .Splits(0).ColumnFooterHeight = 20
            .RowHeight = 20
            .Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            .AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None

            .Columns(0).Caption = StringDecoder.Decode("逡瑫")
            .Columns(1).Caption = StringDecoder.Decode("摛袃嘌")
            .Columns(2).Caption = StringDecoder.Decode("椘簡枅塖")
            .Columns(3).Caption = StringDecoder.Decode("秒矬嘌")
            .Columns(4).Caption = StringDecoder.Decode("二桫偷圌Ыԧب")
            .Columns(5).Caption = StringDecoder.Decode("摝袅㊰㏾㓈")
            .Columns(6).Caption = StringDecoder.Decode("秕短嘏̳")
            .Columns(7).Caption = StringDecoder.Decode("佻琫就穩")
            .Columns(8).Caption = StringDecoder.Decode("摜袂儸儇")

            .Columns(1).FooterText = StringDecoder.Decode("5襏偈镥")

            .CellImeMode(StringDecoder.Decode("摛袃嘌")) = Windows.Forms.ImeMode.Hiragana
            .CellImeMode(StringDecoder.Decode("摞袄㋑㏩㒮㗋")) = Windows.Forms.ImeMode.NoControl
            .CellImeMode(StringDecoder.Decode("秔矪㊰㏾㓈")) = Windows.Forms.ImeMode.NoControl
            .CellImeMode(StringDecoder.Decode("亏桮偰圉")) = Windows.Forms.ImeMode.NoControl

            ' The dropdown stored at the same index as this grid becomes this column's drop-down.
            ' With Validate off, typed entries are not rejected for being absent from the value
            ' items.
            .Columns(StringDecoder.Decode("秔矪㊰㏾㓈")).DropDown = c1DDwNm
            .Columns(StringDecoder.Decode("秔矪㊰㏾㓈")).ValueItems.Translate = True
            .Columns(StringDecoder.Decode("秔矪㊰㏾㓈")).ValueItems.Validate = False
        End With

        For Each c1DCl As C1.Win.C1TrueDBGrid.C1DisplayColumn In c1GNm.Splits(0).DisplayColumns
            With c1DCl
                .HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                .HeadingStyle.BackColor = AppHelpers.FromRgb(241, 131, 134)
                .HeadingStyle.ForeColor = System.Drawing.Color.White

                ' Display columns whose data field matches none of these cases keep their default
                ' width and visibility.
                Select Case .DataColumn.DataField
                    Case StringDecoder.Decode("逡瑫"), StringDecoder.Decode("摝袅㊰㏾㓈"), StringDecoder.Decode("秒矬嘌"), StringDecoder.Decode("佻琫就穩"), StringDecoder.Decode("摜袂儸儇")
                        .Visible = False
                        .AllowSizing = False
                    Case StringDecoder.Decode("摛袃嘌")
                        .Width = 280
                    Case StringDecoder.Decode("摞袄㋑㏩㒮㗋")
                        .Width = 150
                    Case StringDecoder.Decode("亏桮偰圉")
                        .Width = 100
                        .Style.Font = AppHelpers.CreateFont(14, StringDecoder.Decode(""), FontStyle.Regular)
                    Case StringDecoder.Decode("秔矪㊰㏾㓈")
                        .Width = 200
                        .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Near
                        .AutoDropDown = True
                        .AutoComplete = True
                        .DropDownList = False
                End Select
            End With
        Next

        ' FetchStyle makes every display column in every split raise FetchCellStyle for its cells,
        ' which is the event whose arguments ApplyCellStyle receives.
        For Each c1DClsp As C1.Win.C1TrueDBGrid.Split In c1GNm.Splits
            For Each c1DCl As C1.Win.C1TrueDBGrid.C1DisplayColumn In c1DClsp.DisplayColumns
                c1DCl.FetchStyle = True
            Next
        Next

        c1GNm.Refresh()
        ' Scaling runs last so that it applies to the row heights and column widths set above.
        c1GNm.ScaleRowCol(AppSettings.GridRowScale, AppSettings.GridColScale)
    End Sub
    ''' <summary>
    ''' Builds a query from a decoded prefix, the configured source name and a branch chosen by
    ''' group and kind. Groups 1 and 2 share branches, any kind other than 1 takes the Else branch,
    ''' and a groupNo outside 1 to 4 adds no branch text. After the result is bound to the pair's
    ''' dropdown, RenumberAndSort is called with the same group and kind. Exceptions are logged and
    ''' swallowed, and the connection always closes.
    ''' </summary>
    Private Sub LoadDropdownData(ByVal groupNo As Integer, ByVal kindNo As Integer)
        Try
            Database2.OpenConnection()
            Dim strSQL As String = StringDecoder.Decode("") & AppSettings.SqlSourceName & StringDecoder.Decode("(")
            Select Case groupNo
                Case 1, 2
                    Select Case kindNo
                        Case 1
                            strSQL &= StringDecoder.Decode("")
                        Case Else
                            strSQL &= StringDecoder.Decode("")
                            strSQL &= StringDecoder.Decode("")
                    End Select
                Case 3
                    Select Case kindNo
                        Case 1
                            strSQL &= StringDecoder.Decode("")
                        Case Else
                            strSQL &= StringDecoder.Decode("")
                    End Select
                Case 4
                    Select Case kindNo
                        Case 1
                            strSQL &= StringDecoder.Decode("")
                        Case Else
                            strSQL &= StringDecoder.Decode("")
                    End Select
            End Select

            ' errFlg is True whenever the scalar lookup for this groupNo does not convert to True.
            ' A null or unconvertible result falls back to False and therefore also sets errFlg.
            Dim errFlg As Boolean = (Not AppHelpers.ToBooleanOrDefault(Database2.ExecuteScalar(Database2.SharedCommand, StringDecoder.Decode(""), StringDecoder.Decode("佻琫就穩"), StringDecoder.Decode("") & groupNo.ToString & StringDecoder.Decode("")), False))
            If errFlg Then
                ' In that case a second lookup for the same group yields an integer code, which is
                ' 0 when the result is missing. That code is spliced twice into the SQL text.
                Dim msCd As Integer = AppHelpers.ToIntegerOrDefault(Database2.ExecuteScalar(Database2.SharedCommand, StringDecoder.Decode("秗矫㊴㏨㓾㗖"), StringDecoder.Decode("佻琫就穩"), StringDecoder.Decode("") & groupNo.ToString & StringDecoder.Decode("")), 0)
                strSQL &= StringDecoder.Decode("") & msCd.ToString & StringDecoder.Decode("") & msCd.ToString & StringDecoder.Decode(";ĸ")
            End If
            strSQL &= StringDecoder.Decode("")

            Dim da = New System.Data.OleDb.OleDbDataAdapter
            Dim ds As DataSet = Database2.GetDataSet(Database2.SharedCommand, da, strSQL)

            Dim dt As DataTable = ds.Tables(0)
            Dim c1DDwNm = _dropdowns(groupNo - 1, kindNo - 1)
            c1DDwNm.SetDataBinding(dt, StringDecoder.Decode(""))
            RenumberAndSort(StringDecoder.Decode(""), groupNo, kindNo)
        Catch ex As Exception
            AppHelpers.LogException(ex)
        Finally
            Database2.CloseConnection()
        End Try
    End Sub
    ''' <summary>
    ''' Lays out the pair's dropdown: it captions five columns by position and names the value field
    ''' and the list field. It then hides, sizes and aligns display columns by data field before
    ''' scaling them.
    ''' </summary>
    Private Sub ConfigureDropdown(ByVal groupNo As Integer, ByVal kindNo As Integer)
        Dim c1DDwNm As myC1TrueDBDropdown = _dropdowns(groupNo - 1, kindNo - 1)
        With c1DDwNm
            .AllowColMove = False
            .AllowSort = True
            .AllowColSelect = False
            .Font = AppHelpers.CreateFont(13, StringDecoder.Decode(""), FontStyle.Regular)
            .ColumnCaptionHeight = 20
            .ColumnFooters = False
            .RowHeight = 20
            .Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            .AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None

            .Columns(0).Caption = StringDecoder.Decode("逡瑫")
            .Columns(1).Caption = StringDecoder.Decode("匸匇")
            .Columns(2).Caption = StringDecoder.Decode("秒矬嘌")
            .Columns(3).Caption = StringDecoder.Decode("椘簡枅塖")
            .Columns(4).Caption = StringDecoder.Decode("秔矪㊰㏾㓈")

            ' With ValueTranslate on, DataField names the column whose value goes back to the
            ' grid, and ListField names the column shown to the user.
            .ValueTranslate = True
            .DataField = StringDecoder.Decode("秔矪㊰㏾㓈")
            .ListField = StringDecoder.Decode("秒矬嘌")
        End With
        For Each c1DCl As C1.Win.C1TrueDBGrid.C1DisplayColumn In c1DDwNm.DisplayColumns
            With c1DCl
                .HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                .HeadingStyle.BackColor = AppHelpers.FromRgb(249, 143, 113)
                .HeadingStyle.ForeColor = System.Drawing.Color.White

                Select Case .DataColumn.DataField
                    Case StringDecoder.Decode("秔矪儹億倌")
                        .Width = 50
                        .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                    Case StringDecoder.Decode("秒矬嘌")
                        .Width = 280
                    Case StringDecoder.Decode("秗矫㋑㏩㒮㗋")
                        .Width = 150
                    Case StringDecoder.Decode("逡瑫"), StringDecoder.Decode("秔矪㊰㏾㓈"), StringDecoder.Decode("秕短儸儇")
                        .Visible = False
                        .AllowSizing = False
                End Select
            End With
        Next
        c1DDwNm.ScaleRowCol(AppSettings.GridRowScale, AppSettings.GridColScale)
    End Sub

    ''' <summary>
    ''' Styles one cell during a fetch and touches only visible cells of a single data field. That
    ''' row's value in another column is read as a decimal, or 0 when it is empty or not numeric. A
    ''' value from 40100 to 42200 inclusive makes the cell white and editable, except for the grid's
    ''' current cell, which keeps its default style. Any other value, including the fallback 0,
    ''' shades the cell and locks it. For example, 41000 unlocks the cell and 42201 locks it.
    ''' </summary>
    Private Sub ApplyCellStyle(ByRef c1GNm As myC1TrueDBGrid, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs)
        Dim c1DCls As C1.Win.C1TrueDBGrid.C1DataColumnCollection =
            c1GNm.Columns
        If e.Column.Visible Then
            If c1GNm.Columns(e.Col).DataField = StringDecoder.Decode("亏桮偰圉") Then
                Dim cuDo As Decimal = AppHelpers.ToDecimalOrDefault(c1GNm(e.Row, StringDecoder.Decode("秔矪㊰㏾㓈")), 0D)
                If cuDo >= 40100 AndAlso cuDo <= 42200 Then
                    If Not (c1GNm.Row = e.Row) Or Not (c1GNm.Col = e.Col) Then
                        With e.CellStyle
                            .BackColor = System.Drawing.Color.White
                            .ForeColor = System.Drawing.Color.Black
                            .Locked = False
                        End With
                    End If
                Else
                    e.CellStyle.BackColor = AppHelpers.FromRgb(210, 220, 250)
                    e.CellStyle.ForeColor = System.Drawing.Color.Black
                    e.CellStyle.Locked = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reorders the grid's source table by the sort expression dV while keeping the same logical
    ''' row current. It reads a key field from the current row in numbering order, renumbers every
    ''' row in dV order, and moves the grid's Row to the position whose key matches. The row-state
    ''' filter leaves deleted rows out of both views, and an empty table returns at once.
    ''' </summary>
    Private Sub SortGridRows(ByRef c1GNm As myC1TrueDBGrid, ByVal dV As String)
        Dim dT As System.Data.DataTable =
            c1GNm.SourceTable
        Dim dN As Integer
        Dim dVw As System.Data.DataView =
            New System.Data.DataView(dT, StringDecoder.Decode(""), StringDecoder.Decode("逡瑫"),
            System.Data.DataViewRowState.Added Or System.Data.DataViewRowState.ModifiedCurrent Or System.Data.DataViewRowState.Unchanged)
        If dVw.Count = 0 Then Exit Sub

        ' The grid's Row index is used as a position in the view ordered by the numbering column,
        ' so this relies on grid positions following that order. A missing key reads as 0.
        dN = AppHelpers.ToIntegerOrDefault(dVw(c1GNm.Row)(StringDecoder.Decode("摝袅㊰㏾㓈")), 0)

        dVw = New System.Data.DataView(
                dT, StringDecoder.Decode(""), dV,
                System.Data.DataViewRowState.Added Or System.Data.DataViewRowState.ModifiedCurrent Or System.Data.DataViewRowState.Unchanged)
        For j As Integer = 0 To dVw.Count - 1
            ' Rows that were Unchanged before renumbering are accepted again, so the new number
            ' alone does not mark them modified. Rows already Added or Modified keep their state.
            Dim errFlg As Boolean = (dVw(j).Row.RowState = DataRowState.Unchanged)
            dVw(j)(StringDecoder.Decode("逡瑫")) = j + 1
            If errFlg Then dVw(j).Row.AcceptChanges()
            ' If several rows share the key, the last one in dV order becomes current.
            If AppHelpers.ToIntegerOrDefault(dVw(j)(StringDecoder.Decode("摝袅㊰㏾㓈")), 0) = dN Then
                c1GNm.Row = j
            End If
        Next

        ' Restoring the default view's sort on the renumbered column makes the grid show the rows
        ' in dV order.
        dT.DefaultView.Sort = StringDecoder.Decode("逡瑫")
    End Sub

End Class
