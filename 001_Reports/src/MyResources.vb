' ExpenseForm.LoadExpenseLabels が組み立てる SQL の断片(My.Resources)。
' 初回コミットに .resx は無く、本文は伏せられているため各プロパティは空文字を返す。
Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Friend ReadOnly Property CFSelect As String = ""
        Friend ReadOnly Property CFSelect2 As String = ""
        Friend ReadOnly Property VCSelect As String = ""
        Friend ReadOnly Property CDSelect As String = ""
        Friend ReadOnly Property SSSelect As String = ""
        Friend ReadOnly Property S1Select As String = ""
        Friend ReadOnly Property S2Select As String = ""
        Friend ReadOnly Property S3Select As String = ""
        Friend ReadOnly Property S4Select As String = ""
        Friend ReadOnly Property HOSelect As String = ""
        Friend ReadOnly Property TRSelect As String = ""
        Friend ReadOnly Property NJSelect As String = ""
        Friend ReadOnly Property NHSelect As String = ""
        Friend ReadOnly Property STSelect As String = ""
        Friend ReadOnly Property ICJSelect As String = ""
        Friend ReadOnly Property FCZSelect As String = ""
        Friend ReadOnly Property FCSSelect As String = ""
        Friend ReadOnly Property TSSelect As String = ""
        Friend ReadOnly Property SSSelect2 As String = ""
        Friend ReadOnly Property S1Select2 As String = ""
        Friend ReadOnly Property S2Select2 As String = ""
        Friend ReadOnly Property S3Select2 As String = ""
        Friend ReadOnly Property S4Select2 As String = ""
        Friend ReadOnly Property HOSelect2 As String = ""
        Friend ReadOnly Property TRSelect2 As String = ""
        Friend ReadOnly Property NJSelect2 As String = ""
        Friend ReadOnly Property NHSelect2 As String = ""
        Friend ReadOnly Property STSelect2 As String = ""
        Friend ReadOnly Property ICJSelect2 As String = ""
        Friend ReadOnly Property FCZSelect2 As String = ""
        Friend ReadOnly Property FCSSelect2 As String = ""
        Friend ReadOnly Property TSSelect2 As String = ""
        Friend ReadOnly Property S1SKafKei As String = ""
        Friend ReadOnly Property S2SKafKei As String = ""
        Friend ReadOnly Property S3SKafKei As String = ""
        Friend ReadOnly Property S4SKafKei As String = ""
        Friend ReadOnly Property HOSKafKei As String = ""
        Friend ReadOnly Property TRSKafKei As String = ""
        Friend ReadOnly Property NJSKafKei As String = ""
        Friend ReadOnly Property NHSKafKei As String = ""
        Friend ReadOnly Property STSKafKei As String = ""
        Friend ReadOnly Property ICJSKafKei As String = ""
        Friend ReadOnly Property FCZSKafKei As String = ""
        Friend ReadOnly Property FCSSKafKei As String = ""
        Friend ReadOnly Property TSSKafKei As String = ""
        Friend ReadOnly Property CHSelect As String = ""
        Friend ReadOnly Property CHOrder As String = ""
        Friend ReadOnly Property VCOrder As String = ""

    End Module

End Namespace
