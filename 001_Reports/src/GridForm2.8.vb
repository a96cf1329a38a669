' Fills cells of several named grids and a set of labels on a form from in-memory data tables and
' database queries. ApplyGridFormats chooses a branch by the grid's Name and writes aggregates
' computed over the first table of a dataset field into fixed cells. LoadSubjectLabels sorts a
' copy of the base dataset's first table and copies one column of up to fifteen rows into the
' Kamoku labels. It then loads four total labels from scalar queries. Both methods read dataset
' fields that must already hold a table at index 0 when they are called.
Partial Public Class GridForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes computed values into cells of grid, choosing which cells by its Name. A name that
    ''' matches no Case leaves the grid unchanged. The method only reads members of grid and writes
    ''' through its Item, never reassigning it, so ByRef has no effect on the caller's variable.
    ''' </summary>
    Private Sub ApplyGridFormats(ByRef grid As UserControl.myC1TrueDBGrid)

        ' Select Case compares grid.Name against each transformed name in order and runs only the
        ' first matching branch.
        Select Case grid.Name
            Case TextTransformer.TransformAndIntern("CőɆ̰")
                ' Each assignment evaluates DataTable.Compute with the given expression and filter
                ' over the table's rows. The result is passed to ToDecimalOrDefault along with 0
                ' as the default, and stored at position 12 under the named column key. Compute
                ' returns DBNull for an aggregate over no rows, which is the value the default is
                ' given for.
                grid.Item(12, TextTransformer.TransformAndIntern("望颕鏓魌")) = AppHelpers.ToDecimalOrDefault(_baseDataSet.Tables(0).Compute(TextTransformer.TransformAndIntern("ZŽɪ̮挚鲒韒齏ࠨ"), TextTransformer.TransformAndIntern("")), 0)
                grid.Item(12, TextTransformer.TransformAndIntern("貭姱鏓魌")) = AppHelpers.ToDecimalOrDefault(_baseDataSet.Tables(0).Compute(TextTransformer.TransformAndIntern("ZŽɪ̮袬巶韒齏ࠨ"), TextTransformer.TransformAndIntern("")), 0)

                grid.Item(12, TextTransformer.TransformAndIntern("宲侈澊辺")) = AppHelpers.ToDecimalOrDefault(_baseDataSet.Tables(0).Compute(TextTransformer.TransformAndIntern("SUM()"), TextTransformer.TransformAndIntern("")), 0)
                grid.Item(12, TextTransformer.TransformAndIntern("亏桮澊辺")) = AppHelpers.ToDecimalOrDefault(_baseDataSet.Tables(0).Compute(TextTransformer.TransformAndIntern("SUM()"), TextTransformer.TransformAndIntern("")), 0)

                grid.Item(12, TextTransformer.TransformAndIntern("涌趸嘊褉")) = AppHelpers.ToDecimalOrDefault(_baseDataSet.Tables(0).Compute(TextTransformer.TransformAndIntern("ZŽɪ̮榍覿刋贊ࠨ"), TextTransformer.TransformAndIntern("")), 0)

                grid.Item(12, TextTransformer.TransformAndIntern("望昨鏓魌")) = AppHelpers.ToDecimalOrDefault(_baseDataSet.Tables(0).Compute(TextTransformer.TransformAndIntern("ZŽɪ̮挚戯韒齏ࠨ"), TextTransformer.TransformAndIntern("")), 0)

                ' Position 16 receives four of the six values written at position 12, computed
                ' from identical expressions, so those cells match as long as the table does not
                ' change between the calls.
                grid.Item(16, TextTransformer.TransformAndIntern("貭姱鏓魌")) = AppHelpers.ToDecimalOrDefault(_baseDataSet.Tables(0).Compute(TextTransformer.TransformAndIntern("ZŽɪ̮袬巶韒齏ࠨ"), TextTransformer.TransformAndIntern("")), 0)

                grid.Item(16, TextTransformer.TransformAndIntern("宲侈澊辺")) = AppHelpers.ToDecimalOrDefault(_baseDataSet.Tables(0).Compute(TextTransformer.TransformAndIntern("SUM()"), TextTransformer.TransformAndIntern("")), 0)
                grid.Item(16, TextTransformer.TransformAndIntern("亏桮澊辺")) = AppHelpers.ToDecimalOrDefault(_baseDataSet.Tables(0).Compute(TextTransformer.TransformAndIntern("SUM()"), TextTransformer.TransformAndIntern("")), 0)

                grid.Item(16, TextTransformer.TransformAndIntern("涌趸嘊褉")) = AppHelpers.ToDecimalOrDefault(_baseDataSet.Tables(0).Compute(TextTransformer.TransformAndIntern("ZŽɪ̮榍覿刋贊ࠨ"), TextTransformer.TransformAndIntern("")), 0)

            ' This branch and the last one read _dataSet2 and _dataSet5 respectively. Each writes
            ' five cells at position 4 and shares two column keys with the other.
            Case TextTransformer.TransformAndIntern("CőɆ̳")
                grid.Item(4, TextTransformer.TransformAndIntern("旧摱")) = AppHelpers.ToDecimalOrDefault(_dataSet2.Tables(0).Compute(TextTransformer.TransformAndIntern("SUM()"), TextTransformer.TransformAndIntern("")), 0)
                grid.Item(4, TextTransformer.TransformAndIntern("珼郐")) = AppHelpers.ToDecimalOrDefault(_dataSet2.Tables(0).Compute(TextTransformer.TransformAndIntern("SUM()"), TextTransformer.TransformAndIntern("")), 0)
                grid.Item(4, TextTransformer.TransformAndIntern("珼獨")) = AppHelpers.ToDecimalOrDefault(_dataSet2.Tables(0).Compute(TextTransformer.TransformAndIntern("SUM()"), TextTransformer.TransformAndIntern("")), 0)
                grid.Item(4, TextTransformer.TransformAndIntern("吊謉")) = AppHelpers.ToDecimalOrDefault(_dataSet2.Tables(0).Compute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("")), 0)
                grid.Item(4, TextTransformer.TransformAndIntern("溔淊嶶像")) = AppHelpers.ToDecimalOrDefault(_dataSet2.Tables(0).Compute(TextTransformer.TransformAndIntern("ZŽɪ̮檕槍妷哌ࠨ"), TextTransformer.TransformAndIntern("")), 0)

            Case TextTransformer.TransformAndIntern("CőɆ̲")
                ' Only one cell is filled for this grid, computed from the first table of
                ' _dataSet3.
                grid.Item(3, TextTransformer.TransformAndIntern("釓饌")) = AppHelpers.ToDecimalOrDefault(_dataSet3.Tables(0).Compute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("")), 0)

            Case TextTransformer.TransformAndIntern("CőɆ̵")
                ' These two cells use the same column keys and expressions as the first branch,
                ' but the values are computed over _adjustDataSet and written at position 14.
                grid.Item(14, TextTransformer.TransformAndIntern("望颕鏓魌")) = AppHelpers.ToDecimalOrDefault(_adjustDataSet.Tables(0).Compute(TextTransformer.TransformAndIntern("ZŽɪ̮挚鲒韒齏ࠨ"), TextTransformer.TransformAndIntern("")), 0)
                grid.Item(14, TextTransformer.TransformAndIntern("望昨鏓魌")) = AppHelpers.ToDecimalOrDefault(_adjustDataSet.Tables(0).Compute(TextTransformer.TransformAndIntern("ZŽɪ̮挚戯韒齏ࠨ"), TextTransformer.TransformAndIntern("")), 0)

            Case TextTransformer.TransformAndIntern("CőɆ̴")

                grid.Item(4, TextTransformer.TransformAndIntern("朊摱")) = AppHelpers.ToDecimalOrDefault(_dataSet5.Tables(0).Compute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("")), 0)
                grid.Item(4, TextTransformer.TransformAndIntern("絤撘")) = AppHelpers.ToDecimalOrDefault(_dataSet5.Tables(0).Compute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("")), 0)
                grid.Item(4, TextTransformer.TransformAndIntern("賜伏")) = AppHelpers.ToDecimalOrDefault(_dataSet5.Tables(0).Compute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("")), 0)
                grid.Item(4, TextTransformer.TransformAndIntern("吊謉")) = AppHelpers.ToDecimalOrDefault(_dataSet5.Tables(0).Compute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("")), 0)
                grid.Item(4, TextTransformer.TransformAndIntern("溔淊嶶像")) = AppHelpers.ToDecimalOrDefault(_dataSet5.Tables(0).Compute(TextTransformer.TransformAndIntern("ZŽɪ̮檕槍妷哌ࠨ"), TextTransformer.TransformAndIntern("")), 0)

        End Select
    End Sub
    Private Sub LoadSubjectLabels()
        Dim rowIndex As Integer
        Dim subjectName As String

        ' Sorting a copy leaves the RowFilter and Sort of _baseDataSet's own table view untouched
        ' for any other code that reads it.
        Dim sortedTable As System.Data.DataTable = _baseDataSet.Tables(0).Copy
        sortedTable.DefaultView.RowFilter = TextTransformer.TransformAndIntern("")
        sortedTable.DefaultView.Sort = TextTransformer.TransformAndIntern("严ㅱ騇")

        ' The loop is 1-based to match the label numbering, and rowIndex - 1 gives the zero-based
        ' view index. For example, the third sorted row (view index 2) goes to Kamoku03. An empty
        ' view skips the loop and leaves the labels' existing text. Rows after the fifteenth match
        ' no Case and are not shown.
        For rowIndex = 1 To sortedTable.DefaultView.Count
            ' Rows are read through DefaultView, so the sort set above decides which row lands in
            ' which label.
            subjectName = AppHelpers.ToStringOrDefault(sortedTable.DefaultView.Item(rowIndex - 1).Item(TextTransformer.TransformAndIntern("秒矬嘌")), TextTransformer.TransformAndIntern(""))

            Select Case rowIndex
                Case 1
                    Kamoku01.Text = subjectName
                Case 2
                    Kamoku02.Text = subjectName
                Case 3
                    Kamoku03.Text = subjectName
                Case 4
                    Kamoku04.Text = subjectName
                Case 5
                    Kamoku05.Text = subjectName
                Case 6
                    Kamoku06.Text = subjectName
                Case 7
                    Kamoku07.Text = subjectName
                Case 8
                    Kamoku08.Text = subjectName
                Case 9
                    Kamoku09.Text = subjectName
                Case 10
                    Kamoku10.Text = subjectName
                Case 11
                    Kamoku11.Text = subjectName
                Case 12
                    Kamoku12.Text = subjectName
                Case 13
                    Kamoku13.Text = subjectName
                Case 14
                    Kamoku14.Text = subjectName
                Case 15
                    Kamoku15.Text = subjectName
            End Select
        Next rowIndex

        ' Each total label gets its intValue from a Database2.ExecuteScalar result, converted to
        ' Decimal with 0 as the default, and then its FormatN display format. The four labels are
        ' loaded in the order 04, 01, 02, 03, and each one runs its own query.
        TotalLabel04.intValue = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(TextTransformer.TransformAndIntern("Xſɤ̠ѥԨ綒噡駒酏ਨ"), TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("")), 0)
        TotalLabel04.FormatN = TextTransformer.TransformAndIntern("&ĨȠ̡б")
        TotalLabel01.intValue = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(TextTransformer.TransformAndIntern("Xſɤ̠ѥԨ綒噡駒酏ਨ"), TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("")), 0)
        TotalLabel01.FormatN = TextTransformer.TransformAndIntern("&ĨȠ̡б")
        TotalLabel02.intValue = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("")), 0)
        TotalLabel02.FormatN = TextTransformer.TransformAndIntern("&ĨȠ̡б")
        TotalLabel03.intValue = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(TextTransformer.TransformAndIntern("Xſɤ̠ѥԨ綒噡駒酏ਨ"), TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("")), 0)
        TotalLabel03.FormatN = TextTransformer.TransformAndIntern("&ĨȠ̡б")
    End Sub
End Class
