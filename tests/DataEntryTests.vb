
' Data entry, carry-over, the account selection and the account and monthly reports. The forms' loads stop where they
' open the database (AccountReportForm's and MonthlyReportForm's at hidden column types), and Mono disposes
' a form whose load fails; so each test gives the grids in-memory tables (and, where a check walks the
' form's grid lists, sets those lists as the load does before it stops), then works the grids and buttons
' as a person would: typing or setting values into cells and pressing buttons.
Public Class DataEntryTests

    ''' <summary>Raises a control's protected On... event method as Windows Forms would; gives back what it threw.</summary>
    Private Shared Function Raise(ByVal target As Control, ByVal method As String) As Exception
        Try
            ' GetMethod looks for the exact one-EventArgs signature; protected members of base
            ' classes such as Control's OnClick are found. A missing method fails with a
            ' NullReferenceException that is not caught.
            target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(EventArgs)}, Nothing).Invoke(target, {EventArgs.Empty})
        Catch ex As TargetInvocationException
            ' Only an exception thrown inside the handler is unwrapped and returned; Nothing means
            ' the handler finished normally.
            Return ex.InnerException
        End Try
        Return Nothing
    End Function

    Private Shared Sub SetField(ByVal target As Object, ByVal name As String, ByVal value As Object)
        ' Only fields declared on the runtime type are found, so this reaches a form's own private
        ' fields, which the stopped load would have filled.
        target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(target, value)
    End Sub

    ''' <summary>Answers each message box shown meanwhile, and counts them.</summary>
    Private NotInheritable Class MessageBoxes
        Implements IDisposable
        ''' <summary>
        ''' A set, so a box that stays open over several ticks is answered and counted once: Add
        ''' returns False for a form already seen.
        ''' </summary>
        Public ReadOnly Shown As New HashSet(Of Form)
        ''' <summary>
        ''' Polls every 20 ms for open message boxes while the code under test waits on one.
        ''' </summary>
        Private ReadOnly _timer As New Timer With {.Interval = 20}

        Public Sub New(ByVal answer As DialogResult)
            AddHandler _timer.Tick, Sub()
                                        ' The list is copied first, because setting DialogResult
                                        ' closes the box and changes OpenForms while it is being
                                        ' walked.
                                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                            If f.GetType().Name = "MessageBoxForm" AndAlso Shown.Add(f) Then f.DialogResult = answer
                                        Next
                                    End Sub
            _timer.Start()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _timer.Dispose()
        End Sub
    End Class

    Private Shared Function T(ByVal name As String) As String
        ' Names passed through here match names the form builds the same way; other tables in this
        ' file use their names as written.
        Return TextTransformer.TransformAndIntern(name)
    End Function

#Region " DataEntryForm "

    ''' <summary>One entry list: row number, ID, account code, the name copied from the list, ratio.</summary>
    Private Shared Function EntryTable() As DataTable
        Dim table As New DataTable
        table.Columns.Add("逡瑫", GetType(Integer))
        table.Columns.Add("摝袅㊰㏾㓈", GetType(Integer))
        table.Columns.Add("秔矪㊰㏾㓈", GetType(Integer))
        table.Columns.Add("秕短嘏̳", GetType(String))
        table.Columns.Add("亏桮偰圉", GetType(Decimal))
        table.Rows.Add(1, 11, 40500, "b", 50D)
        table.Rows.Add(2, 12, 30000, "a", DBNull.Value)
        table.Rows.Add(3, 13, 41000, "c", DBNull.Value)
        ' The rows start Unchanged, which the sort test relies on to show that renumbering leaves
        ' row states alone.
        table.AcceptChanges()
        Return table
    End Function

    <Fact>
    Public Sub Entry_ClampsTheRatioAndDefaultsItForTheNamedCodes()
        Using f As New DataEntryForm
            Dim table As DataTable = EntryTable()
            Dim list As New DataTable
            list.Columns.Add("秔矪㊰㏾㓈", GetType(Integer))
            list.Columns.Add("秒矬嘌", GetType(String))
            list.Rows.Add(41000, "x")
            f.drpList1.SetDataBinding(list, "")
            f.GRD1.SetDataBinding(table, "")
            ' Links the account code column to the one-row list, so the code update can read the
            ' name from it.
            f.GRD1.Columns("秔矪㊰㏾㓈").DropDown = f.drpList1    ' as ConfigureGrid does after a load

            ' Column 4 is the ratio; Row is still 0, so each typed value lands in row 0.
            f.GRD1.Col = 4
            For Each typed As String In {"150", "-5"}
                f.GRD1.EditActive = True
                f.GRD1.Columns(4).Value = typed
                f.GRD1.EditActive = False
                ' Typed values are clamped to 0 through 100: 150 is stored as 100 and -5 as 0.
                Assert.Equal(If(typed = "150", 100D, 0D), table.Rows(0)(4))
            Next

            ' An account code set into a row: within 40100-42200 the ratio defaults to 100, outside it is cleared.
            For row As Integer = 0 To 2
                f.GRD1.Row = row
                f.GRD1.Col = 2
                ' Raises the update as if the code cell had just been edited in that row.
                f.GRD1.RaiseAfterColUpdate()
            Next
            ' Row 0 (40500) keeps the 0 already typed, so the default fills only an empty ratio;
            ' row 1 (30000) is cleared; row 2 (41000) gets 100.
            Assert.Equal({0D, DBNull.Value, 100D}, table.Rows.Cast(Of DataRow).Select(Function(r) r(4)).ToArray())
            Assert.Equal("x", table.Rows(1)(3))
        End Using
    End Sub

    <Fact>
    Public Sub Entry_LocksTheRatioOutsideTheCodeRangeAndRenumbersOnSort()
        Using f As New DataEntryForm
            Dim table As DataTable = EntryTable()
            f.GRD1.SetDataBinding(table, "")
            ' With FetchStyle on the ratio column, the grid raises FetchCellStyle for each of its
            ' cells as they are formatted.
            f.GRD1.Splits(0).DisplayColumns(4).FetchStyle = True
            Dim locked As New List(Of Boolean)
            AddHandler f.GRD1.FetchCellStyle, Sub(s, e) locked.Add(e.CellStyle.Locked)
            Dim view As DataGridView = f.GRD1.Controls.OfType(Of DataGridView).Single()
            f.GRD1.Row = 1
            For row As Integer = 0 To 2
                ' Reading FormattedValue forces formatting, and so one FetchCellStyle, for each
                ' row.
                Dim shown As Object = view.Rows(row).Cells(4).FormattedValue
            Next
            ' Only row 1, whose code 30000 lies outside 40100-42200, gets a locked ratio.
            Assert.Equal({False, True, False}, locked.ToArray())

            ' Sorting by name (b, a, c becomes a, b, c) renumbers column 0 by display order: the
            ' "a" row (table row 1) gets 1 and the "b" row (table row 0) gets 2.
            view.Sort(view.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
            Assert.Equal({2, 1, 3}, table.Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray())
            ' Renumbering leaves the rows Unchanged, so a sort alone does not make data to save.
            Assert.Equal(DataRowState.Unchanged, table.Rows(0).RowState)
        End Using
    End Sub

    <Fact>
    Public Sub Entry_SaveStopsAtAnIncompleteRow()
        Using f As New DataEntryForm
            ' The four-by-two grid list the load builds before it stops; GRD4 is at (1, 1).
            SetField(f, "_grids", New UserControl.myC1TrueDBGrid(,) {{f.GRD1, f.GRD2}, {f.GRD3, f.GRD4}, {f.GRD5, f.GRD6}, {f.GRD7, f.GRD8}})
            Dim table As New DataTable
            table.Columns.Add("年月範囲終点", GetType(Integer))
            table.Columns.Add("薬品コードID", GetType(Integer))
            table.Columns.Add("摝袅㊰㏾㓈", GetType(Integer))
            table.Rows.Add(1, 1, 11)
            ' The second row lacks the column 1 value, which the save check requires.
            table.Rows.Add(2, DBNull.Value, 12)
            f.GRD4.SetDataBinding(table, "")

            ' The save stops at the check without throwing: it selects tab 1 on both tabTab1 and
            ' tabTab3 and puts the cursor on the empty cell, row 1 and column 1.
            Assert.Null(Raise(f.btnOK, "OnClick"))
            Assert.Equal(1, f.tabTab1.SelectedIndex)
            Assert.Equal(1, f.tabTab3.SelectedIndex)
            Assert.Equal({1, 1}, {f.GRD4.Row, f.GRD4.Col})

            table.Rows(1)(1) = 5
            ' With the row complete, the save gets past the check and reaches the database module,
            ' whose initializer fails.
            Assert.IsType(Of TypeInitializationException)(Raise(f.btnOK, "OnClick"))

            ' Print with a cell still in edit: the edit is written before the rows are checked.
            SetField(f, "_isDirty", True)
            f.GRD4.Row = 1
            f.GRD4.Col = 1
            f.GRD4.EditActive = True
            f.GRD4.Columns(1).Value = ""
            Using New MessageBoxes(DialogResult.Yes)
                Assert.Null(Raise(f.btnPrint, "OnClick"))
            End Using
            ' The empty text left in the open edit reached the table as DBNull, so the edit was
            ' committed before the check ran.
            Assert.Equal(DBNull.Value, table.Rows(1)(1))
        End Using
    End Sub

#End Region

#Region " MainForm4 (carry-over) "

    ''' <summary>
    ''' The carry-over form as its load leaves it (the load lists its grids and tab pages, then stops at
    ''' the database), each tab's grid on a table of (code, name, kind, amount).
    ''' </summary>
    Private Shared Function CarryOverForm(ByRef table As DataTable) As MainForm4
        Dim f As New MainForm4
        SetField(f, "_grids", New UserControl.myC1TrueDBGrid() {f.GRD1, f.GRD2, f.GRD3, f.GRD4})
        SetField(f, "_tabPages", New TabPage() {f.TabPage1, f.TabPage2, f.TabPage3, f.TabPage4})
        For Each g As UserControl.myC1TrueDBGrid In {f.GRD1, f.GRD2, f.GRD3, f.GRD4}
            ' table is ByRef and is replaced on each pass, so the caller ends up holding GRD4's
            ' table.
            table = New DataTable
            table.Columns.Add(T("秔矪㊰㏾㓈"), GetType(Integer))
            table.Columns.Add(T("秒矬嘌"), GetType(String))
            table.Columns.Add(T("朙颓榏駛圸圇"), GetType(Integer))
            table.Columns.Add(T("望颕榉駙"), GetType(Decimal))
            ' Codes 10100, 10200 and 10900 with kinds 0, 1 and 0 and amounts 100, 200 and 300.
            table.Rows.Add(10100, "a", 0, 100D)
            table.Rows.Add(10200, "b", 1, 200D)
            table.Rows.Add(10900, "c", 0, 300D)
            g.SetDataBinding(table, "")
        Next
        Return f
    End Function

    <Fact>
    Public Sub CarryOver_RoundsTypedAmountsAndRefusesComputedOnes()
        Dim table As DataTable = Nothing
        Using f As MainForm4 = CarryOverForm(table), boxes As New MessageBoxes(DialogResult.OK)
            Dim g As UserControl.myC1TrueDBGrid = f.GRD4
            g.Col = 3
            g.EditActive = True
            ' "1234.5" is stored as 1235: the half rounds up, where banker's rounding would give
            ' 1234.
            g.Columns(3).Value = "1234.5"
            g.EditActive = False
            Assert.Equal(1235D, table.Rows(0)(3))

            g.Row = 1
            ' Row 1 (kind 1) refuses an edit; row 2, though its kind is 0, refuses too. Each
            ' refusal shows a box, hence two.
            Assert.False(g.EditActivate())
            g.Row = 2
            Assert.False(g.EditActivate())
            Assert.Equal(2, boxes.Shown.Count)
            g.Row = 0
            ' Row 0 still accepts an edit after the refusals.
            Assert.True(g.EditActivate())
        End Using
    End Sub

    <Fact>
    Public Sub CarryOver_SaveStopsAtARowWithoutAccountName()
        Dim table As DataTable = Nothing
        Using f As MainForm4 = CarryOverForm(table)
            ' Clears the account name of GRD3's third row; CarryOverForm's table variable holds
            ' only GRD4's table, so the row is reached through DataSource.
            CType(f.GRD3.DataSource, DataTable).Rows(2)(1) = DBNull.Value
            ' The save stops without throwing and shows the fault: TabPage3 selected, cursor on
            ' row 2 in the name column, 1.
            Assert.Null(Raise(f.btnOK, "OnClick"))
            Assert.Same(f.TabPage3, f.tabTab1.SelectedTab)
            Assert.Equal(2, f.GRD3.Row)
            Assert.Equal(1, f.GRD3.Col)

            CType(f.GRD3.DataSource, DataTable).Rows(2)(1) = "c"
            ' With the name restored, the save goes on to the database module and fails in its
            ' initializer.
            Assert.IsType(Of TypeInitializationException)(Raise(f.btnOK, "OnClick"))
        End Using
    End Sub

#End Region

#Region " PrintOptionsForm3 "

    <Fact>
    Public Sub PrintOptions_AsksForASheetThenStopsAtTheDatabase()
        Using f As New PrintOptionsForm3, boxes As New MessageBoxes(DialogResult.OK)
            f.Show()
            For Each sheet As CheckBox In {f.chkPrint01, f.chkPrint02, f.chkPrint03, f.chkPrint04}
                ' Clears every sheet, so the print has nothing to print.
                sheet.Checked = False
            Next
            f.btnPrint.ClickMe()
            ' With no sheet chosen, one message box is shown and the click returns normally.
            Assert.Equal(1, boxes.Shown.Count)
            f.chkPrint02.Checked = True
            ' ClickMe runs the handler without reflection, so the database initializer failure
            ' arrives unwrapped.
            Assert.Throws(Of TypeInitializationException)(Sub() f.btnPrint.ClickMe())
        End Using
    End Sub

#End Region

#Region " AccountReportForm, MonthlyReportForm "

    <Fact>
    Public Sub AccountReport_SelectsByKindAndGroupsTheFilteredRows()
        Using f As New AccountReportForm
            Dim table As New DataTable
            table.Columns.Add("秕短儸儇", GetType(Integer))
            table.Columns.Add("遽掚㋖㏫㒱", GetType(Boolean))
            table.Columns.Add("胈杬儸儇", GetType(Integer))
            ' Kinds 1, 1, 3 and 4, none selected, all with column 2 at 0.
            For Each kind As Integer In {1, 1, 3, 4}
                table.Rows.Add(kind, False, 0)
            Next
            f.DataGrid.SetDataBinding(table, "")
            Dim selected = Function() String.Join("", table.Rows.Cast(Of DataRow).Select(Function(r) If(CBool(r(1)), "1", "0")))

            ' Each press sets the rows, then the button states stop at a hidden count expression.
            Assert.IsAssignableFrom(Of InvalidExpressionException)(Raise(f.cmdSelSisan, "OnClick"))
            ' Selecting by cmdSelSisan marks only the kind 3 row.
            Assert.Equal("0010", selected())
            Raise(f.cmdSelAll, "OnClick")
            Assert.Equal("1111", selected())
            Raise(f.cmdRelSyunyu, "OnClick")
            ' Releasing by cmdRelSyunyu clears the two kind 1 rows and leaves 3 and 4 selected.
            Assert.Equal("0011", selected())

            f.rdoFilterKamokuY.Checked = True
            ' Switching the filter throws at the same hidden expression, but only after column 2
            ' has been written.
            Assert.ThrowsAny(Of InvalidExpressionException)(Sub() f.rdoFilterKamokuN.Checked = True)
            ' After the filter change, column 2 is 1 for kinds 1 and 4 and 0 for kind 3.
            Assert.Equal({1, 1, 0, 1}, table.Rows.Cast(Of DataRow).Select(Function(r) CInt(r(2))).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub MonthlyReport_PrintsNothingWhenItsSaveFails()
        Using f As New MonthlyReportForm, boxes As New MessageBoxes(DialogResult.OK)
            Dim table As New DataTable
            table.Columns.Add("勘定科目区分", GetType(Integer))
            table.Columns.Add("削除", GetType(Boolean))
            f.ResultGrid.SetDataBinding(table, "")
            ' An empty list: preview shows a box and returns.
            Assert.Null(Raise(f.btnPreview, "OnClick"))
            table.Rows.Add(1, True)
            ' A row is present, but the save still fails: one more box, two in all, and no
            ' ReportViewerForm is opened.
            Assert.Null(Raise(f.btnPreview, "OnClick"))
            Assert.Equal(2, boxes.Shown.Count)
            Assert.Empty(Application.OpenForms.OfType(Of ReportViewerForm))
        End Using
    End Sub

    <Fact>
    Public Sub MonthlyReport_SelectingAKindEnablesTheReleaseButtonOfThatKind()
        Using f As New MonthlyReportForm
            Dim table As New DataTable
            table.Columns.Add("勘定科目区分", GetType(Integer))
            ' Here 削除 is an Integer column, unlike the Boolean one in the preview test; the
            ' selection writes 1 into it.
            table.Columns.Add("削除", GetType(Integer))
            table.Rows.Add(1, 0)
            f.ResultGrid.SetDataBinding(table, "")
            Assert.Null(Raise(f.cmdSelSyunyu, "OnClick"))
            Assert.Equal(1, CInt(table.Rows(0)("削除")))
            ' Selecting kind 1 enables that kind's release button and leaves cmdRelSisan disabled.
            Assert.True(f.cmdRelSyunyu.Enabled)
            Assert.False(f.cmdRelSisan.Enabled)
        End Using
    End Sub

#End Region

#Region " AccountSelectForm "

    <Fact>
    Public Sub AccountSelect_AcceptsAListWhoseEveryRowIsSelected()
        ' No is the answer given to any box; none should appear.
        Using f As New AccountSelectForm With {.SelectRows = 1}, boxes As New MessageBoxes(DialogResult.No)
            Dim table As New DataTable
            table.Columns.Add("釓饌", GetType(String))
            table.Columns.Add("雃謌姽轣а", GetType(String))
            table.Rows.Add("a", "◎")
            table.Rows.Add("b", "◎")
            f.GRD1.SetDataBinding(table, "")
            ' InputCheck is private, so it is called through reflection; True means every row is
            ' marked "◎" and the list passes.
            Assert.True(CBool(f.GetType().GetMethod("InputCheck", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, Nothing)))
            Assert.Empty(boxes.Shown)
        End Using
    End Sub

#End Region

End Class
