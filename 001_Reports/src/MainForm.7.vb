Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------
    '　行動面(4-4)の結果選択
    '-------------------------------------------------------------------------------
    Private Function ComputeBaseScore() As Object
        '-- 初期化
        ComputeBaseScore = DBNull.Value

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

        Dim baseValue As Object
        Dim weighted(4) As Object
        Dim total As Object
        Dim firstWeighted As Object

        baseValue = level1_in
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

        Dim wCon() As UserControl.myLabel
        Dim wText(,) As String
        Dim i As Integer
        Dim wTip As String

        wCon = New UserControl.myLabel() _
                 {Nothing, _
                  Me.Page1CaptionK, Me.NinthLabel, Me.EighthLabel, Me.SeventhLabel, Me.Page0LabelK, _
                  Me.Page4LabelK, Me.SyncLabelSlot25, Me.SyncLabelSlot19, Me.SyncLabelSlot05 _
                 }

        ReDim wText(UBound(wCon), 3)

        '   手帳・障害名（数字のみを取り出す）
        wText(1, 0) = wCon(1).Text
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

        Static _toolTip As ToolTip = Nothing

        If Not IsNothing(_toolTip) Then
            _toolTip.Dispose()
            _toolTip = Nothing
        End If

        _toolTip = New ToolTip()

        _toolTip.InitialDelay = 0
        _toolTip.ReshowDelay = 0
        _toolTip.ShowAlways = True
        _toolTip.AutoPopDelay = Short.MaxValue

        For i = 1 To UBound(wCon)
            Select Case i
                Case 3, 4, 5
                    If wText(i, 2).Length = 0 Then
                        wText(i, 1) = String.Empty
                    Else
                        wText(i, 2) = TextTransformer.TransformAndIntern("」") & wText(i, 2) & TextTransformer.TransformAndIntern("")
                    End If
                Case Else
                    'do nothing
            End Select

            wTip = String.Empty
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

            _toolTip.SetToolTip(wCon(i), wTip)
        Next

    End Sub

    Private Function ValidateInputs() As Boolean
        ValidateInputs = False

        Dim wMsg As String = String.Empty

        Me.BuildDelimitedText(wMsg, Me.ThirdLabel.Value, Me.SecondLabel.Value, Me.Page1CaptionK.Text, Me.Group1Label01N.Text)
        Me.BuildDelimitedText(wMsg, Me.Page1UpperLabelD.Value, Me.Page1LabelLowerD.Value, Me.NinthLabel.Text & Me.ThirteenthLabel.Text, Me.Group1Label02N.Text)
        Me.BuildDelimitedText(wMsg, Me.Page2UpperLabelD.Value, Me.Page2LabelLowerD.Value, Me.EighthLabel.Text & Me.ThirteenthLabel.Text, Me.Group1Label02N.Text)
        Me.BuildDelimitedText(wMsg, Me.Page3UpperLabelD.Value, Me.Page3LabelLowerD.Value, Me.SeventhLabel.Text, Me.Group1Label03N.Text)
        Me.BuildDelimitedText(wMsg, Me.Page0UpperLabelD.Value, Me.Page0LabelLowerD.Value, Me.Page0LabelK.Text, Me.Group1Label00N.Text)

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

        If AppHelpers.ToDecimalOrDefault(Slot4Label03B.Value, 0D) <> AppHelpers.ToDecimalOrDefault(Slot4Label10B.Value, 0D) _
            OrElse AppHelpers.ToDecimalOrDefault(Slot4Label03C.Value, 0D) <> AppHelpers.ToDecimalOrDefault(Slot4Label10C.Value, 0D) Then

            Dim wMsg2 As String

            wMsg2 = TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("")

            Me.tabTab1.SelectedTab = Me.TabPage4

            Dim wgr As Windows.Forms.DialogResult

            wgr = AppHelpers.ShowYesNoMessage(wMsg2, MessageBoxIcon.Exclamation)

            If wgr <> Windows.Forms.DialogResult.Yes Then
                'do nothing

            Else
                Return False

            End If
        End If

        If ValidateInputs Then
            Dim wMsg2 As String

            wMsg2 = TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("")
            wMsg2 &= TextTransformer.TransformAndIntern("弼匼璍㍣牼阴㙒㝺㡚㥉" & ChrW(&HF51E))

            Dim wgr As Windows.Forms.DialogResult

            wgr = AppHelpers.ShowYesNoMessageDefaultNo(wMsg2, MessageBoxIcon.Error)

            If wgr = Windows.Forms.DialogResult.No Then
                Return False

            End If
        End If

        Return True
    End Function

End Class
