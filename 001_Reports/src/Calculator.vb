' Implements a desk calculator that takes one key token at a time through Calc and exposes what to
' show through read-only properties. Typed digits build a string in Val1_ before an operator and
' in Val2_ after it, routed by the Entry property. Operators, equals, percent and the tax keys
' turn those strings into Decimal results through Calculate, which rejects any value whose integer
' part has more digits than the display length given to the constructor. Equals remembers the last
' operator and right operand, so further presses repeat the operation. The memory value is Shared,
' so every Calculator instance reads and writes the same memory.
Imports System.Text.RegularExpressions

Public Class Calculator
	''' <summary>
	''' Shared rather than per instance: memory clear, recall, store and add on any Calculator all
	''' act on this one value.
	''' </summary>
	Private Shared Mem_ As Decimal = 0
	Private Res_ As Decimal = 0
	''' <summary>
	''' Val1_ and Val2_ hold typed text or a formatted result for the left and right operand;
	''' Nothing means no entry, and Number then falls back to Res_.
	''' </summary>
	Private Val1_ As Object = Nothing
	Private Ope_ As Operation = Operation.None
	Private Val2_ As Object = Nothing
	''' <summary>
	''' OpeS_ and ValS_ keep the operator and right operand of the last equals, so a later equals
	''' with no pending operator repeats that operation.
	''' </summary>
	Private OpeS_ As Operation = Operation.None
	Private ValS_ As Decimal = 0
	Private TaxMode_ As TaxType = TaxType.Untaxed
	Private IsAdjusting_ As Boolean = False
	''' <summary>
	''' Maximum number of digits allowed in the integer part of any value and in a typed entry; set
	''' once by the constructor.
	''' </summary>
	Private DispLen_ As Integer
	''' <summary>
	''' Set after memory recall, store or add, so the next digit, or the token matched by the first
	''' Case of the later Select, starts a fresh entry instead of appending to it.
	''' </summary>
	Private EntryDone_ As Boolean = False
	''' <summary>
	''' Index 0 holds the last tax-key result and index 1 the absolute tax amount; CalcTax switches
	''' Res_ between them.
	''' </summary>
	Private Template_(1) As Decimal
#Region "Operation User-Defined Type"
	Private Enum Operation
		None = 0
		Add = 1
		Subtract = 2
		Multiply = 3
		Divide = 4
	End Enum
	Private Shared Function OperationSymbol(ByVal op As Operation) As String
		Select Case op
			Case Operation.Add : Return TextTransformer.TransformAndIntern("＊")
			Case Operation.Subtract : Return TextTransformer.TransformAndIntern("，")
			Case Operation.Multiply : Return TextTransformer.TransformAndIntern("Ö")
			Case Operation.Divide : Return TextTransformer.TransformAndIntern("ö")
		End Select
		Return TextTransformer.TransformAndIntern("")
	End Function
#End Region
#Region "TaxType User-Defined Type"
	Private Enum TaxType
		Untaxed = 0
		Exclusive = 1
		Inclusive = 2
	End Enum
	Public ReadOnly Property TaxMode() As String
		Get
			' Untaxed is tested first, then the adjusting label, then the mode-specific one.
			If Me.TaxMode_ = TaxType.Untaxed Then Return String.Empty
			If Me.IsAdjusting_ Then Return TextTransformer.TransformAndIntern("稏")
			If Me.TaxMode_ = TaxType.Exclusive Then Return TextTransformer.TransformAndIntern("稌掝")
			Return TextTransformer.TransformAndIntern("稌躽")
		End Get
	End Property
