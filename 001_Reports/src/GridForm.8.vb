' Colours and locks cells in two grids, which are told apart by their Name, and recomputes footer
' totals and a per-key summary grid from the main grid's source table. ApplyCellStyle handles
' FetchCellStyle event arguments and picks a rule from three things: the grid name, the column's
' DataField and, for some columns, other cell values in the same row. RecalculateTotals first
' writes whole-table aggregates into Grid's footers. It then copies one value from a sibling
' form's AccountGrid1 and fills each DetailGrid row from key-filtered aggregates, deriving three
' further columns from them. The copy step needs the form to sit three Parent levels below a
' MainForm3.
Partial Public Class GridForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Only e.CellStyle is changed. A case that ends in Exit Select, or a column that matches no
    ''' case, keeps the style the grid supplied.
    ''' </summary>
    Private Sub ApplyCellStyle(ByRef OBJAta As UserControl.myC1TrueDBGrid, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs)
        Dim col As C1.Win.C1TrueDBGrid.C1DataColumnCollection = CType(OBJAta, C1.Win.C1TrueDBGrid.C1TrueDBGrid).Columns
        ' Hidden columns skip every rule below.
        Dim tyle As Boolean = e.Column.Visible
        If tyle Then
            ' The grid's Name chooses the rule set, and a grid with any other name gets no
            ' styling.
            Select Case OBJAta.Name
                Case TextTransformer.TransformAndIntern("CőɆ̰")
                    col = CType(OBJAta, C1.Win.C1TrueDBGrid.C1TrueDBGrid).Columns
                    ' In the first grid, the bound data field of the column at e.Col decides which
                    ' rule applies.
                    Dim DataField As String = col(e.Col).DataField
                    Select Case DataField
                        ' These five cases jump to the label inside the sixth case, so all six
                        ' fields share one read-only style with background RGB 204, 255, 255.
                        Case TextTransformer.TransformAndIntern("埿砊鏒魏а") : GoTo PATAN1
                        Case TextTransformer.TransformAndIntern("儛剷熅̰") : GoTo PATAN1
                        Case TextTransformer.TransformAndIntern("晫鄞匜偶а") : GoTo PATAN1
                        Case TextTransformer.TransformAndIntern("儚剰躸褊а") : GoTo PATAN1
                        Case TextTransformer.TransformAndIntern("忀袅罏边а") : GoTo PATAN1
                        Case TextTransformer.TransformAndIntern("朮倜其̰")
