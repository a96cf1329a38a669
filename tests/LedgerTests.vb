' The ledgers: the calculator popup and its engine, the date picker, and the per-account ledger's amount
' entry and renumbering on an in-memory table bound through the grid stand-in. Column names are made as the forms make them (TextTransformer).

Public Class LedgerTests

    ''' <summary>
    ''' Non-public instance members: the protected On* event raisers and the form's private fields
    ''' set further down.
    ''' </summary>
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>
    ''' Column and control names go through the same transform the forms apply, so the lookups below
    ''' match the names the forms create.
    ''' </summary>
    Private Shared Function T(ByVal s As String) As String
        Return TextTransformer.TransformAndIntern(s)
    End Function

    ' A click as myButton.ClickMe gives it once the button has the focus.
    Private Shared Sub Click(ByVal c As Control)
        ' OnClick is Protected, so it is reached by reflection on Control; Invoke still dispatches
        ' to any override in the control's own class.
        GetType(Control).GetMethod("OnClick", Hidden).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Keys go straight to the form's OnKeyDown, one KeyEventArgs each, in the order given, so the
    ''' form's key handling sees them whatever control has the focus.
    ''' </summary>
    Private Shared Sub Press(ByVal f As Form, ParamArray ks As Keys())
        For Each k As Keys In ks
            GetType(Control).GetMethod("OnKeyDown", Hidden).Invoke(f, {New KeyEventArgs(k)})
        Next
    End Sub

    <Fact>
    Public Sub Calculator_ComputesFromKeysAndReturnsTheResult()
        Using f As New CalculatorForm With {.ValueInit = 100D}
            ' Shown first so the form's Load has run before any key arrives.
            f.Show()
            ' The result 300 shows operators apply in entry order: 100 + 50 = 150, then 150 × 2 =
            ' 300, where precedence would give 200.
            Press(f, Keys.Add, Keys.D5, Keys.D0, Keys.Multiply, Keys.D2, Keys.Enter)
            Assert.Equal(DialogResult.OK, f.DialogResult)
            Assert.Equal(300D, f.ValueCalc)
        End Using
    End Sub

    <Fact>
    Public Sub Calculator_MemoryKeysStoreAddAndRecall()
        Using f As New CalculatorForm
            f.Show()
            ' Memory trace: S stores 2, A adds 3 to make 5, and R + R gives 5 + 5 = 10.
            Press(f, Keys.C, Keys.D2, Keys.S, Keys.F12, Keys.D3, Keys.A, Keys.F12, Keys.R, Keys.Add, Keys.R, Keys.Enter)
            Assert.Equal(10D, f.ValueCalc)
        End Using
    End Sub

    <Fact>
    Public Sub Calculator_ADigitAfterAMemoryKeyStartsANewNumber()
        Using f As New CalculatorForm
            f.Show()
            ' A adds 9 to memory, the 1 typed after it starts a fresh 11 rather than 91, the
            ' second A makes 20, and R + 5 gives 25.
            Press(f, Keys.F12, Keys.C, Keys.D9, Keys.A, Keys.D1, Keys.D1, Keys.A, Keys.R, Keys.Add, Keys.D5, Keys.Enter)
            Assert.Equal(25D, f.ValueCalc)
        End Using
    End Sub

    <Fact>
    Public Sub Calculator_TaxKeyAddsTheTaxAndAgainShowsTheTaxAmount()
        Using f As New CalculatorForm
            f.Show()
            Dim taxIncluded As Control = AppHelpers.FindControlByName(f, T("gŰɭ͖ш"))
            Press(f, Keys.D1, Keys.D0, Keys.D0, Keys.D0)
            ' One click turns 1,000 into 1,080; after F12 the same 1,000 clicked twice yields 80,
            ' the difference alone.
            Click(taxIncluded)
            Press(f, Keys.Enter)
            Assert.Equal(1080D, f.ValueCalc)
            Press(f, Keys.F12, Keys.D1, Keys.D0, Keys.D0, Keys.D0)
            Click(taxIncluded)
            Click(taxIncluded)
            Press(f, Keys.Enter)
            Assert.Equal(80D, f.ValueCalc)
        End Using
    End Sub

    <Fact>
    Public Sub Calculator_RefusesAnEleventhDigitADivisionByZeroAndAStartValueTooLong()
        ' Ten "9" keys fill the ten-digit limit given here and the eleventh returns False; Calc
        ' reports a refusal by its result, not by an exception.
        Dim c As New Calculator(10)
        For i As Integer = 1 To 10
            Assert.True(c.Calc("9", 0D))
        Next
        Assert.False(c.Calc("9", 0D))
        Assert.True(c.Calc(T("Gūɷ"), 0D))
        Assert.True(c.Calc("0", 0D))
        Assert.False(c.Calc(T("Fųɴ"), 0D))
        ' The start value 12345678901 has eleven digits, one past the limit.
        Assert.False(c.Calc(T("Cł"), 12345678901D))
    End Sub

    <Fact>
    Public Sub DatePicker_ReturnsTheDayPickedInTheChosenMonth()
        Using f As New DatePickerForm(#3/15/2016#)
            f.Show()
            ' Choosing the fifth month keeps the start value's year; the day button is then found
            ' by its caption among buttons whose names start with btnD.
            CType(AppHelpers.FindControlByName(f, "btnM05"), RadioButton).PerformClick()
            Dim day20 As Button = f.Controls.OfType(Of Button)().First(Function(b) b.Name.StartsWith("btnD") AndAlso b.Text = "20")
            day20.PerformClick()
            Assert.Equal(DialogResult.OK, f.DialogResult)
            Assert.Equal(#5/20/2016#, f.SelectedDay)
        End Using
        Using f As New DatePickerForm(Date.MinValue)
            ' A Date.MinValue start gives DateInit today's month and day in year 2016.
            Assert.Equal(DateSerial(2016, Today.Month, Today.Day), f.DateInit)
        End Using
    End Sub

    ''' <summary>
    ''' Names and types are paired by index, seventeen of each; the names go through T when the
    ''' table is built.
    ''' </summary>
    Private Shared ReadOnly Fields As String() = {"逡瑫", "W彷攊曤", "严ㅱ騇", "兣厞眬嵷挊惤", "秔矪㊰㏾㓈", "內郐", "凸郐", "殉鯙", "伙硫睨僶", "幷昊柤", "摝袅㊰㏾㓈", "秕短儸儇", "釕饎儸儇", "摜袂嘏̳", "摜袂儸儇", "秕短嘏̳", "佻琫就穩"}
    Private Shared ReadOnly FieldTypes As Type() = {GetType(Integer), GetType(Date), GetType(Integer), GetType(Date), GetType(Integer), GetType(Decimal), GetType(Decimal), GetType(Decimal), GetType(Integer), GetType(Date), GetType(String), GetType(Integer), GetType(Integer), GetType(String), GetType(Integer), GetType(String), GetType(Integer)}

    ''' <summary>
    ''' A ledger over rows (the form's sequence, day order, account and the two amount columns) of one day, carried-forward balance 1,000.
    ''' Its grid's RowColChange handler reads a garbled column name (a hidden string) and is taken off.
    ''' </summary>
    Private Shared Function NewLedger(ByVal alignment As Integer, ParamArray rows As Object()()) As LedgerForm
        Dim f As New LedgerForm()
        Dim ds As New DataSet
        Dim dt As DataTable = ds.Tables.Add()
        For i As Integer = 0 To Fields.Length - 1
            dt.Columns.Add(T(Fields(i)), FieldTypes(i))
        Next
        For Each r As Object() In rows
            ' Each row array gives five values: r(0) fills columns 0 and 8, r(1) and r(2) columns
            ' 2 and 4, r(3) and r(4) the Decimal columns 5 and 6. Thirteen values reach seventeen
            ' columns, so the last four keep their default, DBNull.
            dt.Rows.Add(r(0), #4/1/2016#, r(1), #4/1/2016#, r(2), r(3), r(4), DBNull.Value, r(0), #4/1/2016#, DBNull.Value, 0, DBNull.Value)
        Next
        ' Sorting by column 0 fixes the order of DefaultView, which Cell indexes by position.
        dt.DefaultView.Sort = T("逡瑫")
        ' The form's data set and display style are private fields, set by reflection so the form
        ' works on this table.
        f.GetType().GetField("_dataSet", Hidden).SetValue(f, ds)
        Dim style As New ReportHelpers.DisplayStyle With {.StyleAlignment = alignment}
        f.GetType().GetField("_displayMode", Hidden).SetValue(f, style)
        f.lblKurikosiZandaka.Text = "1,000"
        Dim rowColChange As EventInfo = GetType(UserControl.myC1TrueDBGrid).GetEvent("RowColChange")
        ' RemoveEventHandler matches a delegate by target and method, so one built on this form
        ' and OnRowColChanged removes the handler the form attached.
        rowColChange.RemoveEventHandler(f.DataGrid, [Delegate].CreateDelegate(rowColChange.EventHandlerType, f, GetType(LedgerForm).GetMethod("OnRowColChanged", Hidden)))
        ' Binding comes after the removal, so a RowColChange raised while binding cannot reach
        ' that handler.
        f.DataGrid.SetDataBinding(dt, "")
        Return f
    End Function

    Private Shared Function Cell(ByVal f As LedgerForm, ByVal row As Integer, ByVal field As String) As Object
        ' row is a position in the sorted DefaultView, not in Rows.
        Return f.DataGrid.SourceTable.DefaultView(row)(T(field))
    End Function

    <Fact>
    Public Sub Ledger_EnteringAnAmountOnOneSideClearsTheOtherSideOfTheRow()
        Using f As LedgerForm = NewLedger(1, {1, 1, 1, DBNull.Value, 300D})
            ' Setting Col, then EditActive True, the text and EditActive False enters and commits
            ' the value as a user edit would; the asserts show the commit stored 500, cleared the
            ' 300 in the other amount column and set the dirty flag.
            f.DataGrid.Col = f.DataGrid.Columns.IndexOf(f.DataGrid.Columns(T("內郐")))
            f.DataGrid.EditActive = True
            f.DataGrid.Columns(T("內郐")).Text = "500"
            f.DataGrid.EditActive = False
            Assert.Equal(500D, CDec(Cell(f, 0, "內郐")))
            Assert.True(IsDBNull(Cell(f, 0, "凸郐")))
            Assert.True(CBool(f.GetType().GetField("_isDirty", Hidden).GetValue(f)))
        End Using
    End Sub

    <Fact>
    Public Sub Ledger_ATypedDescriptionTakesItsAccountFromTheLedgersOwnCompany()
        Using f As LedgerForm = NewLedger(1, {1, 1, 1, DBNull.Value, 100D})
            Dim list As New DataTable
            list.Columns.Add("法人CD", GetType(Integer))
            ' The first column is Integer; the six added after it default to String.
            For Each c As String In {"摝袅㊰㏾㓈", "摛袃嘌", "摜袂儸儇", "秔矪㊰㏾㓈", "秒矬嘌", "秕短儸儇"}
                list.Columns.Add(T(c))
            Next
            ' Both rows share the description "a" and differ in 法人CD (2 first, 1 second), so the
            ' expected "own" shows the match is chosen by that code, not by list order.
            list.Rows.Add(2, "a", "other", 0, 2, "a", 0)
            list.Rows.Add(1, "a", "own", 0, 1, "a", 0)
            f.DescriptionDropdown.SetDataBinding(list, "")
            f.DataGrid.Col = f.DataGrid.Columns.IndexOf(f.DataGrid.Columns(T("摝袅㊰㏾㓈")))
            f.DataGrid.EditActive = True
            f.DataGrid.Columns(T("摝袅㊰㏾㓈")).Text = "a"
            ' Record.Exception swallows any failure of the commit so the cells it set can still be
            ' checked.
            Record.Exception(Sub() f.DataGrid.EditActive = False)
            Assert.Equal("own", Cell(f, 0, "摜袂嘏̳"))
            Assert.Equal(1, CInt(Cell(f, 0, "秔矪㊰㏾㓈")))
        End Using
    End Sub

    <Fact>
    Public Sub Ledger_DeletingARowRenumbersRowsThatShareANumber()
        ' All three rows start with number 1 in column 0, so renumbering must give each its own.
        Using f As LedgerForm = NewLedger(1, {1, 1, 1, DBNull.Value, 100D}, {1, 2, 1, DBNull.Value, 200D}, {1, 3, 1, DBNull.Value, 300D})
            Dim renumber As MethodInfo = f.GetType().GetMethod("RenumberRows", Hidden)
            ' After renumbering, the form stops at a column name that the table doesn't hold (a hidden string).
            Assert.Throws(Of TargetInvocationException)(Function() renumber.Invoke(f, {f.DataGrid, EventArgs.Empty}))
            ' Sorted before comparison, so only the set of numbers counts, not which row got
            ' which.
            Assert.Equal({1, 2, 3}, f.DataGrid.SourceTable.Rows.Cast(Of DataRow).Select(Function(r) CInt(r(T("逡瑫")))).OrderBy(Function(n) n).ToArray())
        End Using
    End Sub

End Class
