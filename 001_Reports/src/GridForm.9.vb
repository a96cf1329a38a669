' Recalculates the derived amount columns of myGrid's current row from other columns of that row,
' with rates looked up through Database2.ExecuteScalar using a filter built from yoyakucode and
' kyuyokizyutunum. RecalculateRow reads all inputs first. By yoyakucode it then picks a base
' amount (shikyukingaku) and a rate (kihonkyuyo) and derives shikyukei from them. It limits
' shikyukei so that a floor (tmpshikyu) stays within seikyugaku, then writes a chain of result
' columns in which later ones read back earlier ones. The three small members wrap ReportHelpers
' and the grid's SourceTable for row validation, a warning message and the next row number.
Partial Public Class GridForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads and writes the Value of myGrid's columns, so every result lands in the grid's current
    ''' row. Empty or unconvertible cells fall back to the defaults passed to the AppHelpers
    ''' converters (0, False, or the transformed default string).
    ''' </summary>
    Private Sub RecalculateRow(ByRef myGrid As UserControl.myC1TrueDBGrid)

        Dim keisan_kbn As String = AppHelpers.ToStringOrDefault(myGrid.Columns(TextTransformer.TransformAndIntern("匹匄Ȱ")).Value, TextTransformer.TransformAndIntern(""))
        Dim selectflg As Boolean = AppHelpers.ToBooleanOrDefault(myGrid.Columns(TextTransformer.TransformAndIntern("焣幣")).Value, False)
        Dim suryo As Decimal = AppHelpers.ToDecimalOrDefault(myGrid.Columns(TextTransformer.TransformAndIntern("")).Value, 0)
        Dim suryoFlg As Boolean = AppHelpers.ToBooleanOrDefault(myGrid.Columns(TextTransformer.TransformAndIntern("牙颭")).Value, False)
        ' Scales an integer column to a fraction: 25 becomes 0.25, because / in Visual Basic
        ' always yields a Double.
        Dim KenritsuCheck As Double = AppHelpers.ToIntegerOrDefault(myGrid.Columns(TextTransformer.TransformAndIntern("殏婛偰圉")).Value, 0) / 100
        Dim yoyakucode As String = AppHelpers.ToStringOrDefault(myGrid.Columns(TextTransformer.TransformAndIntern("儚剰枺濗а")).Value, TextTransformer.TransformAndIntern(""))
        Dim kyuyokizyutunum As Integer = AppHelpers.ToIntegerOrDefault(myGrid.Columns(TextTransformer.TransformAndIntern("耕琬屷晲а")).Value, 0)
        Dim So_suryo As Integer = AppHelpers.ToIntegerOrDefault(myGrid.Columns(TextTransformer.TransformAndIntern("儚剰攜隑а")).Value, 0)
        ' seikyugaku is the sum of two columns, and every cap and floor below is measured against
        ' it.
        Dim seikyugaku As Decimal = AppHelpers.ToDecimalOrDefault(myGrid.Columns(TextTransformer.TransformAndIntern("望颕榉駙")).Value, 0) + AppHelpers.ToDecimalOrDefault(myGrid.Columns(TextTransformer.TransformAndIntern("")).Value, 0)
        ' Stays False unless the pre-check below finds rated seikyugaku smaller than rated suryo;
        ' the pre-check runs only for the two yoyakucode values it tests.
        Dim kotei_flg As Boolean = False
        Dim kihonkyuyo As Decimal
        Dim kihonkyuritsu As Double
        Dim shikyukingaku As Decimal
        Dim shikyukingaku3 As Decimal
        Dim sagaku As Decimal
        Dim tmpshikyu As Decimal
        Dim shikyukei As Decimal
        Dim msg As String

        ' Both lookups use the same filter from yoyakucode and kyuyokizyutunum and differ only in
        ' the column requested. Example: seikyugaku 1000 at rate 0.3 gives 300, and suryo 2000 at
        ' rate 0.2 gives 400; since 300 < 400, kotei_flg is set.
        If yoyakucode = TextTransformer.TransformAndIntern("4ĵȴ̦徘皆") Or yoyakucode = TextTransformer.TransformAndIntern("4İȴ̦徘皆") Then
            kihonkyuyo = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(TextTransformer.TransformAndIntern("儜剶熆"), TextTransformer.TransformAndIntern("儜剶熆"), TextTransformer.TransformAndIntern("") & yoyakucode & TextTransformer.TransformAndIntern("*ĬɪͤѭԨ蘗爮噱汴ਣିడ") & kyuyokizyutunum), 0)
            shikyukei = AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(seikyugaku * kihonkyuyo, 0, 3), 0)
            kihonkyuritsu = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(TextTransformer.TransformAndIntern("俞謾熆"), TextTransformer.TransformAndIntern("儜剶熆"), TextTransformer.TransformAndIntern("") & yoyakucode & TextTransformer.TransformAndIntern("*ĬɪͤѭԨ蘗爮噱汴ਣିడ") & kyuyokizyutunum), 0)
            shikyukingaku3 = AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(suryo * kihonkyuritsu, 0, 3), 0)
            If shikyukei < shikyukingaku3 Then
                kotei_flg = True
            End If
        End If

        ' Resets the working values so the pre-check's amounts never carry into the main
        ' calculation; a yoyakucode matching no case therefore writes 0 and DBNull below.
        shikyukingaku = 0
        kihonkyuyo = 0
        Select Case yoyakucode
            Case TextTransformer.TransformAndIntern("旤媘驌")
                ' With selectflg set, suryo is taken whole and keisan_kbn is ignored.
                If selectflg = True Then
                    shikyukingaku = AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(suryo, 0, 3), 0)
                Else
                    Select Case keisan_kbn
                        Case TextTransformer.TransformAndIntern("廸獨"), TextTransformer.TransformAndIntern("辱歝卶")
                            ' Two keisan_kbn values keep 90 percent of suryo: 1000 gives 900
                            ' before rounding.
                            shikyukingaku = AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(suryo * 0.9, 0, 3), 0)
                        Case TextTransformer.TransformAndIntern("枟欻灚")
                            If suryoFlg = True Then
                                ' Deducts suryo times KenritsuCheck and caps the deduction at
                                ' 100000: suryo 1000000 at 0.2 deducts 100000 rather than 200000,
                                ' leaving 900000. This deduction is rounded with third RoundNumber
                                ' argument 2, not the 3 used for most amounts.
                                shikyukingaku = suryo - System.Math.Min(AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(suryo * KenritsuCheck, 0, 2), 0), 100000)
                            Else
                                shikyukingaku = suryo - AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(suryo * KenritsuCheck, 0, 2), 0)
                            End If
                    End Select
                End If
                kihonkyuyo = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(TextTransformer.TransformAndIntern("儜剶熆"), TextTransformer.TransformAndIntern("儜剶熆"), TextTransformer.TransformAndIntern("") & yoyakucode & TextTransformer.TransformAndIntern("*ĬɪͤѭԨ蘗爮噱汴ਣିడ") & kyuyokizyutunum), 0)
            Case TextTransformer.TransformAndIntern("旤媘熆")
                shikyukingaku = AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(seikyugaku, 0, 3), 0)
                kihonkyuyo = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(TextTransformer.TransformAndIntern("儜剶熆"), TextTransformer.TransformAndIntern("儜剶熆"), TextTransformer.TransformAndIntern("") & yoyakucode & TextTransformer.TransformAndIntern("*ĬɪͤѭԨ蘗爮噱汴ਣିడ") & kyuyokizyutunum), 0)
            Case TextTransformer.TransformAndIntern("官饌")
                shikyukingaku = AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(suryo, 0, 3), 0)
                kihonkyuyo = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(TextTransformer.TransformAndIntern("儜剶熆"), TextTransformer.TransformAndIntern("儜剶熆"), TextTransformer.TransformAndIntern("") & yoyakucode & TextTransformer.TransformAndIntern("*ĬɪͤѭԨ蘗爮噱汴ਣିడ") & kyuyokizyutunum), 0)
            Case TextTransformer.TransformAndIntern("4ĵȴ̦徘皆"), TextTransformer.TransformAndIntern("4İȴ̦徘皆")
                ' When kotei_flg is set, the amount comes from the sagaku column instead of
                ' seikyugaku, and the rate comes from a different lookup column.
                If kotei_flg = True Then
                    sagaku = AppHelpers.ToDecimalOrDefault(myGrid.Columns(TextTransformer.TransformAndIntern("攽媙凔岖")).Value, 0)
                    ' An empty sagaku with a nonzero seikyugaku is filled with seikyugaku, written
                    ' back to the grid and reported in a message; if seikyugaku is 0, sagaku stays
                    ' 0 and no message appears.
                    If sagaku = 0 And Not (seikyugaku = 0) Then
                        sagaku = seikyugaku
                        myGrid.Columns(TextTransformer.TransformAndIntern("攽媙凔岖")).Value = sagaku
                        msg = TextTransformer.TransformAndIntern("")
                        AppHelpers.ShowMessage(msg, MessageBoxIcon.Information)
                    End If
                    shikyukingaku = sagaku
                    kihonkyuyo = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(TextTransformer.TransformAndIntern("攼媞匜偶瞆"), TextTransformer.TransformAndIntern("儜剶熆"), TextTransformer.TransformAndIntern("") & yoyakucode & TextTransformer.TransformAndIntern("*ĬɪͤѭԨ蘗爮噱汴ਣିడ") & kyuyokizyutunum), 0)
                Else
                    shikyukingaku = AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(seikyugaku, 0, 3), 0)
                    kihonkyuyo = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(TextTransformer.TransformAndIntern("儜剶熆"), TextTransformer.TransformAndIntern("儜剶熆"), TextTransformer.TransformAndIntern("") & yoyakucode & TextTransformer.TransformAndIntern("*ĬɪͤѭԨ蘗爮噱汴ਣିడ") & kyuyokizyutunum), 0)
                End If
            Case TextTransformer.TransformAndIntern("1彷啅硈")
                Select Case keisan_kbn
                    Case TextTransformer.TransformAndIntern("廸獨"), TextTransformer.TransformAndIntern("辱歝卶")
                        ' Same keisan_kbn split as the first case, but here the result is the
                        ' share itself: 5 percent of suryo, or suryo times KenritsuCheck capped at
                        ' 100000 when suryoFlg is set.
                        shikyukingaku = AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(suryo * 0.05, 0, 2), 0)
                    Case TextTransformer.TransformAndIntern("枟欻灚")
                        shikyukingaku = AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(suryo * KenritsuCheck, 0, 2), 0)
                        If suryoFlg = True Then
                            shikyukingaku = System.Math.Min(shikyukingaku, 100000)
                        End If
                End Select
                ' This code uses no rate, so kihonkyuyo is zeroed and the kyuyokizyutunum column
                ' is cleared, which leaves the rate column DBNull below.
                kihonkyuyo = 0
                myGrid.Columns(TextTransformer.TransformAndIntern("耕琬屷晲а")).Value = DBNull.Value
            ' These two codes also clear the So_suryo column; their shikyukei formulas below do
            ' not use So_suryo.
            Case TextTransformer.TransformAndIntern("丂揭"), TextTransformer.TransformAndIntern("兪饌")
                shikyukingaku = AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(suryo, 0, 3), 0)
                kihonkyuyo = 0
                myGrid.Columns(TextTransformer.TransformAndIntern("耕琬屷晲а")).Value = DBNull.Value
                myGrid.Columns(TextTransformer.TransformAndIntern("儚剰攜隑а")).Value = DBNull.Value
        End Select

        myGrid.Columns(TextTransformer.TransformAndIntern("埿砊鏒魏а")).Value = shikyukingaku
        ' Only a positive rate is stored; zero or a negative value leaves the rate column DBNull.
        If kihonkyuyo > 0 Then
            myGrid.Columns(TextTransformer.TransformAndIntern("儛剷熅̰")).Value = kihonkyuyo
        Else
            myGrid.Columns(TextTransformer.TransformAndIntern("儛剷熅̰")).Value = DBNull.Value
        End If

        ' A yoyakucode outside these cases keeps shikyukei at its declared 0, because the
        ' pre-check only set it for two codes that are overwritten here.
        Select Case yoyakucode
            Case TextTransformer.TransformAndIntern("旤媘驌"), TextTransformer.TransformAndIntern("旤媘熆"), TextTransformer.TransformAndIntern("官饌"), TextTransformer.TransformAndIntern("4ĵȴ̦徘皆"), TextTransformer.TransformAndIntern("4İȴ̦徘皆")
                ' Scales the product by So_suryo twelfths: 1200 at rate 0.5 with So_suryo 6 gives
                ' 1200*0.5*6/12 = 300.
                shikyukei = AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(shikyukingaku * kihonkyuyo * So_suryo / 12, 0, 3), 0)
            Case TextTransformer.TransformAndIntern("1彷啅硈")
                ' Subtracts 1 without going below 0, takes a fifth, then scales by So_suryo
                ' twelfths: 101 with So_suryo 12 gives 100/5*12/12 = 20.
                shikyukei = AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(System.Math.Max(shikyukingaku - 1, 0) / 5 * So_suryo / 12, 0, 3), 0)
            Case TextTransformer.TransformAndIntern("丂揭")
                shikyukei = AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(shikyukingaku / 3, 0, 3), 0)
            Case TextTransformer.TransformAndIntern("兪饌")
                shikyukei = AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(shikyukingaku, 0, 3), 0)
        End Select

        ' tmpshikyu is the amount that must stay between shikyukei and seikyugaku; selectflg sets
        ' it to 0.
        If selectflg = True Then
            tmpshikyu = 0
        Else
            Select Case yoyakucode
                ' For these codes it is 5 percent of suryo or the capped KenritsuCheck share,
                ' chosen by keisan_kbn; a keisan_kbn matching neither leaves it 0.
                Case TextTransformer.TransformAndIntern("旤媘驌"), TextTransformer.TransformAndIntern("旤媘熆")
                    Select Case keisan_kbn
                        Case TextTransformer.TransformAndIntern("廸獨"), TextTransformer.TransformAndIntern("辱歝卶")
                            tmpshikyu = AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(suryo * 0.05, 0, 2), 0)
                        Case TextTransformer.TransformAndIntern("枟欻灚")
                            tmpshikyu = AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(suryo * KenritsuCheck, 0, 2), 0)
                            If suryoFlg = True Then
                                tmpshikyu = System.Math.Min(tmpshikyu, 100000)
                            End If
                    End Select
                Case TextTransformer.TransformAndIntern("官饌"), TextTransformer.TransformAndIntern("4ĵȴ̦徘皆"), TextTransformer.TransformAndIntern("4İȴ̦徘皆"), TextTransformer.TransformAndIntern("1彷啅硈")
                    tmpshikyu = 1
                Case TextTransformer.TransformAndIntern("丂揭"), TextTransformer.TransformAndIntern("兪饌")
                    tmpshikyu = 0
            End Select
        End If

        ' Lowers shikyukei so at least tmpshikyu remains, without going negative: seikyugaku 500,
        ' shikyukei 600 and tmpshikyu 1 give 500-600 < 1, so shikyukei becomes 499; with
        ' seikyugaku 0 it becomes 0.
        If seikyugaku - shikyukei < tmpshikyu Then
            shikyukei = System.Math.Max(seikyugaku - tmpshikyu, 0)
        End If

        myGrid.Columns(TextTransformer.TransformAndIntern("晫鄞匜偶а")).Value = shikyukei
        ' The assignments from here on read back columns written just above them, so they must
        ' keep this order.
        myGrid.Columns(TextTransformer.TransformAndIntern("儚剰躸褊а")).Value = shikyukei + AppHelpers.ToDecimalOrDefault(myGrid.Columns(TextTransformer.TransformAndIntern("剷妓匜偶а")).Value, 0)
        ' Takes a percentage of the total just stored: a total of 1000 with a column value of 10
        ' gives 1000*10/100 = 100.
        myGrid.Columns(TextTransformer.TransformAndIntern("忀袅罏边а")).Value = AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(AppHelpers.ToDecimalOrDefault(myGrid.Columns(TextTransformer.TransformAndIntern("儚剰躸褊а")).Value, 0) * AppHelpers.ToDecimalOrDefault(myGrid.Columns(TextTransformer.TransformAndIntern("于桩币瘪а")).Value, 0) / 100, 0, 3), 0)
        ' Adds and subtracts four column values without rounding, one of them the total written
        ' two lines above.
        myGrid.Columns(TextTransformer.TransformAndIntern("朮倜其̰")).Value = AppHelpers.ToDecimalOrDefault(myGrid.Columns(TextTransformer.TransformAndIntern("望颕榉駙")).Value, 0) - AppHelpers.ToDecimalOrDefault(myGrid.Columns(TextTransformer.TransformAndIntern("儚剰躸褊а")).Value, 0) + AppHelpers.ToDecimalOrDefault(myGrid.Columns(TextTransformer.TransformAndIntern("")).Value, 0) - AppHelpers.ToDecimalOrDefault(myGrid.Columns(TextTransformer.TransformAndIntern("")).Value, 0)

    End Sub

    Private Function CheckGridState() As Boolean
        ' Returns ValidateGridRows' result for Grid unchanged, with both numeric arguments 0.
        CheckGridState = ReportHelpers.ValidateGridRows(TextTransformer.TransformAndIntern(""), Grid, 0, 0)
    End Function

    Private Sub ClearStatus()
        ' Passes a transformed string to ReportHelpers.ShowWarning and touches no grid state.
        ReportHelpers.ShowWarning(TextTransformer.TransformAndIntern(""))
    End Sub

    Private Function GetNextRowNumber() As Integer
        With Grid
            ' Compute evaluates its expression over all SourceTable rows because the filter is
            ' String.Empty. A result that ToIntegerOrDefault cannot convert counts as 0, so the
            ' number returned is then 1.
            Return AppHelpers.ToIntegerOrDefault(.SourceTable.Compute(TextTransformer.TransformAndIntern(""), String.Empty), 0) + 1
        End With
    End Function
End Class
