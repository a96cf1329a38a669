' The consumption-tax worksheets (MainForm: simplified method, MainForm2: general method), the dialog that opens
' them, their consistency checks and their reports.

Public Class TaxFormTests

    ''' <summary>
    ''' Looks up a non-public instance method on the runtime type and invokes it with no arguments,
    ''' so only parameterless private methods can be reached this way; a Sub returns Nothing.
    ''' </summary>
    Private Shared Function CallPrivate(ByVal obj As Object, ByVal name As String) As Object
        Return obj.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(obj, Nothing)
    End Function

    ''' <summary>
    ''' Converts the label's Value with CDec, so assertions compare Decimal amounts rather than
    ''' displayed text.
    ''' </summary>
    Private Shared Function Amount(ByVal lbl As UserControl.myLabel) As Decimal
        Return CDec(lbl.Value)
    End Function

    ' 入力欄に金額を入れる
    Private Shared Sub Enter(ByVal ParamArray entries() As Object)
        ' Arguments come in pairs: each even index must be a myTextBox and the next item its
        ' amount, so callers must pass an even count or entries(i + 1) indexes past the end.
        For i As Integer = 0 To entries.Length - 1 Step 2
            DirectCast(entries(i), UserControl.myTextBox).Text = CStr(entries(i + 1))
        Next
    End Sub

    ' ラジオボタンの選択（同じページの他の選択は外れる）
    Private Shared Sub Choose(ByVal option1 As RadioButton)
        ' Sets Checked explicitly on every radio button that shares option1's parent, so exactly
        ' one of them, the chosen one, ends up checked.
        For Each r As RadioButton In option1.Parent.Controls.OfType(Of RadioButton)()
            r.Checked = r Is option1
        Next
    End Sub

    ' 開いたメッセージボックスに answer で答え続けるタイマー
    Private Shared Function AnswerMessageBoxes(ByVal answer As DialogResult) As Timer
        ' Ticks every 50 ms through the UI message loop, which keeps being pumped while a modal
        ' message box is open.
        Dim t As New Timer() With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   For Each b As Button In f.Controls.OfType(Of Button)()
                                       ' Clicks a modal form's button whose text equals the enum
                                       ' name, for example "Yes" for DialogResult.Yes, then
                                       ' returns so at most one button is clicked per tick; the
                                       ' caller must stop the timer.
                                       If f.Modal AndAlso b.Text = answer.ToString() Then b.PerformClick() : Return
                                   Next
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    <Fact>
    Public Sub SelectionDialog_HandsBackTheChosenWorksheet()
        Using d As New SelectionDialog()
            ' Show is used instead of ShowDialog so PerformClick can run without blocking the
            ' test.
            d.Show()
            d.btnSimple.PerformClick()
            Assert.Equal(DialogResult.OK, d.DialogResult)
            Assert.IsType(Of MainForm)(d.SelectForm)
            ' The worksheet handed back in SelectForm is disposed here explicitly, because the
            ' Using block covers only the dialog.
            d.SelectForm.Dispose()
        End Using
        Using d As New SelectionDialog()
            d.Show()
            d.btnGeneral.PerformClick()
            Assert.IsType(Of MainForm2)(d.SelectForm)
            d.SelectForm.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub MainForm2_AmountsGiveTheSevenPages()
        Using f As New MainForm2()
            Enter(f.Input01LA, 105000, f.Input01LB, 216000)             ' 1ページ：売上（税込）旧税率分・6.3% 分
            Enter(f.Row10LowerTextBoxA, 52500, f.Row10LowerTextBoxB, 108000) ' 2ページ：仕入（税込）
            Enter(f.GroupSevenTextBoxTen, 1050)                         ' 中間納付税額
            ' Recalculation runs once after all entries, so every derived cell below reflects all
            ' three inputs together.
            CallPrivate(f, "RecalculateValues")
            ' 105000 + 216000 = 321000 in sales; likewise 52500 + 108000 = 160500 in purchases.
            Assert.Equal(321000D, Amount(f.FirstLowerLabel01))
            Assert.Equal(160500D, Amount(f.SecondLowerLabel10))
            Assert.Equal(100000D, Amount(f.Cell3_14A))          ' 105000 × 100/105
            Assert.Equal(200000D, Amount(f.Cell3_15A))          ' 216000 × 100/108
            Assert.Equal(2000D, Amount(f.Cell4_14A))            ' 52500 × 4/105
            Assert.Equal(6300D, Amount(f.Cell4_15A))            ' 108000 × 6.3/108
            Assert.Equal(1D, Amount(f.Section5Label00D))        ' 課税売上割合
            ' 2000 + 6300, the purchase tax at the old rate and at 6.3%.
            Assert.Equal(8300D, Amount(f.Cell5_20D))
            Assert.Equal(12600D, Amount(f.Section6Label02C))    ' 200000 × 6.3%
            Assert.Equal(1700D, Amount(f.Section6Label15C))     ' (12600 - 6300) × 17/63
            Assert.Equal(1000D, CDec(f.GroupSevenTextBoxTen.Value)) ' 百円未満切捨て
            Assert.Equal(7300D, Amount(f.GroupSevenLabelEleven)) ' 8300 - 1000
        End Using
    End Sub

    <Fact>
    Public Sub MainForm_AmountsGiveTheDeemedPurchaseTax()
        Using f As New MainForm()
            Enter(f.Page1Line01A, 105000, f.Page1Line01B, 216000)   ' 売上（税込）旧税率分・6.3% 分
            Enter(f.Page4Row05B, 100000, f.Page4Row05C, 200000)     ' 第二種事業のみ
            Choose(f.OptionRadio)                                   ' 専業者のみなし仕入率
            CallPrivate(f, "RecalculateTotals")
            ' The 6.3% taxable sales come from 216000 × 100/108 = 200000.
            Assert.Equal(200000D, Amount(f.LabelFifteen))
            Assert.Equal(12600D, Amount(f.Group6Label02C))
            Assert.Equal(10080D, Amount(f.DetailLabelC))        ' 12600 × 80%
            Assert.Equal(2520D, Amount(f.Group6Label09C))
            Assert.Equal(680D, Amount(f.Group6Label15C))        ' 2520 × 17/63
            ' The 800 is the old-rate part: 100000 × 4% = 4000, less its 80% deemed purchase tax
            ' of 3200.
            Assert.Equal(3300D, Amount(f.Group7Label09))        ' 800 + 2520 の百円未満切捨て

            Enter(f.Page4Row08B, 100000)                        ' 第五種事業を加えて 2 種類
            Choose(f.ModeRadio)                                 ' 原則計算
            CallPrivate(f, "RecalculateTotals")
            ' Type two's sales of 300000 (100000 + 200000) against a 400000 total for both types
            ' give 0.75.
            Assert.Equal(0.75D, Amount(f.Group5Item08Primary))
            Assert.Equal(2600D, Amount(f.DetailLabelB))         ' 4000 × (4000×80% + 4000×50%) / 8000
            Assert.Equal(10080D, Amount(f.DetailLabelC))
            Choose(f.Section4Option13)                          ' 75% 特例：第二種の 80%
            CallPrivate(f, "RecalculateTotals")
            Assert.Equal(3200D, Amount(f.DetailLabelB))
        End Using
    End Sub

    <Fact>
    Public Sub MainForm_ConsistencyCheckRefusesUnbalancedBusinessSales()
        Using f As New MainForm()
            Enter(f.Page1Line01A, 105000, f.Page4Row04B, 90000)     ' 課税売上高（税抜）100000 と事業区分別の合計 90000
            CallPrivate(f, "RecalculateTotals")
            ' Answers Yes to each modal message box that ValidateInputs opens while 100000 and
            ' 90000 differ; the Finally block stops the timer so it cannot click dialogs in later
            ' steps.
            Dim t As Timer = AnswerMessageBoxes(DialogResult.Yes)
            Try
                Assert.False(CBool(CallPrivate(f, "ValidateInputs")))
            Finally
                t.Stop()
            End Try
            ' Raising the business sales to 100000 makes the two totals match, so no answering
            ' timer is started for this validation.
            Enter(f.Page4Row04B, 100000)
            CallPrivate(f, "RecalculateTotals")
            Assert.True(CBool(CallPrivate(f, "ValidateInputs")))
        End Using
    End Sub

    Private Shared Function Printed(ByVal rpt As DataDynamics.ActiveReports.ActiveReport, ByVal name As String) As String
        ' Reads the named item's text from the first rendered page; First throws if no item has
        ' that name.
        Return rpt.Document.Pages(0).Items.First(Function(i) i.Name = name).Text
    End Function

    <Fact>
    Public Sub MainForm_PageOnePrintsTheEnteredAmounts()
        Using f As New MainForm()
            Enter(f.Page1Line01A, 105000, f.Page1Line01B, 216000)
            CallPrivate(f, "RecalculateTotals")
            Dim rpt As New SummaryReport2(f)
            ' The report takes the form instance and must be Run before its Document has any pages
            ' to read.
            rpt.Run()
            Assert.Equal("105000", Printed(rpt, "Label57"))
            Assert.Equal("321000", Printed(rpt, "Label56"))
            ' 1・3ページの帳票は 3ページ（PageReport2）のレイアウト名が隠されていて止まる
            Assert.Throws(Of ArgumentException)(Sub() Call New SectionedReport(f).Run())
        End Using
    End Sub

    <Fact>
    Public Sub MainForm2_PagesOneAndTwoPrintTheEnteredAmounts()
        Using f As New MainForm2()
            Enter(f.Input01LA, 105000, f.Row10LowerTextBoxA, 52500)
            CallPrivate(f, "RecalculateValues")
            Dim rpt As New SummaryReport5(f)
            rpt.Run()
            Assert.Equal("105000", Printed(rpt, "F1_01_LA"))
            ' The same purchase amount is expected on page one (F1_10_K) and on page two
            ' (F2_31_LA).
            Assert.Equal("52500", Printed(rpt, "F1_10_K"))
            Assert.Equal("52500", Printed(rpt, "F2_31_LA"))
        End Using
    End Sub

    <Fact>
    Public Sub MainForm_ExcelExportStopsAtTheHiddenInstallFolder()
        Using f As New MainForm()
            ' A fixed file name in the temp folder; the test checks that it is never created.
            Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "taxform-export.xls")
            ' GenerateReport takes the target path and returns a message string; a non-empty
            ' message together with no file means the export stopped before writing anything.
            Dim message As String = CStr(f.GetType().GetMethod("GenerateReport", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {path}))
            Assert.NotEqual("", message)
            Assert.False(IO.File.Exists(path))
        End Using
    End Sub

End Class
