' Partial form code that does three jobs: it recomputes a label's value from other controls,
' builds hover tooltips for a fixed set of labels, and checks that paired upper and lower values
' agree before the caller continues. SyncLabelValue writes a new value into F3 only when it
' differs from the current one, and then raises the form's _hasChanges flag. InitializeTooltips
' fills a 4-column text table, one row per label, and joins each row into that label's tooltip
' text; it can be called again to rebuild every tooltip. ValidateEntries runs AppendMismatch over
' two sections of rows and asks the user about each section that has differences. If the user kept
' going past any such warning, it asks for a final confirmation, and its Boolean result tells the
' caller whether to proceed.
Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

#Region "inputCheck"
    ''' <summary>
    ''' ラベルの値を再計算し、変化があれば反映する
    ''' </summary>
    Private Sub SyncLabelValue(ByVal Label As UserControl.myLabel,
                               ByVal F1 As UserControl.myTextBox,
                               ByVal F2 As UserControl.myTextBox,
                               ByVal F3 As UserControl.myLabel)

        ' F3Val starts as DBNull. When the back-colour check below fails, F3 is compared with
        ' DBNull and may be cleared to it.
        Dim F3Val As Object = DBNull.Value
        ' The calculation runs only when F3's back colour differs from the colour named by the
        ' transformed string. In the other case F3Val keeps its DBNull start value.
        If Not F3.BackColor.Equals(Color.FromName(TextTransformer.TransformAndIntern(""))) Then

            ' The sum of F1 and F2 is worked out first. It is passed as the only element of the
            ' array argument to SubtractValues, with Label.Value as the first argument, so the
            ' order of nesting matters.
            F3Val = AppHelpers.SubtractValues(Label.Value, New Object() {AppHelpers.SumValues(F1.Value, New Object() {F2.Value})})

        End If

        ' Object.Equals compares boxed values by value, so the write and the dirty flag happen
        ' only when the result really changed. A recalculation that gives the same number leaves
        ' _hasChanges untouched.
        If F3Val.Equals(F3.Value) = False Then
            F3.Value = F3Val


            ' Tells the rest of the form that something changed. Only this branch sets the flag,
            ' so setting F3 elsewhere without it would go unnoticed.
            _hasChanges = True

        End If

    End Sub


#End Region

#Region "tabToolTip"
    ''' <summary>
    ''' タブ内に項目設定
    ''' </summary>
    Private Sub InitializeTooltips()

        ' Slot 0 is Nothing so that indices 1 to 38 match the outPut rows. UBound(txtPg) is
        ' therefore 38, and the loop below starts at 1 to skip the empty slot.
        Dim txtPg As UserControl.myLabel() = {Nothing, Cell01K,
                                              Cell021K,
                                              Cell022K,
                                              Cell03K,
                                              Cell00K,
                                              Cell04K,
                                              LabelSlot42,
                                              LabelSlot41,
                                              LabelSlot50,
                                              Row08Label,
                                              F2Label09K,
                                              F2Label10K,
                                              F2Label11K,
                                              F2Label12K,
                                              F2Label13K,
                                              F2Label14K,
                                              F2Label15K,
                                              F2Label16K,
                                              F2Label17K,
                                              F2Label18K,
                                              F2Label19K,
                                              LabelSlot09,
                                              F2Label21K,
                                              F2Label22K,
                                              LabelSlot132,
                                              F2Label24K,
                                              F2Label25K,
                                              F2Label26K,
                                              F2Label27K,
                                              F2Label28K,
                                              F2Label29K,
                                              F2Label30K,
                                              GroupTwoKeyThirtyOne,
                                              LabelSlot352,
                                              LabelSlot292,
                                              LabelSlot422,
                                              LabelSlot442,
                                              LabelSlot462
                                              }
        ' The bounds (38, 3) give 39 rows of 4 columns, and row 0 is never filled. Column 0 is the
        ' heading and columns 1 to 3 are the parts appended after it. Adding a label to txtPg
        ' needs a matching row here, or that row's columns stay Nothing and .Length throws in the
        ' loop.
        Dim outPut(,) As String = New String(UBound(txtPg), 3) {}

        ' Rows that copy a label's .Text take it at the moment this method runs. If a label's text
        ' changes later, this method must be called again for the tooltip to match.
        outPut(1, 0) = txtPg(1).Text
        outPut(1, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(1, 2) = TextTransformer.TransformAndIntern("")
        outPut(1, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        ' Rows 2 and 3 add a transformed suffix to the label text in column 0. Rows 4 and 5 use
        ' the bare label text.
        outPut(2, 0) = txtPg(2).Text + TextTransformer.TransformAndIntern("釓饌")
        outPut(2, 1) = TextTransformer.TransformAndIntern("汹窕擹")
        outPut(2, 2) = TextTransformer.TransformAndIntern("")
        outPut(2, 3) = TextTransformer.TransformAndIntern("宿侃澏辽闔鵉㙭匊舉")


        outPut(3, 0) = txtPg(3).Text + TextTransformer.TransformAndIntern("釓饌")
        outPut(3, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        ' For rows 3, 4, 10 to 21 and 23 to 32, column 2 repeats the label's own text. If the
        ' label text is empty, the Select Case below clears column 1, and that removes the whole
        ' tooltip for the row.
        outPut(3, 2) = txtPg(3).Text
        outPut(3, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(4, 0) = txtPg(4).Text
        outPut(4, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(4, 2) = txtPg(4).Text
        outPut(4, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")


        outPut(5, 0) = txtPg(5).Text
        outPut(5, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        ' Row 5 is in the 3-to-5 range, so this literal is also wrapped in the prefix and suffix
        ' in the loop, just like label text.
        outPut(5, 2) = TextTransformer.TransformAndIntern("朦挛玕撕渱㗼蚴攕䘩筘鎮灈")
        outPut(5, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        ' Rows 6, 9, 33 and 37 fill only column 1 with a literal. Whether they end up with any
        ' text depends on what the transformed arguments of the other columns return.
        outPut(6, 0) = TextTransformer.TransformAndIntern("")
        outPut(6, 1) = TextTransformer.TransformAndIntern("朽琫镭̮Х梄誰約舁犟泿ଯథ㴊巍幧" & ChrW(&H200E))
        outPut(6, 2) = TextTransformer.TransformAndIntern("")
        outPut(6, 3) = TextTransformer.TransformAndIntern("")

        ' Rows 7, 8, 22, 34, 35 and 36 lie outside the ranges in the Select Case. Their column 2
        ' literal is used as it stands, without the wrapping.
        outPut(7, 0) = TextTransformer.TransformAndIntern("边琩灠㍦泝噾鳝" & ChrW(&HF80C) & "漜邔" & ChrW(&HF508))
        outPut(7, 1) = TextTransformer.TransformAndIntern("汹窕擹")
        outPut(7, 2) = TextTransformer.TransformAndIntern("〉攋瓏褌羔揺㘎")
        outPut(7, 3) = TextTransformer.TransformAndIntern("")

        outPut(8, 0) = TextTransformer.TransformAndIntern("边琩灠㍦泝噾鳝" & ChrW(&HF80C) & "漜温" & ChrW(&HF508))
        outPut(8, 1) = TextTransformer.TransformAndIntern("汹窕擹")
        outPut(8, 2) = TextTransformer.TransformAndIntern("〉攋瓏褌羔揺㘎")
        outPut(8, 3) = TextTransformer.TransformAndIntern("")

        outPut(9, 0) = TextTransformer.TransformAndIntern("")
        outPut(9, 1) = TextTransformer.TransformAndIntern("朽琫镭̮Х梄誰約舁犟泿ଯథ㴊巍幧" & ChrW(&H200E))
        outPut(9, 2) = TextTransformer.TransformAndIntern("")
        outPut(9, 3) = TextTransformer.TransformAndIntern("")

        outPut(10, 0) = txtPg(10).Text
        outPut(10, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(10, 2) = txtPg(10).Text
        outPut(10, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(11, 0) = txtPg(11).Text
        outPut(11, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(11, 2) = txtPg(11).Text
        outPut(11, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(12, 0) = txtPg(12).Text
        outPut(12, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(12, 2) = txtPg(12).Text
        outPut(12, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(13, 0) = txtPg(13).Text
        outPut(13, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(13, 2) = txtPg(13).Text
        outPut(13, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(14, 0) = txtPg(14).Text
        outPut(14, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(14, 2) = txtPg(14).Text
        outPut(14, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(15, 0) = txtPg(15).Text
        outPut(15, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(15, 2) = txtPg(15).Text
        outPut(15, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(16, 0) = txtPg(16).Text
        outPut(16, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(16, 2) = txtPg(16).Text
        outPut(16, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(17, 0) = txtPg(17).Text
        outPut(17, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(17, 2) = txtPg(17).Text
        outPut(17, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(18, 0) = txtPg(18).Text
        outPut(18, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(18, 2) = txtPg(18).Text
        outPut(18, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(19, 0) = txtPg(19).Text
        outPut(19, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(19, 2) = txtPg(19).Text
        outPut(19, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(20, 0) = txtPg(20).Text
        outPut(20, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(20, 2) = txtPg(20).Text
        outPut(20, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(21, 0) = txtPg(21).Text
        outPut(21, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(21, 2) = txtPg(21).Text
        outPut(21, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(22, 0) = txtPg(22).Text
        outPut(22, 1) = TextTransformer.TransformAndIntern("汹窕擹")
        outPut(22, 2) = TextTransformer.TransformAndIntern("〉攋瓏褌羔揺㘎")
        outPut(22, 3) = TextTransformer.TransformAndIntern("")

        outPut(23, 0) = txtPg(23).Text
        outPut(23, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(23, 2) = txtPg(23).Text
        outPut(23, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(24, 0) = txtPg(24).Text
        outPut(24, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(24, 2) = txtPg(24).Text
        outPut(24, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(25, 0) = txtPg(25).Text
        outPut(25, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(25, 2) = txtPg(25).Text
        outPut(25, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(26, 0) = txtPg(26).Text
        outPut(26, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(26, 2) = txtPg(26).Text
        outPut(26, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(27, 0) = txtPg(27).Text
        outPut(27, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(27, 2) = txtPg(27).Text
        outPut(27, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(28, 0) = txtPg(28).Text
        outPut(28, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(28, 2) = txtPg(28).Text
        outPut(28, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(29, 0) = txtPg(29).Text
        outPut(29, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(29, 2) = txtPg(29).Text
        outPut(29, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(30, 0) = txtPg(30).Text
        outPut(30, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(30, 2) = txtPg(30).Text
        outPut(30, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(31, 0) = txtPg(31).Text
        outPut(31, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(31, 2) = txtPg(31).Text
        outPut(31, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(32, 0) = txtPg(32).Text
        outPut(32, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        outPut(32, 2) = txtPg(32).Text
        outPut(32, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        outPut(33, 0) = TextTransformer.TransformAndIntern("")
        outPut(33, 1) = TextTransformer.TransformAndIntern("朽琫镭̮Х梄誰約舁犟泿ଯథ㴊獏莹" & ChrW(&H200E))
        outPut(33, 2) = TextTransformer.TransformAndIntern("")
        outPut(33, 3) = TextTransformer.TransformAndIntern("")


        outPut(34, 0) = TextTransformer.TransformAndIntern("辿琯灢䷯崟㕦滝呾鋝" & ChrW(&HF60C) & "洜銔" & ChrW(&HF308))
        outPut(34, 1) = TextTransformer.TransformAndIntern("汹窕擹")
        outPut(34, 2) = TextTransformer.TransformAndIntern("〉攋瓏褌羔揺㘎")
        outPut(34, 3) = TextTransformer.TransformAndIntern("")

        outPut(35, 0) = TextTransformer.TransformAndIntern("辿琯灢䷯崟㕦滝呾鋝" & ChrW(&HF60C) & "洜氩" & ChrW(&HF308))
        outPut(35, 1) = TextTransformer.TransformAndIntern("汹窕擹")
        outPut(35, 2) = TextTransformer.TransformAndIntern("〉攋瓏褌羔揺㘎")
        outPut(35, 3) = TextTransformer.TransformAndIntern("")

        outPut(36, 0) = TextTransformer.TransformAndIntern("絞趪㉛㎆姠㕚夙㝄澖挰硓銫睏㵫躶洓鲹搩")
        outPut(36, 1) = TextTransformer.TransformAndIntern("汹窕擹")
        outPut(36, 2) = TextTransformer.TransformAndIntern("〉攋瓏褌羔揺㘎")
        outPut(36, 3) = TextTransformer.TransformAndIntern("Lĥȡ͉г硞說㝛㢆哠㩚吙㱄檖搰絓覫橏≫鎶瘓馹挩")


        outPut(37, 0) = TextTransformer.TransformAndIntern("")
        outPut(37, 1) = TextTransformer.TransformAndIntern("朽琫镭̮Х梄誰約舁犟泿ଯథ㴊獏莹" & ChrW(&H200E))
        outPut(37, 2) = TextTransformer.TransformAndIntern("")
        outPut(37, 3) = TextTransformer.TransformAndIntern("")

        outPut(38, 0) = TextTransformer.TransformAndIntern("巪帖鏓魌")
        outPut(38, 1) = TextTransformer.TransformAndIntern("朠琰镨̩Р梏誽紋舌犔泺ନ")
        outPut(38, 2) = TextTransformer.TransformAndIntern("")
        outPut(38, 3) = TextTransformer.TransformAndIntern("")

        ' A Static local in an instance method keeps one value per form instance across calls.
        ' Each new call can then find and dispose the ToolTip made by the previous call.
        Static _toolTip As ToolTip = Nothing

        ' The old ToolTip is disposed before a new one is made. Without this, repeated calls would
        ' leave several ToolTip components attached to the same labels.
        If Not IsNothing(_toolTip) Then
            _toolTip.Dispose()
            _toolTip = Nothing
        End If

        _toolTip = New ToolTip()
        _toolTip.InitialDelay = 0      'ツールヒント表示までの時間
        _toolTip.ReshowDelay = 0       '内容が重複しないときに再表示される時間
        _toolTip.ShowAlways = True     'コントロールがアクティブでないときにもツールヒント表示の有無
        ' 32767 ms is about 32.8 seconds. This is the largest value the Windows tooltip control
        ' accepts for how long a tip stays on screen.
        _toolTip.AutoPopDelay = 32767  'ツール表示最大の時間

        For indX As Integer = 1 To UBound(txtPg)
            Select Case indX
                ' Only label-driven rows are adjusted here. Row 10 with empty text, for example,
                ' has an empty column 2, so column 1 is cleared and the row's tooltip ends up as
                ' String.Empty. Row 11 with text has that text wrapped in the transformed prefix
                ' and suffix.
                Case 3 To 5, 10 To 21, 23 To 32
                    If outPut(indX, 2).Length = 0 Then
                        outPut(indX, 1) = String.Empty
                    Else
                        outPut(indX, 2) = TextTransformer.TransformAndIntern("」") + outPut(indX, 2) + TextTransformer.TransformAndIntern("")
                    End If
            End Select

            ' A fresh empty string is used for each row. A row with an empty column 1 therefore
            ' assigns an empty tooltip instead of reusing the previous row's text.
            Dim resultStr As String = String.Empty

            ' The Integer Length is converted to Boolean, so any nonzero length counts as True.
            ' Column 1 controls whether the row gets any text at all.
            If outPut(indX, 1).Length Then

                resultStr &= TextTransformer.TransformAndIntern("") + outPut(indX, 0) + TextTransformer.TransformAndIntern("")
                resultStr &= TextTransformer.TransformAndIntern(ChrW(&HB) & "ďȉ̉㐂㔁") + outPut(indX, 1) + TextTransformer.TransformAndIntern("、")
                ' The checks are nested. Column 3 is appended only when column 2 is present, so a
                ' row with text in column 3 but an empty column 2 shows neither.
                If outPut(indX, 2).Length Then
                    resultStr &= TextTransformer.TransformAndIntern("") + outPut(indX, 2) + TextTransformer.TransformAndIntern("、")
                    If outPut(indX, 3).Length Then
                        resultStr &= TextTransformer.TransformAndIntern("") + outPut(indX, 3) + TextTransformer.TransformAndIntern("、")
                    End If
                End If
                resultStr &= TextTransformer.TransformAndIntern("")

            End If

            ' Every index from 1 to 38 gets SetToolTip called on the new ToolTip, including rows
            ' whose result is empty.
            _toolTip.SetToolTip(txtPg(indX), resultStr)
        Next

    End Sub


#End Region

#Region "ValidateEntries()"

    ''' <summary>
    ''' 入力チェック処理
    ''' </summary>
    Private Function ValidateEntries() As Boolean

        '必須項目にデータが入力されているかチェックする'

        Dim flg As Boolean = False
        ' This collects one entry per upper/lower pair that differs in section 1. It is passed
        ' ByRef so AppendMismatch can grow it.
        Dim inputChkRowTxt As String = String.Empty

        ' Five pairs are compared in section 1. Rows 021 and 022 add KeyLabel's text to their
        ' names and share GroupOneNumberTwo as the item number, so the message tells them apart
        ' only by name.
        AppendMismatch(inputChkRowTxt, Cell01UD.Value, Cell01LD.Value, Cell01K.Text, GroupOneNumberOne.Text)
        AppendMismatch(inputChkRowTxt, Cell021UD.Value, Cell021LD.Value, Cell021K.Text & KeyLabel.Text, GroupOneNumberTwo.Text)
        AppendMismatch(inputChkRowTxt, Cell022UD.Value, Cell022LD.Value, Cell022K.Text & KeyLabel.Text, GroupOneNumberTwo.Text)
        AppendMismatch(inputChkRowTxt, Cell03UD.Value, Cell03LD.Value, Cell03K.Text, GroupOneNumberThree.Text)
        AppendMismatch(inputChkRowTxt, Cell00UD.Value, Cell00LD.Value, Cell00K.Text, GroupOneNumberZero.Text)

        ' The result is compared with the transformed literal, while the reset before section 2
        ' uses String.Empty. Any change to this check should keep both sections working the same
        ' way.
        If inputChkRowTxt <> TextTransformer.TransformAndIntern("") Then

            ' flg records that some section had differences and the user chose to continue. It
            ' triggers the final confirmation further down.
            flg = True
            Dim errMsg As String = TextTransformer.TransformAndIntern("")

            errMsg &= TextTransformer.TransformAndIntern("")
            errMsg &= TextTransformer.TransformAndIntern("")
            errMsg &= TextTransformer.TransformAndIntern("")

            errMsg &= TextTransformer.TransformAndIntern("")
            errMsg = errMsg & inputChkRowTxt & TextTransformer.TransformAndIntern("")

            errMsg &= TextTransformer.TransformAndIntern("")
            errMsg &= TextTransformer.TransformAndIntern("")

            'エラーメッセージの表示
            tabTab1.SelectedTab = Section1Page
            ' The tab holding the differing rows is selected before the prompt, so the user sees
            ' them while answering. Yes stops validation with False, and No goes on to section 2.
            Dim Dr As DialogResult
            Dr = AppHelpers.ShowYesNoMessage(errMsg, MessageBoxIcon.Exclamation)
            If Dr = DialogResult.Yes Then
                Return False
            End If

        End If


        ' Cleared so that the section 2 message lists only its own rows, not the ones already
        ' reported for section 1.
        inputChkRowTxt = String.Empty

        ' Twenty-one pairs are compared for section 2, each with its K label as the name and a
        ' number label as the item number. The entries join in this call order.
        AppendMismatch(inputChkRowTxt, F2Label08UD.Value, F2Label08LD.Value, Row08Label.Text, ValueLabelC.Text)
        AppendMismatch(inputChkRowTxt, Row09UpperDLabel.Value, Row09LowerDLabel.Value, F2Label09K.Text, ValueLabelA2.Text)
        AppendMismatch(inputChkRowTxt, Row10UpperLabelD.Value, Row10LowerLabelD.Value, F2Label10K.Text, GroupTwoNumberTen.Text)
        AppendMismatch(inputChkRowTxt, Row11UpperLabelD.Value, Row11LowerLabelD.Value, F2Label11K.Text, GroupTwoNumberEleven.Text)
        AppendMismatch(inputChkRowTxt, Row12UpperLabelD.Value, Row12LowerLabelD.Value, F2Label12K.Text, GroupTwoNumberTwelve.Text)
        AppendMismatch(inputChkRowTxt, Row13UpperLabelD.Value, Row13LowerLabelD.Value, F2Label13K.Text, GroupTwoNumberThirteen.Text)
        AppendMismatch(inputChkRowTxt, Row14UpperLabelD.Value, Row14LowerLabelD.Value, F2Label14K.Text, GroupTwoNumberFourteen.Text)

        AppendMismatch(inputChkRowTxt, Row15UpperLabelD.Value, Row15LowerLabelD.Value, F2Label15K.Text, GroupTwoNumberFifteen.Text)
        AppendMismatch(inputChkRowTxt, Row16UpperLabelD.Value, Row16LowerLabelD.Value, F2Label16K.Text, GroupTwoNumberSixteen.Text)
        AppendMismatch(inputChkRowTxt, Row17UpperDLabel.Value, Row17LowerDLabel.Value, F2Label17K.Text, GroupTwoNumberSeventeen.Text)
        AppendMismatch(inputChkRowTxt, Row18UpperDLabel.Value, Row18LowerDLabel.Value, F2Label18K.Text, GroupTwoNumberEighteen.Text)
        AppendMismatch(inputChkRowTxt, Caption19UpperD.Value, Caption19LowerD.Value, F2Label19K.Text, ValueLabelB2.Text)
        AppendMismatch(inputChkRowTxt, Caption21UpperD.Value, Caption21LowerD.Value, F2Label21K.Text, GroupTwoNumberTwentyOne.Text)
        AppendMismatch(inputChkRowTxt, Caption22UpperD.Value, Caption22LowerD.Value, F2Label22K.Text, GroupTwoNumberTwentyTwo.Text)


        AppendMismatch(inputChkRowTxt, Caption24UpperD.Value, Caption24LowerD.Value, F2Label24K.Text, GroupTwoNumberTwentyFour.Text)
        AppendMismatch(inputChkRowTxt, Caption25UpperD.Value, Caption25LowerD.Value, F2Label25K.Text, GroupTwoNumberTwentyFive.Text)
        AppendMismatch(inputChkRowTxt, Caption26UpperD.Value, Caption26LowerD.Value, F2Label26K.Text, GroupTwoNumberTwentySix.Text)
        AppendMismatch(inputChkRowTxt, Row27UpperDLabel.Value, Row27LowerDLabel.Value, F2Label27K.Text, GroupTwoNumberTwentySeven.Text)
        AppendMismatch(inputChkRowTxt, Row28UpperDLabel.Value, Row28LowerDLabel.Value, F2Label28K.Text, GroupTwoNumberTwentyEight.Text)


        AppendMismatch(inputChkRowTxt, Row29UpperDLabel.Value, Row29LowerDLabel.Value, F2Label29K.Text, GroupTwoNumberTwentyNine.Text)
        AppendMismatch(inputChkRowTxt, Row30UpperDLabel.Value, Row30LowerDLabel.Value, F2Label30K.Text, GroupTwoNumberThirty.Text)

        ' The same pattern as section 1. The prompt and the answer are handled separately for this
        ' section.
        If inputChkRowTxt <> TextTransformer.TransformAndIntern("") Then

            flg = True
            Dim errMsg As String = TextTransformer.TransformAndIntern("")

            errMsg &= TextTransformer.TransformAndIntern("")
            errMsg &= TextTransformer.TransformAndIntern("")
            errMsg &= TextTransformer.TransformAndIntern("")

            errMsg &= TextTransformer.TransformAndIntern("")
            errMsg = errMsg & inputChkRowTxt & TextTransformer.TransformAndIntern("")

            errMsg &= TextTransformer.TransformAndIntern("")
            errMsg &= TextTransformer.TransformAndIntern("")


            'エラーメッセージの表示
            tabTab1.SelectedTab = SectionTab2
            Dim Dr As DialogResult
            Dr = AppHelpers.ShowYesNoMessage(errMsg, MessageBoxIcon.Exclamation)
            If Dr = DialogResult.Yes Then
                Return False
            End If

        End If

        ' This runs only when at least one section differed and the user answered No to its
        ' warning. The default button is No, so pressing Enter returns False.
        If flg Then

            Dim errMsg As String = TextTransformer.TransformAndIntern("")

            errMsg &= TextTransformer.TransformAndIntern("")
            errMsg &= TextTransformer.TransformAndIntern("")
            errMsg &= TextTransformer.TransformAndIntern("弼匼璍㍣牼阴㙒㝺㡚㥉" & ChrW(&HF51E))

            Dim Dr As DialogResult
            Dr = AppHelpers.ShowYesNoMessageDefaultNo(errMsg, MessageBoxIcon.Error)
            If Dr = DialogResult.No Then
                Return False
            End If

        End If

        ' Assigning to the function name sets the return value. True is reached either when no
        ' pair differed or when the user confirmed the final prompt.
        ValidateEntries = True

    End Function

    ''' <summary>
    ''' 上段と下段の値が異なる項目をメッセージに追加する
    ''' </summary>
    Private Sub AppendMismatch(ByRef txt As String, ByVal upperVal As Object, ByVal lowerVal As Object, ByVal itemName As String, ByVal itemNo As String)

        ' Both sides go through ToDecimalOrDefault with 0D as the default, and Decimals are
        ' compared, not the raw Objects. For example, upper 120 against lower 100 adds an entry,
        ' while two values that both convert to 120 add nothing.
        If AppHelpers.ToDecimalOrDefault(upperVal, 0D) <> AppHelpers.ToDecimalOrDefault(lowerVal, 0D) Then

            ' The transformed separator goes only between entries, never before the first. With
            ' three differing rows, it appears twice.
            If txt.Length <> 0 Then
                txt = txt & TextTransformer.TransformAndIntern(ChrW(&HF) & "ċ")
            End If

            ' Each entry is a transformed prefix, then the item name, a transformed separator and
            ' the item number, in that order.
            txt &= TextTransformer.TransformAndIntern("ヺ") & itemName & TextTransformer.TransformAndIntern("!") & itemNo

        End If

    End Sub

#End Region

End Class
