' The blue-return statement (MainForm3 and its five tab forms), the e-Tax registration form and the
' consistency check. Behind the missing install folder every database path stops, so the tests set the
' grids' rows in memory; column names are the code's own literals.
Public Class StatementTests

    Private Const Flags As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public

    Private Shared Function Member(ByVal obj As Object, ByVal name As String) As Object
        Dim p As Reflection.PropertyInfo = obj.GetType().GetProperty(name, Flags)
        If p IsNot Nothing Then Return p.GetValue(obj)
        Return obj.GetType().GetField(name, Flags).GetValue(obj)
    End Function

    Private Shared Function Run(ByVal obj As Object, ByVal name As String, ParamArray args() As Object) As Object
        Try
            Return obj.GetType().GetMethod(name, Flags).Invoke(obj, args)
        Catch ex As Reflection.TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ' Clicks a form's button (the form is not shown: its Load stops at the database).
    Private Shared Sub Click(ByVal frm As Form, ByVal button As String)
        Run(Member(frm, button), "OnClick", EventArgs.Empty)
    End Sub

    ' Binds a grid to rows of Decimal columns (names as the code reads them).
    Private Shared Function Bind(ByVal grid As UserControl.myC1TrueDBGrid, ByVal rows As Integer, ParamArray cols() As String) As DataTable
        Dim t As New DataTable()
        For Each c As String In cols
            t.Columns.Add(c, GetType(Decimal))
        Next
        For i As Integer = 1 To rows
            t.Rows.Add(t.NewRow())
        Next
        grid.SetDataBinding(t, "")
        Return t
    End Function

    ' Runs an action, answering every message box it opens.
    Private Shared Sub Answering(ByVal answer As DialogResult, ByVal action As Action)
        Using t As New Timer With {.Interval = 20}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.Modal Then f.DialogResult = answer : Exit For
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
    End Sub

    Private Shared Function T(ByVal s As String) As String
        Return TextTransformer.TransformAndIntern(s)
    End Function

    <Fact>
    Public Sub DeductionForm_RecalculateCapsTheDeductionAt650000Or100000()
        Using f As New DeductionForm()
            f.AvailableAmountLabel.intValue = 1000000D
            f.BaseAmountBox.intValue = 500000D
            f.AdjustmentBox.intValue = 100000D
            f.DeductionNoRadio.Checked = False
            f.DeductionOption1Radio.Checked = True
            Assert.Equal(500000D, f.FirstBracketLabel.intValue)
            Assert.Equal(50000D, f.FirstBracketRemainderLabel.intValue)
            Assert.Equal("", f.FeeLabel.Text)

            f.BaseAmountBox.intValue = 80000D
            f.AdjustmentBox.intValue = 30000D
            f.AvailableAmountLabel.intValue = 5000D
            f.DeductionOption1Radio.Checked = False
            f.DeductionNoRadio.Checked = True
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
            grid.Columns(0).Value = 1200.4D
            grid.RaiseAfterColUpdate()
            grid.Col = 1
            grid.Columns(1).Value = 300.6D
            grid.RaiseAfterColUpdate()
            Assert.Equal(1501D, tbl.Rows(0)(T("吊謉")))
            Assert.True(f.Updated)

            grid.Columns(0).Value = DBNull.Value
            grid.Columns(1).Value = DBNull.Value
            grid.RaiseAfterColUpdate()
            Assert.Same(DBNull.Value, tbl.Rows(0)(T("吊謉")))
        End Using
    End Sub

    <Fact>
    Public Sub IncomeSummaryForm_StacksTheMismatchedSectionsAndAnswersOkOrIgnore()
        Using f As New IncomeSummaryForm()
            f._sectionEnabled = New Boolean() {False, True, False, True, False, False, False, False}
            Run(f, "ArrangeSections")
            Dim other = CType(Member(f, "pnl雑収入"), Panel)
            Assert.Equal(10, other.Top)
            Assert.Equal(other.Bottom + 10, CType(Member(f, "pnl専従者給与"), Panel).Top)
            Click(f, "btnOK")
            Assert.Equal(DialogResult.OK, f.DialogResult)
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
    End Sub
End Class
