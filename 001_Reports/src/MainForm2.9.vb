' Fills this form's amount and description controls from the database and can hand the same
' controls back for saving. RefreshReportData opens the connection and reads a fixed-account table
' into the value controls. It then reads a description table into the row captions, runs write
' statements that spread a stored difference across child rows one unit at a time, and runs
' further queries whose results go, with each control group, to helper methods. Every query and
' write goes through Database2.SharedCommand, so its CommandText and Parameters are shared state
' that each step must set again before use. SaveControlValues passes the controls loaded in the
' first block, in the same order, to MainForm.SaveControls.
Imports System.Data.OleDb

Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

#Region "Function"

    '*****************************************************************************
    '　機能：画面の各項目に金額・摘要をセットする
    '
    '　戻値：True          ： 処理成功
    '        False         ： 処理失敗
    '
    '*****************************************************************************
    Private Function RefreshReportData() As Boolean

        ' 処理失敗として初期化
        Dim seikoFlag As Boolean = False

        ' Everything runs inside Try, so an exception from any database call or control assignment
        ' ends the method with the flag still False. Catch logs the exception and swallows it, and
        ' Finally closes the connection either way, so a caller learns of failure only through the
        ' return value.
        Try
            Dim dt As DataTable
            Dim dtParent As DataTable
            Dim sql As String
            Dim diff As Decimal
            Dim i As Integer
            Dim dtChild As DataTable
            Dim prms As OleDbParameterCollection
            Dim baseAmount As Decimal, allotAmount As Decimal
            Dim j As Integer

            ' The connection is opened inside the Try so that a failed open still reaches
            ' CloseConnection in Finally. Every later GetDataSet, ExecuteSql and ExecuteNonQuery
            ' call on SharedCommand depends on this connection staying open until the end of the
            ' method.
            Database2.OpenConnection()

            '固定科目データ取得
            sql = "SELECT * FROM TB_CM_FIX_KAMOKU_JIGYO "
            sql += ""
            sql += ""
            sql += ""
            ' Rows of the fixed-account table come back ordered by KAMOKU_ID.
            sql += "ORDER BY KAMOKU_ID"
            ' Only the first table of the returned set is used. dt is reassigned many times below,
            ' and each block reads it only before the next query replaces it.
            dt = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)

            ' Controls are filled in groups of six with values that FindRowValue takes from the
            ' fixed-account table. These same controls, in this order, make up the array in
            ' SaveControlValues, so the two lists must change together. Many groups are later
            ' passed again to ApplyEditState, SyncTextFields or SyncLabelValue, and those calls
            ' run after these assignments.
            Cell01UA.Value = FindRowValue(dt, "")
            Cell01UB.Value = FindRowValue(dt, "")
            Cell01UC.Value = FindRowValue(dt, "")
            Input01LA.Value = FindRowValue(dt, "")
            Input01LB.Value = FindRowValue(dt, "")
            ListLabel01.Value = FindRowValue(dt, "")

            Cell021UA.Value = FindRowValue(dt, "")
            Cell021UB.Value = FindRowValue(dt, "")
            Cell021UC.Value = FindRowValue(dt, "")
            Input021LA.Value = FindRowValue(dt, "")
            Input021LB.Value = FindRowValue(dt, "")
            ListLabel021.Value = FindRowValue(dt, "")

            Cell022UA.Value = FindRowValue(dt, "")
            Cell022UB.Value = FindRowValue(dt, "")
            Cell022UC.Value = FindRowValue(dt, "")
            Input022LA.Value = FindRowValue(dt, "")
            Input022LB.Value = FindRowValue(dt, "")
            ListLabel022.Value = FindRowValue(dt, "")

            Cell03UA.Value = FindRowValue(dt, "")
            Cell03UB.Value = FindRowValue(dt, "")
            Cell03UC.Value = FindRowValue(dt, "")
            Input03LA.Value = FindRowValue(dt, "")
            Input03LB.Value = FindRowValue(dt, "")
            ListLabel03.Value = FindRowValue(dt, "")

            Cell00UA.Value = FindRowValue(dt, "")
            Cell00UB.Value = FindRowValue(dt, "")
            Cell00UC.Value = FindRowValue(dt, "")
            Input00LA.Value = FindRowValue(dt, "")
            Input00LB.Value = FindRowValue(dt, "")
            ListLabel00.Value = FindRowValue(dt, "")

            ' These two single controls are later passed one by one to SyncLabelValue, each with
            ' its own query result, at the end of the method.
            LabelSlot18.Value = FindRowValue(dt, "")
            LabelSlot17.Value = FindRowValue(dt, "")

            Row08UpperLabelA.Value = FindRowValue(dt, "")
            F2Label08UB.Value = FindRowValue(dt, "")
            F2Label08UC.Value = FindRowValue(dt, "")
            Row08LowerTextBoxA.Value = FindRowValue(dt, "")
            F2TextBox08L.Value = FindRowValue(dt, "")
            ListLabel208.Value = FindRowValue(dt, "")

            Row09UpperALabel.Value = FindRowValue(dt, "")
            Row09UpperBLabel.Value = FindRowValue(dt, "")
            Row09UpperCLabel.Value = FindRowValue(dt, "")
            Row09LowerATextBox.Value = FindRowValue(dt, "")
            Row09LowerBTextBox.Value = FindRowValue(dt, "")
            ListLabel209.Value = FindRowValue(dt, "")

            Row10UpperLabelA.Value = FindRowValue(dt, "")
            Row10UpperLabelB.Value = FindRowValue(dt, "")
            Row10UpperLabelC.Value = FindRowValue(dt, "")
            Row10LowerTextBoxA.Value = FindRowValue(dt, "")
            Row10LowerTextBoxB.Value = FindRowValue(dt, "")
            ListLabel210.Value = FindRowValue(dt, "")

            Row11UpperLabelA.Value = FindRowValue(dt, "")
            Row11UpperLabelB.Value = FindRowValue(dt, "")
            Row11UpperLabelC.Value = FindRowValue(dt, "")
            Row11LowerTextBoxA.Value = FindRowValue(dt, "")
            Row11LowerTextBoxB.Value = FindRowValue(dt, "")
            ListLabel211.Value = FindRowValue(dt, "")

            Row12UpperLabelA.Value = FindRowValue(dt, "")
            Row12UpperLabelB.Value = FindRowValue(dt, "")
            Row12UpperLabelC.Value = FindRowValue(dt, "")
            Row12LowerTextBoxA.Value = FindRowValue(dt, "")
            Row12LowerTextBoxB.Value = FindRowValue(dt, "")
            ListLabel212.Value = FindRowValue(dt, "")

            Row13UpperLabelA.Value = FindRowValue(dt, "")
            Row13UpperLabelB.Value = FindRowValue(dt, "")
            Row13UpperLabelC.Value = FindRowValue(dt, "")
            Row13LowerTextBoxA.Value = FindRowValue(dt, "")
            Row13LowerTextBoxB.Value = FindRowValue(dt, "")
            ListLabel213.Value = FindRowValue(dt, "")

            Row14UpperLabelA.Value = FindRowValue(dt, "")
            Row14UpperLabelB.Value = FindRowValue(dt, "")
            Row14UpperLabelC.Value = FindRowValue(dt, "")
            Row14LowerTextBoxA.Value = FindRowValue(dt, "")
            Row14LowerTextBoxB.Value = FindRowValue(dt, "")
            ListLabel214.Value = FindRowValue(dt, "")

            Row15UpperLabelA.Value = FindRowValue(dt, "")
            Row15UpperLabelB.Value = FindRowValue(dt, "")
            Row15UpperLabelC.Value = FindRowValue(dt, "")
            Row15LowerTextBoxA.Value = FindRowValue(dt, "")
            Row15LowerTextBoxB.Value = FindRowValue(dt, "")
            ListLabel215.Value = FindRowValue(dt, "")

            Row16UpperLabelA.Value = FindRowValue(dt, "")
            Row16UpperLabelB.Value = FindRowValue(dt, "")
            Row16UpperLabelC.Value = FindRowValue(dt, "")
            Row16LowerTextBoxA.Value = FindRowValue(dt, "")
            Row16LowerTextBoxB.Value = FindRowValue(dt, "")
            ListLabel216.Value = FindRowValue(dt, "")

            Row17UpperALabel.Value = FindRowValue(dt, "")
            Row17UpperBLabel.Value = FindRowValue(dt, "")
            Row17UpperCLabel.Value = FindRowValue(dt, "")
            Row17LowerATextBox.Value = FindRowValue(dt, "")
            Row17LowerBTextBox.Value = FindRowValue(dt, "")
            ListLabel217.Value = FindRowValue(dt, "")

            Row18UpperALabel.Value = FindRowValue(dt, "")
            Row18UpperBLabel.Value = FindRowValue(dt, "")
            Row18UpperCLabel.Value = FindRowValue(dt, "")
            Row18LowerATextBox.Value = FindRowValue(dt, "")
            Row18LowerBTextBox.Value = FindRowValue(dt, "")
            ListLabel218.Value = FindRowValue(dt, "")

            Caption19UpperA.Value = FindRowValue(dt, "")
            Caption19UpperB.Value = FindRowValue(dt, "")
            Caption19UpperC.Value = FindRowValue(dt, "")
            InputBox19LowerA.Value = FindRowValue(dt, "")
            InputBox19LowerB.Value = FindRowValue(dt, "")
            ListLabel219.Value = FindRowValue(dt, "")

            ' This group has no description code of its own. After a separate query it is passed
            ' to ApplyEditState with code 0.
            LabelSlot122.Value = FindRowValue(dt, "")
            LabelSlot06.Value = FindRowValue(dt, "")
            LabelSlot05.Value = FindRowValue(dt, "")
            TextBoxSlot10.Value = FindRowValue(dt, "")
            TextBoxSlot07.Value = FindRowValue(dt, "")
            LabelSlot11.Value = FindRowValue(dt, "")

            Caption21UpperA.Value = FindRowValue(dt, "")
            Caption21UpperB.Value = FindRowValue(dt, "")
            Caption21UpperC.Value = FindRowValue(dt, "")
            InputBox21LowerA.Value = FindRowValue(dt, "")
            InputBox21LowerB.Value = FindRowValue(dt, "")
            ListLabel221.Value = FindRowValue(dt, "")

            Caption22UpperA.Value = FindRowValue(dt, "")
            Caption22UpperB.Value = FindRowValue(dt, "")
            Caption22UpperC.Value = FindRowValue(dt, "")
            InputBox22LowerA.Value = FindRowValue(dt, "")
            InputBox22LowerB.Value = FindRowValue(dt, "")
            ListLabel222.Value = FindRowValue(dt, "")

            LabelSlot212.Value = FindRowValue(dt, "")
            LabelSlot192.Value = FindRowValue(dt, "")
            LabelSlot182.Value = FindRowValue(dt, "")
            TextBoxSlot22.Value = FindRowValue(dt, "")
            TextBoxSlot20.Value = FindRowValue(dt, "")
            LabelSlot152.Value = FindRowValue(dt, "")

            Caption24UpperA.Value = FindRowValue(dt, "")
            Caption24UpperB.Value = FindRowValue(dt, "")
            Caption24UpperC.Value = FindRowValue(dt, "")
            InputBox24LowerA.Value = FindRowValue(dt, "")
            InputBox24LowerB.Value = FindRowValue(dt, "")
            ListLabel224.Value = FindRowValue(dt, "")

            Caption25UpperA.Value = FindRowValue(dt, "")
            Caption25UpperB.Value = FindRowValue(dt, "")
            Caption25UpperC.Value = FindRowValue(dt, "")
            InputBox25LowerA.Value = FindRowValue(dt, "")
            InputBox25LowerB.Value = FindRowValue(dt, "")
            ListLabel225.Value = FindRowValue(dt, "")

            Caption26UpperA.Value = FindRowValue(dt, "")
            Caption26UpperB.Value = FindRowValue(dt, "")
            Caption26UpperC.Value = FindRowValue(dt, "")
            InputBox26LowerA.Value = FindRowValue(dt, "")
            InputBox26LowerB.Value = FindRowValue(dt, "")
            ListLabel226.Value = FindRowValue(dt, "")

            Row27UpperALabel.Value = FindRowValue(dt, "")
            Row27UpperBLabel.Value = FindRowValue(dt, "")
            Row27UpperCLabel.Value = FindRowValue(dt, "")
            InputBox27LowerA.Value = FindRowValue(dt, "")
            Row27LowerBTextBox.Value = FindRowValue(dt, "")
            ListLabel227.Value = FindRowValue(dt, "")

            Row28UpperALabel.Value = FindRowValue(dt, "")
            Row28UpperBLabel.Value = FindRowValue(dt, "")
            Row28UpperCLabel.Value = FindRowValue(dt, "")
            Row28LowerATextBox.Value = FindRowValue(dt, "")
            Row28LowerBTextBox.Value = FindRowValue(dt, "")
            ListLabel228.Value = FindRowValue(dt, "")

            Row29UpperALabel.Value = FindRowValue(dt, "")
            Row29UpperBLabel.Value = FindRowValue(dt, "")
            Row29UpperCLabel.Value = FindRowValue(dt, "")
            Row29LowerATextBox.Value = FindRowValue(dt, "")
            Row29LowerBTextBox.Value = FindRowValue(dt, "")
            ListLabel229.Value = FindRowValue(dt, "")

            Row30UpperALabel.Value = FindRowValue(dt, "")
            Row30UpperBLabel.Value = FindRowValue(dt, "")
            Row30UpperCLabel.Value = FindRowValue(dt, "")
            Row30LowerATextBox.Value = FindRowValue(dt, "")
            Row30LowerBTextBox.Value = FindRowValue(dt, "")
            ListLabel230.Value = FindRowValue(dt, "")

            ' Each of these three controls later gets its own query and its own SyncLabelValue
            ' call.
            SecondUpperLabel32.Value = FindRowValue(dt, "")
            SecondUpperLabel33.Value = FindRowValue(dt, "")
            SecondUpperLabel34.Value = FindRowValue(dt, "")

            ' From here to the end of the block, the controls are loaded only from the
            ' fixed-account table. No later step of this method passes them to a helper, though
            ' SaveControlValues includes them.
            Cell3_12B.Value = FindRowValue(dt, "")
            Cell3_12C.Value = FindRowValue(dt, "")
            Section3Row11A.Value = FindRowValue(dt, "")

            Cell4_12B.Value = FindRowValue(dt, "")
            Cell4_12C.Value = FindRowValue(dt, "")
            Section4Row11A.Value = FindRowValue(dt, "")

            GroupFiveTextBoxD.Value = FindRowValue(dt, "")
            Section5Entry03D.Value = FindRowValue(dt, "")
            Section5Entry06D.Value = FindRowValue(dt, "")
            Section5Entry10B.Value = FindRowValue(dt, "")
            Cell5_10C.Value = FindRowValue(dt, "")
            Cell5_11B.Value = FindRowValue(dt, "")
            Cell5_11C.Value = FindRowValue(dt, "")

            GroupSevenTextBoxTen.Value = FindRowValue(dt, "")
            GroupSevenTextBoxTwentyOne.Value = FindRowValue(dt, "")
            ExtraTextBox.Value = FindRowValue(dt, "")

            ' 明細書の摘要をセット
            sql = "SELECT * FROM TB_B11_FUKUSHI_TEKIYO "
            sql += ""
            sql += ""
            sql += ""
            sql += "ORDER BY KAMOKU_ID"
            ' dt now holds description rows ordered by KAMOKU_ID. The fixed-account rows are no
            ' longer needed once the assignments above are done.
            dt = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)

            ' Each row caption gets the text GetRowText finds for a numeric code. The codes run
            ' from 40100 to 42200 in steps of 100, one per detail row. The same code is passed
            ' with this caption's text to ApplyEditState further down, so a code changed here must
            ' also be changed there.
            Row08Label.Text = GetRowText(dt, 40100)
            F2Label09K.Text = GetRowText(dt, 40200)
            F2Label10K.Text = GetRowText(dt, 40300)
            F2Label11K.Text = GetRowText(dt, 40400)
            F2Label12K.Text = GetRowText(dt, 40500)
            F2Label13K.Text = GetRowText(dt, 40600)
            F2Label14K.Text = GetRowText(dt, 40700)
            F2Label15K.Text = GetRowText(dt, 40800)
            F2Label16K.Text = GetRowText(dt, 40900)
            F2Label17K.Text = GetRowText(dt, 41000)
            F2Label18K.Text = GetRowText(dt, 41100)
            F2Label19K.Text = GetRowText(dt, 41200)
            ' This caption gets no code lookup and is simply cleared. It is the only caption in
            ' this block set to a fixed value.
            LabelSlot09.Text = ""
            F2Label21K.Text = GetRowText(dt, 41300)
            F2Label22K.Text = GetRowText(dt, 41400)
            ' The 41500 row uses LabelSlot names rather than row-numbered names. Its
            ' ApplyEditState call pairs it with LabelSlot212 through LabelSlot152.
            LabelSlot132.Text = GetRowText(dt, 41500)
            F2Label24K.Text = GetRowText(dt, 41600)
            F2Label25K.Text = GetRowText(dt, 41700)
            F2Label26K.Text = GetRowText(dt, 41800)
            F2Label27K.Text = GetRowText(dt, 41900)
            F2Label28K.Text = GetRowText(dt, 42000)
            F2Label29K.Text = GetRowText(dt, 42100)
            F2Label30K.Text = GetRowText(dt, 42200)

            ' This statement and the one built next both run through the shared command before the
            ' parent query. As a result, the parent rows read for the loop reflect whatever these
            ' statements write.
            Database2.ExecuteSql(Database2.SharedCommand, "")

            sql = ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            ' The statement runs as a non-query on the same open connection, and no result is read
            ' back.
            Database2.SharedCommand.CommandText = sql
            Database2.SharedCommand.ExecuteNonQuery()

            sql = ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            ' Each parent row carries a difference to distribute and a key used to fetch and
            ' update its child rows.
            dtParent = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)

            Dim diffWork As Decimal
            ' For each parent, its difference is handed out over its children, at most one unit
            ' per child.
            For i = 0 To dtParent.Rows.Count - 1

                ' diff starts at the parent's value, converted with 0D as the fallback argument.
                ' It moves toward zero as children absorb units and is reset on the next parent.
                diff = AppHelpers.ToDecimalOrDefault(dtParent.Rows(i)(""), 0D)

                sql = ""
                sql += ""
                sql += ""
                sql += ""
                sql += ""
                sql += ""
                sql += ""
                sql += ""
                sql += ""
                sql += ""
                sql += ""
                sql += ""
                sql += ""
                sql += ""
                sql += ""
                ' The parameters are cleared first because the shared command may still hold
                ' parameters from earlier in the loop. OleDb binds parameters by position, so
                ' leftover ones would shift the values bound to the child query.
                prms = Database2.SharedCommand.Parameters
                prms.Clear()
                prms.Add("", dtParent.Rows(i)(""))
                ' All child rows are loaded before any update runs, so the updates below do not
                ' change the set being iterated. The order in which the rows come back decides
                ' which children receive a unit.
                dtChild = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)

                For j = 0 To dtChild.Rows.Count - 1

                    ' Both the base amount and the allotted amount are converted with 0D as the
                    ' fallback argument.
                    baseAmount = AppHelpers.ToDecimalOrDefault(dtChild.Rows(j)(""), 0D)
                    allotAmount = AppHelpers.ToDecimalOrDefault(dtChild.Rows(j)(""), 0D)

                    ' Children with a zero base amount are not adjusted, and diff passes over them
                    ' unchanged.
                    If baseAmount <> 0D Then
                        diffWork = diff
                        ' The sign of the difference must match the sign of the base. A negative
                        ' difference is absorbed only by negative-base children, each raising its
                        ' allotment by 1 and diff by 1. Example: diff -2 with child bases 40, -10,
                        ' -5, -8 in that order gives: first skipped, second allot+1 so diff -1,
                        ' third allot+1 so diff 0, fourth unchanged.
                        If diffWork < 0D Then
                            If baseAmount < 0D Then
                                allotAmount = allotAmount + 1D
                                diff = diff + 1D
                            End If
                        ElseIf diffWork > 0D Then
                            ' A positive difference is absorbed only by positive-base children,
                            ' each lowering its allotment by 1. Because each child moves by at
                            ' most one unit, a difference of 5 needs at least five positive-base
                            ' children to reach zero. Whatever remains after the loop is not
                            ' written anywhere.
                            If baseAmount > 0D Then
                                allotAmount = allotAmount - 1D
                                diff = diff - 1D
                            End If
                        End If
                    End If

                    ' Every child row is written back, whether or not its allotment changed.
                    sql = ""
                    sql += ""
                    sql += ""
                    sql += ""
                    sql += ""
                    ' The three update parameters are added in this order: allotted amount, child
                    ' key, parent key. Because OleDb binds by position, this order must match the
                    ' placeholders in the statement.
                    prms.Clear()
                    prms.Add("", allotAmount)
                    prms.Add("", dtChild.Rows(j)(""))
                    prms.Add("", dtParent.Rows(i)(""))
                    ' CommandText is set after the parameters are added. ExecuteNonQuery then runs
                    ' the update immediately, one round trip per child row.
                    Database2.SharedCommand.CommandText = sql
                    Database2.SharedCommand.ExecuteNonQuery()
                Next
            Next

            ' This query runs after all allotment updates, so it reads the adjusted state.
            sql = ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            dt = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)

            ' Each call pairs one code and caption text from the description block with that row's
            ' six-control group. The captions must already be set above, because their current
            ' Text is passed in. These calls come after the first-block assignments, so any value
            ' they change is the one left on screen.
            ApplyEditState(dt, 40100, Row08Label.Text, Row08UpperLabelA, F2Label08UB, F2Label08UC, Row08LowerTextBoxA, F2TextBox08L, ListLabel208)
            ApplyEditState(dt, 40200, F2Label09K.Text, Row09UpperALabel, Row09UpperBLabel, Row09UpperCLabel, Row09LowerATextBox, Row09LowerBTextBox, ListLabel209)
            ApplyEditState(dt, 40300, F2Label10K.Text, Row10UpperLabelA, Row10UpperLabelB, Row10UpperLabelC, Row10LowerTextBoxA, Row10LowerTextBoxB, ListLabel210)
            ApplyEditState(dt, 40400, F2Label11K.Text, Row11UpperLabelA, Row11UpperLabelB, Row11UpperLabelC, Row11LowerTextBoxA, Row11LowerTextBoxB, ListLabel211)
            ApplyEditState(dt, 40500, F2Label12K.Text, Row12UpperLabelA, Row12UpperLabelB, Row12UpperLabelC, Row12LowerTextBoxA, Row12LowerTextBoxB, ListLabel212)
            ApplyEditState(dt, 40600, F2Label13K.Text, Row13UpperLabelA, Row13UpperLabelB, Row13UpperLabelC, Row13LowerTextBoxA, Row13LowerTextBoxB, ListLabel213)
            ApplyEditState(dt, 40700, F2Label14K.Text, Row14UpperLabelA, Row14UpperLabelB, Row14UpperLabelC, Row14LowerTextBoxA, Row14LowerTextBoxB, ListLabel214)
            ApplyEditState(dt, 40800, F2Label15K.Text, Row15UpperLabelA, Row15UpperLabelB, Row15UpperLabelC, Row15LowerTextBoxA, Row15LowerTextBoxB, ListLabel215)
            ApplyEditState(dt, 40900, F2Label16K.Text, Row16UpperLabelA, Row16UpperLabelB, Row16UpperLabelC, Row16LowerTextBoxA, Row16LowerTextBoxB, ListLabel216)
            ApplyEditState(dt, 41000, F2Label17K.Text, Row17UpperALabel, Row17UpperBLabel, Row17UpperCLabel, Row17LowerATextBox, Row17LowerBTextBox, ListLabel217)
            ApplyEditState(dt, 41100, F2Label18K.Text, Row18UpperALabel, Row18UpperBLabel, Row18UpperCLabel, Row18LowerATextBox, Row18LowerBTextBox, ListLabel218)
            ApplyEditState(dt, 41200, F2Label19K.Text, Caption19UpperA, Caption19UpperB, Caption19UpperC, InputBox19LowerA, InputBox19LowerB, ListLabel219)
            ApplyEditState(dt, 41300, F2Label21K.Text, Caption21UpperA, Caption21UpperB, Caption21UpperC, InputBox21LowerA, InputBox21LowerB, ListLabel221)
            ApplyEditState(dt, 41400, F2Label22K.Text, Caption22UpperA, Caption22UpperB, Caption22UpperC, InputBox22LowerA, InputBox22LowerB, ListLabel222)
            ' The 41500 row passes LabelSlot132's text and the LabelSlot group instead of
            ' row-numbered controls.
            ApplyEditState(dt, 41500, LabelSlot132.Text, LabelSlot212, LabelSlot192, LabelSlot182, TextBoxSlot22, TextBoxSlot20, LabelSlot152)
            ApplyEditState(dt, 41600, F2Label24K.Text, Caption24UpperA, Caption24UpperB, Caption24UpperC, InputBox24LowerA, InputBox24LowerB, ListLabel224)
            ApplyEditState(dt, 41700, F2Label25K.Text, Caption25UpperA, Caption25UpperB, Caption25UpperC, InputBox25LowerA, InputBox25LowerB, ListLabel225)
            ApplyEditState(dt, 41800, F2Label26K.Text, Caption26UpperA, Caption26UpperB, Caption26UpperC, InputBox26LowerA, InputBox26LowerB, ListLabel226)
            ApplyEditState(dt, 41900, F2Label27K.Text, Row27UpperALabel, Row27UpperBLabel, Row27UpperCLabel, InputBox27LowerA, Row27LowerBTextBox, ListLabel227)
            ApplyEditState(dt, 42000, F2Label28K.Text, Row28UpperALabel, Row28UpperBLabel, Row28UpperCLabel, Row28LowerATextBox, Row28LowerBTextBox, ListLabel228)
            ApplyEditState(dt, 42100, F2Label29K.Text, Row29UpperALabel, Row29UpperBLabel, Row29UpperCLabel, Row29LowerATextBox, Row29LowerBTextBox, ListLabel229)
            ApplyEditState(dt, 42200, F2Label30K.Text, Row30UpperALabel, Row30UpperBLabel, Row30UpperCLabel, Row30LowerATextBox, Row30LowerBTextBox, ListLabel230)

            sql = ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            dt = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)
            ' This query result goes only to the LabelSlot122 group, which is passed code 0,
            ' unlike the coded rows above.
            ApplyEditState(dt, 0, "", LabelSlot122, LabelSlot06, LabelSlot05, TextBoxSlot10, TextBoxSlot07, LabelSlot11)

            sql = ""
            sql += ""
            sql += ""
            dt = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)
            ' Each of the three single controls gets its own query result, which replaces dt
            ' before the next call.
            SyncLabelValue(dt, SecondUpperLabel32)

            sql = ""
            sql += ""
            sql += ""
            dt = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)
            SyncLabelValue(dt, SecondUpperLabel33)

            sql = ""
            sql += ""
            sql += ""
            dt = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)
            SyncLabelValue(dt, SecondUpperLabel34)

            sql = ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            dt = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)
            ' Each SyncTextFields call receives a fresh query result and one of the five
            ' six-control groups that were loaded first at the top of the method.
            SyncTextFields(dt, Cell01UA, Cell01UB, Cell01UC, Input01LA, Input01LB, ListLabel01)

            sql = ""
            sql += ""
            sql += ""
            sql += ""
            dt = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)
            SyncTextFields(dt, Cell021UA, Cell021UB, Cell021UC, Input021LA, Input021LB, ListLabel021)

            sql = ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            dt = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)
            SyncTextFields(dt, Cell022UA, Cell022UB, Cell022UC, Input022LA, Input022LB, ListLabel022)

            sql = ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            dt = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)
            SyncTextFields(dt, Cell03UA, Cell03UB, Cell03UC, Input03LA, Input03LB, ListLabel03)

            sql = ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            sql += ""
            dt = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)
            SyncTextFields(dt, Cell00UA, Cell00UB, Cell00UC, Input00LA, Input00LB, ListLabel00)

            ' LabelSlot18 and LabelSlot17 are handled like the three single labels above, each
            ' with its own query.
            sql = ""
            sql += ""
            sql += ""
            dt = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)
            SyncLabelValue(dt, LabelSlot18)

            sql = ""
            sql += ""
            sql += ""
            dt = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)
            SyncLabelValue(dt, LabelSlot17)

            ' This line is reached only when no exception escaped any step above. Any exception
            ' skips it and leaves the result False.
            seikoFlag = True

        Catch ex As Exception
            ' エラーの記録
            AppHelpers.LogException(ex)

        Finally

            ' This runs after success and after a logged exception alike. Writes made before a
            ' failure are not undone here.
            Database2.CloseConnection()

        End Try

        ' The result is True only when the whole sequence ran to this point.
        Return seikoFlag

    End Function


    '*****************************************************************************
    '　機能：画面の各項目（RefreshReportData で読み込む項目）を保存する
    '
    '　戻値：True          ： 処理成功
    '        False         ： 処理失敗
    '
    '*****************************************************************************
    Private Function SaveControlValues() As Boolean
        ' This array holds the same controls, in the same order, as the first block of
        ' RefreshReportData. A control added to that block but missing here is loaded but not
        ' passed to the save. The array is typed as Control, so controls of different kinds can
        ' share it.
        Dim controls As Control() = {
            Cell01UA, Cell01UB, Cell01UC, Input01LA, Input01LB, ListLabel01,
            Cell021UA, Cell021UB, Cell021UC, Input021LA, Input021LB, ListLabel021,
            Cell022UA, Cell022UB, Cell022UC, Input022LA, Input022LB, ListLabel022,
            Cell03UA, Cell03UB, Cell03UC, Input03LA, Input03LB, ListLabel03,
            Cell00UA, Cell00UB, Cell00UC, Input00LA, Input00LB, ListLabel00,
            LabelSlot18, LabelSlot17, Row08UpperLabelA, F2Label08UB, F2Label08UC, Row08LowerTextBoxA,
            F2TextBox08L, ListLabel208, Row09UpperALabel, Row09UpperBLabel, Row09UpperCLabel, Row09LowerATextBox,
            Row09LowerBTextBox, ListLabel209, Row10UpperLabelA, Row10UpperLabelB, Row10UpperLabelC, Row10LowerTextBoxA,
            Row10LowerTextBoxB, ListLabel210, Row11UpperLabelA, Row11UpperLabelB, Row11UpperLabelC, Row11LowerTextBoxA,
            Row11LowerTextBoxB, ListLabel211, Row12UpperLabelA, Row12UpperLabelB, Row12UpperLabelC, Row12LowerTextBoxA,
            Row12LowerTextBoxB, ListLabel212, Row13UpperLabelA, Row13UpperLabelB, Row13UpperLabelC, Row13LowerTextBoxA,
            Row13LowerTextBoxB, ListLabel213, Row14UpperLabelA, Row14UpperLabelB, Row14UpperLabelC, Row14LowerTextBoxA,
            Row14LowerTextBoxB, ListLabel214, Row15UpperLabelA, Row15UpperLabelB, Row15UpperLabelC, Row15LowerTextBoxA,
            Row15LowerTextBoxB, ListLabel215, Row16UpperLabelA, Row16UpperLabelB, Row16UpperLabelC, Row16LowerTextBoxA,
            Row16LowerTextBoxB, ListLabel216, Row17UpperALabel, Row17UpperBLabel, Row17UpperCLabel, Row17LowerATextBox,
            Row17LowerBTextBox, ListLabel217, Row18UpperALabel, Row18UpperBLabel, Row18UpperCLabel, Row18LowerATextBox,
            Row18LowerBTextBox, ListLabel218, Caption19UpperA, Caption19UpperB, Caption19UpperC, InputBox19LowerA,
            InputBox19LowerB, ListLabel219, LabelSlot122, LabelSlot06, LabelSlot05, TextBoxSlot10,
            TextBoxSlot07, LabelSlot11, Caption21UpperA, Caption21UpperB, Caption21UpperC, InputBox21LowerA,
            InputBox21LowerB, ListLabel221, Caption22UpperA, Caption22UpperB, Caption22UpperC, InputBox22LowerA,
            InputBox22LowerB, ListLabel222, LabelSlot212, LabelSlot192, LabelSlot182, TextBoxSlot22,
            TextBoxSlot20, LabelSlot152, Caption24UpperA, Caption24UpperB, Caption24UpperC, InputBox24LowerA,
            InputBox24LowerB, ListLabel224, Caption25UpperA, Caption25UpperB, Caption25UpperC, InputBox25LowerA,
            InputBox25LowerB, ListLabel225, Caption26UpperA, Caption26UpperB, Caption26UpperC, InputBox26LowerA,
            InputBox26LowerB, ListLabel226, Row27UpperALabel, Row27UpperBLabel, Row27UpperCLabel, InputBox27LowerA,
            Row27LowerBTextBox, ListLabel227, Row28UpperALabel, Row28UpperBLabel, Row28UpperCLabel, Row28LowerATextBox,
            Row28LowerBTextBox, ListLabel228, Row29UpperALabel, Row29UpperBLabel, Row29UpperCLabel, Row29LowerATextBox,
            Row29LowerBTextBox, ListLabel229, Row30UpperALabel, Row30UpperBLabel, Row30UpperCLabel, Row30LowerATextBox,
            Row30LowerBTextBox, ListLabel230, SecondUpperLabel32, SecondUpperLabel33, SecondUpperLabel34, Cell3_12B,
            Cell3_12C, Section3Row11A, Cell4_12B, Cell4_12C, Section4Row11A, GroupFiveTextBoxD,
            Section5Entry03D, Section5Entry06D, Section5Entry10B, Cell5_10C, Cell5_11B, Cell5_11C,
            GroupSevenTextBoxTen, GroupSevenTextBoxTwentyOne, ExtraTextBox}
        ' SaveControls' result is passed through unchanged as this method's result. There is no
        ' exception handling here, so anything SaveControls throws reaches the caller.
        Return MainForm.SaveControls(controls)
    End Function

#End Region

End Class
