' The blue-return statement (MainForm3 and its five tab forms), the e-Tax registration form and the
' consistency check. Behind the missing install folder every database path stops, so the tests set the
' grids' rows in memory; column names are the code's own literals.
Public Class StatementTests

    ''' <summary>
    ''' Public is included, so Member and Run reach public and non-public instance members alike.
    ''' </summary>
    Private Const Flags As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public

    Private Shared Function Member(ByVal obj As Object, ByVal name As String) As Object
        ' A property is tried first, then a field; if neither exists GetField returns Nothing and
        ' the call fails with NullReferenceException.
        Dim p As Reflection.PropertyInfo = obj.GetType().GetProperty(name, Flags)
        If p IsNot Nothing Then Return p.GetValue(obj)
        Return obj.GetType().GetField(name, Flags).GetValue(obj)
    End Function

    Private Shared Function Run(ByVal obj As Object, ByVal name As String, ParamArray args() As Object) As Object
        Try
            Return obj.GetType().GetMethod(name, Flags).Invoke(obj, args)
        Catch ex As Reflection.TargetInvocationException
            ' Rethrowing the inner exception lets tests assert the form's own exception type, such
            ' as TypeInitializationException, instead of the reflection wrapper.
            Throw ex.InnerException
        End Try
    End Function

    ' Clicks a form's button (the form is not shown: its Load stops at the database).
    Private Shared Sub Click(ByVal frm As Form, ByVal button As String)
        ' The button is fetched by name and its OnClick run through Run, so exceptions surface
        ' unwrapped.
        Run(Member(frm, button), "OnClick", EventArgs.Empty)
    End Sub

    ' Binds a grid to rows of Decimal columns (names as the code reads them).
    Private Shared Function Bind(ByVal grid As UserControl.myC1TrueDBGrid, ByVal rows As Integer, ParamArray cols() As String) As DataTable
        Dim t As New DataTable()
        For Each c As String In cols
            ' Every column is Decimal, so integers written later are stored and read back as
            ' Decimal.
            t.Columns.Add(c, GetType(Decimal))
        Next
        For i As Integer = 1 To rows
            ' New rows hold DBNull in every column until a test sets them.
            t.Rows.Add(t.NewRow())
        Next
        grid.SetDataBinding(t, "")
        Return t
    End Function

    ' Runs an action, answering every message box it opens.
    Private Shared Sub Answering(ByVal answer As DialogResult, ByVal action As Action)
        Using t As New Timer With {.Interval = 20}
            AddHandler t.Tick, Sub()
                                   ' Only the first modal form found is answered per tick, so
                                   ' several message boxes are answered one tick apart.
                                   For Each f As Form In Application.OpenForms
                                       If f.Modal Then f.DialogResult = answer : Exit For
                                   Next
                               End Sub
            t.Start()
            ' The action runs on the UI thread; the timer ticks inside the message loop of each
            ' modal dialog it opens.
            action()
        End Using
    End Sub

    Private Shared Function T(ByVal s As String) As String
        Return TextTransformer.TransformAndIntern(s)
    End Function

    <Fact>
    Public Sub MainForm3_BuildsItsFiveTabsThenStopsAtTheDatabaseModuleOnLoad()
        Dim caught As Exception = Nothing
        ' Load's exception goes to this handler instead of to Show's caller, so it is kept here
        ' for the type check.
        Dim h As Threading.ThreadExceptionEventHandler = Sub(s, e) caught = e.Exception
        AddHandler Application.ThreadException, h
        Try
            Dim f As New MainForm3()
            ' The five tab pages exist after the constructor, before Show.
            Assert.Equal(5, f.tabTab1.TabPages.Count)
            f.Show()
            ' Load titles the form, then Form_Ini's Finally closes a connection the module never made.
            Assert.EndsWith(Now.ToString("yyyy/MM/dd"), f.Text)
            Assert.IsType(Of TypeInitializationException)(caught)
        Finally
            RemoveHandler Application.ThreadException, h
        End Try
    End Sub

    <Fact>
    Public Sub CalculateTotals_CarriesTheTabsIntoTheSummaryTheDeductionAndTheBalanceSheet()
        Using f As New MainForm3()
            Dim sub1 = CType(Member(f, "frmSub1"), ExpenseForm)
            Dim sub2 = CType(Member(f, "frmSub2"), GridForm2)
            Dim sub5 = CType(Member(f, "frmSub5"), GridEditorForm)
            ' Row counts are sized so every index the totals read exists; cells left unset stay
            ' DBNull.
            Dim g1 = Bind(sub2.GRD1, 17, "貭姱鏓魌", "涌趸嘊褉", "望颕鏓魌", "望昨鏓魌", "宲侈澊辺")
            g1.Rows(16)("貭姱鏓魌") = 1000000D : g1.Rows(16)("涌趸嘊褉") = 200000D : g1.Rows(16)("宲侈澊辺") = 5000D
            g1.Rows(12)("望颕鏓魌") = 30000D : g1.Rows(12)("望昨鏓魌") = 40000D
            Bind(sub2.SecondaryGrid, 4, "釓饌").Rows(3)("釓饌") = 100000D
            Bind(sub2.DetailGrid, 5, "吊謉").Rows(4)("吊謉") = 20000D
            Bind(sub2.DetailGrid4, 15, "望颕鏓魌", "望昨鏓魌")
            Bind(sub2.DetailGrid5, 5, "吊謉")
            Bind(f.frmSub3.Grid, 1, "忀袅罏边а", "儚剰躸褊а")
            ' This tab's amounts are given as footer texts with thousand separators, which the
            ' totals read.
            f.frmSub3.Grid.Columns("忀袅罏边а").FooterText = "50,000"
            f.frmSub3.Grid.Columns("儚剰躸褊а").FooterText = "60,000"
            Bind(f.frmSub3.DetailGrid, 3, "望颕榉駙", "朮倜其̰")
            Bind(f.frmSub4.AccountGrid1, 3, "對謉", "剈彰米躈鱌", "翉彰米躈鱌")
            Bind(f.frmSub4.AccountGrid2, 3, "攬捗驌")
            Bind(sub5.GRD1, 24, "朝颗", "朝昪")
            Bind(sub5.GRD2, 24, "朝颗", "朝昪")

            ' Worked numbers: 1,000,000 + 200,000 + 100,000 = 1,300,000; less opening stock 30,000
            ' plus closing 40,000 gives 1,310,000; less 50,000 + 20,000 = 70,000 gives 1,240,000;
            ' less the deduction held at 100,000 gives 1,140,000.
            f.CalculateTotals()

            Assert.Equal(1300000D, sub1.Label04.intValue)           ' sales + household use + other income
            Assert.Equal(1310000D, sub1.Label07.intValue)           ' less opening, plus closing stock
            Assert.Equal(70000D, sub1.EntryLabel31.intValue)        ' depreciation + hired labour
            Assert.Equal(1240000D, sub1.EntryLabel46.intValue)
            Assert.Equal(100000D, f.frmSub4.FeeLabel.intValue)      ' the special deduction stops at 100,000
            Assert.Equal(1140000D, sub1.EntryLabel48.intValue)
            Assert.Equal(30000D, sub5.GRD1(7, "朝颗"))               ' opening stock into the balance sheet
            Assert.Equal(15000D, sub5.GRD1(23, "朝昪"))              ' depreciation difference + adjustment
            Assert.Equal(1240000D, sub5.GRD2(23, "朝昪"))
        End Using
    End Sub

    <Fact>
    Public Sub DeductionForm_RecalculateCapsTheDeductionAt650000Or100000()
        Using f As New DeductionForm()
            f.AvailableAmountLabel.intValue = 1000000D
            f.BaseAmountBox.intValue = 500000D
            f.AdjustmentBox.intValue = 100000D
            f.DeductionNoRadio.Checked = False
            ' Checking the option recalculates without a Recalculate call; the first bracket then
            ' takes the whole 500,000 base and the fee stays empty.
            f.DeductionOption1Radio.Checked = True
            Assert.Equal(500000D, f.FirstBracketLabel.intValue)
            Assert.Equal(50000D, f.FirstBracketRemainderLabel.intValue)
            Assert.Equal("", f.FeeLabel.Text)

            f.BaseAmountBox.intValue = 80000D
            f.AdjustmentBox.intValue = 30000D
            f.AvailableAmountLabel.intValue = 5000D
            f.DeductionOption1Radio.Checked = False
            f.DeductionNoRadio.Checked = True
            ' With the no-deduction option the note shows the 80,000 base, the fee is 0 and the
            ' first bracket is left empty.
            f.Recalculate()
            Assert.Equal(80000D, f.NoteLabel3.intValue)
            Assert.Equal(0D, f.FeeLabel.intValue)
            Assert.Equal("", f.FirstBracketLabel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub GridForm2_RowTotalIsTheRoundedSumOrEmptyWhenBothAreEmpty()
        Using f As New GridForm2()
            Dim grid As UserControl.myC1TrueDBGrid = f.DetailGrid
            Dim tbl = Bind(grid, 2, T("珼郐"), T("珼獨"), T("吊謉"))
            grid.Row = 0
            grid.Col = 0
            ' Each value is committed by RaiseAfterColUpdate, which works out the row total.
            grid.Columns(0).Value = 1200.4D
            grid.RaiseAfterColUpdate()
            grid.Col = 1
            grid.Columns(1).Value = 300.6D
            grid.RaiseAfterColUpdate()
            ' 1200.4 + 300.6 = 1501, stored in the total column.
            Assert.Equal(1501D, tbl.Rows(0)(T("吊謉")))
            Assert.True(f.Updated)

            grid.Columns(0).Value = DBNull.Value
            grid.Columns(1).Value = DBNull.Value
            ' With both amounts DBNull the total becomes DBNull, not 0.
            grid.RaiseAfterColUpdate()
            Assert.Same(DBNull.Value, tbl.Rows(0)(T("吊謉")))
        End Using
    End Sub

    <Fact>
    Public Sub GridForm_MovesAndDeletesDepreciationLinesUntilTheHiddenTotalsStopIt()
        Using f As New GridForm()
            Dim ds As New DataSet()
            Dim tbl = Bind(f.Grid, 3, "KINOU_SEQ", T("严ㅱ騇"), T("后磲Ȱ"), T("望颕榉駙"))
            ds.Tables.Add(tbl)
            ' The form keeps its data set in a private field, set here to hold the bound table.
            f.GetType().GetField("_gridDataSet", Flags).SetValue(f, ds)
            For i As Integer = 0 To 2
                ' Bind made these columns Decimal, so i + 1 is stored as Decimal and read back as
                ' 1D below.
                tbl.Rows(i)(T("严ㅱ騇")) = i + 1
                tbl.Rows(i)(T("望颕榉駙")) = (i + 1) * 1000
            Next
            ' The row limit asks the licence (refused) and then the database.
            Assert.Throws(Of TypeInitializationException)(Sub() Click(f, "btnLineInsert"))
            f.Grid.Row = 0
            ' Lines swap all but the first column; the footer totals then need hidden column names.
            Assert.ThrowsAny(Of Exception)(Sub() Click(f, "btnLineDown"))
            Assert.Equal(2000D, tbl.Rows(0)(T("望颕榉駙")))
            Assert.Equal(1000D, tbl.Rows(1)(T("望颕榉駙")))
            Assert.True(f.Updated)
            f.Grid.Row = 0
            ' Answering No keeps all three rows.
            Answering(DialogResult.No, Sub() Click(f, "btnLineDelete"))
            Assert.Equal(3, tbl.Rows.Count)
            ' Answering Yes removes row 0, and then the footer totals fail.
            Answering(DialogResult.Yes, Sub() Assert.ThrowsAny(Of Exception)(Sub() Click(f, "btnLineDelete")))
            Assert.Equal(2, tbl.Rows.Count)
            ' The old row 1, holding 1,000 and number 1 after the swap, is now first.
            Assert.Equal(1000D, tbl.Rows(0)(T("望颕榉駙")))
            Assert.Equal(1D, tbl.Rows(0)(T("严ㅱ騇")))
            ' A line's own amounts start from its quantity column, whose name is hidden.
            Assert.Throws(Of ArgumentException)(Sub() Run(f, "RecalculateRow", f.Grid))
        End Using
    End Sub

    <Fact>
    Public Sub RegistrationForm_ChecksNumbersByTheirCheckDigitsAndRefusesUnreadableDates()
        Using f As New RegistrationForm()
            ' Fourteen digits come back as sixteen, with two check digits appended; BuildCode11
            ' appends one digit to eleven.
            Assert.Equal("1234567123456744", Run(f, "BuildCode14", "12345671234567"))
            Assert.Equal("1234567890200005", Run(f, "BuildCode14", "12345678902000"))
            Assert.Equal("123456789018", Run(f, "BuildCode11", "12345678901"))
            Dim tab = CType(Member(f, "tabTab1"), TabControl)
            Dim ok As Boolean = True
            ' The last check digit is off by one, so validation fails and the first tab is
            ' selected.
            CType(Member(f, "txtRiyosyaNo"), TextBox).Text = "1234567123456745"
            Answering(DialogResult.OK, Sub() ok = CBool(Run(f, "ValidateInput")))
            Assert.False(ok)
            Assert.Equal(0, tab.SelectedIndex)
            CType(Member(f, "txtRiyosyaNo"), TextBox).Text = "1234567123456744"
            ' Both numbers are now the ones the builders produced.
            CType(Member(f, "PersonalNumber"), TextBox).Text = "123456789018"
            Answering(DialogResult.OK, Sub() ok = CBool(Run(f, "ValidateInput")))
            Assert.False(ok)
            Assert.Equal(1, tab.SelectedIndex)      ' numbers pass; the name is missing
            CType(Member(f, "txtSubmitDate"), TextBox).Text = "x"
            Answering(DialogResult.OK, Sub() ok = CBool(Run(f, "ValidateInput")))
            Assert.False(ok)
            Assert.Equal(0, tab.SelectedIndex)      ' an unreadable submit date is refused
            ' An empty submit date passes; only an unreadable one is refused.
            CType(Member(f, "txtSubmitDate"), TextBox).Text = ""
            CType(Member(f, "txtSimei"), TextBox).Text = "a"
            CType(Member(f, "txtBirthday"), TextBox).Text = "x"
            Answering(DialogResult.OK, Sub() ok = CBool(Run(f, "ValidateInput")))
            Assert.False(ok)
            Assert.Equal(2, tab.SelectedIndex)      ' blank phones pass; an unreadable birthday is refused
        End Using
    End Sub

    <Fact>
    Public Sub RegistrationForm_XmlExportStopsAtTheFirstHiddenElementName()
        Using f As New RegistrationForm()
            Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "statement-etax.xml")
            ' Deleting first keeps the later Exists check from seeing a file left by an earlier
            ' run; File.Delete does not throw when the file is missing.
            IO.File.Delete(path)
            ' SaveToFile reports failure as a non-empty string and writes no file.
            Assert.NotEqual("", CStr(Run(f, "SaveToFile", path)))
            Assert.False(IO.File.Exists(path))
            Dim doc As New DocumentBuilder()
            Dim root As ElementBuilder = doc.AppendRootElement("r")
            Assert.ThrowsAny(Of ArgumentException)(Sub() Run(f, "AddDetailRecords", root))
            ' The first child element got its two attributes before the throw.
            Assert.Equal(2, root.FirstChild.Attributes.Count)
        End Using
    End Sub

    <Fact>
    Public Sub IncomeSummaryForm_StacksTheMismatchedSectionsAndAnswersOkOrIgnore()
        Using f As New IncomeSummaryForm()
            ' Only entries 1 and 3 are enabled, so two panels are arranged.
            f._sectionEnabled = New Boolean() {False, True, False, True, False, False, False, False}
            Run(f, "ArrangeSections")
            Dim other = CType(Member(f, "pnl雑収入"), Panel)
            ' The first enabled panel is placed at Top 10 and the next starts 10 below its Bottom.
            Assert.Equal(10, other.Top)
            Assert.Equal(other.Bottom + 10, CType(Member(f, "pnl専従者給与"), Panel).Top)
            Click(f, "btnOK")
            Assert.Equal(DialogResult.OK, f.DialogResult)
            ' btnIgnore asks first; a Yes answer closes the form with Ignore.
            Answering(DialogResult.Yes, Sub() Click(f, "btnIgnore"))
            Assert.Equal(DialogResult.Ignore, f.DialogResult)
        End Using
    End Sub

    <Fact>
    Public Sub PrintingAndExcelExport_StopAtTheMissingInstallFolder()
        ' F8 saves the print options first; the database module can't start without the install folder.
        Using f As New PrintOptionsForm()
            Assert.Throws(Of TypeInitializationException)(Sub() Click(f, "btnPrintC"))
        End Using
        ' The export opens its template from the install folder before saving it.
        Using f As New PrintForm()
            ' ExportWorkbook reports failure as a non-empty string rather than throwing.
            Assert.NotEqual("", CStr(Run(f, "ExportWorkbook", IO.Path.GetTempFileName())))
        End Using
    End Sub
End Class