#End Region
	Public ReadOnly Property Res() As Decimal
		Get
			Return Me.Res_
		End Get
	End Property
	Public ReadOnly Property Memory() As Decimal
		Get
			Return Calculator.Mem_
		End Get
	End Property
	Public ReadOnly Property Val1() As Object
		Get
			Return Me.Val1_
		End Get
	End Property
	Public ReadOnly Property FirstOperator() As String
		Get
			Return Calculator.OperationSymbol(Me.Ope_)
		End Get
	End Property
	Public ReadOnly Property Val2() As Object
		Get
			Return Me.Val2_
		End Get
	End Property
	Public ReadOnly Property SecondOperator() As String
		Get
			Return Calculator.OperationSymbol(Me.OpeS_)
		End Get
	End Property
	Public ReadOnly Property ValS() As Decimal
		Get
			Return Me.ValS_
		End Get
	End Property
	Public ReadOnly Property Disp() As Object
		Get
			' Priority is right operand, then left operand, then last result, so the display
			' follows whatever is being typed.
			Dim val2IsNothing As Boolean = IsNothing(Me.Val2_)
			If Not val2IsNothing Then Return Me.Val2_
			Dim val1IsNothing As Boolean = IsNothing(Me.Val1_)
			If Not val1IsNothing Then Return Me.Val1_
			Return Me.Res_
		End Get
	End Property
	Public Sub New(ByVal dispLen As Integer)
		Me.DispLen_ = dispLen
	End Sub
	Private Shared Function ParseOperation(ByVal symbol As String) As Operation
		Select Case symbol
			Case TextTransformer.TransformAndIntern("BŦɥ")
				Return Operation.Add
			Case TextTransformer.TransformAndIntern("Pŷɣ")
				Return Operation.Subtract
			Case TextTransformer.TransformAndIntern("Nŷɭ")
				Return Operation.Multiply
			Case TextTransformer.TransformAndIntern("Gūɷ")
				Return Operation.Divide
		End Select
		Return Operation.None
	End Function
	''' <summary>
	''' Returns False and leaves result untouched if the arithmetic throws (such as Decimal division
	''' by zero or overflow) or the answer fails DispFit. In percent mode the right value is a
	''' percentage of the left: 200 Add 8 gives 200 + 200 × 0.08 = 216, and 108 Divide 108 gives 108
	''' / 1.08 = 100.
	''' </summary>
	Private Function Calculate(ByVal leftValue As Decimal, ByVal rightValue As Decimal, _
	 ByVal op As Operation, ByRef result As Decimal, ByVal percent As Boolean) As Boolean
		Dim answer As Decimal
		Try
			If percent Then
				Select Case op
					Case Operation.Add : answer = leftValue + leftValue * (rightValue / CDec(100))
					Case Operation.Subtract : answer = leftValue - leftValue * (rightValue / CDec(100))
					Case Operation.Multiply : answer = leftValue * (rightValue / CDec(100))
					Case Operation.Divide : answer = leftValue / (rightValue / CDec(100))
				End Select
			Else
				Select Case op
					Case Operation.Add : answer = leftValue + rightValue
					Case Operation.Subtract : answer = leftValue - rightValue
					Case Operation.Multiply : answer = leftValue * rightValue
					Case Operation.Divide : answer = leftValue / rightValue
					' With no operator the left value passes through unchanged, which lets Equal
					' run when no operation is stored.
					Case Else : answer = leftValue
				End Select
			End If
		Catch ex As Exception
			Return False
		End Try
		If DispFit(answer) = False Then Return False
		result = answer
		Return True
	End Function
	Private Function FormatWithComma(ByVal value As Decimal) As String
		' The decimal places are what the display length leaves after the integer digits: with
		' DispLen_ 10 and a value of 123.456, 10 − 3 = 7 zeros are added to the format string.
		Dim decimalPlaces As Integer = Me.DispLen_ - Decimal.Truncate(Math.Abs(value)).ToString.Length
		Dim str As String = value.ToString(TextTransformer.TransformAndIntern("2į") + String.Empty.PadRight(decimalPlaces, "0"c))
		If Regex.IsMatch(str, TextTransformer.TransformAndIntern("^į")) Then
			str = Regex.Replace(str, TextTransformer.TransformAndIntern("ZīȻ̳Щԥ"), TextTransformer.TransformAndIntern(""))
		End If
		Return str
	End Function
	''' <summary>
	''' Counts only the integer digits of the absolute value, so the sign and the fraction are
	''' ignored: with DispLen_ 10, −12345.678 fits (5 digits) but 12345678901 does not (11). Any
	''' exception during conversion returns False.
	''' </summary>
	Private Function DispFit(ByVal value As Object) As Boolean
		Try
			Dim number As Decimal = AppHelpers.ToDecimalOrDefault(value, Decimal.Zero)
			number = Math.Abs(number)
			number = Decimal.Truncate(number)
			Dim digitCount As Integer = number.ToString.Length
			If digitCount > Me.DispLen_ Then Return False
			Return True
		Catch : End Try
		Return False
	End Function
	' 消費税率（％、2016年）
	Private Const TaxRate As Decimal = 8D
	''' <summary>
	''' 電卓の1操作を行います。token はボタン名から "btn" を除いた名前、value は "AC" で読み込む初期値です。
	''' 受け付けられない操作（桁あふれ・0除算・不正なキー）は False を返します。
	''' </summary>
	Public Function Calc(ByVal token As String, ByVal value As Decimal) As Boolean
		Dim btnName As String = TextTransformer.TransformAndIntern("aŶɯ") & token
		' Tax keys are handled before TaxMode_ is reset below, so pressing the same tax key twice
		' can toggle the display; every other key clears the tax state.
		If btnName = TextTransformer.TransformAndIntern("gŰɭ͖ш") OrElse btnName = TextTransformer.TransformAndIntern("gŰɭ͖ю") Then
			Return Me.CalcTax(btnName = TextTransformer.TransformAndIntern("gŰɭ͖ш"))
		End If
		Me.TaxMode_ = TaxType.Untaxed
		Me.IsAdjusting_ = False
		Dim entry As String = AppHelpers.ToStringOrDefault(Me.Entry, "")
		Dim isDigit As Boolean = token.Length = 1 AndAlso Char.IsDigit(token(0))
		' メモリーキーの後の数字・小数点は新しい値の入力
		If Me.EntryDone_ AndAlso (isDigit OrElse token = TextTransformer.TransformAndIntern("Gŭɵ")) Then entry = ""
		Me.EntryDone_ = False
		Dim result As Decimal
		' 数字：入力中の値に1桁追加
		If isDigit Then
			' Signs and the decimal point are not counted: with DispLen_ 10, the entry 123456789.0
			' already holds 10 digits, so another digit is rejected.
			If entry.Replace("-", "").Replace(".", "").Length >= Me.DispLen_ Then Return False
			' A lone zero is replaced rather than extended, so 0 then 5 gives 5; an entry of 0. is
			' kept and becomes 0.5.
			If entry = "0" Then entry = ""
			Me.Entry = entry & token
			Return True
		End If
		' 四則演算：入力済みの演算を先に済ませてから演算子を置き換える
		Dim op As Operation = Calculator.ParseOperation(token)
		If op <> Operation.None Then
			' Chained operation: with 2 + 3 entered, another operator first computes 5, stores it
			' in Res_ and as formatted text in Val1_, and then clears Val2_.
			If Not IsNothing(Me.Val2_) Then
				If Not Me.Calculate(Me.Number(Me.Val1_), Me.Number(Me.Val2_), Me.Ope_, result, False) Then Return False
				Me.Res_ = result
				Me.Val1_ = Me.FormatWithComma(result)
				Me.Val2_ = Nothing
			ElseIf IsNothing(Me.Val1_) Then
				Me.Val1_ = Me.FormatWithComma(Me.Res_)
			End If
			' With a left operand but no right one, this only replaces the pending operator.
			Me.Ope_ = op
			Return True
		End If
		Select Case token
			Case TextTransformer.TransformAndIntern("Gŭɵ")           ' 小数点
				' Only one decimal point is allowed per entry, and an empty entry gets a leading
				' zero.
				If entry.Contains(".") Then Return False
				Me.Entry = If(entry = "", "0", entry) & "."
			Case TextTransformer.TransformAndIntern("Fųɴ"), TextTransformer.TransformAndIntern("FŬɥ")    ' ＝、確定
				Return Me.Equal(False)
			Case TextTransformer.TransformAndIntern("Sŧɳ")           ' ％
				Return Me.Equal(True)
			Case TextTransformer.TransformAndIntern("Cł")            ' 全クリア（初期値の読込）
				Me.Val1_ = Nothing : Me.Ope_ = Operation.None : Me.Val2_ = Nothing
				Me.OpeS_ = Operation.None : Me.ValS_ = 0 : Me.Res_ = 0
				' The state is already cleared at this point, so an initial value that is too
				' large leaves Res_ at 0 and returns False.
				If Not Me.DispFit(value) Then Return False
				Me.Res_ = value
			Case TextTransformer.TransformAndIntern("B")             ' 入力中の値のクリア
				Me.Entry = Nothing
			Case TextTransformer.TransformAndIntern("@Œ")            ' 1文字削除
				If entry.Length > 0 Then entry = entry.Remove(entry.Length - 1)
				' Deleting down to nothing, or to a bare minus sign, clears the entry, so Number
				' falls back to Res_.
				Me.Entry = If(entry = "" OrElse entry = "-", Nothing, entry)
			Case TextTransformer.TransformAndIntern("Pťɯ")           ' 符号反転
				' With no typed entry, the sign change applies to the displayed value, which then
				' becomes the entry.
				If entry = "" Then entry = Me.FormatWithComma(Me.Number(Me.Disp))
				Me.Entry = If(entry.StartsWith("-"), entry.Substring(1), "-" & entry)
			Case TextTransformer.TransformAndIntern("Oł")            ' メモリークリア
				Calculator.Mem_ = 0
			Case TextTransformer.TransformAndIntern("Oœ")            ' メモリー呼出
				Me.Entry = Me.FormatWithComma(Calculator.Mem_)
				Me.EntryDone_ = True
			Case TextTransformer.TransformAndIntern("OŒ")            ' メモリーへ保存
				Calculator.Mem_ = Me.Number(Me.Disp)
				Me.EntryDone_ = True
			Case TextTransformer.TransformAndIntern("Oŀ")            ' メモリーへ加算
				' The sum is checked against the display length before it replaces the shared
				' memory.
				result = Calculator.Mem_ + Me.Number(Me.Disp)
				If Not Me.DispFit(result) Then Return False
				Calculator.Mem_ = result
				Me.EntryDone_ = True
			Case Else
				Return False
		End Select
		Return True
	End Function
	' 入力中の値（演算子の前は値１、後は値２）
	Private Property Entry() As Object
		Get
			' Which operand is being typed depends only on whether an operator is pending.
			If Me.Ope_ = Operation.None Then Return Me.Val1_
			Return Me.Val2_
		End Get
		Set(ByVal value As Object)
			If Me.Ope_ = Operation.None Then
				Me.Val1_ = value
			Else
				Me.Val2_ = value
			End If
		End Set
	End Property
	' 入力値の数値（未入力なら前回の結果）
	Private Function Number(ByVal entry As Object) As Decimal
		If IsNothing(entry) Then Return Me.Res_
		Return AppHelpers.ToDecimalOrDefault(entry, Decimal.Zero)
	End Function
	' ＝：演算子があれば計算して記憶し、なければ記憶した演算を繰り返す
	Private Function Equal(ByVal percent As Boolean) As Boolean
		Dim result As Decimal
		' A pending operator becomes the remembered one. Its right operand is Val2_, or Val1_ when
		' none was typed, so 5 × = gives 25, and a further = gives 125 because Val1_ is then
		' Nothing and Number falls back to Res_.
		If Me.Ope_ <> Operation.None Then
			Me.OpeS_ = Me.Ope_
			Me.ValS_ = Me.Number(If(Me.Val2_, Me.Val1_))
		End If
		' Percent applies only when an operation is stored; with none, Calculate returns the left
		' value unchanged.
		If Not Me.Calculate(Me.Number(Me.Val1_), Me.ValS_, Me.OpeS_, result, percent AndAlso Me.OpeS_ <> Operation.None) Then Return False
		Me.Res_ = result
		Me.Val1_ = Nothing : Me.Ope_ = Operation.None : Me.Val2_ = Nothing
		Return True
	End Function
	' 税込・税抜：表示中の値から税込額（税抜額）を求める。同じキーをもう一度押すと税額と表示を切り替える
	Private Function CalcTax(ByVal inclusive As Boolean) As Boolean
		Dim mode As TaxType = If(inclusive, TaxType.Inclusive, TaxType.Exclusive)
		' When the same tax key is pressed again, Res_ toggles between the stored total and the
		' tax amount without recalculating; Val1_ and Val2_ are already Nothing, so Disp shows
		' Res_.
		If Me.TaxMode_ = mode Then
			Me.IsAdjusting_ = Not Me.IsAdjusting_
			Me.Res_ = Me.Template_(If(Me.IsAdjusting_, 1, 0))
			Return True
		End If
		Dim base As Decimal = Me.Number(Me.Disp)
		Dim result As Decimal
		If inclusive Then
			' Inclusive adds 8% (1000 becomes 1080); exclusive divides by 108% (1080 becomes
			' 1000). Either way the stored tax amount is the absolute difference, 80.
			If Not Me.Calculate(base, TaxRate, Operation.Add, result, True) Then Return False
		Else
			If Not Me.Calculate(base, 100D + TaxRate, Operation.Divide, result, True) Then Return False
		End If
		Me.Template_(0) = result
		Me.Template_(1) = Math.Abs(result - base)
		Me.Res_ = result
		Me.Val1_ = Nothing : Me.Ope_ = Operation.None : Me.Val2_ = Nothing
		Me.TaxMode_ = mode
		Me.IsAdjusting_ = False
		Return True
	End Function
End Class
