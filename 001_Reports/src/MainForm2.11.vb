' Recomputes every derived figure on a multi-page calculation form from the values currently held
' in its controls, all in one method. The sections marked by the page comments feed each other in
' order. The first two pages build row and column totals. Pages 3 and 4 take the lower totals of
' those first two pages, page 5 draws on pages 3 and 4, page 6 on pages 3 and 5, and page 7 on
' pages 5 and 6. Each control used here is read and written through its Value. Several pairs of
' rows are switched between holding figures and DBNull depending on the sign of a total.
Imports System
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must run as one top-to-bottom pass. Almost every statement reads controls written by earlier
    ''' statements, so moving a line above the lines that feed it would make it use the previous
    ''' pass's value. Controls that are read but never assigned here act as inputs and keep whatever
    ''' they already hold. Examples are LabelSlot17, LabelSlot18, Cell3_12B, GroupFiveTextBoxD and
    ''' SecondUpperLabel32 to 34.
    ''' </summary>
    Private Sub RecalculateValues()
        ' Each upper D cell of the first section is the sum of its row's A, B and C cells, for
        ' rows 01, 021, 022, 03 and 00.
        Cell01UD.Value = SumValues(Cell01UA.Value, Cell01UB.Value, Cell01UC.Value)
        Cell01UD.Value = SumValues(Cell01UA.Value, Cell01UB.Value, Cell01UC.Value)

        Cell021UD.Value = SumValues(Cell021UA.Value, Cell021UB.Value, Cell021UC.Value)
        Cell022UD.Value = SumValues(Cell022UA.Value, Cell022UB.Value, Cell022UC.Value)
        Cell03UD.Value = SumValues(Cell03UA.Value, Cell03UB.Value, Cell03UC.Value)
        Cell00UD.Value = SumValues(Cell00UA.Value, Cell00UB.Value, Cell00UC.Value)

        ' Column totals run down the five rows, then Cell04UD adds the three column totals.
        ' Because the same fifteen cells feed both directions, this matches adding the row D
        ' cells. For example, non-zero rows of 1,2,3 and 4,5,6 give row totals 6 and 15 and column
        ' totals 5, 7 and 9, which is 21 either way.
        Cell04UA.Value = SumValues(Cell01UA.Value, Cell021UA.Value, Cell022UA.Value, Cell03UA.Value, Cell00UA.Value)
        Cell04UB.Value = SumValues(Cell01UB.Value, Cell021UB.Value, Cell022UB.Value, Cell03UB.Value, Cell00UB.Value)
        Cell04UC.Value = SumValues(Cell01UC.Value, Cell021UC.Value, Cell022UC.Value, Cell03UC.Value, Cell00UC.Value)
        Cell04UD.Value = SumValues(Cell04UA.Value, Cell04UB.Value, Cell04UC.Value)

        ' Copies four of the row D totals into LabelSlot controls. Row 00 is not copied, so
        ' LabelSlot16 below totals only rows 01, 021, 022 and 03. LabelSlot15 receives row 022 and
        ' LabelSlot14 row 03, the reverse of their numeric order.
        LabelSlot12.Value = Cell01UD.Value
        LabelSlot13.Value = Cell021UD.Value
        LabelSlot15.Value = Cell022UD.Value
        LabelSlot14.Value = Cell03UD.Value

        LabelSlot16.Value = SumValues(LabelSlot12.Value, LabelSlot13.Value, LabelSlot15.Value, LabelSlot14.Value)

        ' LabelSlot19 is LabelSlot16 minus LabelSlot18 plus LabelSlot17; for example 1000, 200 and
        ' 50 give 850. SecondUpperLabel36 on page 2 reads this value, so this line has to stay
        ' above that one.
        LabelSlot19.Value = SumValues(SubtractValues(LabelSlot16.Value, LabelSlot18.Value), LabelSlot17.Value)

        ' Each call gets a row's upper D total together with that row's two lower inputs and its
        ' list label. The calls run before the lower D sums below because those sums read the same
        ' three controls afterwards.
        SyncLabelValue(Cell01UD, Input01LA, Input01LB, ListLabel01)
        SyncLabelValue(Cell021UD, Input021LA, Input021LB, ListLabel021)
        SyncLabelValue(Cell022UD, Input022LA, Input022LB, ListLabel022)
        SyncLabelValue(Cell03UD, Input03LA, Input03LB, ListLabel03)
        SyncLabelValue(Cell00UD, Input00LA, Input00LB, ListLabel00)

        ' Lower D per row adds the two lower inputs and the list label, mirroring the upper A+B+C
        ' layout.
        Cell01LD.Value = SumValues(Input01LA.Value, Input01LB.Value, ListLabel01.Value)
        Cell021LD.Value = SumValues(Input021LA.Value, Input021LB.Value, ListLabel021.Value)
        Cell022LD.Value = SumValues(Input022LA.Value, Input022LB.Value, ListLabel022.Value)
        Cell03LD.Value = SumValues(Input03LA.Value, Input03LB.Value, ListLabel03.Value)
        Cell00LD.Value = SumValues(Input00LA.Value, Input00LB.Value, ListLabel00.Value)

        ' Lower column totals over the five rows. ValueLabelA, ValueLabelB and Cell04LC become
        ' page 3's row 03 inputs, so they must be settled before that section runs.
        ValueLabelA.Value = SumValues(Input01LA.Value, Input021LA.Value, Input022LA.Value, Input03LA.Value, Input00LA.Value)
        ValueLabelB.Value = SumValues(Input01LB.Value, Input021LB.Value, Input022LB.Value, Input03LB.Value, Input00LB.Value)
        Cell04LC.Value = SumValues(ListLabel01.Value, ListLabel021.Value, ListLabel022.Value, ListLabel03.Value, ListLabel00.Value)
        Cell04LD.Value = SumValues(ValueLabelA.Value, ValueLabelB.Value, Cell04LC.Value)

        ' These row figures add only the two lower inputs and leave out the list label, so they
        ' show the lower total without it. FirstLowerLabel04 does the same over the A and B column
        ' totals.
        FirstLowerLabel01.Value = SumValues(Input01LA.Value, Input01LB.Value)
        FirstLowerLabel21.Value = SumValues(Input021LA.Value, Input021LB.Value)
        FirstLowerLabel22.Value = SumValues(Input022LA.Value, Input022LB.Value)
        FirstLowerLabel03.Value = SumValues(Input03LA.Value, Input03LB.Value)
        FirstLowerLabel00.Value = SumValues(Input00LA.Value, Input00LB.Value)
        FirstLowerLabel04.Value = SumValues(ValueLabelA.Value, ValueLabelB.Value)
        '''''''''''''''''''''''''''''''2ページ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        F2Label08UD.Value = SumValues(Row08UpperLabelA.Value, F2Label08UB.Value, F2Label08UC.Value)
        Row09UpperDLabel.Value = SumValues(Row09UpperALabel.Value, Row09UpperBLabel.Value, Row09UpperCLabel.Value)
        Row10UpperLabelD.Value = SumValues(Row10UpperLabelA.Value, Row10UpperLabelB.Value, Row10UpperLabelC.Value)
        Row11UpperLabelD.Value = SumValues(Row11UpperLabelA.Value, Row11UpperLabelB.Value, Row11UpperLabelC.Value)
        Row12UpperLabelD.Value = SumValues(Row12UpperLabelA.Value, Row12UpperLabelB.Value, Row12UpperLabelC.Value)
        Row13UpperLabelD.Value = SumValues(Row13UpperLabelA.Value, Row13UpperLabelB.Value, Row13UpperLabelC.Value)
        Row14UpperLabelD.Value = SumValues(Row14UpperLabelA.Value, Row14UpperLabelB.Value, Row14UpperLabelC.Value)
        Row15UpperLabelD.Value = SumValues(Row15UpperLabelA.Value, Row15UpperLabelB.Value, Row15UpperLabelC.Value)
        Row16UpperLabelD.Value = SumValues(Row16UpperLabelA.Value, Row16UpperLabelB.Value, Row16UpperLabelC.Value)
        Row17UpperDLabel.Value = SumValues(Row17UpperALabel.Value, Row17UpperBLabel.Value, Row17UpperCLabel.Value)
        Row18UpperDLabel.Value = SumValues(Row18UpperALabel.Value, Row18UpperBLabel.Value, Row18UpperCLabel.Value)
        Caption19UpperD.Value = SumValues(Caption19UpperA.Value, Caption19UpperB.Value, Caption19UpperC.Value)
        LabelSlot04.Value = SumValues(LabelSlot122.Value, LabelSlot06.Value, LabelSlot05.Value)
        Caption21UpperD.Value = SumValues(Caption21UpperA.Value, Caption21UpperB.Value, Caption21UpperC.Value)
        Caption22UpperD.Value = SumValues(Caption22UpperA.Value, Caption22UpperB.Value, Caption22UpperC.Value)
        LabelSlot172.Value = SumValues(LabelSlot212.Value, LabelSlot192.Value, LabelSlot182.Value)
        Caption24UpperD.Value = SumValues(Caption24UpperA.Value, Caption24UpperB.Value, Caption24UpperC.Value)
        Caption25UpperD.Value = SumValues(Caption25UpperA.Value, Caption25UpperB.Value, Caption25UpperC.Value)
        Caption26UpperD.Value = SumValues(Caption26UpperA.Value, Caption26UpperB.Value, Caption26UpperC.Value)
        Row27UpperDLabel.Value = SumValues(Row27UpperALabel.Value, Row27UpperBLabel.Value, Row27UpperCLabel.Value)
        Row28UpperDLabel.Value = SumValues(Row28UpperALabel.Value, Row28UpperBLabel.Value, Row28UpperCLabel.Value)
        Row29UpperDLabel.Value = SumValues(Row29UpperALabel.Value, Row29UpperBLabel.Value, Row29UpperCLabel.Value)
        Row30UpperDLabel.Value = SumValues(Row30UpperALabel.Value, Row30UpperBLabel.Value, Row30UpperCLabel.Value)
        ' Row 31 holds the column totals over the 23 rows 08 to 30. Any row added or renamed above
        ' has to be added to the matching A, B and C lists here. Otherwise it will be missing from
        ' row 31 and from SecondUpperLabel31, 35 and 36, which build on it.
        Row31UpperALabel.Value = SumValues(Row08UpperLabelA.Value, Row09UpperALabel.Value, Row10UpperLabelA.Value, Row11UpperLabelA.Value, Row12UpperLabelA.Value, _
                       Row13UpperLabelA.Value, Row14UpperLabelA.Value, Row15UpperLabelA.Value, Row16UpperLabelA.Value, Row17UpperALabel.Value, _
                       Row18UpperALabel.Value, Caption19UpperA.Value, LabelSlot122.Value, Caption21UpperA.Value, Caption22UpperA.Value, _
                       LabelSlot212.Value, Caption24UpperA.Value, Caption25UpperA.Value, Caption26UpperA.Value, Row27UpperALabel.Value, _
                       Row28UpperALabel.Value, Row29UpperALabel.Value, Row30UpperALabel.Value)
        Row31UpperBLabel.Value = SumValues(F2Label08UB.Value, Row09UpperBLabel.Value, Row10UpperLabelB.Value, Row11UpperLabelB.Value, Row12UpperLabelB.Value, _
                       Row13UpperLabelB.Value, Row14UpperLabelB.Value, Row15UpperLabelB.Value, Row16UpperLabelB.Value, Row17UpperBLabel.Value, _
                       Row18UpperBLabel.Value, Caption19UpperB.Value, LabelSlot06.Value, Caption21UpperB.Value, Caption22UpperB.Value, _
                       LabelSlot192.Value, Caption24UpperB.Value, Caption25UpperB.Value, Caption26UpperB.Value, Row27UpperBLabel.Value, _
                       Row28UpperBLabel.Value, Row29UpperBLabel.Value, Row30UpperBLabel.Value)
        Row31UpperCLabel.Value = SumValues(F2Label08UC.Value, Row09UpperCLabel.Value, Row10UpperLabelC.Value, Row11UpperLabelC.Value, Row12UpperLabelC.Value, _
                       Row13UpperLabelC.Value, Row14UpperLabelC.Value, Row15UpperLabelC.Value, Row16UpperLabelC.Value, Row17UpperCLabel.Value, _
                       Row18UpperCLabel.Value, Caption19UpperC.Value, LabelSlot05.Value, Caption21UpperC.Value, Caption22UpperC.Value, _
                       LabelSlot182.Value, Caption24UpperC.Value, Caption25UpperC.Value, Caption26UpperC.Value, Row27UpperCLabel.Value, _
                       Row28UpperCLabel.Value, Row29UpperCLabel.Value, Row30UpperCLabel.Value)
        Row31UpperDLabel.Value = SumValues(Row31UpperALabel.Value, Row31UpperBLabel.Value, Row31UpperCLabel.Value)

        ' Copies each upper D total into the SecondUpperLabel column. Rows 08, 09, 10 and 12 go to
        ' LabelSlot502, LabelSlot512, LabelSlot52 and LabelSlot53 instead.
        LabelSlot502.Value = F2Label08UD.Value
        LabelSlot512.Value = Row09UpperDLabel.Value
        LabelSlot52.Value = Row10UpperLabelD.Value
        SecondUpperLabel11.Value = Row11UpperLabelD.Value
        LabelSlot53.Value = Row12UpperLabelD.Value
        SecondUpperLabel13.Value = Row13UpperLabelD.Value
        SecondUpperLabel14.Value = Row14UpperLabelD.Value
        SecondUpperLabel15.Value = Row15UpperLabelD.Value
        SecondUpperLabel16.Value = Row16UpperLabelD.Value
        SecondUpperLabel17.Value = Row17UpperDLabel.Value
        SecondUpperLabel18.Value = Row18UpperDLabel.Value
        SecondUpperLabel19.Value = Caption19UpperD.Value
        SecondUpperLabel20.Value = LabelSlot04.Value
        SecondUpperLabel21.Value = Caption21UpperD.Value
        SecondUpperLabel22.Value = Caption22UpperD.Value
        SecondUpperLabel23.Value = LabelSlot172.Value
        SecondUpperLabel24.Value = Caption24UpperD.Value
        SecondUpperLabel25.Value = Caption25UpperD.Value
        SecondUpperLabel26.Value = Caption26UpperD.Value
        SecondUpperLabel27.Value = Row27UpperDLabel.Value
        SecondUpperLabel28.Value = Row28UpperDLabel.Value
        SecondUpperLabel29.Value = Row29UpperDLabel.Value
        SecondUpperLabel30.Value = Row30UpperDLabel.Value
        SecondUpperLabel31.Value = Row31UpperDLabel.Value

        ' Adds row 31's copy to SecondUpperLabel32 and hands that sum to SubtractValues together
        ' with SecondUpperLabel33 and 34. None of those three are assigned in this method.
        SecondUpperLabel35.Value = SubtractValues(SumValues(SecondUpperLabel31.Value, SecondUpperLabel32.Value), SecondUpperLabel33.Value, SecondUpperLabel34.Value)
        ' Links the first section to page 2: the first section's LabelSlot19 less
        ' SecondUpperLabel35.
        SecondUpperLabel36.Value = SubtractValues(LabelSlot19.Value, SecondUpperLabel35.Value)

        ' Same ordering rule as in the first section: each row's sync call must precede the lower
        ' D sum that reads its list label. Rows 20 and 23 again use TextBoxSlot and LabelSlot
        ' controls (TextBoxSlot10, 07 with LabelSlot11, and TextBoxSlot22, 20 with LabelSlot152).
        SyncLabelValue(F2Label08UD, Row08LowerTextBoxA, F2TextBox08L, ListLabel208)
        SyncLabelValue(Row09UpperDLabel, Row09LowerATextBox, Row09LowerBTextBox, ListLabel209)
        SyncLabelValue(Row10UpperLabelD, Row10LowerTextBoxA, Row10LowerTextBoxB, ListLabel210)
        SyncLabelValue(Row11UpperLabelD, Row11LowerTextBoxA, Row11LowerTextBoxB, ListLabel211)
        SyncLabelValue(Row12UpperLabelD, Row12LowerTextBoxA, Row12LowerTextBoxB, ListLabel212)
        SyncLabelValue(Row13UpperLabelD, Row13LowerTextBoxA, Row13LowerTextBoxB, ListLabel213)
        SyncLabelValue(Row14UpperLabelD, Row14LowerTextBoxA, Row14LowerTextBoxB, ListLabel214)
        SyncLabelValue(Row15UpperLabelD, Row15LowerTextBoxA, Row15LowerTextBoxB, ListLabel215)
        SyncLabelValue(Row16UpperLabelD, Row16LowerTextBoxA, Row16LowerTextBoxB, ListLabel216)
        SyncLabelValue(Row17UpperDLabel, Row17LowerATextBox, Row17LowerBTextBox, ListLabel217)
        SyncLabelValue(Row18UpperDLabel, Row18LowerATextBox, Row18LowerBTextBox, ListLabel218)
        SyncLabelValue(Caption19UpperD, InputBox19LowerA, InputBox19LowerB, ListLabel219)
        SyncLabelValue(LabelSlot04, TextBoxSlot10, TextBoxSlot07, LabelSlot11)
        SyncLabelValue(Caption21UpperD, InputBox21LowerA, InputBox21LowerB, ListLabel221)
        SyncLabelValue(Caption22UpperD, InputBox22LowerA, InputBox22LowerB, ListLabel222)
        SyncLabelValue(LabelSlot172, TextBoxSlot22, TextBoxSlot20, LabelSlot152)
        SyncLabelValue(Caption24UpperD, InputBox24LowerA, InputBox24LowerB, ListLabel224)
        SyncLabelValue(Caption25UpperD, InputBox25LowerA, InputBox25LowerB, ListLabel225)
        SyncLabelValue(Caption26UpperD, InputBox26LowerA, InputBox26LowerB, ListLabel226)
        SyncLabelValue(Row27UpperDLabel, InputBox27LowerA, Row27LowerBTextBox, ListLabel227)
        SyncLabelValue(Row28UpperDLabel, Row28LowerATextBox, Row28LowerBTextBox, ListLabel228)
        SyncLabelValue(Row29UpperDLabel, Row29LowerATextBox, Row29LowerBTextBox, ListLabel229)
        SyncLabelValue(Row30UpperDLabel, Row30LowerATextBox, Row30LowerBTextBox, ListLabel230)

        ' Lower D per row for page 2, written to F2Label08LD, the LowerD labels and, for rows 20
        ' and 23, LabelSlot03 and LabelSlot162.
        F2Label08LD.Value = SumValues(Row08LowerTextBoxA.Value, F2TextBox08L.Value, ListLabel208.Value)
        Row09LowerDLabel.Value = SumValues(Row09LowerATextBox.Value, Row09LowerBTextBox.Value, ListLabel209.Value)
        Row10LowerLabelD.Value = SumValues(Row10LowerTextBoxA.Value, Row10LowerTextBoxB.Value, ListLabel210.Value)
        Row11LowerLabelD.Value = SumValues(Row11LowerTextBoxA.Value, Row11LowerTextBoxB.Value, ListLabel211.Value)
        Row12LowerLabelD.Value = SumValues(Row12LowerTextBoxA.Value, Row12LowerTextBoxB.Value, ListLabel212.Value)
        Row13LowerLabelD.Value = SumValues(Row13LowerTextBoxA.Value, Row13LowerTextBoxB.Value, ListLabel213.Value)
        Row14LowerLabelD.Value = SumValues(Row14LowerTextBoxA.Value, Row14LowerTextBoxB.Value, ListLabel214.Value)
        Row15LowerLabelD.Value = SumValues(Row15LowerTextBoxA.Value, Row15LowerTextBoxB.Value, ListLabel215.Value)
        Row16LowerLabelD.Value = SumValues(Row16LowerTextBoxA.Value, Row16LowerTextBoxB.Value, ListLabel216.Value)
        Row17LowerDLabel.Value = SumValues(Row17LowerATextBox.Value, Row17LowerBTextBox.Value, ListLabel217.Value)
        Row18LowerDLabel.Value = SumValues(Row18LowerATextBox.Value, Row18LowerBTextBox.Value, ListLabel218.Value)
        Caption19LowerD.Value = SumValues(InputBox19LowerA.Value, InputBox19LowerB.Value, ListLabel219.Value)
        LabelSlot03.Value = SumValues(TextBoxSlot10.Value, TextBoxSlot07.Value, LabelSlot11.Value)
        Caption21LowerD.Value = SumValues(InputBox21LowerA.Value, InputBox21LowerB.Value, ListLabel221.Value)
        Caption22LowerD.Value = SumValues(InputBox22LowerA.Value, InputBox22LowerB.Value, ListLabel222.Value)
        LabelSlot162.Value = SumValues(TextBoxSlot22.Value, TextBoxSlot20.Value, LabelSlot152.Value)
        Caption24LowerD.Value = SumValues(InputBox24LowerA.Value, InputBox24LowerB.Value, ListLabel224.Value)
        Caption25LowerD.Value = SumValues(InputBox25LowerA.Value, InputBox25LowerB.Value, ListLabel225.Value)
        Caption26LowerD.Value = SumValues(InputBox26LowerA.Value, InputBox26LowerB.Value, ListLabel226.Value)
        Row27LowerDLabel.Value = SumValues(InputBox27LowerA.Value, Row27LowerBTextBox.Value, ListLabel227.Value)
        Row28LowerDLabel.Value = SumValues(Row28LowerATextBox.Value, Row28LowerBTextBox.Value, ListLabel228.Value)
        Row29LowerDLabel.Value = SumValues(Row29LowerATextBox.Value, Row29LowerBTextBox.Value, ListLabel229.Value)
        Row30LowerDLabel.Value = SumValues(Row30LowerATextBox.Value, Row30LowerBTextBox.Value, ListLabel230.Value)
        ' Lower column totals over the same 23 rows. Caption31LowerA, B and C become the inputs of
        ' page 4, so a row left out here is also lost there and in everything pages 5 to 7 take
        ' from page 4.
        Caption31LowerA.Value = SumValues(Row08LowerTextBoxA.Value, Row09LowerATextBox.Value, Row10LowerTextBoxA.Value, Row11LowerTextBoxA.Value, Row12LowerTextBoxA.Value, _
                       Row13LowerTextBoxA.Value, Row14LowerTextBoxA.Value, Row15LowerTextBoxA.Value, Row16LowerTextBoxA.Value, Row17LowerATextBox.Value, _
                       Row18LowerATextBox.Value, InputBox19LowerA.Value, TextBoxSlot10.Value, InputBox21LowerA.Value, InputBox22LowerA.Value, _
                       TextBoxSlot22.Value, InputBox24LowerA.Value, InputBox25LowerA.Value, InputBox26LowerA.Value, InputBox27LowerA.Value, _
                       Row28LowerATextBox.Value, Row29LowerATextBox.Value, Row30LowerATextBox.Value)
        Caption31LowerB.Value = SumValues(F2TextBox08L.Value, Row09LowerBTextBox.Value, Row10LowerTextBoxB.Value, Row11LowerTextBoxB.Value, Row12LowerTextBoxB.Value, _
                       Row13LowerTextBoxB.Value, Row14LowerTextBoxB.Value, Row15LowerTextBoxB.Value, Row16LowerTextBoxB.Value, Row17LowerBTextBox.Value, _
                       Row18LowerBTextBox.Value, InputBox19LowerB.Value, TextBoxSlot07.Value, InputBox21LowerB.Value, InputBox22LowerB.Value, _
                       TextBoxSlot20.Value, InputBox24LowerB.Value, InputBox25LowerB.Value, InputBox26LowerB.Value, Row27LowerBTextBox.Value, _
                       Row28LowerBTextBox.Value, Row29LowerBTextBox.Value, Row30LowerBTextBox.Value)
        Caption31LowerC.Value = SumValues(ListLabel208.Value, ListLabel209.Value, ListLabel210.Value, ListLabel211.Value, ListLabel212.Value, _
                       ListLabel213.Value, ListLabel214.Value, ListLabel215.Value, ListLabel216.Value, ListLabel217.Value, _
                       ListLabel218.Value, ListLabel219.Value, LabelSlot11.Value, ListLabel221.Value, ListLabel222.Value, _
                       LabelSlot152.Value, ListLabel224.Value, ListLabel225.Value, ListLabel226.Value, ListLabel227.Value, _
                       ListLabel228.Value, ListLabel229.Value, ListLabel230.Value)
        Caption31LowerD.Value = SumValues(Caption31LowerA.Value, Caption31LowerB.Value, Caption31LowerC.Value)

        ' Lower A+B per row without the list label. Rows 28 to 30 are written to Label2_28 to
        ' Label2_30 rather than SecondLowerLabel controls.
        SecondLowerLabel08.Value = SumValues(Row08LowerTextBoxA.Value, F2TextBox08L.Value)
        SecondLowerLabel09.Value = SumValues(Row09LowerATextBox.Value, Row09LowerBTextBox.Value)
        SecondLowerLabel10.Value = SumValues(Row10LowerTextBoxA.Value, Row10LowerTextBoxB.Value)
        SecondLowerLabel11.Value = SumValues(Row11LowerTextBoxA.Value, Row11LowerTextBoxB.Value)
        SecondLowerLabel12.Value = SumValues(Row12LowerTextBoxA.Value, Row12LowerTextBoxB.Value)
        SecondLowerLabel13.Value = SumValues(Row13LowerTextBoxA.Value, Row13LowerTextBoxB.Value)
        SecondLowerLabel14.Value = SumValues(Row14LowerTextBoxA.Value, Row14LowerTextBoxB.Value)
        SecondLowerLabel15.Value = SumValues(Row15LowerTextBoxA.Value, Row15LowerTextBoxB.Value)
        SecondLowerLabel16.Value = SumValues(Row16LowerTextBoxA.Value, Row16LowerTextBoxB.Value)
        SecondLowerLabel17.Value = SumValues(Row17LowerATextBox.Value, Row17LowerBTextBox.Value)
        SecondLowerLabel18.Value = SumValues(Row18LowerATextBox.Value, Row18LowerBTextBox.Value)
        SecondLowerLabel19.Value = SumValues(InputBox19LowerA.Value, InputBox19LowerB.Value)
        SecondLowerLabel20.Value = SumValues(TextBoxSlot10.Value, TextBoxSlot07.Value)
        SecondLowerLabel21.Value = SumValues(InputBox21LowerA.Value, InputBox21LowerB.Value)
        SecondLowerLabel22.Value = SumValues(InputBox22LowerA.Value, InputBox22LowerB.Value)
        SecondLowerLabel23.Value = SumValues(TextBoxSlot22.Value, TextBoxSlot20.Value)
        SecondLowerLabel24.Value = SumValues(InputBox24LowerA.Value, InputBox24LowerB.Value)
        SecondLowerLabel25.Value = SumValues(InputBox25LowerA.Value, InputBox25LowerB.Value)
        SecondLowerLabel26.Value = SumValues(InputBox26LowerA.Value, InputBox26LowerB.Value)
        SecondLowerLabel27.Value = SumValues(InputBox27LowerA.Value, Row27LowerBTextBox.Value)
        Label2_28.Value = SumValues(Row28LowerATextBox.Value, Row28LowerBTextBox.Value)
        Label2_29.Value = SumValues(Row29LowerATextBox.Value, Row29LowerBTextBox.Value)
        Label2_30.Value = SumValues(Row30LowerATextBox.Value, Row30LowerBTextBox.Value)
        SecondLowerLabel31.Value = SumValues(Caption31LowerA.Value, Caption31LowerB.Value)
        '''''''''''''''''''''''''''''''3ページ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Cell3_03B.Value = ValueLabelA.Value
        Cell3_03C.Value = ValueLabelB.Value
        Cell3_03A.Value = SumValues(Cell3_03B.Value, Cell3_03C.Value)
        Label3_02.Value = Cell04LC.Value
        Label3_01.Value = SumValues(Label3_02.Value, Cell3_03A.Value)
        ' Row 12's B and C and Section3Row11A are inputs not set here. Row 13 adds row 12 to row
        ' 03 column by column, and its B and C feed rows 14 and 15, which pages 5 and 6 read.
        Cell3_12A.Value = SumValues(Cell3_12B.Value, Cell3_12C.Value)
        Label3_10.Value = SumValues(Section3Row11A.Value, Cell3_12A.Value)
        Cell3_13B.Value = SumValues(Cell3_03B.Value, Cell3_12B.Value)
        Cell3_13C.Value = SumValues(Cell3_03C.Value, Cell3_12C.Value)
        Cell3_13A.Value = SumValues(Cell3_13B.Value, Cell3_13C.Value)
        ' Row 14 scales row 13 B by 100/105 and row 15 scales row 13 C by 100/108, each passed to
        ' RoundNumber with 0 and 2. For example, a B of 10500 gives 10000 and a C of 10800 gives
        ' 10000 before rounding. Row 16 adds the two results.
        Cell3_14A.Value = RoundNumber(DivideValues(MultiplyValues(Cell3_13B.Value, 100), 105), 0, 2)
        Cell3_15A.Value = RoundNumber(DivideValues(MultiplyValues(Cell3_13C.Value, 100), 108), 0, 2)
        Cell3_16A.Value = SumValues(Cell3_14A.Value, Cell3_15A.Value)
        '''''''''''''''''''''''''''''''4ページ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Cell4_03B.Value = Caption31LowerA.Value
        Cell4_03C.Value = Caption31LowerB.Value
        Cell4_03A.Value = SumValues(Cell4_03B.Value, Cell4_03C.Value)
        StatusLabelC.Value = Caption31LowerC.Value
        StatusLabelB.Value = SumValues(StatusLabelC.Value, Cell4_03A.Value)
        ' Row 12 B and C and Section4Row11A are inputs. Row 13 adds row 12 to row 03 per column,
        ' exactly as on page 3.
        Cell4_12A.Value = SumValues(Cell4_12B.Value, Cell4_12C.Value)
        StatusLabelA.Value = SumValues(Section4Row11A.Value, Cell4_12A.Value)
        Cell4_13B.Value = SumValues(Cell4_03B.Value, Cell4_12B.Value)
        Cell4_13C.Value = SumValues(Cell4_03C.Value, Cell4_12C.Value)
        Cell4_13A.Value = SumValues(Cell4_13B.Value, Cell4_13C.Value)
        ' Here row 13 B is scaled by 4/105 and row 13 C by 6.3/108, instead of page 3's 100/105
        ' and 100/108. A B of 10500 gives 400 and a C of 10800 gives 630 before rounding. Page 5
        ' reads this page's rows 13, 14 and 15.
        Cell4_14A.Value = RoundNumber(DivideValues(MultiplyValues(Cell4_13B.Value, 4), 105), 0, 2)
        Cell4_15A.Value = RoundNumber(DivideValues(MultiplyValues(Cell4_13C.Value, 6.3), 108), 0, 2)
        Cell4_16A.Value = SumValues(Cell4_14A.Value, Cell4_15A.Value)
        '''''''''''''''''''''''''''''''5ページ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Section5Label01B.Value = Cell3_14A.Value
        Section5Label01C.Value = Cell3_15A.Value
        Section5Label01D.Value = SumValues(Section5Label01B.Value, Section5Label01C.Value)
        Section5Label04D.Value = SumValues(Section5Label01D.Value, GroupFiveTextBoxD.Value, Section5Entry03D.Value)
        Section5Label05D.Value = Section5Label04D.Value
        Section5Label07D.Value = SumValues(Section5Label05D.Value, Section5Entry06D.Value)
        ' Row 00 is the ratio of row 04 to row 07, where row 07 is row 04 plus Section5Entry06D.
        ' For example, 800 and 200 give 800/1000 = 0.8, which is passed to RoundNumber with 3 and
        ' 2.
        Section5Label00D.Value = RoundNumber(DivideValues(ToDecimalOrDefault(Section5Label04D.Value, 0), Section5Label07D.Value), 3, 2)
        ' Rows 08 and 09 copy page 4's row 13 and rows 14 and 15. Rows 10 and 11 take B and C from
        ' inputs (Section5Entry10B, Cell5_10C, Cell5_11B and Cell5_11C). Row 12 totals rows 09 to
        ' 11 per column.
        Section5Label08B.Value = Cell4_13B.Value
        Section5Label08C.Value = Cell4_13C.Value
        Cell5_08D.Value = SumValues(Section5Label08B.Value, Section5Label08C.Value)
        Cell5_09B.Value = Cell4_14A.Value
        Cell5_09C.Value = Cell4_15A.Value
        Cell5_09D.Value = SumValues(Cell5_09B.Value, Cell5_09C.Value)
        Cell5_10D.Value = SumValues(Section5Entry10B.Value, Cell5_10C.Value)
        Cell5_11D.Value = SumValues(Cell5_11B.Value, Cell5_11C.Value)
        Cell5_12B.Value = SumValues(Cell5_09B.Value, Section5Entry10B.Value, Cell5_11B.Value)
        Cell5_12C.Value = SumValues(Cell5_09C.Value, Cell5_10C.Value, Cell5_11C.Value)
        Cell5_12D.Value = SumValues(Cell5_12B.Value, Cell5_12C.Value)

        ' Row 13 repeats row 12; its D total decides which of rows 20 and 21 carries the figures.
        Cell5_13B.Value = Cell5_12B.Value
        Cell5_13C.Value = Cell5_12C.Value
        Cell5_13D.Value = SumValues(Cell5_13B.Value, Cell5_13C.Value)
        ' A zero or positive total fills row 20 and clears row 21 to DBNull; a negative total does
        ' the reverse. For example, B 300 and C -500 give -200, so the figures land in row 21.
        ' Page 6 reads both rows, so one of the two is always DBNull there.
        If (ToDecimalOrDefault(Cell5_13D.Value, 0) >= 0) Then
            Cell5_20B.Value = Cell5_13B.Value
            Cell5_20C.Value = Cell5_13C.Value
            Cell5_20D.Value = SumValues(Cell5_20B.Value, Cell5_20C.Value)

            Cell5_21B.Value = DBNull.Value
            Cell5_21C.Value = DBNull.Value
            Cell5_21D.Value = DBNull.Value
        Else
            Cell5_20B.Value = DBNull.Value
            Cell5_20C.Value = DBNull.Value
            Cell5_20D.Value = DBNull.Value

            Cell5_21B.Value = Cell5_13B.Value
            Cell5_21C.Value = Cell5_13C.Value
            Cell5_21D.Value = SumValues(Cell5_21B.Value, Cell5_21C.Value)
        End If
        '''''''''''''''''''''''''''''''6ページ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Section6Label01B.Value = RoundNumber(Cell3_14A.Value, -3, 2) : Section6Label01C.Value = RoundNumber(Cell3_15A.Value, -3, 2)
        Section6Label01D.Value = SumValues(Section6Label01B.Value, Section6Label01C.Value)
        Section6Label02B.Value = DivideValues(MultiplyValues(Section6Label01B.Value, 4), 100)
        Section6Label02C.Value = DivideValues(MultiplyValues(Section6Label01C.Value, 6.3), 100)
        Section6Label02D.Value = SumValues(Section6Label02B.Value, Section6Label02C.Value)

        ' Row 03 takes page 5's row 21, and rows 04 and 07 take its row 20. After page 5's branch,
        ' either row 03 or rows 04 and 07 are DBNull.
        Section6Label03B.Value = Cell5_21B.Value : Section6Label03C.Value = Cell5_21C.Value
        Section6Label03D.Value = SumValues(Section6Label03B.Value, Section6Label03C.Value)
        Section6Label04B.Value = Cell5_20B.Value : Section6Label04C.Value = Cell5_20C.Value
        Section6Label04D.Value = SumValues(Section6Label04B.Value, Section6Label04C.Value)
        Section6Label07B.Value = Section6Label04B.Value : Section6Label07C.Value = Section6Label04C.Value
        Section6Label07D.Value = SumValues(Section6Label07B.Value, Section6Label07C.Value)

        ' The sign of row 02 plus row 03 minus row 07, taken on the D totals, picks which row gets
        ' the difference. Zero or more puts 02 + 03 - 07 into row 09 per column and clears row 08.
        ' Less than zero puts 07 - 02 - 03 into row 08 and clears row 09. For example, D figures
        ' of 1030 against 800 leave 230, so row 09 is filled. Only the D total is tested, so a
        ' single column can still come out negative.
        If (ToDecimalOrDefault(SubtractValues(SumValues(Section6Label02D.Value, Section6Label03D.Value), Section6Label07D.Value), 0) >= 0) Then
            Section6Label08B.Value = DBNull.Value
            Section6Label08C.Value = DBNull.Value
            Section6Label08D.Value = DBNull.Value
            Section6Label09B.Value = SubtractValues(SumValues(Section6Label02B.Value, Section6Label03B.Value), Section6Label07B.Value)
            Section6Label09C.Value = SubtractValues(SumValues(Section6Label02C.Value, Section6Label03C.Value), Section6Label07C.Value)
            Section6Label09D.Value = SumValues(Section6Label09B.Value, Section6Label09C.Value)
        Else
            Section6Label08B.Value = SubtractValues(SubtractValues(Section6Label07B.Value, Section6Label02B.Value), Section6Label03B.Value)
            Section6Label08C.Value = SubtractValues(SubtractValues(Section6Label07C.Value, Section6Label02C.Value), Section6Label03C.Value)
            Section6Label08D.Value = SumValues(Section6Label08B.Value, Section6Label08C.Value)
            Section6Label09B.Value = DBNull.Value
            Section6Label09C.Value = DBNull.Value
            Section6Label09D.Value = DBNull.Value
        End If

        ' Row 10 is row 09 minus row 08, and after the branch above one of the two is always
        ' DBNull.
        Section6Label10D.Value = SubtractValues(Section6Label09D.Value, Section6Label08D.Value)

        ' Rows 11 and 12 copy rows 08 and 09. Row 13 is their difference, and its sign is tested
        ' again at the end of page 7.
        Section6Label11B.Value = Section6Label08B.Value : Section6Label11C.Value = Section6Label08C.Value
        Section6Label11D.Value = SumValues(Section6Label11B.Value, Section6Label11C.Value)
        Section6Label12B.Value = Section6Label09B.Value : Section6Label12C.Value = Section6Label09C.Value
        Section6Label12D.Value = SumValues(Section6Label12B.Value, Section6Label12C.Value)

        Section6Label13D.Value = SubtractValues(Section6Label12D.Value, Section6Label11D.Value)

        ' Rows 14 and 15 scale rows 11 and 12: B by 25/100 and C by 17/63, then RoundNumber with 0
        ' and 2. A B of 400 gives 100 and a C of 630 gives 170. Row 16 is row 15 minus row 14.
        Section6Label14B.Value = RoundNumber(DivideValues(MultiplyValues(Section6Label11B.Value, 25), 100), 0, 2) : Section6Label14C.Value = RoundNumber(DivideValues(MultiplyValues(Section6Label11C.Value, 17), 63), 0, 2)
        Section6Label14D.Value = SumValues(Section6Label14B.Value, Section6Label14C.Value)
        Section6Label15B.Value = RoundNumber(DivideValues(MultiplyValues(Section6Label12B.Value, 25), 100), 0, 2) : Section6Label15C.Value = RoundNumber(DivideValues(MultiplyValues(Section6Label12C.Value, 17), 63), 0, 2)
        Section6Label15D.Value = SumValues(Section6Label15B.Value, Section6Label15C.Value)

        Section6Label16D.Value = SubtractValues(Section6Label15D.Value, Section6Label14D.Value)
        '''''''''''''''''''''''''''''''7ページ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        GroupSevenLabelOne.Value = Section6Label01D.Value
        GroupSevenLabelTwo.Value = Section6Label02D.Value
        GroupSevenLabelFour.Value = Section6Label04D.Value
        GroupSevenLabelSeven.Value = Section6Label07D.Value
        GroupSevenLabelEight.Value = Section6Label08D.Value
        GroupSevenLabelNine.Value = RoundNumber(Section6Label09D.Value, -2, 2)
        ' The entry in GroupSevenTextBoxTen is overwritten with its own RoundNumber result before
        ' the comparison, so the box shows the rounded form once this method has run.
        GroupSevenTextBoxTen.Value = RoundNumber(GroupSevenTextBoxTen.Value, -2, 2)

        ' Whichever of row nine and the entered row ten is larger decides the output. Nine minus
        ' ten goes to Eleven, otherwise ten minus nine goes to Twelve, and the other is cleared.
        ' Equal values go to Eleven as 0; nine of 500 against ten of 800 gives Twelve 300.
        If (ToDecimalOrDefault(GroupSevenLabelNine.Value, 0) >= ToDecimalOrDefault(GroupSevenTextBoxTen.Value, 0)) Then
            GroupSevenLabelEleven.Value = SubtractValues(GroupSevenLabelNine.Value, GroupSevenTextBoxTen.Value)
            GroupSevenLabelTwelve.Value = DBNull.Value
        Else
            GroupSevenLabelEleven.Value = DBNull.Value
            GroupSevenLabelTwelve.Value = SubtractValues(GroupSevenTextBoxTen.Value, GroupSevenLabelNine.Value)
        End If


        ' Rows 15 to 20 pick up page 5's rows 04 and 07 and page 6's rows 11, 12, 14 and 15. The
        ' row 12 and row 15 figures are passed to RoundNumber with -2 and 2.
        GroupSevenLabelFifteen.Value = Section5Label04D.Value
        GroupSevenLabelSixteen.Value = Section5Label07D.Value
        GroupSevenLabelSeventeen.Value = Section6Label11D.Value
        GroupSevenLabelEighteen.Value = RoundNumber(Section6Label12D.Value, -2, 2)
        Section7Label19.Value = Section6Label14D.Value
        Section7Label20.Value = RoundNumber(Section6Label15D.Value, -2, 2)

        ' Same pattern as row ten: the entered row 21 is rewritten in rounded form, then compared
        ' with row 20. The difference lands in row 22 or row 23, and the other is cleared.
        GroupSevenTextBoxTwentyOne.Value = RoundNumber(GroupSevenTextBoxTwentyOne.Value, -2, 2)

        If (ToDecimalOrDefault(Section7Label20.Value, 0) >= ToDecimalOrDefault(GroupSevenTextBoxTwentyOne.Value, 0)) Then
            Section7Label22.Value = SubtractValues(Section7Label20.Value, GroupSevenTextBoxTwentyOne.Value)
            Section7Label23.Value = DBNull.Value
        Else
            Section7Label22.Value = DBNull.Value
            Section7Label23.Value = SubtractValues(GroupSevenTextBoxTwentyOne.Value, Section7Label20.Value)
        End If

        ' Row 26 nets Eleven and row 22 against Eight, Twelve, row 19 and row 23. For example, 300
        ' and 50 against 100, 0, 20 and 0 gives 230.
        Section7Label26.Value = SubtractValues(SumValues(GroupSevenLabelEleven.Value, Section7Label22.Value), _
                          SumValues(GroupSevenLabelEight.Value, GroupSevenLabelTwelve.Value, Section7Label19.Value, Section7Label23.Value))

        ' ExtraTextBox is divided by 1000 and passed to RoundNumber with 0 and 1, the only call
        ' here with 1 as the last argument. The Key40 and Key63 labels likewise hold page 6's row
        ' 01 B and C divided by 1000, next to row 02 B and C.
        F7_EX1_00S.Value = RoundNumber(DivideValues(ExtraTextBox.Value, 1000), 0, 1)
        ExtraLabel2Key40.Value = DivideValues(Section6Label01B.Value, 1000) : ExtraLabel2Start40.Value = Section6Label02B.Value
        ExtraLabel2Key63.Value = DivideValues(Section6Label01C.Value, 1000) : ExtraLabel2Start63.Value = Section6Label02C.Value

        ' Picks row 12's B and C when page 6's row 13 D is zero or positive, and row 11's
        ' otherwise. The two Start labels therefore follow whichever of the two rows comes out
        ' ahead.
        If (ToDecimalOrDefault(Section6Label13D.Value, 0) >= 0) Then
            ExtraLabel3Start40.Value = Section6Label12B.Value
            ExtraLabel3Start63.Value = Section6Label12C.Value
        Else
            ExtraLabel3Start40.Value = Section6Label11B.Value
            ExtraLabel3Start63.Value = Section6Label11C.Value
        End If

    End Sub

End Class
