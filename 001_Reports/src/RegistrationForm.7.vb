' Builds one page of a cost sheet as a nested element tree under the caller's parent, taking line
' items from the main grid panel's grid and, on the first page only, account and detail sections
' from the grids of _subFormFour. Each AppendElement inside a With block becomes a child of the
' innermost enclosing element, so the order and nesting of the statements set the tree's layout.
' The page gets one row per grid row in the given range, then rows of totals for five numeric
' columns. Page 0 also gets a totals row for the grid rows after the range, then its account and
' detail blocks. Every later page ends after its own totals row.
Imports System.Text.RegularExpressions

Partial Public Class RegistrationForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' startRow and endRow are inclusive grid row indexes, and pageIndex is zero-based. Cells are
    ''' read from the grids by row index and column key. If endRow is below startRow, no item rows
    ''' are written, but the totals row is still written with zeros on later pages, or with only the
    ''' rest-of-grid sums on page 0.
    ''' </summary>
    Private Sub FillCostSheet(ByVal parent As ElementBuilder, ByVal pageIndex As Integer, ByVal startRow As Integer, ByVal endRow As Integer)
        ' Decimal locals start at zero and are never reset inside the method. On page 0 the second
        ' totals row therefore includes the rest-of-grid sums that were added first.
        Dim total1, total2, total3, total4, total5 As Decimal
        Dim grid As Global.UserControl.myC1TrueDBGrid
        Dim rowCount As Integer
        Dim rowIndex, restIndex, pageRow, accountRow, detailRow2, detailRow3, detailRow4 As Integer

        ' This is the page root. Every block below, including the account and detail rows for page
        ' 0, is appended under it.
        With parent.AppendElement(TextTransformer.TransformAndIntern(""))
            ' The attribute stores pageIndex + 1, so page 0 is numbered 1.
            .AddAttribute(TextTransformer.TransformAndIntern("tŢɥͤ"), CStr(pageIndex + 1))
            With .AppendElement(TextTransformer.TransformAndIntern(""))
                ' The grid is captured once here. rowCount is read before any loop and sets the
                ' upper bound of the rest-of-grid sum on page 0.
                grid = _mainGridPanel.Grid
                rowCount = grid.RowCount
                ' Each grid row in the range becomes one row element. Its children follow the
                ' order of the statements below, so moving a statement changes the child's
                ' position within the row.
                For rowIndex = startRow To endRow
                    With .AppendElement(TextTransformer.TransformAndIntern(""))
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(grid(rowIndex, TextTransformer.TransformAndIntern("后磲Ȱ")), False)
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(grid(rowIndex, TextTransformer.TransformAndIntern("靡筏Ȱ")), False)
                        With .AppendElement(TextTransformer.TransformAndIntern(""))
                            ' AppendDateCell writes into the wrapper element created just above,
                            ' which .Self passes in, not into the row element itself.
                            AppendDateCell(.Self, grid(rowIndex, TextTransformer.TransformAndIntern("叓库屷搊а")), True, True, False)
                        End With
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(grid(rowIndex, TextTransformer.TransformAndIntern("")), True)
                        ' This cell comes from CalculateAmount, which is given three cells of the
                        ' same row. Two of those cells are reused below, one in the Regex line and
                        ' one in the threshold check after it.
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CalculateAmount(grid(rowIndex, TextTransformer.TransformAndIntern("")), grid(rowIndex, TextTransformer.TransformAndIntern("儚剰枺濗а")), grid(rowIndex, TextTransformer.TransformAndIntern("耕琬屷晲а"))), True)
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(grid(rowIndex, TextTransformer.TransformAndIntern("埿砊鏒魏а")), True)
                        ' The cell value is turned into a string, using the given default when the
                        ' value cannot be converted. Regex.Replace then substitutes every match of
                        ' the pattern with the replacement string before the text is appended.
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(Regex.Replace(AppHelpers.ToStringOrDefault(grid(rowIndex, TextTransformer.TransformAndIntern("儚剰枺濗а")), TextTransformer.TransformAndIntern("")), TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("&İ")), False)
                        ' This element is added only when the value is at least 2. A value that
                        ' cannot be converted falls back to 0 and is skipped. For example, 1.5
                        ' writes no element and 2 writes one, so the number of children can differ
                        ' from row to row.
                        If AppHelpers.ToDecimalOrDefault(grid(rowIndex, TextTransformer.TransformAndIntern("耕琬屷晲а")), 0D) >= 2D Then
                            .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(grid(rowIndex, TextTransformer.TransformAndIntern("耕琬屷晲а")), True)
                        End If
                        With .AppendElement(TextTransformer.TransformAndIntern(""))
                            .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(grid(rowIndex, TextTransformer.TransformAndIntern("儛剷熅̰")), True)
                        End With
                        ' This works like the check above with a threshold of 1: a value of 0 or
                        ' an unconvertible cell writes nothing, and a value of 1 or more writes
                        ' the element.
                        If AppHelpers.ToDecimalOrDefault(grid(rowIndex, TextTransformer.TransformAndIntern("儚剰攜隑а")), 0D) >= 1D Then
                            .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(grid(rowIndex, TextTransformer.TransformAndIntern("儚剰攜隑а")), True)
                        End If
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(grid(rowIndex, TextTransformer.TransformAndIntern("晫鄞匜偶а")), True)
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(grid(rowIndex, TextTransformer.TransformAndIntern("剷妓匜偶а")), True)
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(grid(rowIndex, TextTransformer.TransformAndIntern("儚剰躸褊а")), True)
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(grid(rowIndex, TextTransformer.TransformAndIntern("于桩币瘪а")), True)
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(grid(rowIndex, TextTransformer.TransformAndIntern("忀袅罏边а")), True)
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(grid(rowIndex, TextTransformer.TransformAndIntern("朮倜其̰")), True)
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(grid(rowIndex, TextTransformer.TransformAndIntern("遪琪Ȱ")), False)
                    End With
                Next

                ' Only the first page sums the grid rows that follow its range. This makes its
                ' second totals row cover the page plus everything after it.
                If pageIndex = 0 Then
                    ' The loop runs from the row after endRow through the index equal to rowCount,
                    ' inclusive. For example, with endRow 9 and rowCount 30, it reads rows 10
                    ' through 30. Cells that cannot be converted count as 0.
                    For restIndex = endRow + 1 To rowCount
                        total1 = total1 + AppHelpers.ToDecimalOrDefault(grid(restIndex, TextTransformer.TransformAndIntern("晫鄞匜偶а")), 0D)
                        total2 = total2 + AppHelpers.ToDecimalOrDefault(grid(restIndex, TextTransformer.TransformAndIntern("剷妓匜偶а")), 0D)
                        total3 = total3 + AppHelpers.ToDecimalOrDefault(grid(restIndex, TextTransformer.TransformAndIntern("儚剰躸褊а")), 0D)
                        total4 = total4 + AppHelpers.ToDecimalOrDefault(grid(restIndex, TextTransformer.TransformAndIntern("忀袅罏边а")), 0D)
                        total5 = total5 + AppHelpers.ToDecimalOrDefault(grid(restIndex, TextTransformer.TransformAndIntern("朮倜其̰")), 0D)
                    Next
                    ' This totals row starts with a fixed label cell, followed by five cells in
                    ' the same column order as the summed columns. Each of the five cells carries
                    ' an attribute set to "0".
                    With .AppendElement(TextTransformer.TransformAndIntern(""))
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("欥蕊嘊褉"), False)
                        With .AppendElement(TextTransformer.TransformAndIntern(""))
                            ' Every totals cell in this method gets the same attribute name and
                            ' value pair before its amount is appended.
                            .AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
                            .AppendText(total1, True)
                        End With
                        With .AppendElement(TextTransformer.TransformAndIntern(""))
                            .AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
                            .AppendText(total2, True)
                        End With
                        With .AppendElement(TextTransformer.TransformAndIntern(""))
                            .AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
                            .AppendText(total3, True)
                        End With
                        With .AppendElement(TextTransformer.TransformAndIntern(""))
                            .AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
                            .AppendText(total4, True)
                        End With
                        With .AppendElement(TextTransformer.TransformAndIntern(""))
                            .AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
                            .AppendText(total5, True)
                        End With
                    End With
                End If

                ' Each page's own rows are added to the running totals. On later pages the totals
                ' start from zero. On page 0 they start from the rest-of-grid sums. For example, a
                ' rest sum of 500 and a page sum of 200 give 500 in the first totals row and 700
                ' in this one.
                For pageRow = startRow To endRow
                    total1 = total1 + AppHelpers.ToDecimalOrDefault(grid(pageRow, TextTransformer.TransformAndIntern("晫鄞匜偶а")), 0D)
                    total2 = total2 + AppHelpers.ToDecimalOrDefault(grid(pageRow, TextTransformer.TransformAndIntern("剷妓匜偶а")), 0D)
                    total3 = total3 + AppHelpers.ToDecimalOrDefault(grid(pageRow, TextTransformer.TransformAndIntern("儚剰躸褊а")), 0D)
                    total4 = total4 + AppHelpers.ToDecimalOrDefault(grid(pageRow, TextTransformer.TransformAndIntern("忀袅罏边а")), 0D)
                    total5 = total5 + AppHelpers.ToDecimalOrDefault(grid(pageRow, TextTransformer.TransformAndIntern("朮倜其̰")), 0D)
                Next
                With .AppendElement(TextTransformer.TransformAndIntern(""))
                    With .AppendElement(TextTransformer.TransformAndIntern(""))
                        .AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
                        .AppendText(total1, True)
                    End With
                    With .AppendElement(TextTransformer.TransformAndIntern(""))
                        .AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
                        .AppendText(total2, True)
                    End With
                    With .AppendElement(TextTransformer.TransformAndIntern(""))
                        .AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
                        .AppendText(total3, True)
                    End With
                    With .AppendElement(TextTransformer.TransformAndIntern(""))
                        .AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
                        .AppendText(total4, True)
                    End With
                    With .AppendElement(TextTransformer.TransformAndIntern(""))
                        .AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
                        .AppendText(total5, True)
                    End With
                End With
            End With

            ' Return inside the With blocks just leaves the method. Pages after the first stop
            ' with their items and a single totals row.
            If pageIndex <> 0 Then
                Return
            End If

            ' The account block holds rows 0 and 1 of AccountGrid1 as detail rows, a fixed row of
            ' literal texts, a summary row taken from row 2, and then the text of txtKeisanhouhou
            ' as its last child.
            With .AppendElement(TextTransformer.TransformAndIntern(""))
                ' Row indexes 0 and 1 are hard-coded and do not depend on how many rows
                ' AccountGrid1 has.
                For accountRow = 0 To 1
                    With .AppendElement(TextTransformer.TransformAndIntern(""))
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(_subFormFour.AccountGrid1(accountRow, TextTransformer.TransformAndIntern("吏磱")), False)
                        With .AppendElement(TextTransformer.TransformAndIntern(""))
                            AppendDateCell(.Self, _subFormFour.AccountGrid1(accountRow, TextTransformer.TransformAndIntern("幷昊柤")), True, True, True)
                        End With
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(_subFormFour.AccountGrid1(accountRow, TextTransformer.TransformAndIntern("剈彰米躈鱌")), True)
                        With .AppendElement(TextTransformer.TransformAndIntern(""))
                            .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(_subFormFour.AccountGrid1(accountRow, TextTransformer.TransformAndIntern("肷挔躸瘪а")), True)
                            .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(_subFormFour.AccountGrid1(accountRow, TextTransformer.TransformAndIntern("肷挔躸瘪г")), True)
                            With .AppendElement(TextTransformer.TransformAndIntern(""))
                                .AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
                                .AppendText(_subFormFour.AccountGrid1(accountRow, TextTransformer.TransformAndIntern("對謉")), True)
                            End With
                            .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(_subFormFour.AccountGrid1(accountRow, TextTransformer.TransformAndIntern("肷挔躸瘪в")), True)
                            With .AppendElement(TextTransformer.TransformAndIntern(""))
                                .AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
                                .AppendText(_subFormFour.AccountGrid1(accountRow, TextTransformer.TransformAndIntern("肷挔躸瘪е")), True)
                            End With
                        End With
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(_subFormFour.AccountGrid1(accountRow, TextTransformer.TransformAndIntern("叒应䶣欽")), True)
                        With .AppendElement(TextTransformer.TransformAndIntern(""))
                            .AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
                            .AppendText(_subFormFour.AccountGrid1(accountRow, TextTransformer.TransformAndIntern("翉彰米躈鱌")), True)
                        End With
                    End With
                Next

                ' This row holds only literal text: the same label used in the page-0 totals row,
                ' and then "1" values. The five "1" values are grouped in a wrapper element that
                ' mirrors the wrapper in the detail rows.
                With .AppendElement(TextTransformer.TransformAndIntern(""))
                    .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("欥蕊嘊褉"), False)
                    .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("1"), False)
                    With .AppendElement(TextTransformer.TransformAndIntern(""))
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("1"), False)
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("1"), False)
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("1"), False)
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("1"), False)
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("1"), False)
                    End With
                    .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("1"), False)
                    .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("1"), False)
                End With

                ' The summary row reads fixed row 2 of AccountGrid1. It uses the same column keys
                ' as the detail rows, in the same order and nesting, but leaves out the first text
                ' column and the date cell. Every cell here carries the "0" attribute.
                With .AppendElement(TextTransformer.TransformAndIntern(""))
                    With .AppendElement(TextTransformer.TransformAndIntern(""))
                        .AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
                        .AppendText(_subFormFour.AccountGrid1(2, TextTransformer.TransformAndIntern("剈彰米躈鱌")), True)
                    End With
                    With .AppendElement(TextTransformer.TransformAndIntern(""))
                        With .AppendElement(TextTransformer.TransformAndIntern(""))
                            .AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
                            .AppendText(_subFormFour.AccountGrid1(2, TextTransformer.TransformAndIntern("肷挔躸瘪а")), True)
                        End With
                        With .AppendElement(TextTransformer.TransformAndIntern(""))
                            .AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
                            .AppendText(_subFormFour.AccountGrid1(2, TextTransformer.TransformAndIntern("肷挔躸瘪г")), True)
                        End With
                        With .AppendElement(TextTransformer.TransformAndIntern(""))
                            .AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
                            .AppendText(_subFormFour.AccountGrid1(2, TextTransformer.TransformAndIntern("對謉")), True)
                        End With
                        With .AppendElement(TextTransformer.TransformAndIntern(""))
                            .AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
                            .AppendText(_subFormFour.AccountGrid1(2, TextTransformer.TransformAndIntern("肷挔躸瘪в")), True)
                        End With
                        With .AppendElement(TextTransformer.TransformAndIntern(""))
                            .AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
                            .AppendText(_subFormFour.AccountGrid1(2, TextTransformer.TransformAndIntern("肷挔躸瘪е")), True)
                        End With
                    End With
                    With .AppendElement(TextTransformer.TransformAndIntern(""))
                        .AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
                        .AppendText(_subFormFour.AccountGrid1(2, TextTransformer.TransformAndIntern("叒应䶣欽")), True)
                    End With
                    With .AppendElement(TextTransformer.TransformAndIntern(""))
                        .AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
                        .AppendText(_subFormFour.AccountGrid1(2, TextTransformer.TransformAndIntern("翉彰米躈鱌")), True)
                    End With
                End With
                ' The text box value is appended as plain text, the last child of the account
                ' block.
                .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(_subFormFour.txtKeisanhouhou.Text, False)
            End With

            ' Three loops follow, and each writes exactly two rows (indexes 0 and 1) directly
            ' under the page root. In each row the first cell is wrapped in an extra element and
            ' the other three cells are appended directly. This loop reads AccountGrid2.
            For detailRow2 = 0 To 1
                With .AppendElement(TextTransformer.TransformAndIntern(""))
                    With .AppendElement(TextTransformer.TransformAndIntern(""))
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(_subFormFour.AccountGrid2(detailRow2, TextTransformer.TransformAndIntern("位捁")), False)
                    End With
                    .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(_subFormFour.AccountGrid2(detailRow2, TextTransformer.TransformAndIntern("尌乞枘")), False)
                    .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(_subFormFour.AccountGrid2(detailRow2, TextTransformer.TransformAndIntern("靠筌")), True)
                    .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(_subFormFour.AccountGrid2(detailRow2, TextTransformer.TransformAndIntern("攬捗驌")), True)
                End With
            Next

            ' This loop reads AccountGrid3, using the same two-row layout with a wrapped first
            ' cell. It shares its first column key with the other two loops, and its last key with
            ' the DetailGrid loop.
            For detailRow3 = 0 To 1
                With .AppendElement(TextTransformer.TransformAndIntern(""))
                    With .AppendElement(TextTransformer.TransformAndIntern(""))
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(_subFormFour.AccountGrid3(detailRow3, TextTransformer.TransformAndIntern("位捁")), False)
                    End With
                    .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(_subFormFour.AccountGrid3(detailRow3, TextTransformer.TransformAndIntern("朜昩驌")), True)
                    .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(_subFormFour.AccountGrid3(detailRow3, TextTransformer.TransformAndIntern("剱帗枘")), True)
                    .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(_subFormFour.AccountGrid3(detailRow3, TextTransformer.TransformAndIntern("絉趿禔剧鱌")), True)
                End With
            Next

            ' This loop reads DetailGrid and writes the final two rows of the page-0 tree in the
            ' same layout as the two loops before it.
            For detailRow4 = 0 To 1
                With .AppendElement(TextTransformer.TransformAndIntern(""))
                    With .AppendElement(TextTransformer.TransformAndIntern(""))
                        .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(_subFormFour.DetailGrid(detailRow4, TextTransformer.TransformAndIntern("位捁")), False)
                    End With
                    .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(_subFormFour.DetailGrid(detailRow4, TextTransformer.TransformAndIntern("堲遮驌")), True)
                    .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(_subFormFour.DetailGrid(detailRow4, TextTransformer.TransformAndIntern("絉趿禔剧鱌")), True)
                    .AppendElement(TextTransformer.TransformAndIntern("")).AppendText(_subFormFour.DetailGrid(detailRow4, TextTransformer.TransformAndIntern("準淌嶰働縌鵌")), True)
                End With
            Next
        End With
    End Sub

End Class
