Imports System.Text.RegularExpressions

Public Class Calculator
	Private Shared Mem_ As Decimal = 0
	Private Res_ As Decimal = 0
	Private Val1_ As Object = Nothing
	Private Ope_ As Operation = Operation.None
	Private Val2_ As Object = Nothing
	Private OpeS_ As Operation = Operation.None
	Private ValS_ As Decimal = 0
	Private TaxMode_ As TaxType = TaxType.Untaxed
	Private IsAdjusting_ As Boolean = False
	Private DispLen_ As Integer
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
		Dim decimalPlaces As Integer = Me.DispLen_ - Decimal.Truncate(Math.Abs(value)).ToString.Length
		Dim str As String = value.ToString(TextTransformer.TransformAndIntern("2į") + String.Empty.PadRight(decimalPlaces, "0"c))
		If Regex.IsMatch(str, TextTransformer.TransformAndIntern("^į")) Then
			str = Regex.Replace(str, TextTransformer.TransformAndIntern("ZīȻ̳Щԥ"), TextTransformer.TransformAndIntern(""))
		End If
		Return str
	End Function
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
End Class