PATAN1:                     e.CellStyle.BackColor = AppHelpers.FromRgb(204, 255, 255)
                            e.CellStyle.ForeColor = Color.Black
                            e.CellStyle.Locked = True

                        Case TextTransformer.TransformAndIntern("牙颭")
                            ' The empty branches work as an OR. If the first cell equals its
                            ' value, or the second cell equals any of three values, control drops
                            ' past End If to the styling lines. Only when none of them match does
                            ' Exit Select leave the cell unstyled.
                            If AppHelpers.ToStringOrDefault(CType(OBJAta, C1.Win.C1TrueDBGrid.C1TrueDBGrid)(e.Row, TextTransformer.TransformAndIntern("匹匄Ȱ")), "") = TextTransformer.TransformAndIntern("枟欻灚") Then
                            ElseIf AppHelpers.ToStringOrDefault(CType(OBJAta, C1.Win.C1TrueDBGrid.C1TrueDBGrid)(e.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), "") = TextTransformer.TransformAndIntern("旤媘熆") Then
                            ElseIf AppHelpers.ToStringOrDefault(CType(OBJAta, C1.Win.C1TrueDBGrid.C1TrueDBGrid)(e.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), "") = TextTransformer.TransformAndIntern("4ĵȴ̦徘皆") Then
                            ElseIf AppHelpers.ToStringOrDefault(CType(OBJAta, C1.Win.C1TrueDBGrid.C1TrueDBGrid)(e.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), "") = TextTransformer.TransformAndIntern("4İȴ̦徘皆") Then
                            Else
                                Exit Select
                            End If
                            e.CellStyle.BackColor = System.Drawing.Color.FromName(cfCommon.NzB)
                            e.CellStyle.Locked = True

                        Case TextTransformer.TransformAndIntern("焣幣")
                            ' This uses the same OR pattern as the previous case, with a different
                            ' value for the first cell and a fourth accepted value for the second
                            ' cell.
                            If AppHelpers.ToStringOrDefault(CType(OBJAta, C1.Win.C1TrueDBGrid.C1TrueDBGrid)(e.Row, TextTransformer.TransformAndIntern("匹匄Ȱ")), "") = TextTransformer.TransformAndIntern("辱歝卶") Then
                            ElseIf AppHelpers.ToStringOrDefault(CType(OBJAta, C1.Win.C1TrueDBGrid.C1TrueDBGrid)(e.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), "") = TextTransformer.TransformAndIntern("旤媘熆") Then
                            ElseIf AppHelpers.ToStringOrDefault(CType(OBJAta, C1.Win.C1TrueDBGrid.C1TrueDBGrid)(e.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), "") = TextTransformer.TransformAndIntern("4ĵȴ̦徘皆") Then
                            ElseIf AppHelpers.ToStringOrDefault(CType(OBJAta, C1.Win.C1TrueDBGrid.C1TrueDBGrid)(e.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), "") = TextTransformer.TransformAndIntern("4İȴ̦徘皆") Then
                            ElseIf AppHelpers.ToStringOrDefault(CType(OBJAta, C1.Win.C1TrueDBGrid.C1TrueDBGrid)(e.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), "") = TextTransformer.TransformAndIntern("1彷啅硈") Then
                            Else
                                Exit Select
                            End If
                            e.CellStyle.BackColor = System.Drawing.Color.FromName(cfCommon.NzB)
                            e.CellStyle.Locked = True

                        Case TextTransformer.TransformAndIntern("殏婛偰圉")
                            ' The first test is inverted, so any row where the first cell differs
                            ' from its value is styled. When it does equal that value, the row is
                            ' still styled unless the second cell holds one of the two values
                            ' below, which alone skip styling.
                            If AppHelpers.ToStringOrDefault(CType(OBJAta, C1.Win.C1TrueDBGrid.C1TrueDBGrid)(e.Row, TextTransformer.TransformAndIntern("匹匄Ȱ")), "") <> TextTransformer.TransformAndIntern("枟欻灚") Then
                            ElseIf AppHelpers.ToStringOrDefault(CType(OBJAta, C1.Win.C1TrueDBGrid.C1TrueDBGrid)(e.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), "") = TextTransformer.TransformAndIntern("旤媘驌") Then
                                Exit Select
                            ElseIf AppHelpers.ToStringOrDefault(CType(OBJAta, C1.Win.C1TrueDBGrid.C1TrueDBGrid)(e.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), "") = TextTransformer.TransformAndIntern("1彷啅硈") Then
                                Exit Select
                            End If
                            e.CellStyle.BackColor = System.Drawing.Color.FromName(cfCommon.NzB)
                            e.CellStyle.Locked = True

                        Case TextTransformer.TransformAndIntern("攽媙凔岖")
                            ' Either of these two values in the second cell skips styling, and
                            ' every other value falls through to it.
                            If AppHelpers.ToStringOrDefault(CType(OBJAta, C1.Win.C1TrueDBGrid.C1TrueDBGrid)(e.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), "") = TextTransformer.TransformAndIntern("4ĵȴ̦徘皆") Then
                                Exit Select
                            ElseIf AppHelpers.ToStringOrDefault(CType(OBJAta, C1.Win.C1TrueDBGrid.C1TrueDBGrid)(e.Row, TextTransformer.TransformAndIntern("儚剰枺濗а")), "") = TextTransformer.TransformAndIntern("4İȴ̦徘皆") Then
                                Exit Select
                            End If
                            e.CellStyle.BackColor = System.Drawing.Color.FromName(cfCommon.NzB)
                            ' Text colour is set to the background colour, so the cell's content
                            ' does not show against it.
                            e.CellStyle.ForeColor = System.Drawing.Color.FromName(cfCommon.NzB)
                            e.CellStyle.Locked = True

                        Case TextTransformer.TransformAndIntern("儚剰枺濗а")
                            ' Only the background changes here, and only when ValidateRow returns
                            ' True for this row. The cell is not locked.
                            If Me.ValidateRow(e.Row) Then e.CellStyle.BackColor = AppHelpers.FromRgb(255, 204, 221)

                    End Select

                Case TextTransformer.TransformAndIntern("CőɆ̳")
                    ' The key column is handled first and returns early, so it never reaches the
                    ' Select below.
                    If CType(OBJAta, C1.Win.C1TrueDBGrid.C1TrueDBGrid).Columns(e.Col).DataField = TextTransformer.TransformAndIntern("匹匄Ȱ") Then
                        e.CellStyle.BackColor = AppHelpers.FromRgb(0, 98, 196)
                        e.CellStyle.ForeColor = System.Drawing.Color.White
                        e.CellStyle.Locked = True
                        Return
                    End If
                    Select Case CType(OBJAta, C1.Win.C1TrueDBGrid.C1TrueDBGrid).Columns(e.Col).DataField
                        ' Literal and transformed field names are mixed in one list. Matching any
                        ' of them gives the read-only RGB 204, 255, 255 style and ends the method.
                        Case TextTransformer.TransformAndIntern("望颕榉駙"), "未払額１外税", TextTransformer.TransformAndIntern("儚剰躸褊а"), TextTransformer.TransformAndIntern("忀袅罏边а"), "支払額＊１", TextTransformer.TransformAndIntern("朮倜其̰"), TextTransformer.TransformAndIntern("凿簉尰僔宖"), TextTransformer.TransformAndIntern("凿簉尰洙鱌")
                            e.CellStyle.BackColor = AppHelpers.FromRgb(204, 255, 255)
                            e.CellStyle.ForeColor = Color.Black
                            e.CellStyle.Locked = True
                            Return
                        ' These are the two field names that RecalculateTotals writes as
                        ' differences. They get a read-only style with background RGB 255, 221,
                        ' 187.
                        Case TextTransformer.TransformAndIntern("未影岢縗埔媖"), TextTransformer.TransformAndIntern("凼簈尷縗埔媖")
                            e.CellStyle.BackColor = AppHelpers.FromRgb(255, 221, 187)
                            e.CellStyle.ForeColor = Color.Black
                            e.CellStyle.Locked = True
                    End Select

            End Select
        End If
    End Sub


    ''' <summary>
    ''' Returns False for any row index it is given.
    ''' </summary>
    Private Function IsRowExcluded(ByVal p1 As Integer) As Boolean
        Return False
    End Function


    '---------------------------------
    Public Sub RecalculateTotals()
        ' tmp is reused for every aggregate below. Each Compute result passes through
        ' ToDecimalOrDefault with a default of 0 before use.
        Dim tmp As Decimal
        Dim parentForm As MainForm3
        With Grid
            ' With an empty filter, Compute aggregates over every row of the source table. Each
            ' result goes into one column's footer, formatted with the same format string.
            tmp = AppHelpers.ToDecimalOrDefault(.SourceTable.Compute(TextTransformer.TransformAndIntern("ZŽɪ̮挚鲒消鷚ࠨ"), String.Empty), 0)
            CType(.Columns(TextTransformer.TransformAndIntern("望颕榉駙")), C1.Win.C1TrueDBGrid.C1DataColumn).FooterText = Format(tmp, TextTransformer.TransformAndIntern("&ĨȠ̡б"))
            tmp = AppHelpers.ToDecimalOrDefault(.SourceTable.Compute(TextTransformer.TransformAndIntern("Yżɥ̯扨锟圛呷࠳न"), String.Empty), 0)
            CType(.Columns(TextTransformer.TransformAndIntern("晫鄞匜偶а")), C1.Win.C1TrueDBGrid.C1DataColumn).FooterText = Format(tmp, TextTransformer.TransformAndIntern("&ĨȠ̡б"))
            tmp = AppHelpers.ToDecimalOrDefault(.SourceTable.Compute(TextTransformer.TransformAndIntern("Yżɥ̯噴嶒圛呷࠳न"), String.Empty), 0)
            CType(.Columns(TextTransformer.TransformAndIntern("剷妓匜偶а")), C1.Win.C1TrueDBGrid.C1DataColumn).FooterText = Format(tmp, TextTransformer.TransformAndIntern("&ĨȠ̡б"))
            tmp = AppHelpers.ToDecimalOrDefault(.SourceTable.Compute(TextTransformer.TransformAndIntern("Yżɥ̯唙噱調贋࠳न"), String.Empty), 0)
            CType(.Columns(TextTransformer.TransformAndIntern("儚剰躸褊а")), C1.Win.C1TrueDBGrid.C1DataColumn).FooterText = Format(tmp, TextTransformer.TransformAndIntern("&ĨȠ̡б"))
            tmp = AppHelpers.ToDecimalOrDefault(.SourceTable.Compute(TextTransformer.TransformAndIntern("Yżɥ̯寃貄筈许࠳न"), String.Empty), 0)
            CType(.Columns(TextTransformer.TransformAndIntern("忀袅罏边а")), C1.Win.C1TrueDBGrid.C1DataColumn).FooterText = Format(tmp, TextTransformer.TransformAndIntern("&ĨȠ̡б"))
            tmp = AppHelpers.ToDecimalOrDefault(.SourceTable.Compute(TextTransformer.TransformAndIntern("ZŽɪ̮振君啷ܳࠨ"), String.Empty), 0)
            CType(.Columns(TextTransformer.TransformAndIntern("朮倜其̰")), C1.Win.C1TrueDBGrid.C1DataColumn).FooterText = Format(tmp, TextTransformer.TransformAndIntern("&ĨȠ̡б"))
            tmp = AppHelpers.ToDecimalOrDefault(.SourceTable.Compute(TextTransformer.TransformAndIntern("Xſɤ̠挫孲墣哒垔ळਨ"), String.Empty), 0)
            CType(.Columns(cfCommon.cmPaym0), C1.Win.C1TrueDBGrid.C1DataColumn).FooterText = Format(tmp, TextTransformer.TransformAndIntern("&ĨȠ̡б"))
            tmp = AppHelpers.ToDecimalOrDefault(.SourceTable.Compute(TextTransformer.TransformAndIntern("Xſɤ̠挫孲墣椟過ळਨ"), String.Empty), 0)
            CType(.Columns(TextTransformer.TransformAndIntern("")), C1.Win.C1TrueDBGrid.C1DataColumn).FooterText = Format(tmp, TextTransformer.TransformAndIntern("&ĨȠ̡б"))
        End With
        ' The form's third Parent must be a MainForm3, or the CType throws before DetailGrid is
        ' touched.
        parentForm = CType(Me.Parent.Parent.Parent, MainForm3)
        ' Row index 2 exists only when the count is above 2; for example, RowCount 3 gives rows 0
        ' to 2. The copied value is read again in the loop below when that row's sum column is
        ' computed.
        If parentForm.frmSub4.AccountGrid1.RowCount > 2 Then
            DetailGrid(2, TextTransformer.TransformAndIntern("凲簊尵僓宓՜搒皞")) = AppHelpers.ToDecimalOrDefault(parentForm.frmSub4.AccountGrid1(2, TextTransformer.TransformAndIntern("叒应䶣欽")), 0)
        End If
        Dim i As Integer
        For i = 0 To DetailGrid.RowCount - 1 Step 1
            Dim str, fld As String
            ' The filter wraps the row's key cell in fixed text, so each Compute call in this row
            ' aggregates only source rows for that key.
            str = TextTransformer.TransformAndIntern("") & AppHelpers.ToStringOrDefault(DetailGrid(i, TextTransformer.TransformAndIntern("匹匄Ȱ")), "") & TextTransformer.TransformAndIntern("&")
            ' DetailGrid columns 1 to 6 are filled by position, so their order decides which
            ' fields get aggregated. Each column's DataField is wrapped into an aggregate
            ' expression and evaluated under this row's key filter.
            For j As Integer = 1 To 6 Step 1
                fld = TextTransformer.TransformAndIntern("WŶɯ̩") & DetailGrid.Columns(j).DataField & TextTransformer.TransformAndIntern("(")

                tmp = AppHelpers.ToDecimalOrDefault(Grid.SourceTable.Compute(fld, str), 0)
                Me.DetailGrid(i, j) = tmp
            Next
            ' The three derived columns are set after the inner loop, so they read this row's
            ' freshly aggregated values rather than stale ones.
            DetailGrid(i, TextTransformer.TransformAndIntern("未影岢縗埔媖")) = AppHelpers.ToDecimalOrDefault(DetailGrid(i, cfCommon.cPaym0), 0) - AppHelpers.ToDecimalOrDefault(DetailGrid(i, cfCommon.csPayR), 0)
            ' The sum must come before the next line, which subtracts from it. With 100 and 20
            ' this stores 120, and if the other column holds 30 the next line stores 90.
            DetailGrid(i, TextTransformer.TransformAndIntern("凿簉尰僔宖")) = AppHelpers.ToDecimalOrDefault(DetailGrid(i, TextTransformer.TransformAndIntern("凲簊尵僓宓՜郄贉")), 0) + AppHelpers.ToDecimalOrDefault(DetailGrid(i, TextTransformer.TransformAndIntern("凲簊尵僓宓՜搒皞")), 0)
            ' This difference uses the sum just written on the line above. The result lands in one
            ' of the two fields that ApplyCellStyle colours with RGB 255, 221, 187.
            DetailGrid(i, TextTransformer.TransformAndIntern("凼簈尷縗埔媖")) = AppHelpers.ToDecimalOrDefault(DetailGrid(i, TextTransformer.TransformAndIntern("凿簉尰僔宖")), 0) - AppHelpers.ToDecimalOrDefault(DetailGrid(i, TextTransformer.TransformAndIntern("凿簉尰洙鱌")), 0)
        Next
    End Sub

End Class
