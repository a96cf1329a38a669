' Keeps labels on the form in step with values read from DataTable rows, and sets the form's
' _hasChanges flag only when a label's value actually changes. Each routine takes the first
' matching row's value, or DBNull when there is none, and compares it with what the label already
' shows. Two routines also push the difference between the new and the old label value into a
' paired total text box before replacing the label, so the totals follow the labels.
' ApplyEditState first uses the usage string to choose which lookups run and which inputs get
' locked and recolored. FindRowValue and GetRowText are single-value lookups that return DBNull or
' a string fallback when no row matches.
Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 先頭行の値をラベルへ表示
    ''' </summary>
    ''' <param name="dt">対象のDataTable</param>
    ''' <param name="DsnoT">表示先ラベル</param>
    Private Sub SyncLabelValue(ByVal dt As System.Data.DataTable, _
                         ByVal DsnoT As UserControl.myLabel)

        '先頭行の値
        Dim WkDsno As Object = DBNull.Value

        ' With no rows, the label is compared against DBNull, so a label that shows a value is
        ' cleared and the flag is set.
        Dim mKensu As Integer = dt.Rows.Count
        If mKensu > 0 Then
            '値取得
            WkDsno = dt.Rows.Item(0).Item(TextTransformer.TransformAndIntern("釓饌"))
        End If
        ' Object.Equals on boxed values checks the type as well as the value, so an equal number
        ' of another type still counts as a change; DBNull equals DBNull, so an empty table on an
        ' empty label leaves the flag alone.
        If WkDsno.Equals(DsnoT.Value) = False Then
            DsnoT.Value = WkDsno
            'データフラグを「True」
            _hasChanges = True
        End If
    End Sub

    ''' <summary>
    ''' 用途区分による値の反映と入力項目のロック
    ''' </summary>
    ''' <param name="dt">対象のDataTable</param>
    ''' <param name="row">行数</param>
    ''' <param name="rodr">用途</param>
    Private Sub ApplyEditState(ByVal dt As System.Data.DataTable, _
                         ByVal row As Integer, _
                         ByVal rodr As String, _
                         ByVal OpcdT As UserControl.myLabel, _
                         ByVal IgcdT As UserControl.myLabel, _
                         ByVal KnmeiT As UserControl.myLabel, _
                         ByVal SkcdT As UserControl.myTextBox, _
                         ByVal SknmT As UserControl.myTextBox, _
                         ByVal ErTanT As UserControl.myLabel)
        'ロック
        Dim DataEd As Boolean = True
        ' The three flags start True and each usage group below clears some of them; a usage
        ' string that matches no case leaves all three True, so the two single-row lookups run and
        ' nothing is locked.
        Dim DataBl As Boolean = True
        Dim DataBlNo As Boolean = True
        '検索結果DataRow
        Dim FindDR() As System.Data.DataRow
        'DataTable値用オブジェクト
        Dim WkSKCD As Object = DBNull.Value
        Dim WkSKNN As Object = DBNull.Value
        Dim WkErTan As Object = DBNull.Value

        Dim nCount As Integer

        '用途区分-----------------------------------
        Select Case rodr
            ' These usages clear only DataBl, so the two lookups still run and only the last two
            ' labels are recolored.
            Case TextTransformer.TransformAndIntern("辱偵躺"), _
                 TextTransformer.TransformAndIntern("辷蒨詘瘝袺"), _
                 TextTransformer.TransformAndIntern("諼晓枛辺"), _
                 TextTransformer.TransformAndIntern("俭罗躺"), _
                 TextTransformer.TransformAndIntern("佚桨眬譠憛覺")
                DataBl = False
            ' These usages take the summed lookup instead of the two single-row ones and also lock
            ' the two text boxes.
            Case TextTransformer.TransformAndIntern("辴桨卵洋枙铐"), _
                 TextTransformer.TransformAndIntern("渞亥匜偶袺"), _
                 TextTransformer.TransformAndIntern("刬婔偱尗憘")
                DataEd = False
                DataBlNo = False
            ' These usages take the summed lookup but keep every input editable.
            Case TextTransformer.TransformAndIntern("秛笍卮観"), _
                 TextTransformer.TransformAndIntern("雄侸躺"), _
                 TextTransformer.TransformAndIntern("圚嘴机腭袺")
                DataBlNo = False
            ' An empty usage skips every lookup, so all values stay DBNull, and both lock blocks
            ' below apply.
            Case ""
                DataBl = False
                DataEd = False
        End Select
        '-------------------------------------------

        If rodr <> "" Then
            If DataBlNo = True Then
                FindDR = dt.Select("" & row & "")
                If FindDR.Length > 0 Then
                    WkSKCD = FindDR(0).Item(TextTransformer.TransformAndIntern("釓饌"))
                End If
                FindDR = dt.Select("" & row & "")
                If FindDR.Length > 0 Then
                    WkSKNN = FindDR(0).Item(TextTransformer.TransformAndIntern("釓饌"))
                End If
            Else
                ' Every matching row is accumulated, starting from DBNull, through
                ' AppHelpers.SumValues; with no match WkErTan stays DBNull and the two single-row
                ' values also stay DBNull.
                FindDR = dt.Select("" & row)
                For nCount = 0 To FindDR.Length - 1
                    WkErTan = AppHelpers.SumValues(WkErTan, FindDR(nCount).Item(TextTransformer.TransformAndIntern("釓饌")))
                Next
            End If
        End If

        '値が異なる場合は差分を合計へ反映
        If WkSKCD.Equals(OpcdT.Value) = False Then
            ' Following the rule above, if the label showed 10, the row now gives 15 and the box
            ' holds 100, the box moves by 15 minus 10 to 105, then the label takes 15.
            SkcdT.Value = AppHelpers.SumValues(SkcdT.Value, AppHelpers.SubtractValues(WkSKCD, OpcdT.Value))
            OpcdT.Value = WkSKCD
            _hasChanges = True
        End If
        If WkSKNN.Equals(IgcdT.Value) = False Then
            SknmT.Value = AppHelpers.SumValues(SknmT.Value, AppHelpers.SubtractValues(WkSKNN, IgcdT.Value))
            IgcdT.Value = WkSKNN
            _hasChanges = True
        End If
        ' The summed value goes to KnmeiT; ErTanT only gets recolored below.
        If WkErTan.Equals(KnmeiT.Value) = False Then
            KnmeiT.Value = WkErTan
            _hasChanges = True
        End If

        '入力項目ロック
        If DataEd = False Then
            '入力項目を解除
            SkcdT.Value = System.DBNull.Value
            ' Clearing runs after the total adjustment, so the boxes end up as DBNull whatever
            ' that adjustment produced.
            SknmT.Value = System.DBNull.Value
            '入力不可に
            SkcdT.Enabled = False
            SknmT.Enabled = False
            SkcdT.BackColorUnFucus = Color.FromName("")
            SknmT.BackColorUnFucus = Color.FromName("")
            OpcdT.BackColor = Color.FromName("")
            IgcdT.BackColor = Color.FromName("")
        End If
        If DataBl = False Then
            ErTanT.BackColor = Color.FromName("")
            KnmeiT.BackColor = Color.FromName("")
        End If
    End Sub

    ''' <summary>
    ''' 値の表示と合計への差分反映
    ''' </summary>
    ''' <param name="dt">対象のDataTable</param>
    Private Sub SyncTextFields(ByVal dt As System.Data.DataTable, _
                         ByVal Value1T As UserControl.myLabel, _
                         ByVal Value2T As UserControl.myLabel, _
                         ByVal Label1 As UserControl.myLabel, _
                         ByVal Total1T As UserControl.myTextBox, _
                         ByVal Total2T As UserControl.myTextBox, _
                         ByVal Label2 As UserControl.myLabel)

        'DataTable値用オブジェクト
        Dim WkIgNM As Object = DBNull.Value
        Dim WkIgCD As Object = DBNull.Value

        Dim FindDR() As System.Data.DataRow

        ' Each value comes from the first row returned; with no rows it stays DBNull, and a label
        ' that shows a value is cleared.
        FindDR = dt.Select("")
        If FindDR.Length > 0 Then
            WkIgNM = FindDR(0).Item(TextTransformer.TransformAndIntern("釓饌"))
        End If

        FindDR = dt.Select("")
        If FindDR.Length > 0 Then
            WkIgCD = FindDR(0).Item(TextTransformer.TransformAndIntern("釓饌"))
        End If

        ' The same running-total rule as in ApplyEditState applies, so calling again with an
        ' unchanged table leaves the totals untouched.
        If WkIgNM.Equals(Value1T.Value) = False Then
            Total1T.Value = AppHelpers.SumValues(Total1T.Value, AppHelpers.SubtractValues(WkIgNM, Value1T.Value))
            Value1T.Value = WkIgNM
            'データフラグを「True」
            _hasChanges = True
        End If

        If WkIgCD.Equals(Value2T.Value) = False Then
            Total2T.Value = AppHelpers.SumValues(Total2T.Value, AppHelpers.SubtractValues(WkIgCD, Value2T.Value))
            Value2T.Value = WkIgCD
            _hasChanges = True
        End If
    End Sub

    ''' <summary>
    ''' コードに該当する値を得る
    ''' </summary>
    ''' <param name="dt">対象のDataTable</param>
    ''' <param name="KeyCD">コード</param>
    Private Function FindRowValue(ByVal dt As System.Data.DataTable, _
                         ByVal KeyCD As String) As Object
        ' KeyCD is placed between the two fixed pieces of the filter expression; the first match's
        ' value is returned, or DBNull when nothing matches.
        Dim FindDR() As System.Data.DataRow = dt.Select(TextTransformer.TransformAndIntern("頂矨嘈̤оԢئ") & KeyCD & TextTransformer.TransformAndIntern("&"))
        Dim WkIngMei As Object = DBNull.Value
        Dim count As Integer = FindDR.Length
        If count > 0 Then
            WkIngMei = FindDR(0).Item(TextTransformer.TransformAndIntern("釓饌"))
        End If
        Return WkIngMei
    End Function

    ''' <summary>
    ''' 番号に該当する名称を得る
    ''' </summary>
    ''' <param name="dt">対象のDataTable</param>
    ''' <param name="KeyNo">番号</param>
    ''' <returns>名称</returns>
    Private Function GetRowText(ByVal dt As System.Data.DataTable, _
                         ByVal KeyNo As Integer) As String
        Dim FindDR() As System.Data.DataRow = dt.Select("" & KeyNo)
        Dim WkIngMei As Object = Nothing
        Dim count As Integer = FindDR.Length
        If count > 0 Then
            WkIngMei = FindDR(0).Item(TextTransformer.TransformAndIntern("秒矬嘌"))
        End If
        ' With no match WkIngMei is still Nothing, so the "" fallback is used; unlike
        ' FindRowValue, the caller always gets a String.
        Return AppHelpers.ToStringOrDefault(WkIngMei, "")

    End Function

End Class
