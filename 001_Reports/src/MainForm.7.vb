' Recalculates a multi-page tax-style form by copying and summing the Value properties of the
' form's labels and text boxes, page by page. Later pages read results that earlier pages just
' wrote, so the order of steps inside RecalculateTotals decides which values each total sees.
' ComputeBaseScore, CountFilledFields, ComputeWeightedTotal and ComputeGradeValue supply the row
' counts and multipliers it needs. ConfigureToolTips rebuilds one shared ToolTip for nine caption
' labels. ValidateInputs compares totals that RecalculateTotals fills and asks the user through
' Yes/No dialogs whether to continue, so the recalculation has to run first or the checks compare
' stale values.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------
    '　再計算（入力値から各ページの合計・税額を求める）
    '-------------------------------------------------------------------------------
    Private Sub RecalculateTotals()
        '''''''''''''''''''''''''''''''1ページ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ThirdLabel.Value = AppHelpers.SumValues(Section1Row01UpperLabelA.Value, FifthLabel.Value, FourthLabel.Value)
        Page1UpperLabelD.Value = AppHelpers.SumValues(FirstLabel2.Value, Page1UpperLabelB.Value, Page1UpperLabelC.Value)
        Page2UpperLabelD.Value = AppHelpers.SumValues(Page2UpperLabelA.Value, Page2UpperLabelB.Value, Page2UpperLabelC.Value)
        Page3UpperLabelD.Value = AppHelpers.SumValues(Page3UpperLabelA.Value, Page3UpperLabelB.Value, Page3UpperLabelC.Value)
        Page0UpperLabelD.Value = AppHelpers.SumValues(Page0UpperLabelA.Value, Page0UpperLabelB.Value, Page0UpperLabelC.Value)

        ' The slot labels mirror the four upper totals; slot 41 adds them and slot 35 then
        ' subtracts Row05 K and adds Row06 K, e.g. 1,000,000 − 200,000 + 50,000 = 850,000.
        SyncLabelSlot46.Value = ThirdLabel.Value
        SyncLabelSlot45.Value = Page1UpperLabelD.Value
        SyncLabelSlot44.Value = Page2UpperLabelD.Value
        SyncLabelSlot43.Value = Page3UpperLabelD.Value
        SyncLabelSlot41.Value = AppHelpers.SumValues(SyncLabelSlot46.Value, SyncLabelSlot45.Value, SyncLabelSlot44.Value, SyncLabelSlot43.Value)
        SyncLabelSlot35.Value = AppHelpers.SumValues(AppHelpers.SubtractValues(SyncLabelSlot41.Value, Section1Row05UpperLabelK.Value), Section1Row06UpperLabelK.Value)

        '上段合計から下段入力を引いた残りを右列へ
        ApplyColorValue(ThirdLabel, Page1Line01A, Page1Line01B, NoteLabel01C)
        ' ApplyColorValue runs for every row before the lower sums below, because those sums read
        ' the C-column labels it is passed and would otherwise add the previous pass's values.
        ApplyColorValue(Page1UpperLabelD, FirstTextBox, Page1Line021B, NoteLabel021C)
        ApplyColorValue(Page2UpperLabelD, Page1Line022A, Page1Line022B, NoteLabel022C)
        ApplyColorValue(Page3UpperLabelD, Page1Line03A, Page1Line03B, NoteLabel03C)
        ApplyColorValue(Page0UpperLabelD, Page0LowerTextA, Page0LowerTextB, NoteLabel00C)

        ' Lower row totals add columns A, B and C of each of the five rows, after the C labels
        ' have been refreshed above.
        SecondLabel.Value = AppHelpers.SumValues(Page1Line01A.Value, Page1Line01B.Value, NoteLabel01C.Value)
        Page1LabelLowerD.Value = AppHelpers.SumValues(FirstTextBox.Value, Page1Line021B.Value, NoteLabel021C.Value)
        Page2LabelLowerD.Value = AppHelpers.SumValues(Page1Line022A.Value, Page1Line022B.Value, NoteLabel022C.Value)
        Page3LabelLowerD.Value = AppHelpers.SumValues(Page1Line03A.Value, Page1Line03B.Value, NoteLabel03C.Value)
        Page0LabelLowerD.Value = AppHelpers.SumValues(Page0LowerTextA.Value, Page0LowerTextB.Value, NoteLabel00C.Value)

        ' Column totals run down the five rows; TwelfthLabel adds the A column, EleventhLabel the
        ' B column and TenthLabel the C column.
        TwelfthLabel.Value = AppHelpers.SumValues(Page1Line01A.Value, FirstTextBox.Value, Page1Line022A.Value, Page1Line03A.Value, Page0LowerTextA.Value)
        EleventhLabel.Value = AppHelpers.SumValues(Page1Line01B.Value, Page1Line021B.Value, Page1Line022B.Value, Page1Line03B.Value, Page0LowerTextB.Value)
        TenthLabel.Value = AppHelpers.SumValues(NoteLabel01C.Value, NoteLabel021C.Value, NoteLabel022C.Value, NoteLabel03C.Value, NoteLabel00C.Value)

        ' These per-row sums add only A and B and leave out C; slot 47 is the same A+B figure for
        ' the column totals.
        SyncLabelSlot52.Value = AppHelpers.SumValues(Page1Line01A.Value, Page1Line01B.Value)
        SyncLabelSlot51.Value = AppHelpers.SumValues(FirstTextBox.Value, Page1Line021B.Value)
        SyncLabelSlot50.Value = AppHelpers.SumValues(Page1Line022A.Value, Page1Line022B.Value)
        SyncLabelSlot49.Value = AppHelpers.SumValues(Page1Line03A.Value, Page1Line03B.Value)
        SyncLabelSlot48.Value = AppHelpers.SumValues(Page0LowerTextA.Value, Page0LowerTextB.Value)
        SyncLabelSlot47.Value = AppHelpers.SumValues(TwelfthLabel.Value, EleventhLabel.Value)
        '''''''''''''''''''''''''''''''3ページ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        LabelBThree.Value = TwelfthLabel.Value
        ' Page 3 starts from the page 1 column totals, so this block must stay after the column
        ' sums above.
        LabelCThree.Value = EleventhLabel.Value
        Row03TitleLabel.Value = AppHelpers.SumValues(LabelBThree.Value, LabelCThree.Value)
        FourthLabel2.Value = TenthLabel.Value
        ThirdLabel2.Value = AppHelpers.SumValues(FourthLabel2.Value, Row03TitleLabel.Value)
        LabelTwelveA.Value = AppHelpers.SumValues(Page3Row12B.Value, Page3Row12C.Value)
        SecondLabel2.Value = AppHelpers.SumValues(FirstTextBox2.Value, LabelTwelveA.Value)
        ' The B and C totals used for the next step add the page 3 row 12 amounts to the
        ' carried-over column totals.
        LabelBThirteen.Value = AppHelpers.SumValues(LabelBThree.Value, Page3Row12B.Value)
        LabelCThirteen.Value = AppHelpers.SumValues(LabelCThree.Value, Page3Row12C.Value)
        LabelThirteenA.Value = AppHelpers.SumValues(LabelBThirteen.Value, LabelCThirteen.Value)
        ' Each column is scaled by 100/105 and 100/108 respectively, e.g. 105,000 → 100,000 in B
        ' and 108,000 → 100,000 in C, and the result goes through RoundNumber with digit argument
        ' 0.
        LabelFourteen.Value = AppHelpers.RoundNumber(AppHelpers.DivideValues(AppHelpers.MultiplyValues(LabelBThirteen.Value, 100), 105), 0, 2)
        LabelFifteen.Value = AppHelpers.RoundNumber(AppHelpers.DivideValues(AppHelpers.MultiplyValues(LabelCThirteen.Value, 100), 108), 0, 2)
        LabelSixteen.Value = AppHelpers.SumValues(LabelFourteen.Value, LabelFifteen.Value)
        '''''''''''''''''''''''''''''''4ページ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '課税売上高（税抜）と事業区分別の合計（ValidateInputs で突き合わせる）
        Slot4Label03B.Value = LabelFourteen.Value
        Slot4Label03C.Value = LabelFifteen.Value
        ' Rows 04 to 09 of page 4 are summed per column; ValidateInputs warns when these sums
        ' differ from Slot4Label03B and Slot4Label03C, which copy the page 3 results.
        Slot4Label10B.Value = AppHelpers.SumValues(Page4Row04B.Value, Page4Row05B.Value, Page4Row06B.Value, Page4Row07B.Value, Page4Row08B.Value, Page4Row09B.Value)
        Slot4Label10C.Value = AppHelpers.SumValues(Page4Row04C.Value, Page4Row05C.Value, Page4Row06C.Value, Page4Row07C.Value, Page4Row08C.Value, Page4Row09C.Value)
        '''''''''''''''''''''''''''''''6ページ（課税標準額と消費税額）''''''''''''''''''''''''''''''''
        Group6Label01B.Value = AppHelpers.RoundNumber(LabelFourteen.Value, -3, 2)
        ' The page 6 bases pass the page 3 results through RoundNumber with digit argument −3,
        ' unlike the 0 and −2 used elsewhere.
        Group6Label01C.Value = AppHelpers.RoundNumber(LabelFifteen.Value, -3, 2)
        Group6Label01D.Value = AppHelpers.SumValues(Group6Label01B.Value, Group6Label01C.Value)
        ' Column B takes 4/100 and column C 6.3/100 of its base, e.g. 1,000,000 gives 40,000 and
        ' 63,000; these amounts are not rounded here.
        Group6Label02B.Value = AppHelpers.DivideValues(AppHelpers.MultiplyValues(Group6Label01B.Value, 4), 100)
        Group6Label02C.Value = AppHelpers.DivideValues(AppHelpers.MultiplyValues(Group6Label01C.Value, 6.3), 100)
        Group6Label02D.Value = AppHelpers.SumValues(Group6Label02B.Value, Group6Label02C.Value)
        '''''''''''''''''''''''''''''''5ページ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Slot5Label01B.Value = Group6Label02B.Value
        ' Page 5 copies the page 6 amounts, which is why the page 6 base block has to run before
        ' this one.
        Slot5Label01C.Value = Group6Label02C.Value
        Slot5Label01D.Value = Group6Label02D.Value
        Group5Item04Badge.Value = Slot5Label01B.Value
        Group5Item04Caption.Value = Slot5Label01C.Value
        Group5Item04Display.Value = Slot5Label01D.Value

        '事業区分別の課税売上高・売上割合・消費税額
        Group5Item06Badge.Value = Slot4Label10B.Value
        ' Group5Item06Display must hold the page 4 grand total before any SetBusinessRow call,
        ' because each row divides its own total by it to get its share.
        Group5Item06Caption.Value = Slot4Label10C.Value
        Group5Item06Display.Value = AppHelpers.SumValues(Group5Item06Badge.Value, Group5Item06Caption.Value)
        SetBusinessRow(Page4Row04B, Page4Row04C, Group5Item07Badge, Group5Item07Caption, Group5Item07Display, Group5Item07Primary, Row14NameLabel, Row14CodeLabel, Row14DescLabel)
        SetBusinessRow(Page4Row05B, Page4Row05C, Group5Item08Badge, Group5Item08Caption, Group5Item08Display, Group5Item08Primary, Row15NameLabel, Row15CodeLabel, Row15DescLabel)
        SetBusinessRow(Page4Row06B, Page4Row06C, Group5Item09Badge, Group5Item09Caption, Group5Item09Display, Group5Item09Primary, Row16NameLabel, Row16CodeLabel, Row16DescLabel)
        SetBusinessRow(Page4Row07B, Page4Row07C, Group5Item10Badge, Group5Item10Caption, Group5Item10Display, Group5Item10Primary, Row17NameLabel, Row17CodeLabel, Row17DescLabel)
        SetBusinessRow(Page4Row08B, Page4Row08C, Group5Item11Badge, Group5Item11Caption, Group5Item11Display, Group5Item11Primary, Row18NameLabel, Row18CodeLabel, Row18DescLabel)
        ' The sixth business row writes into the Row12 labels instead of Group5 items;
        ' ComputeGradeValue and the Ex2Row06PriceLabel line read Row12PriceLabel as that row's
        ' share.
        SetBusinessRow(Page4Row09B, Page4Row09C, Row12NameLabel, Row12CodeLabel, Row12DescLabel, Row12PriceLabel, Row19NameLabel, Row19CodeLabel, Row19DescLabel)
        ' Row13 totals add the six per-row amounts for column B and for column C, then combine the
        ' two.
        Row13NameLabel.Value = AppHelpers.SumValues(Row14NameLabel.Value, Row15NameLabel.Value, Row16NameLabel.Value, Row17NameLabel.Value, Row18NameLabel.Value, Row19NameLabel.Value)
        Row13CodeLabel.Value = AppHelpers.SumValues(Row14CodeLabel.Value, Row15CodeLabel.Value, Row16CodeLabel.Value, Row17CodeLabel.Value, Row18CodeLabel.Value, Row19CodeLabel.Value)
        Row13DescLabel.Value = AppHelpers.SumValues(Row13NameLabel.Value, Row13CodeLabel.Value)

        '1種類の事業の専業者：みなし仕入率をかける
        Dim filled As Integer = CountFilledFields()
        ' Exactly one non-zero row among page 4 rows 04–09 selects the single multiplier, e.g.
        ' only row 06 filled gives 0.7, so 40,000 becomes 28,000; any other count leaves both
        ' cells as DBNull.
        If filled = 1 Then
            Group5Item05Badge.Value = AppHelpers.RoundNumber(AppHelpers.MultiplyValues(Group5Item04Badge.Value, ComputeBaseScore()), 0, 2)
            Group5Item05Caption.Value = AppHelpers.RoundNumber(AppHelpers.MultiplyValues(Group5Item04Caption.Value, ComputeBaseScore()), 0, 2)
        Else
            Group5Item05Badge.Value = DBNull.Value
            Group5Item05Caption.Value = DBNull.Value
        End If
        ' With DBNull in both cells this sum reflects whatever SumValues yields for empty inputs.
        Group5Item05Display.Value = AppHelpers.SumValues(Group5Item05Badge.Value, Group5Item05Caption.Value)

        '2種類以上：原則計算（消費税額で加重平均したみなし仕入率）と特例計算（75%以上の事業のみなし仕入率）
        If filled >= 2 Then
            ' With two or more rows, column B uses the weighted multiplier from the per-row B
            ' amounts and column C the one from the C amounts, each applied to its page 5 base.
            Group5Item20Badge.Value = AppHelpers.RoundNumber(AppHelpers.MultiplyValues(Group5Item04Badge.Value, ComputeWeightedTotal(Row14NameLabel.Value, Row15NameLabel.Value, Row16NameLabel.Value, Row17NameLabel.Value, Row18NameLabel.Value, Row19NameLabel.Value)), 0, 2)
            Group5Item20Caption.Value = AppHelpers.RoundNumber(AppHelpers.MultiplyValues(Group5Item04Caption.Value, ComputeWeightedTotal(Row14CodeLabel.Value, Row15CodeLabel.Value, Row16CodeLabel.Value, Row17CodeLabel.Value, Row18CodeLabel.Value, Row19CodeLabel.Value)), 0, 2)
            ' The second alternative uses ComputeGradeValue, which is DBNull unless some row's
            ' share reaches 0.75.
            StatusLabelB.Value = AppHelpers.RoundNumber(AppHelpers.MultiplyValues(Group5Item04Badge.Value, ComputeGradeValue()), 0, 2)
            StatusLabelC.Value = AppHelpers.RoundNumber(AppHelpers.MultiplyValues(Group5Item04Caption.Value, ComputeGradeValue()), 0, 2)
        Else
            Group5Item20Badge.Value = DBNull.Value
            Group5Item20Caption.Value = DBNull.Value
            StatusLabelB.Value = DBNull.Value
            StatusLabelC.Value = DBNull.Value
        End If
        ' Totals for both alternatives are taken whether or not the branch above filled them.
        Group5Item20Display.Value = AppHelpers.SumValues(Group5Item20Badge.Value, Group5Item20Caption.Value)
        Group5Item21Display.Value = AppHelpers.SumValues(StatusLabelB.Value, StatusLabelC.Value)

        '控除対象仕入税額：選択した計算式区分の金額
        If OptionRadio.Checked Then
            ' The checked option decides which of the three results feeds page 6; they are tested
            ' in this order, and with none checked both cells become DBNull.
            DetailLabelB.Value = Group5Item05Badge.Value : DetailLabelC.Value = Group5Item05Caption.Value
        ElseIf ModeRadio.Checked Then
            DetailLabelB.Value = Group5Item20Badge.Value : DetailLabelC.Value = Group5Item20Caption.Value
        ElseIf Section4Option13.Checked Then
            DetailLabelB.Value = StatusLabelB.Value : DetailLabelC.Value = StatusLabelC.Value
        Else
            DetailLabelB.Value = DBNull.Value : DetailLabelC.Value = DBNull.Value
        End If
        DetailLabelD.Value = AppHelpers.SumValues(DetailLabelB.Value, DetailLabelC.Value)
        '''''''''''''''''''''''''''''''6ページ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Group6Label04B.Value = DetailLabelB.Value : Group6Label04C.Value = DetailLabelC.Value
        Group6Label04D.Value = AppHelpers.SumValues(Group6Label04B.Value, Group6Label04C.Value)
        Group6Label07B.Value = Group6Label04B.Value : Group6Label07C.Value = Group6Label04C.Value
        Group6Label07D.Value = AppHelpers.SumValues(Group6Label07B.Value, Group6Label07C.Value)
        Group6Label09B.Value = AppHelpers.SubtractValues(Group6Label02B.Value, Group6Label07B.Value)
        Group6Label09C.Value = AppHelpers.SubtractValues(Group6Label02C.Value, Group6Label07C.Value)
        Group6Label09D.Value = AppHelpers.SumValues(Group6Label09B.Value, Group6Label09C.Value)
        Group6Label10D.Value = Group6Label09D.Value
        Group6Label12B.Value = Group6Label09B.Value : Group6Label12C.Value = Group6Label09C.Value
        Group6Label12D.Value = AppHelpers.SumValues(Group6Label12B.Value, Group6Label12C.Value)
        Group6Label13D.Value = Group6Label12D.Value
        Group6Label15B.Value = AppHelpers.RoundNumber(AppHelpers.DivideValues(AppHelpers.MultiplyValues(Group6Label12B.Value, 25), 100), 0, 2)
        Group6Label15C.Value = AppHelpers.RoundNumber(AppHelpers.DivideValues(AppHelpers.MultiplyValues(Group6Label12C.Value, 17), 63), 0, 2)
        Group6Label15D.Value = AppHelpers.SumValues(Group6Label15B.Value, Group6Label15C.Value)
        SyncedLabelMain.Value = Group6Label15D.Value
        '''''''''''''''''''''''''''''''7ページ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Group7Label01.Value = Group6Label01D.Value
        Group7Label02.Value = Group6Label02D.Value
        Group7Label04.Value = Group6Label04D.Value
        Group7Label07.Value = Group6Label07D.Value
        Group7Label09.Value = AppHelpers.RoundNumber(Group6Label09D.Value, -2, 2)
        ' The user's text box is overwritten in place with its rounded value, so the entry changes
        ' on screen after each recalculation.
        Group7TextBox10.Value = AppHelpers.RoundNumber(Group7TextBox10.Value, -2, 2)
        If AppHelpers.ToDecimalOrDefault(Group7Label09.Value, 0D) >= AppHelpers.ToDecimalOrDefault(Group7TextBox10.Value, 0D) Then
            Group7Label11.Value = AppHelpers.SubtractValues(Group7Label09.Value, Group7TextBox10.Value)
            Group7Label12.Value = DBNull.Value
        Else
            Group7Label11.Value = DBNull.Value
            Group7Label12.Value = AppHelpers.SubtractValues(Group7TextBox10.Value, Group7Label09.Value)
        End If
        Group7Label15.Value = LabelSixteen.Value
        Group7Label18.Value = AppHelpers.RoundNumber(Group6Label12D.Value, -2, 2)
        Group7Label20.Value = AppHelpers.RoundNumber(Group6Label15D.Value, -2, 2)
        Group7TextBox21.Value = AppHelpers.RoundNumber(Group7TextBox21.Value, -2, 2)
        If AppHelpers.ToDecimalOrDefault(Group7Label20.Value, 0D) >= AppHelpers.ToDecimalOrDefault(Group7TextBox21.Value, 0D) Then
            Group7Label22.Value = AppHelpers.SubtractValues(Group7Label20.Value, Group7TextBox21.Value)
            Group7Label23.Value = DBNull.Value
        Else
            Group7Label22.Value = DBNull.Value
            Group7Label23.Value = AppHelpers.SubtractValues(Group7TextBox21.Value, Group7Label20.Value)
        End If
        Group7Label26.Value = AppHelpers.SubtractValues(AppHelpers.SumValues(Group7Label11.Value, Group7Label22.Value), AppHelpers.SumValues(Group7Label12.Value, Group7Label23.Value))

        '事業区分別の課税売上高（千円）と売上割合（%）
        ExampleLabel201K.Value = AppHelpers.RoundNumber(AppHelpers.DivideValues(Group5Item07Display.Value, 1000), 0, 2) : ExampleLabel201P.Value = AppHelpers.MultiplyValues(Group5Item07Primary.Value, 100)
        ' Each business row shows its total divided by 1,000 and rounded with digit argument 0,
        ' next to its share times 100, e.g. a share of 0.625 shows as 62.5.
        ExampleLabel202K.Value = AppHelpers.RoundNumber(AppHelpers.DivideValues(Group5Item08Display.Value, 1000), 0, 2) : ExampleLabel202P.Value = AppHelpers.MultiplyValues(Group5Item08Primary.Value, 100)
        ExampleLabel203K.Value = AppHelpers.RoundNumber(AppHelpers.DivideValues(Group5Item09Display.Value, 1000), 0, 2) : ExampleLabel203P.Value = AppHelpers.MultiplyValues(Group5Item09Primary.Value, 100)
        ExampleLabel204K.Value = AppHelpers.RoundNumber(AppHelpers.DivideValues(Group5Item10Display.Value, 1000), 0, 2) : ExampleLabel204P.Value = AppHelpers.MultiplyValues(Group5Item10Primary.Value, 100)
        ExampleLabel205K.Value = AppHelpers.RoundNumber(AppHelpers.DivideValues(Group5Item11Display.Value, 1000), 0, 2) : ExampleLabel205P.Value = AppHelpers.MultiplyValues(Group5Item11Primary.Value, 100)
        ExampleLabel206K.Value = AppHelpers.RoundNumber(AppHelpers.DivideValues(Row12DescLabel.Value, 1000), 0, 2) : Ex2Row06PriceLabel.Value = AppHelpers.MultiplyValues(Row12PriceLabel.Value, 100)
        '税率別の課税標準額（千円）・消費税額と地方消費税の課税標準となる消費税額
        ExampleLabel440K.Value = AppHelpers.DivideValues(Group6Label01B.Value, 1000) : ExampleLabel440S.Value = Group6Label02B.Value
        ExampleLabel463K.Value = AppHelpers.DivideValues(Group6Label01C.Value, 1000) : ExampleLabel463S.Value = Group6Label02C.Value
        ExampleLabel540S.Value = Group6Label12B.Value
        ExampleLabel563S.Value = Group6Label12C.Value
    End Sub

    '事業区分1行分：課税売上高(B,C,D)と売上割合、消費税額(B 4%、C 6.3%、D)
    Private Sub SetBusinessRow(ByVal inB As UserControl.myTextBox, ByVal inC As UserControl.myTextBox, _
                               ByVal salesB As UserControl.myLabel, ByVal salesC As UserControl.myLabel, ByVal salesD As UserControl.myLabel, ByVal share As UserControl.myLabel, _
                               ByVal taxB As UserControl.myLabel, ByVal taxC As UserControl.myLabel, ByVal taxD As UserControl.myLabel)
        ' Fills one business row: copies the B and C inputs, adds them, divides by the page 4
        ' grand total for the share, and takes 4% of B and 6.3% of C.
        salesB.Value = inB.Value
        salesC.Value = inC.Value
        salesD.Value = AppHelpers.SumValues(salesB.Value, salesC.Value)
        ' Only the row total goes through ToDecimalOrDefault, so a blank row divides 0; e.g.
        ' 250,000 of 1,000,000 gives 0.25, rounded with digit argument 3.
        share.Value = AppHelpers.RoundNumber(AppHelpers.DivideValues(AppHelpers.ToDecimalOrDefault(salesD.Value, 0D), Group5Item06Display.Value), 3, 2)
        ' Tax amounts follow the same rates as page 6, e.g. 200,000 in B gives 8,000 and 100,000
        ' in C gives 6,300.
        taxB.Value = AppHelpers.RoundNumber(AppHelpers.DivideValues(AppHelpers.MultiplyValues(salesB.Value, 4), 100), 0, 2)
        taxC.Value = AppHelpers.RoundNumber(AppHelpers.DivideValues(AppHelpers.MultiplyValues(salesC.Value, 6.3), 100), 0, 2)
        taxD.Value = AppHelpers.SumValues(taxB.Value, taxC.Value)
    End Sub

    '-------------------------------------------------------------------------------
    '　行動面(4-4)の結果選択
    '-------------------------------------------------------------------------------
    Private Function ComputeBaseScore() As Object
        '-- 初期化
        ComputeBaseScore = DBNull.Value

        ' Rows 04 to 09 are tested in order and the first row with a non-zero B or C sets the
        ' result, from 0.9 down to 0.4; if all are zero it stays DBNull.
        If AppHelpers.ToDecimalOrDefault(Page4Row04B.Value, 0D) <> 0 OrElse AppHelpers.ToDecimalOrDefault(Page4Row04C.Value, 0D) <> 0 Then

            ComputeBaseScore = 0.9D

        ElseIf AppHelpers.ToDecimalOrDefault(Page4Row05B.Value, 0D) <> 0 OrElse AppHelpers.ToDecimalOrDefault(Page4Row05C.Value, 0D) <> 0 Then

            ComputeBaseScore = 0.8D

        ElseIf AppHelpers.ToDecimalOrDefault(Page4Row06B.Value, 0D) <> 0 OrElse AppHelpers.ToDecimalOrDefault(Page4Row06C.Value, 0D) <> 0 Then

            ComputeBaseScore = 0.7D

        ElseIf AppHelpers.ToDecimalOrDefault(Page4Row07B.Value, 0D) <> 0 OrElse AppHelpers.ToDecimalOrDefault(Page4Row07C.Value, 0D) <> 0 Then

            ComputeBaseScore = 0.6D

        ElseIf AppHelpers.ToDecimalOrDefault(Page4Row08B.Value, 0D) <> 0 OrElse AppHelpers.ToDecimalOrDefault(Page4Row08C.Value, 0D) <> 0 Then

            ComputeBaseScore = 0.5D

        ElseIf AppHelpers.ToDecimalOrDefault(Page4Row09B.Value, 0D) <> 0 OrElse AppHelpers.ToDecimalOrDefault(Page4Row09C.Value, 0D) <> 0 Then

            ComputeBaseScore = 0.4D

        Else

            '-- 何もしない

        End If

    End Function


    '-------------------------------------------------------------------------------
    '　最終値を求める
    '-------------------------------------------------------------------------------
    Private Function ComputeWeightedTotal(ByVal level1_in As Object, _
                         ByVal level2_in As Object, ByVal level3_in As Object, ByVal level4_in As Object, _
                         ByVal level5_in As Object, ByVal level6_in As Object) _
                     As Object

        '-- 初期化
        ComputeWeightedTotal = System.DBNull.Value

        ' Six per-row amounts come in; the first is weighted by 0.9 and the other five, held in
        ' weighted(0) to weighted(4), by 0.8 down to 0.4.
        Dim baseValue As Object
        Dim weighted(4) As Object
        Dim total As Object
        Dim firstWeighted As Object

        baseValue = level1_in
        ' The plain total is the divisor; blank inputs count as 0 in the guard below, so an
        ' all-blank set returns DBNull and no division happens.
        total = AppHelpers.SumValues(baseValue, level2_in, level3_in, level4_in, level5_in, level6_in)

        If AppHelpers.ToDecimalOrDefault(total, 0D) <> 0 Then

            '-- 1、甚だしく期待に反する
            '-- 0.9をかける。
            firstWeighted = AppHelpers.RoundNumber(AppHelpers.MultiplyValues(level1_in, 0.9), 0, 2)

            '-- 2、期待に反する
            '-- 0.8をかける。
            weighted(0) = AppHelpers.RoundNumber(AppHelpers.MultiplyValues(level2_in, 0.8), 0, 2)

            '-- 3、必ずしも期待に反しない
            '-- 0.7をかける。
            weighted(1) = AppHelpers.RoundNumber(AppHelpers.MultiplyValues(level3_in, 0.7), 0, 2)

            '-- 4、期待に反しない
            '-- 0.6をかける。
            weighted(2) = AppHelpers.RoundNumber(AppHelpers.MultiplyValues(level4_in, 0.6), 0, 2)

            '-- 5、殆ど期待どおり
            '-- 0.5をかける。
            weighted(3) = AppHelpers.RoundNumber(AppHelpers.MultiplyValues(level5_in, 0.5), 0, 2)

            '-- 6、期待どおり
            '-- 0.4をかける。
            weighted(4) = AppHelpers.RoundNumber(AppHelpers.MultiplyValues(level6_in, 0.4), 0, 2)

            ' Each product is rounded before summing; e.g. 10,000 in level1 and 30,000 in level2
            ' give 9,000 + 24,000 = 33,000, which divided by the 40,000 total gives 0.825.
            ComputeWeightedTotal = AppHelpers.SumValues(firstWeighted, weighted)

            ComputeWeightedTotal = AppHelpers.DivideValues(ComputeWeightedTotal, total)

        Else
            '-- 何もしない

        End If

    End Function


    '-------------------------------------------------------------------------------
    '　(4)全体評価(5-7)の結果選択
    '-------------------------------------------------------------------------------
    Private Function ComputeGradeValue() As Object

        '-- 初期化
        ComputeGradeValue = DBNull.Value

        '-- 5-7.力がある：８０点以上
        If AppHelpers.ToDecimalOrDefault(Group5Item07Primary.Value, 0D) >= 0.75D Then
            ' Shares of rows 07 to 11 and then Row12PriceLabel are tested in order; the first
            ' share at or above 0.75 sets the multiplier, from 0.9 down to 0.4, otherwise the
            ' result stays DBNull.
            ComputeGradeValue = 0.9D


            '-- 5-8.力がある：７０点以上
        ElseIf AppHelpers.ToDecimalOrDefault(Group5Item08Primary.Value, 0D) >= 0.75D Then
            ComputeGradeValue = 0.8D


            '-- 5-9.力がない：６０点以上
        ElseIf AppHelpers.ToDecimalOrDefault(Group5Item09Primary.Value, 0D) >= 0.75D Then
            ComputeGradeValue = 0.7D


            '-- 5-10.力がない：６０点未満
        ElseIf AppHelpers.ToDecimalOrDefault(Group5Item10Primary.Value, 0D) >= 0.75D Then
            ComputeGradeValue = 0.6D


            '-- 5-11.障害特性による行動(外面-表面)：７０％以上通常の活動を阻害する
        ElseIf AppHelpers.ToDecimalOrDefault(Group5Item11Primary.Value, 0D) >= 0.75D Then
            ComputeGradeValue = 0.5D


            '-- 5-12.障害特性による行動(外面-表面)：４０％以上通常の活動を阻害する
        ElseIf AppHelpers.ToDecimalOrDefault(Row12PriceLabel.Value, 0D) >= 0.75D Then
            ComputeGradeValue = 0.4D

        End If

    End Function


    '-------------------------------------------------------------------------------
    '　行動面(4-4)の結果選択
    '-------------------------------------------------------------------------------
    Private Function CountFilledFields() As Integer

        '-- 初期化
        CountFilledFields = 0

        ' A row counts once if either its B or its C input is non-zero after ToDecimalOrDefault
        ' with its 0D default, so the result runs from 0 to 6.
        If AppHelpers.ToDecimalOrDefault(Page4Row04B.Value, 0D) <> 0 OrElse AppHelpers.ToDecimalOrDefault(Page4Row04C.Value, 0D) <> 0 Then
            CountFilledFields = CountFilledFields + 1
        End If

        If AppHelpers.ToDecimalOrDefault(Page4Row05B.Value, 0D) <> 0 OrElse AppHelpers.ToDecimalOrDefault(Page4Row05C.Value, 0D) <> 0 Then
            CountFilledFields = CountFilledFields + 1
        End If

        If AppHelpers.ToDecimalOrDefault(Page4Row06B.Value, 0D) <> 0 OrElse AppHelpers.ToDecimalOrDefault(Page4Row06C.Value, 0D) <> 0 Then
            CountFilledFields = CountFilledFields + 1
        End If

        If AppHelpers.ToDecimalOrDefault(Page4Row07B.Value, 0D) <> 0 OrElse AppHelpers.ToDecimalOrDefault(Page4Row07C.Value, 0D) <> 0 Then
            CountFilledFields = CountFilledFields + 1
        End If

        If AppHelpers.ToDecimalOrDefault(Page4Row08B.Value, 0D) <> 0 OrElse AppHelpers.ToDecimalOrDefault(Page4Row08C.Value, 0D) <> 0 Then
            CountFilledFields = CountFilledFields + 1
        End If

        If AppHelpers.ToDecimalOrDefault(Page4Row09B.Value, 0D) <> 0 OrElse AppHelpers.ToDecimalOrDefault(Page4Row09C.Value, 0D) <> 0 Then
            CountFilledFields = CountFilledFields + 1
        End If

    End Function


    '-------------------------------------------------------------------------------
    '　ツールチップ設定
    '-------------------------------------------------------------------------------
    Private Sub ConfigureToolTips()

        ' wCon holds the labels that get tips and wText holds four text parts per label: heading,
        ' then three pieces shown only in order.
        Dim wCon() As UserControl.myLabel
        Dim wText(,) As String
        Dim i As Integer
        Dim wTip As String

        ' Index 0 is Nothing so that label indices 1 to 9 line up with the wText rows; the loop
        ' below starts at 1.
        wCon = New UserControl.myLabel() _
                 {Nothing, _
                  Me.Page1CaptionK, Me.NinthLabel, Me.EighthLabel, Me.SeventhLabel, Me.Page0LabelK, _
                  Me.Page4LabelK, Me.SyncLabelSlot25, Me.SyncLabelSlot19, Me.SyncLabelSlot05 _
                 }

        ' UBound(wCon) is 9, so wText gets rows 0 to 9 with parts 0 to 3.
        ReDim wText(UBound(wCon), 3)

        '   手帳・障害名（数字のみを取り出す）
        wText(1, 0) = wCon(1).Text
        ' The label's current Text is read here, so the tip reflects the caption present when this
        ' method runs.
        wText(1, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        wText(1, 2) = TextTransformer.TransformAndIntern("")
        wText(1, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        '   （その他の級）
        wText(2, 0) = wCon(2).Text & TextTransformer.TransformAndIntern("釓饌")
        wText(2, 1) = TextTransformer.TransformAndIntern("汹窕擹")
        wText(2, 2) = TextTransformer.TransformAndIntern("")
        wText(2, 3) = TextTransformer.TransformAndIntern("宿侃澏辽闔鵉㙭匊舉")

        '   領収書・（医師名）（数字のみを取り出す）
        wText(3, 0) = wCon(3).Text & TextTransformer.TransformAndIntern("釓饌")
        wText(3, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        ' Rows 3 and 4 use the label's own Text as part 2; if that Text is empty, the loop clears
        ' part 1 and the label gets an empty tip.
        wText(3, 2) = wCon(3).Text
        wText(3, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        '   （等級数字）
        wText(4, 0) = wCon(4).Text
        wText(4, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        wText(4, 2) = wCon(4).Text
        wText(4, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        '   医師・診断名（数字のみを取り出す）
        wText(5, 0) = wCon(5).Text
        wText(5, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        wText(5, 2) = TextTransformer.TransformAndIntern("朦挛玕撕渱㗼蚴攕䘩筘鎮灈")
        wText(5, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        '   診断書・発行年月
        wText(6, 0) = TextTransformer.TransformAndIntern("")
        wText(6, 1) = TextTransformer.TransformAndIntern("朽琫镭̮Х梄誰約舁犟泿ଯథ㴊巍幧" & ChrW(&H200E))
        wText(6, 2) = TextTransformer.TransformAndIntern("")
        wText(6, 3) = TextTransformer.TransformAndIntern("")


        '   手帳・障害名（数字のみを取り出す）
        wText(7, 0) = TextTransformer.TransformAndIntern("边琩灠㍦泝噾鳝" & ChrW(&HF80C) & "漜邔" & ChrW(&HF508))
        wText(7, 1) = TextTransformer.TransformAndIntern("汹窕擹")
        wText(7, 2) = TextTransformer.TransformAndIntern("〉攋瓏褌羔揺㘎")
        wText(7, 3) = TextTransformer.TransformAndIntern("")

        '   領収書・（医師名）（数字のみを取り出す）
        wText(8, 0) = TextTransformer.TransformAndIntern("边琩灠㍦泝噾鳝" & ChrW(&HF80C) & "漜温" & ChrW(&HF508))
        wText(8, 1) = TextTransformer.TransformAndIntern("汹窕擹")
        wText(8, 2) = TextTransformer.TransformAndIntern("〉攋瓏褌羔揺㘎")
        wText(8, 3) = TextTransformer.TransformAndIntern("")

        '   診断書・発行年月
        wText(9, 0) = TextTransformer.TransformAndIntern("")
        wText(9, 1) = TextTransformer.TransformAndIntern("朽琫镭̮Х梄誰約舁犟泿ଯథ㴊巍幧" & ChrW(&H200E))
        wText(9, 2) = TextTransformer.TransformAndIntern("")
        wText(9, 3) = TextTransformer.TransformAndIntern("")

        ' The Static variable keeps one ToolTip across calls; the previous one is disposed first,
        ' which removes its tips before a new set is attached.
        Static _toolTip As ToolTip = Nothing

        If Not IsNothing(_toolTip) Then
            _toolTip.Dispose()
            _toolTip = Nothing
        End If

        _toolTip = New ToolTip()

        ' Zero delays, ShowAlways and an AutoPopDelay of Short.MaxValue (32,767 ms) make the tip
        ' appear at once and stay up for about 33 seconds.
        _toolTip.InitialDelay = 0
        _toolTip.ReshowDelay = 0
        _toolTip.ShowAlways = True
        _toolTip.AutoPopDelay = Short.MaxValue

        For i = 1 To UBound(wCon)
            Select Case i
                Case 3, 4, 5
                    ' Only rows 3, 4 and 5 wrap part 2 with extra text; an empty part 2 on those
                    ' rows suppresses the whole tip by clearing part 1.
                    If wText(i, 2).Length = 0 Then
                        wText(i, 1) = String.Empty
                    Else
                        wText(i, 2) = TextTransformer.TransformAndIntern("」") & wText(i, 2) & TextTransformer.TransformAndIntern("")
                    End If
                Case Else
                    'do nothing
            End Select

            wTip = String.Empty
            ' Part 1 gates the whole tip, part 2 is added only when present, and part 3 only when
            ' part 2 is also present.
            If wText(i, 1).Length <> 0 Then
                wTip &= TextTransformer.TransformAndIntern("") & wText(i, 0) & TextTransformer.TransformAndIntern("")
                wTip &= TextTransformer.TransformAndIntern(ChrW(&HB) & "ďȉ̉㐂㔁") & wText(i, 1) & TextTransformer.TransformAndIntern("、")
                If wText(i, 2).Length <> 0 Then
                    wTip &= TextTransformer.TransformAndIntern("") & wText(i, 2) & TextTransformer.TransformAndIntern("、")
                    If wText(i, 3).Length <> 0 Then
                        wTip &= TextTransformer.TransformAndIntern("") & wText(i, 3) & TextTransformer.TransformAndIntern("、")
                    End If
                End If
                wTip &= TextTransformer.TransformAndIntern("")
            End If

            ' Every label gets a tip string, possibly empty, so each call replaces all nine tips.
            _toolTip.SetToolTip(wCon(i), wTip)
        Next

    End Sub

    ''' <summary>
    ''' Returns False when the user chooses to stop, and True when no difference is found or the
    ''' user answers through all prompts to continue; ValidateInputs itself doubles as a flag that
    ''' the first check found differences.
    ''' </summary>
    Private Function ValidateInputs() As Boolean
        ValidateInputs = False

        Dim wMsg As String = String.Empty

        ' Each call passes the upper total, the lower total and two captions for one of the five
        ' rows, together with the shared wMsg buffer.
        Me.BuildDelimitedText(wMsg, Me.ThirdLabel.Value, Me.SecondLabel.Value, Me.Page1CaptionK.Text, Me.Group1Label01N.Text)
        Me.BuildDelimitedText(wMsg, Me.Page1UpperLabelD.Value, Me.Page1LabelLowerD.Value, Me.NinthLabel.Text & Me.ThirteenthLabel.Text, Me.Group1Label02N.Text)
        Me.BuildDelimitedText(wMsg, Me.Page2UpperLabelD.Value, Me.Page2LabelLowerD.Value, Me.EighthLabel.Text & Me.ThirteenthLabel.Text, Me.Group1Label02N.Text)
        Me.BuildDelimitedText(wMsg, Me.Page3UpperLabelD.Value, Me.Page3LabelLowerD.Value, Me.SeventhLabel.Text, Me.Group1Label03N.Text)
        Me.BuildDelimitedText(wMsg, Me.Page0UpperLabelD.Value, Me.Page0LabelLowerD.Value, Me.Page0LabelK.Text, Me.Group1Label00N.Text)

        ' A wMsg that differs from the value TransformAndIntern returns for an empty literal marks
        ' a difference in at least one row.
        If wMsg <> TextTransformer.TransformAndIntern("") Then
            ValidateInputs = True

            Dim wgr As DialogResult

            Dim wMsg2 As String
            wMsg2 = TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("")
            wMsg2 &= wMsg & TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("")

            ' The page 1 tab is shown before the prompt so the user sees the rows being reported;
            ' answering Yes ends validation with False.
            Me.tabTab1.SelectedTab = Me.Page1TabPage
            wgr = AppHelpers.ShowYesNoMessage(wMsg2, MessageBoxIcon.Exclamation)
            If wgr = Windows.Forms.DialogResult.Yes Then
                Return False

            Else
                'do nothing

            End If
        Else
            'do nothing

        End If

        ' Compares the page 3 results copied to page 4 with the per-column sums of rows 04–09,
        ' treating blanks as 0.
        If AppHelpers.ToDecimalOrDefault(Slot4Label03B.Value, 0D) <> AppHelpers.ToDecimalOrDefault(Slot4Label10B.Value, 0D) _
            OrElse AppHelpers.ToDecimalOrDefault(Slot4Label03C.Value, 0D) <> AppHelpers.ToDecimalOrDefault(Slot4Label10C.Value, 0D) Then

            Dim wMsg2 As String

            wMsg2 = TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("")

            ' Page 4 is selected before this prompt, and Yes again returns False.
            Me.tabTab1.SelectedTab = Me.TabPage4

            Dim wgr As Windows.Forms.DialogResult

            wgr = AppHelpers.ShowYesNoMessage(wMsg2, MessageBoxIcon.Exclamation)

            If wgr <> Windows.Forms.DialogResult.Yes Then
                'do nothing

            Else
                Return False

            End If
        End If

        ' Reached only if the user answered No to any shown prompt; a first-check difference
        ' triggers a last confirmation.
        If ValidateInputs Then
            Dim wMsg2 As String

            wMsg2 = TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("弼匼璍㍣牼阴㙒㝺㡚㥉" & ChrW(&HF51E))

            Dim wgr As Windows.Forms.DialogResult

            ' This prompt defaults to No, and No returns False, so pressing Enter stops rather
            ' than continues.
            wgr = AppHelpers.ShowYesNoMessageDefaultNo(wMsg2, MessageBoxIcon.Error)

            If wgr = Windows.Forms.DialogResult.No Then
                Return False

            End If
        End If

        ' Reached when there were no differences, or the user declined to stop at each prompt and
        ' did not choose No at the last one.
        Return True
    End Function

End Class
