' Loads the deduction form's totals and second-tab values from the database, and derives capped
' bracket amounts from them. LoadData3 reads three scalar totals and a text field from
' _calculationData. It then fetches one row and copies its columns into matching controls on the
' second tab. It sets the radio selection from that row and runs the change handler. Recalculate
' picks a 650000 cap or a 100000 cap depending on DeductionOption1Radio.
Imports System.Text.RegularExpressions

Partial Public Class DeductionForm
    Inherits System.Windows.Forms.Form

    Private Sub LoadData3()
        ' Only the first total is stored negated; the other two keep the queried sign, and each
        ' falls back to 0.
        TotalLabelFirst.intValue = -AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(TextTransformer.TransformAndIntern("Xſɤ̠ѥԨ綒噡駒酏ਨ"), TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("")), 0)
        TotalLabelFirst.FormatN = TextTransformer.TransformAndIntern("&ĨȠ̡б")
        TotalLabelSecond.intValue = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(TextTransformer.TransformAndIntern("Xſɤ̠ѥԨ綒噡駒酏ਨ"), TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("")), 0)
        TotalLabelSecond.FormatN = TextTransformer.TransformAndIntern("&ĨȠ̡б")
        txtKeisanhouhou.Text = AppHelpers.ToStringOrDefault(_calculationData.Tables(0).Rows(0)(TextTransformer.TransformAndIntern("訌窔枻濔")), TextTransformer.TransformAndIntern(""))
        TotalLabelThird.intValue = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(TextTransformer.TransformAndIntern("Xſɤ̠ѥԨ綒噡駒酏ਨ"), TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("")), 0)
        TotalLabelThird.FormatN = TextTransformer.TransformAndIntern("&ĨȠ̡б")

        Try
            ' Opened inside Try so the Finally block closes it even when loading fails partway.
            Call Database2.OpenConnection()
            Dim da As OleDb.OleDbDataAdapter
            Dim ds As DataSet
            Dim dt As DataTable
            Dim dr As DataRow
            Dim sql As String
            sql = TextTransformer.TransformAndIntern("")
            Database2.SharedCommand.CommandText = sql
            da = New OleDb.OleDbDataAdapter(Database2.SharedCommand)
            ds = Database2.GetDataSet(Database2.SharedCommand, da, sql)
            dt = ds.Tables(0)
            ' An empty result throws here; the Catch only logs, so the controls and radio buttons
            ' keep their previous state.
            dr = dt.Rows(0)

            For Each c As Control In tabTab1.TabPages(1).Controls
                If Not Regex.IsMatch(c.Name, TextTransformer.TransformAndIntern("")) Then
                    Continue For
                End If
                ' The column index is the control name minus its first character, so a tail of 3
                ' reads column 3; a non-numeric tail throws and ends the loop.
                Dim idx As Integer = CInt(c.Name.Substring(1))

                If IsDBNull(dr(idx)) Then
                    c.Text = String.Empty
                    Continue For
                End If
                ' Non-null values reach only myTextBox and myLabel controls; other matched
                ' controls are left unchanged.
                If TypeOf c Is UserControl.myTextBox Then
                    CType(c, UserControl.myTextBox).intValue = AppHelpers.ToDecimalOrDefault(dr(idx), 0)
                ElseIf TypeOf c Is UserControl.myLabel Then
                    CType(c, UserControl.myLabel).intValue = AppHelpers.ToDecimalOrDefault(dr(idx), 0)
                End If
            Next
            txtTokusyu.Text = AppHelpers.ToStringOrDefault(dr(TextTransformer.TransformAndIntern("牽檉䲉揄")), TextTransformer.TransformAndIntern(""))
            If IsDBNull(dr(TextTransformer.TransformAndIntern("掣靧驏̴"))) Then
                'データが無い場合
                DeductionOption1Radio.Checked = True
            Else
                DeductionNoRadio.Checked = True
            End If
            ' DeductionOption1Radio is passed as sender whichever radio was checked above.
            Call OnDeductionChanged(DeductionOption1Radio, New System.EventArgs)

        Catch e As Exception
            AppHelpers.LogException(e)
        Finally
            Call Database2.CloseConnection()
        End Try
    End Sub

    Public Sub Recalculate()
        If DeductionOption1Radio.Checked Then
            ' With base 300000, adjustment 100000 and available 500000, kei0 is 400000 and the
            ' remainder is min(500000, 250000) = 250000.
            FirstBracketLabel.intValue = Math.Min(BaseAmountBox.intValue, 650000D)
            Dim kei0 As Decimal
            ' Once the base plus the adjustment reaches the cap, the headroom and the remainder
            ' become 0.
            kei0 = Math.Min(FirstBracketLabel.intValue + AdjustmentBox.intValue, 650000D)
            FirstBracketRemainderLabel.intValue = Math.Min(AvailableAmountLabel.intValue, 650000D - kei0)
            NoteLabel3.Text = String.Empty
            FeeLabel.Text = String.Empty
        Else
            ' Each branch blanks the other branch's labels, so only one pair shows amounts.
            FirstBracketLabel.Text = String.Empty
            FirstBracketRemainderLabel.Text = String.Empty

            ' With base 60000, adjustment 20000 and available 50000, kei is 80000 and the fee is
            ' min(50000, 20000) = 20000.
            NoteLabel3.intValue = Math.Min(BaseAmountBox.intValue, 100000D)
            Dim kei As Decimal
            kei = Math.Min(NoteLabel3.intValue + AdjustmentBox.intValue, 100000D)
            FeeLabel.intValue = Math.Min(AvailableAmountLabel.intValue, 100000D - kei)
        End If
    End Sub

End Class
