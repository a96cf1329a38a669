Partial Public Class MainForm2
	Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

	''' <summary>
	''' Scaling runs only after InitializeComponent, because before that call the form has no
	''' controls or designer sizes to adjust.
	''' </summary>
	Public Sub New()
		' The base Form is built first, because InitializeComponent then adds the tab control,
		' header and buttons to this form through PlaceFrame and sets its Name.
		MyBase.New()

		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()

		'InitializeComponent() 呼び出しの後で初期化処理を追加します。
        Call AppHelpers.ScaleFormForDpi(Me)
	End Sub

	''' <summary>
	''' Starts False for every new instance, since field initializers run before the constructor
	''' body.
	''' </summary>
	Private _hasChanges As Boolean = False

	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' The disposing flag is true only when Dispose is called explicitly, so the container is
		' released then and never during finalization.
		If disposing Then
			' The container stays Nothing when the designer added no components to it, so it is
			' checked before use.
			If Not (_components Is Nothing) Then
				' InitializeComponent creates this container as its first step, so it is set once
				' construction passes that line.
				_components.Dispose()
			End If
		End If
		' The base class is called on both paths so the form's own controls and handle are always
		' released.
		MyBase.Dispose(disposing)
	End Sub

	'Windows フォーム デザイナで必要です。
    'コードが使うコントロールを作り、各ページにそのまま並べる（テキストボックスはタブページ直下）
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        '1ページ
        Me.Section1Page = New TabPage("1ページ") With {.Name = "Section1Page"}
        Me.Cell01K = New UserControl.myLabel() With {.Name = "Cell01K"}
        Me.Cell01UA = New UserControl.myLabel() With {.Name = "Cell01UA"}
        Me.Cell01UB = New UserControl.myLabel() With {.Name = "Cell01UB"}
        Me.Cell01UC = New UserControl.myLabel() With {.Name = "Cell01UC"}
        Me.Cell01UD = New UserControl.myLabel() With {.Name = "Cell01UD"}
        Me.Input01LA = New UserControl.myTextBox() With {.Name = "Input01LA"}
        Me.Input01LB = New UserControl.myTextBox() With {.Name = "Input01LB"}
        Me.ListLabel01 = New UserControl.myLabel() With {.Name = "ListLabel01"}
        Me.Cell01LD = New UserControl.myLabel() With {.Name = "Cell01LD"}
        Me.FirstLowerLabel01 = New UserControl.myLabel() With {.Name = "FirstLowerLabel01"}
        Me.LabelSlot12 = New UserControl.myLabel() With {.Name = "LabelSlot12"}
        Me.GroupOneNumberOne = New UserControl.myLabel() With {.Name = "GroupOneNumberOne"}
        Me.Cell021K = New UserControl.myLabel() With {.Name = "Cell021K"}
        Me.Cell021UA = New UserControl.myLabel() With {.Name = "Cell021UA"}
        Me.Cell021UB = New UserControl.myLabel() With {.Name = "Cell021UB"}
        Me.Cell021UC = New UserControl.myLabel() With {.Name = "Cell021UC"}
        Me.Cell021UD = New UserControl.myLabel() With {.Name = "Cell021UD"}
        Me.Input021LA = New UserControl.myTextBox() With {.Name = "Input021LA"}
        Me.Input021LB = New UserControl.myTextBox() With {.Name = "Input021LB"}
        Me.ListLabel021 = New UserControl.myLabel() With {.Name = "ListLabel021"}
        Me.Cell021LD = New UserControl.myLabel() With {.Name = "Cell021LD"}
        Me.FirstLowerLabel21 = New UserControl.myLabel() With {.Name = "FirstLowerLabel21"}
        Me.LabelSlot13 = New UserControl.myLabel() With {.Name = "LabelSlot13"}
        Me.GroupOneNumberTwo = New UserControl.myLabel() With {.Name = "GroupOneNumberTwo"}
        Me.Cell022K = New UserControl.myLabel() With {.Name = "Cell022K"}
        Me.Cell022UA = New UserControl.myLabel() With {.Name = "Cell022UA"}
        Me.Cell022UB = New UserControl.myLabel() With {.Name = "Cell022UB"}
        Me.Cell022UC = New UserControl.myLabel() With {.Name = "Cell022UC"}
        Me.Cell022UD = New UserControl.myLabel() With {.Name = "Cell022UD"}
        Me.Input022LA = New UserControl.myTextBox() With {.Name = "Input022LA"}
        Me.Input022LB = New UserControl.myTextBox() With {.Name = "Input022LB"}
        Me.ListLabel022 = New UserControl.myLabel() With {.Name = "ListLabel022"}
        Me.Cell022LD = New UserControl.myLabel() With {.Name = "Cell022LD"}
        Me.FirstLowerLabel22 = New UserControl.myLabel() With {.Name = "FirstLowerLabel22"}
        Me.LabelSlot15 = New UserControl.myLabel() With {.Name = "LabelSlot15"}
        Me.KeyLabel = New UserControl.myLabel() With {.Name = "KeyLabel"}
        Me.Cell03K = New UserControl.myLabel() With {.Name = "Cell03K"}
        Me.Cell03UA = New UserControl.myLabel() With {.Name = "Cell03UA"}
        Me.Cell03UB = New UserControl.myLabel() With {.Name = "Cell03UB"}
        Me.Cell03UC = New UserControl.myLabel() With {.Name = "Cell03UC"}
        Me.Cell03UD = New UserControl.myLabel() With {.Name = "Cell03UD"}
        Me.Input03LA = New UserControl.myTextBox() With {.Name = "Input03LA"}
        Me.Input03LB = New UserControl.myTextBox() With {.Name = "Input03LB"}
        Me.ListLabel03 = New UserControl.myLabel() With {.Name = "ListLabel03"}
        Me.Cell03LD = New UserControl.myLabel() With {.Name = "Cell03LD"}
        Me.FirstLowerLabel03 = New UserControl.myLabel() With {.Name = "FirstLowerLabel03"}
        Me.LabelSlot14 = New UserControl.myLabel() With {.Name = "LabelSlot14"}
        Me.GroupOneNumberThree = New UserControl.myLabel() With {.Name = "GroupOneNumberThree"}
        Me.Cell00K = New UserControl.myLabel() With {.Name = "Cell00K"}
        Me.Cell00UA = New UserControl.myLabel() With {.Name = "Cell00UA"}
        Me.Cell00UB = New UserControl.myLabel() With {.Name = "Cell00UB"}
        Me.Cell00UC = New UserControl.myLabel() With {.Name = "Cell00UC"}
        Me.Cell00UD = New UserControl.myLabel() With {.Name = "Cell00UD"}
        Me.Input00LA = New UserControl.myTextBox() With {.Name = "Input00LA"}
        Me.Input00LB = New UserControl.myTextBox() With {.Name = "Input00LB"}
        Me.ListLabel00 = New UserControl.myLabel() With {.Name = "ListLabel00"}
        Me.Cell00LD = New UserControl.myLabel() With {.Name = "Cell00LD"}
        Me.FirstLowerLabel00 = New UserControl.myLabel() With {.Name = "FirstLowerLabel00"}
        Me.GroupOneNumberZero = New UserControl.myLabel() With {.Name = "GroupOneNumberZero"}
        Me.Cell04K = New UserControl.myLabel() With {.Name = "Cell04K"}
        Me.Cell04UA = New UserControl.myLabel() With {.Name = "Cell04UA"}
        Me.Cell04UB = New UserControl.myLabel() With {.Name = "Cell04UB"}
        Me.Cell04UC = New UserControl.myLabel() With {.Name = "Cell04UC"}
        Me.Cell04UD = New UserControl.myLabel() With {.Name = "Cell04UD"}
        Me.ValueLabelA = New UserControl.myLabel() With {.Name = "ValueLabelA"}
        Me.ValueLabelB = New UserControl.myLabel() With {.Name = "ValueLabelB"}
        Me.Cell04LC = New UserControl.myLabel() With {.Name = "Cell04LC"}
        Me.Cell04LD = New UserControl.myLabel() With {.Name = "Cell04LD"}
        Me.FirstLowerLabel04 = New UserControl.myLabel() With {.Name = "FirstLowerLabel04"}
        Me.LabelSlot16 = New UserControl.myLabel() With {.Name = "LabelSlot16"}
        Me.LabelSlot42 = New UserControl.myLabel() With {.Name = "LabelSlot42"}
        Me.LabelSlot18 = New UserControl.myLabel() With {.Name = "LabelSlot18"}
        Me.LabelSlot41 = New UserControl.myLabel() With {.Name = "LabelSlot41"}
        Me.LabelSlot17 = New UserControl.myLabel() With {.Name = "LabelSlot17"}
        Me.LabelSlot50 = New UserControl.myLabel() With {.Name = "LabelSlot50"}
        Me.LabelSlot19 = New UserControl.myLabel() With {.Name = "LabelSlot19"}
        MainForm.PlaceRows(Me.Section1Page, New Control()() {
            New Control() {Me.Cell01K, Me.Cell01UA, Me.Cell01UB, Me.Cell01UC, Me.Cell01UD, Me.Input01LA, Me.Input01LB, Me.ListLabel01, Me.Cell01LD, Me.FirstLowerLabel01, Me.LabelSlot12, Me.GroupOneNumberOne},
            New Control() {Me.Cell021K, Me.Cell021UA, Me.Cell021UB, Me.Cell021UC, Me.Cell021UD, Me.Input021LA, Me.Input021LB, Me.ListLabel021, Me.Cell021LD, Me.FirstLowerLabel21, Me.LabelSlot13, Me.GroupOneNumberTwo},
            New Control() {Me.Cell022K, Me.Cell022UA, Me.Cell022UB, Me.Cell022UC, Me.Cell022UD, Me.Input022LA, Me.Input022LB, Me.ListLabel022, Me.Cell022LD, Me.FirstLowerLabel22, Me.LabelSlot15, Me.KeyLabel},
            New Control() {Me.Cell03K, Me.Cell03UA, Me.Cell03UB, Me.Cell03UC, Me.Cell03UD, Me.Input03LA, Me.Input03LB, Me.ListLabel03, Me.Cell03LD, Me.FirstLowerLabel03, Me.LabelSlot14, Me.GroupOneNumberThree},
            New Control() {Me.Cell00K, Me.Cell00UA, Me.Cell00UB, Me.Cell00UC, Me.Cell00UD, Me.Input00LA, Me.Input00LB, Me.ListLabel00, Me.Cell00LD, Me.FirstLowerLabel00, Nothing, Me.GroupOneNumberZero},
            New Control() {Me.Cell04K, Me.Cell04UA, Me.Cell04UB, Me.Cell04UC, Me.Cell04UD, Me.ValueLabelA, Me.ValueLabelB, Me.Cell04LC, Me.Cell04LD, Me.FirstLowerLabel04, Me.LabelSlot16},
            New Control() {Me.LabelSlot42, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Me.LabelSlot18},
            New Control() {Me.LabelSlot41, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Me.LabelSlot17},
            New Control() {Me.LabelSlot50, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Me.LabelSlot19}})
        '2ページ
        '各行の項目は帳票 SummaryReport5 が名前 F1_(行)_J～O で探す（J 科目名、L 上段計、K・M 下段入力、N 下段入力計、O 残額）
        Me.SectionTab2 = New TabPage("2ページ") With {.Name = "SectionTab2"}
        Me.Row08Label = New UserControl.myLabel() With {.Name = "F1_08_J"}
        Me.Row08UpperLabelA = New UserControl.myLabel() With {.Name = "Row08UpperLabelA"}
        Me.F2Label08UB = New UserControl.myLabel() With {.Name = "F2Label08UB"}
        Me.F2Label08UC = New UserControl.myLabel() With {.Name = "F2Label08UC"}
        Me.F2Label08UD = New UserControl.myLabel() With {.Name = "F2Label08UD"}
        Me.Row08LowerTextBoxA = New UserControl.myTextBox() With {.Name = "F1_08_K"}
        Me.F2TextBox08L = New UserControl.myTextBox() With {.Name = "F1_08_M"}
        Me.ListLabel208 = New UserControl.myLabel() With {.Name = "F1_08_O"}
        Me.F2Label08LD = New UserControl.myLabel() With {.Name = "F2Label08LD"}
        Me.LabelSlot502 = New UserControl.myLabel() With {.Name = "F1_08_L"}
        Me.SecondLowerLabel08 = New UserControl.myLabel() With {.Name = "F1_08_N"}
        Me.ValueLabelC = New UserControl.myLabel() With {.Name = "ValueLabelC"}
        Me.F2Label09K = New UserControl.myLabel() With {.Name = "F1_09_J"}
        Me.Row09UpperALabel = New UserControl.myLabel() With {.Name = "Row09UpperALabel"}
        Me.Row09UpperBLabel = New UserControl.myLabel() With {.Name = "Row09UpperBLabel"}
        Me.Row09UpperCLabel = New UserControl.myLabel() With {.Name = "Row09UpperCLabel"}
        Me.Row09UpperDLabel = New UserControl.myLabel() With {.Name = "Row09UpperDLabel"}
        Me.Row09LowerATextBox = New UserControl.myTextBox() With {.Name = "F1_09_K"}
        Me.Row09LowerBTextBox = New UserControl.myTextBox() With {.Name = "F1_09_M"}
        Me.ListLabel209 = New UserControl.myLabel() With {.Name = "F1_09_O"}
        Me.Row09LowerDLabel = New UserControl.myLabel() With {.Name = "Row09LowerDLabel"}
        Me.LabelSlot512 = New UserControl.myLabel() With {.Name = "F1_09_L"}
        Me.SecondLowerLabel09 = New UserControl.myLabel() With {.Name = "F1_09_N"}
        Me.ValueLabelA2 = New UserControl.myLabel() With {.Name = "ValueLabelA2"}
        Me.F2Label10K = New UserControl.myLabel() With {.Name = "F1_10_J"}
        Me.Row10UpperLabelA = New UserControl.myLabel() With {.Name = "Row10UpperLabelA"}
        Me.Row10UpperLabelB = New UserControl.myLabel() With {.Name = "Row10UpperLabelB"}
        Me.Row10UpperLabelC = New UserControl.myLabel() With {.Name = "Row10UpperLabelC"}
        Me.Row10UpperLabelD = New UserControl.myLabel() With {.Name = "Row10UpperLabelD"}
        Me.Row10LowerTextBoxA = New UserControl.myTextBox() With {.Name = "F1_10_K"}
        Me.Row10LowerTextBoxB = New UserControl.myTextBox() With {.Name = "F1_10_M"}
        Me.ListLabel210 = New UserControl.myLabel() With {.Name = "F1_10_O"}
        Me.Row10LowerLabelD = New UserControl.myLabel() With {.Name = "Row10LowerLabelD"}
        Me.LabelSlot52 = New UserControl.myLabel() With {.Name = "F1_10_L"}
        Me.SecondLowerLabel10 = New UserControl.myLabel() With {.Name = "F1_10_N"}
        Me.GroupTwoNumberTen = New UserControl.myLabel() With {.Name = "GroupTwoNumberTen"}
        Me.F2Label11K = New UserControl.myLabel() With {.Name = "F1_11_J"}
        Me.Row11UpperLabelA = New UserControl.myLabel() With {.Name = "Row11UpperLabelA"}
        Me.Row11UpperLabelB = New UserControl.myLabel() With {.Name = "Row11UpperLabelB"}
        Me.Row11UpperLabelC = New UserControl.myLabel() With {.Name = "Row11UpperLabelC"}
        Me.Row11UpperLabelD = New UserControl.myLabel() With {.Name = "Row11UpperLabelD"}
        Me.Row11LowerTextBoxA = New UserControl.myTextBox() With {.Name = "F1_11_K"}
        Me.Row11LowerTextBoxB = New UserControl.myTextBox() With {.Name = "F1_11_M"}
        Me.ListLabel211 = New UserControl.myLabel() With {.Name = "F1_11_O"}
        Me.Row11LowerLabelD = New UserControl.myLabel() With {.Name = "Row11LowerLabelD"}
        Me.SecondUpperLabel11 = New UserControl.myLabel() With {.Name = "F1_11_L"}
        Me.SecondLowerLabel11 = New UserControl.myLabel() With {.Name = "F1_11_N"}
        Me.GroupTwoNumberEleven = New UserControl.myLabel() With {.Name = "GroupTwoNumberEleven"}
        Me.F2Label12K = New UserControl.myLabel() With {.Name = "F1_12_J"}
        Me.Row12UpperLabelA = New UserControl.myLabel() With {.Name = "Row12UpperLabelA"}
        Me.Row12UpperLabelB = New UserControl.myLabel() With {.Name = "Row12UpperLabelB"}
        Me.Row12UpperLabelC = New UserControl.myLabel() With {.Name = "Row12UpperLabelC"}
        Me.Row12UpperLabelD = New UserControl.myLabel() With {.Name = "Row12UpperLabelD"}
        Me.Row12LowerTextBoxA = New UserControl.myTextBox() With {.Name = "F1_12_K"}
        Me.Row12LowerTextBoxB = New UserControl.myTextBox() With {.Name = "F1_12_M"}
        Me.ListLabel212 = New UserControl.myLabel() With {.Name = "F1_12_O"}
        Me.Row12LowerLabelD = New UserControl.myLabel() With {.Name = "Row12LowerLabelD"}
        Me.LabelSlot53 = New UserControl.myLabel() With {.Name = "F1_12_L"}
        Me.SecondLowerLabel12 = New UserControl.myLabel() With {.Name = "F1_12_N"}
        Me.GroupTwoNumberTwelve = New UserControl.myLabel() With {.Name = "GroupTwoNumberTwelve"}
        Me.F2Label13K = New UserControl.myLabel() With {.Name = "F1_13_J"}
        Me.Row13UpperLabelA = New UserControl.myLabel() With {.Name = "Row13UpperLabelA"}
        Me.Row13UpperLabelB = New UserControl.myLabel() With {.Name = "Row13UpperLabelB"}
        Me.Row13UpperLabelC = New UserControl.myLabel() With {.Name = "Row13UpperLabelC"}
        Me.Row13UpperLabelD = New UserControl.myLabel() With {.Name = "Row13UpperLabelD"}
        Me.Row13LowerTextBoxA = New UserControl.myTextBox() With {.Name = "F1_13_K"}
        Me.Row13LowerTextBoxB = New UserControl.myTextBox() With {.Name = "F1_13_M"}
        Me.ListLabel213 = New UserControl.myLabel() With {.Name = "F1_13_O"}
        Me.Row13LowerLabelD = New UserControl.myLabel() With {.Name = "Row13LowerLabelD"}
        Me.SecondUpperLabel13 = New UserControl.myLabel() With {.Name = "F1_13_L"}
        Me.SecondLowerLabel13 = New UserControl.myLabel() With {.Name = "F1_13_N"}
        Me.GroupTwoNumberThirteen = New UserControl.myLabel() With {.Name = "GroupTwoNumberThirteen"}
        Me.F2Label14K = New UserControl.myLabel() With {.Name = "F1_14_J"}
        Me.Row14UpperLabelA = New UserControl.myLabel() With {.Name = "Row14UpperLabelA"}
        Me.Row14UpperLabelB = New UserControl.myLabel() With {.Name = "Row14UpperLabelB"}
        Me.Row14UpperLabelC = New UserControl.myLabel() With {.Name = "Row14UpperLabelC"}
        Me.Row14UpperLabelD = New UserControl.myLabel() With {.Name = "Row14UpperLabelD"}
        Me.Row14LowerTextBoxA = New UserControl.myTextBox() With {.Name = "F1_14_K"}
        Me.Row14LowerTextBoxB = New UserControl.myTextBox() With {.Name = "F1_14_M"}
        Me.ListLabel214 = New UserControl.myLabel() With {.Name = "F1_14_O"}
        Me.Row14LowerLabelD = New UserControl.myLabel() With {.Name = "Row14LowerLabelD"}
        Me.SecondUpperLabel14 = New UserControl.myLabel() With {.Name = "F1_14_L"}
        Me.SecondLowerLabel14 = New UserControl.myLabel() With {.Name = "F1_14_N"}
        Me.GroupTwoNumberFourteen = New UserControl.myLabel() With {.Name = "GroupTwoNumberFourteen"}
        Me.F2Label15K = New UserControl.myLabel() With {.Name = "F1_15_J"}
        Me.Row15UpperLabelA = New UserControl.myLabel() With {.Name = "Row15UpperLabelA"}
        Me.Row15UpperLabelB = New UserControl.myLabel() With {.Name = "Row15UpperLabelB"}
        Me.Row15UpperLabelC = New UserControl.myLabel() With {.Name = "Row15UpperLabelC"}
        Me.Row15UpperLabelD = New UserControl.myLabel() With {.Name = "Row15UpperLabelD"}
        Me.Row15LowerTextBoxA = New UserControl.myTextBox() With {.Name = "F1_15_K"}
        Me.Row15LowerTextBoxB = New UserControl.myTextBox() With {.Name = "F1_15_M"}
        Me.ListLabel215 = New UserControl.myLabel() With {.Name = "F1_15_O"}
        Me.Row15LowerLabelD = New UserControl.myLabel() With {.Name = "Row15LowerLabelD"}
        Me.SecondUpperLabel15 = New UserControl.myLabel() With {.Name = "F1_15_L"}
        Me.SecondLowerLabel15 = New UserControl.myLabel() With {.Name = "F1_15_N"}
        Me.GroupTwoNumberFifteen = New UserControl.myLabel() With {.Name = "GroupTwoNumberFifteen"}
        Me.F2Label16K = New UserControl.myLabel() With {.Name = "F1_16_J"}
        Me.Row16UpperLabelA = New UserControl.myLabel() With {.Name = "Row16UpperLabelA"}
        Me.Row16UpperLabelB = New UserControl.myLabel() With {.Name = "Row16UpperLabelB"}
        Me.Row16UpperLabelC = New UserControl.myLabel() With {.Name = "Row16UpperLabelC"}
        Me.Row16UpperLabelD = New UserControl.myLabel() With {.Name = "Row16UpperLabelD"}
        Me.Row16LowerTextBoxA = New UserControl.myTextBox() With {.Name = "F1_16_K"}
        Me.Row16LowerTextBoxB = New UserControl.myTextBox() With {.Name = "F1_16_M"}
        Me.ListLabel216 = New UserControl.myLabel() With {.Name = "F1_16_O"}
        Me.Row16LowerLabelD = New UserControl.myLabel() With {.Name = "Row16LowerLabelD"}
        Me.SecondUpperLabel16 = New UserControl.myLabel() With {.Name = "F1_16_L"}
        Me.SecondLowerLabel16 = New UserControl.myLabel() With {.Name = "F1_16_N"}
        Me.GroupTwoNumberSixteen = New UserControl.myLabel() With {.Name = "GroupTwoNumberSixteen"}
        Me.F2Label17K = New UserControl.myLabel() With {.Name = "F1_17_J"}
        Me.Row17UpperALabel = New UserControl.myLabel() With {.Name = "Row17UpperALabel"}
        Me.Row17UpperBLabel = New UserControl.myLabel() With {.Name = "Row17UpperBLabel"}
        Me.Row17UpperCLabel = New UserControl.myLabel() With {.Name = "Row17UpperCLabel"}
        Me.Row17UpperDLabel = New UserControl.myLabel() With {.Name = "Row17UpperDLabel"}
        Me.Row17LowerATextBox = New UserControl.myTextBox() With {.Name = "F1_17_K"}
        Me.Row17LowerBTextBox = New UserControl.myTextBox() With {.Name = "F1_17_M"}
        Me.ListLabel217 = New UserControl.myLabel() With {.Name = "F1_17_O"}
        Me.Row17LowerDLabel = New UserControl.myLabel() With {.Name = "Row17LowerDLabel"}
        Me.SecondUpperLabel17 = New UserControl.myLabel() With {.Name = "F1_17_L"}
        Me.SecondLowerLabel17 = New UserControl.myLabel() With {.Name = "F1_17_N"}
        Me.GroupTwoNumberSeventeen = New UserControl.myLabel() With {.Name = "GroupTwoNumberSeventeen"}
        Me.F2Label18K = New UserControl.myLabel() With {.Name = "F1_18_J"}
        Me.Row18UpperALabel = New UserControl.myLabel() With {.Name = "Row18UpperALabel"}
        Me.Row18UpperBLabel = New UserControl.myLabel() With {.Name = "Row18UpperBLabel"}
        Me.Row18UpperCLabel = New UserControl.myLabel() With {.Name = "Row18UpperCLabel"}
        Me.Row18UpperDLabel = New UserControl.myLabel() With {.Name = "Row18UpperDLabel"}
        Me.Row18LowerATextBox = New UserControl.myTextBox() With {.Name = "F1_18_K"}
        Me.Row18LowerBTextBox = New UserControl.myTextBox() With {.Name = "F1_18_M"}
        Me.ListLabel218 = New UserControl.myLabel() With {.Name = "F1_18_O"}
        Me.Row18LowerDLabel = New UserControl.myLabel() With {.Name = "Row18LowerDLabel"}
        Me.SecondUpperLabel18 = New UserControl.myLabel() With {.Name = "F1_18_L"}
        Me.SecondLowerLabel18 = New UserControl.myLabel() With {.Name = "F1_18_N"}
        Me.GroupTwoNumberEighteen = New UserControl.myLabel() With {.Name = "GroupTwoNumberEighteen"}
        Me.F2Label19K = New UserControl.myLabel() With {.Name = "F1_19_J"}
        Me.Caption19UpperA = New UserControl.myLabel() With {.Name = "Caption19UpperA"}
        Me.Caption19UpperB = New UserControl.myLabel() With {.Name = "Caption19UpperB"}
        Me.Caption19UpperC = New UserControl.myLabel() With {.Name = "Caption19UpperC"}
        Me.Caption19UpperD = New UserControl.myLabel() With {.Name = "Caption19UpperD"}
        Me.InputBox19LowerA = New UserControl.myTextBox() With {.Name = "F1_19_K"}
        Me.InputBox19LowerB = New UserControl.myTextBox() With {.Name = "F1_19_M"}
        Me.ListLabel219 = New UserControl.myLabel() With {.Name = "F1_19_O"}
        Me.Caption19LowerD = New UserControl.myLabel() With {.Name = "Caption19LowerD"}
        Me.SecondUpperLabel19 = New UserControl.myLabel() With {.Name = "F1_19_L"}
        Me.SecondLowerLabel19 = New UserControl.myLabel() With {.Name = "F1_19_N"}
        Me.ValueLabelB2 = New UserControl.myLabel() With {.Name = "ValueLabelB2"}
        Me.LabelSlot09 = New UserControl.myLabel() With {.Name = "F1_20_J"}
        Me.LabelSlot122 = New UserControl.myLabel() With {.Name = "LabelSlot122"}
        Me.LabelSlot06 = New UserControl.myLabel() With {.Name = "LabelSlot06"}
        Me.LabelSlot05 = New UserControl.myLabel() With {.Name = "LabelSlot05"}
        Me.LabelSlot04 = New UserControl.myLabel() With {.Name = "LabelSlot04"}
        Me.TextBoxSlot10 = New UserControl.myTextBox() With {.Name = "F1_20_K"}
        Me.TextBoxSlot07 = New UserControl.myTextBox() With {.Name = "F1_20_M"}
        Me.LabelSlot11 = New UserControl.myLabel() With {.Name = "F1_20_O"}
        Me.LabelSlot03 = New UserControl.myLabel() With {.Name = "LabelSlot03"}
        Me.SecondUpperLabel20 = New UserControl.myLabel() With {.Name = "F1_20_L"}
        Me.SecondLowerLabel20 = New UserControl.myLabel() With {.Name = "F1_20_N"}
        Me.F2Label21K = New UserControl.myLabel() With {.Name = "F1_21_J"}
        Me.Caption21UpperA = New UserControl.myLabel() With {.Name = "Caption21UpperA"}
        Me.Caption21UpperB = New UserControl.myLabel() With {.Name = "Caption21UpperB"}
        Me.Caption21UpperC = New UserControl.myLabel() With {.Name = "Caption21UpperC"}
        Me.Caption21UpperD = New UserControl.myLabel() With {.Name = "Caption21UpperD"}
        Me.InputBox21LowerA = New UserControl.myTextBox() With {.Name = "F1_21_K"}
        Me.InputBox21LowerB = New UserControl.myTextBox() With {.Name = "F1_21_M"}
        Me.ListLabel221 = New UserControl.myLabel() With {.Name = "F1_21_O"}
        Me.Caption21LowerD = New UserControl.myLabel() With {.Name = "Caption21LowerD"}
        Me.SecondUpperLabel21 = New UserControl.myLabel() With {.Name = "F1_21_L"}
        Me.SecondLowerLabel21 = New UserControl.myLabel() With {.Name = "F1_21_N"}
        Me.GroupTwoNumberTwentyOne = New UserControl.myLabel() With {.Name = "GroupTwoNumberTwentyOne"}
        Me.F2Label22K = New UserControl.myLabel() With {.Name = "F1_22_J"}
        Me.Caption22UpperA = New UserControl.myLabel() With {.Name = "Caption22UpperA"}
        Me.Caption22UpperB = New UserControl.myLabel() With {.Name = "Caption22UpperB"}
        Me.Caption22UpperC = New UserControl.myLabel() With {.Name = "Caption22UpperC"}
        Me.Caption22UpperD = New UserControl.myLabel() With {.Name = "Caption22UpperD"}
        Me.InputBox22LowerA = New UserControl.myTextBox() With {.Name = "F1_22_K"}
        Me.InputBox22LowerB = New UserControl.myTextBox() With {.Name = "F1_22_M"}
        Me.ListLabel222 = New UserControl.myLabel() With {.Name = "F1_22_O"}
        Me.Caption22LowerD = New UserControl.myLabel() With {.Name = "Caption22LowerD"}
        Me.SecondUpperLabel22 = New UserControl.myLabel() With {.Name = "F1_22_L"}
        Me.SecondLowerLabel22 = New UserControl.myLabel() With {.Name = "F1_22_N"}
        Me.GroupTwoNumberTwentyTwo = New UserControl.myLabel() With {.Name = "GroupTwoNumberTwentyTwo"}
        Me.LabelSlot132 = New UserControl.myLabel() With {.Name = "F1_23_J"}
        Me.LabelSlot212 = New UserControl.myLabel() With {.Name = "LabelSlot212"}
        Me.LabelSlot192 = New UserControl.myLabel() With {.Name = "LabelSlot192"}
        Me.LabelSlot182 = New UserControl.myLabel() With {.Name = "LabelSlot182"}
        Me.LabelSlot172 = New UserControl.myLabel() With {.Name = "LabelSlot172"}
        Me.TextBoxSlot22 = New UserControl.myTextBox() With {.Name = "F1_23_K"}
        Me.TextBoxSlot20 = New UserControl.myTextBox() With {.Name = "F1_23_M"}
        Me.LabelSlot152 = New UserControl.myLabel() With {.Name = "F1_23_O"}
        Me.LabelSlot162 = New UserControl.myLabel() With {.Name = "LabelSlot162"}
        Me.SecondUpperLabel23 = New UserControl.myLabel() With {.Name = "F1_23_L"}
        Me.SecondLowerLabel23 = New UserControl.myLabel() With {.Name = "F1_23_N"}
        Me.F2Label24K = New UserControl.myLabel() With {.Name = "F1_24_J"}
        Me.Caption24UpperA = New UserControl.myLabel() With {.Name = "Caption24UpperA"}
        Me.Caption24UpperB = New UserControl.myLabel() With {.Name = "Caption24UpperB"}
        Me.Caption24UpperC = New UserControl.myLabel() With {.Name = "Caption24UpperC"}
        Me.Caption24UpperD = New UserControl.myLabel() With {.Name = "Caption24UpperD"}
        Me.InputBox24LowerA = New UserControl.myTextBox() With {.Name = "F1_24_K"}
        Me.InputBox24LowerB = New UserControl.myTextBox() With {.Name = "F1_24_M"}
        Me.ListLabel224 = New UserControl.myLabel() With {.Name = "F1_24_O"}
        Me.Caption24LowerD = New UserControl.myLabel() With {.Name = "Caption24LowerD"}
        Me.SecondUpperLabel24 = New UserControl.myLabel() With {.Name = "F1_24_L"}
        Me.SecondLowerLabel24 = New UserControl.myLabel() With {.Name = "F1_24_N"}
        Me.GroupTwoNumberTwentyFour = New UserControl.myLabel() With {.Name = "GroupTwoNumberTwentyFour"}
        Me.F2Label25K = New UserControl.myLabel() With {.Name = "F1_25_J"}
        Me.Caption25UpperA = New UserControl.myLabel() With {.Name = "Caption25UpperA"}
        Me.Caption25UpperB = New UserControl.myLabel() With {.Name = "Caption25UpperB"}
        Me.Caption25UpperC = New UserControl.myLabel() With {.Name = "Caption25UpperC"}
        Me.Caption25UpperD = New UserControl.myLabel() With {.Name = "Caption25UpperD"}
        Me.InputBox25LowerA = New UserControl.myTextBox() With {.Name = "F1_25_K"}
        Me.InputBox25LowerB = New UserControl.myTextBox() With {.Name = "F1_25_M"}
        Me.ListLabel225 = New UserControl.myLabel() With {.Name = "F1_25_O"}
        Me.Caption25LowerD = New UserControl.myLabel() With {.Name = "Caption25LowerD"}
        Me.SecondUpperLabel25 = New UserControl.myLabel() With {.Name = "F1_25_L"}
        Me.SecondLowerLabel25 = New UserControl.myLabel() With {.Name = "F1_25_N"}
        Me.GroupTwoNumberTwentyFive = New UserControl.myLabel() With {.Name = "GroupTwoNumberTwentyFive"}
        Me.F2Label26K = New UserControl.myLabel() With {.Name = "F1_26_J"}
        Me.Caption26UpperA = New UserControl.myLabel() With {.Name = "Caption26UpperA"}
        Me.Caption26UpperB = New UserControl.myLabel() With {.Name = "Caption26UpperB"}
        Me.Caption26UpperC = New UserControl.myLabel() With {.Name = "Caption26UpperC"}
        Me.Caption26UpperD = New UserControl.myLabel() With {.Name = "Caption26UpperD"}
        Me.InputBox26LowerA = New UserControl.myTextBox() With {.Name = "F1_26_K"}
        Me.InputBox26LowerB = New UserControl.myTextBox() With {.Name = "F1_26_M"}
        Me.ListLabel226 = New UserControl.myLabel() With {.Name = "F1_26_O"}
        Me.Caption26LowerD = New UserControl.myLabel() With {.Name = "Caption26LowerD"}
        Me.SecondUpperLabel26 = New UserControl.myLabel() With {.Name = "F1_26_L"}
        Me.SecondLowerLabel26 = New UserControl.myLabel() With {.Name = "F1_26_N"}
        Me.GroupTwoNumberTwentySix = New UserControl.myLabel() With {.Name = "GroupTwoNumberTwentySix"}
        Me.F2Label27K = New UserControl.myLabel() With {.Name = "F1_27_J"}
        Me.Row27UpperALabel = New UserControl.myLabel() With {.Name = "Row27UpperALabel"}
        Me.Row27UpperBLabel = New UserControl.myLabel() With {.Name = "Row27UpperBLabel"}
        Me.Row27UpperCLabel = New UserControl.myLabel() With {.Name = "Row27UpperCLabel"}
        Me.Row27UpperDLabel = New UserControl.myLabel() With {.Name = "Row27UpperDLabel"}
        Me.InputBox27LowerA = New UserControl.myTextBox() With {.Name = "F1_27_K"}
        Me.Row27LowerBTextBox = New UserControl.myTextBox() With {.Name = "F1_27_M"}
        Me.ListLabel227 = New UserControl.myLabel() With {.Name = "F1_27_O"}
        Me.Row27LowerDLabel = New UserControl.myLabel() With {.Name = "Row27LowerDLabel"}
        Me.SecondUpperLabel27 = New UserControl.myLabel() With {.Name = "F1_27_L"}
        Me.SecondLowerLabel27 = New UserControl.myLabel() With {.Name = "F1_27_N"}
        Me.GroupTwoNumberTwentySeven = New UserControl.myLabel() With {.Name = "GroupTwoNumberTwentySeven"}
        Me.F2Label28K = New UserControl.myLabel() With {.Name = "F1_28_J"}
        Me.Row28UpperALabel = New UserControl.myLabel() With {.Name = "Row28UpperALabel"}
        Me.Row28UpperBLabel = New UserControl.myLabel() With {.Name = "Row28UpperBLabel"}
        Me.Row28UpperCLabel = New UserControl.myLabel() With {.Name = "Row28UpperCLabel"}
        Me.Row28UpperDLabel = New UserControl.myLabel() With {.Name = "Row28UpperDLabel"}
        Me.Row28LowerATextBox = New UserControl.myTextBox() With {.Name = "F1_28_K"}
        Me.Row28LowerBTextBox = New UserControl.myTextBox() With {.Name = "F1_28_M"}
        Me.ListLabel228 = New UserControl.myLabel() With {.Name = "F1_28_O"}
        Me.Row28LowerDLabel = New UserControl.myLabel() With {.Name = "Row28LowerDLabel"}
        Me.SecondUpperLabel28 = New UserControl.myLabel() With {.Name = "F1_28_L"}
        Me.Label2_28 = New UserControl.myLabel() With {.Name = "F1_28_N"}
        Me.GroupTwoNumberTwentyEight = New UserControl.myLabel() With {.Name = "GroupTwoNumberTwentyEight"}
        Me.F2Label29K = New UserControl.myLabel() With {.Name = "F1_29_J"}
        Me.Row29UpperALabel = New UserControl.myLabel() With {.Name = "Row29UpperALabel"}
        Me.Row29UpperBLabel = New UserControl.myLabel() With {.Name = "Row29UpperBLabel"}
        Me.Row29UpperCLabel = New UserControl.myLabel() With {.Name = "Row29UpperCLabel"}
        Me.Row29UpperDLabel = New UserControl.myLabel() With {.Name = "Row29UpperDLabel"}
        Me.Row29LowerATextBox = New UserControl.myTextBox() With {.Name = "F1_29_K"}
        Me.Row29LowerBTextBox = New UserControl.myTextBox() With {.Name = "F1_29_M"}
        Me.ListLabel229 = New UserControl.myLabel() With {.Name = "F1_29_O"}
        Me.Row29LowerDLabel = New UserControl.myLabel() With {.Name = "Row29LowerDLabel"}
        Me.SecondUpperLabel29 = New UserControl.myLabel() With {.Name = "F1_29_L"}
        Me.Label2_29 = New UserControl.myLabel() With {.Name = "F1_29_N"}
        Me.GroupTwoNumberTwentyNine = New UserControl.myLabel() With {.Name = "GroupTwoNumberTwentyNine"}
        Me.F2Label30K = New UserControl.myLabel() With {.Name = "F1_30_J"}
        Me.Row30UpperALabel = New UserControl.myLabel() With {.Name = "Row30UpperALabel"}
        Me.Row30UpperBLabel = New UserControl.myLabel() With {.Name = "Row30UpperBLabel"}
        Me.Row30UpperCLabel = New UserControl.myLabel() With {.Name = "Row30UpperCLabel"}
        Me.Row30UpperDLabel = New UserControl.myLabel() With {.Name = "Row30UpperDLabel"}
        Me.Row30LowerATextBox = New UserControl.myTextBox() With {.Name = "F1_30_K"}
        Me.Row30LowerBTextBox = New UserControl.myTextBox() With {.Name = "F1_30_M"}
        Me.ListLabel230 = New UserControl.myLabel() With {.Name = "F1_30_O"}
        Me.Row30LowerDLabel = New UserControl.myLabel() With {.Name = "Row30LowerDLabel"}
        Me.SecondUpperLabel30 = New UserControl.myLabel() With {.Name = "F1_30_L"}
        Me.Label2_30 = New UserControl.myLabel() With {.Name = "F1_30_N"}
        Me.GroupTwoNumberThirty = New UserControl.myLabel() With {.Name = "GroupTwoNumberThirty"}
        Me.GroupTwoKeyThirtyOne = New UserControl.myLabel() With {.Name = "GroupTwoKeyThirtyOne"}
        Me.Row31UpperALabel = New UserControl.myLabel() With {.Name = "Row31UpperALabel"}
        Me.Row31UpperBLabel = New UserControl.myLabel() With {.Name = "Row31UpperBLabel"}
        Me.Row31UpperCLabel = New UserControl.myLabel() With {.Name = "Row31UpperCLabel"}
        Me.Row31UpperDLabel = New UserControl.myLabel() With {.Name = "Row31UpperDLabel"}
        Me.Caption31LowerA = New UserControl.myLabel() With {.Name = "Caption31LowerA"}
        Me.Caption31LowerB = New UserControl.myLabel() With {.Name = "Caption31LowerB"}
        Me.Caption31LowerC = New UserControl.myLabel() With {.Name = "Caption31LowerC"}
        Me.Caption31LowerD = New UserControl.myLabel() With {.Name = "Caption31LowerD"}
        Me.SecondUpperLabel31 = New UserControl.myLabel() With {.Name = "SecondUpperLabel31"}
        Me.SecondLowerLabel31 = New UserControl.myLabel() With {.Name = "SecondLowerLabel31"}
        Me.LabelSlot352 = New UserControl.myLabel() With {.Name = "LabelSlot352"}
        Me.SecondUpperLabel32 = New UserControl.myLabel() With {.Name = "SecondUpperLabel32"}
        Me.LabelSlot292 = New UserControl.myLabel() With {.Name = "LabelSlot292"}
        Me.SecondUpperLabel33 = New UserControl.myLabel() With {.Name = "SecondUpperLabel33"}
        Me.LabelSlot422 = New UserControl.myLabel() With {.Name = "LabelSlot422"}
        Me.SecondUpperLabel34 = New UserControl.myLabel() With {.Name = "SecondUpperLabel34"}
        Me.LabelSlot442 = New UserControl.myLabel() With {.Name = "LabelSlot442"}
        Me.SecondUpperLabel35 = New UserControl.myLabel() With {.Name = "SecondUpperLabel35"}
        Me.LabelSlot462 = New UserControl.myLabel() With {.Name = "LabelSlot462"}
        Me.SecondUpperLabel36 = New UserControl.myLabel() With {.Name = "SecondUpperLabel36"}
        MainForm.PlaceRows(Me.SectionTab2, New Control()() {
            New Control() {Me.Row08Label, Me.Row08UpperLabelA, Me.F2Label08UB, Me.F2Label08UC, Me.F2Label08UD, Me.Row08LowerTextBoxA, Me.F2TextBox08L, Me.ListLabel208, Me.F2Label08LD, Me.LabelSlot502, Me.SecondLowerLabel08, Me.ValueLabelC},
            New Control() {Me.F2Label09K, Me.Row09UpperALabel, Me.Row09UpperBLabel, Me.Row09UpperCLabel, Me.Row09UpperDLabel, Me.Row09LowerATextBox, Me.Row09LowerBTextBox, Me.ListLabel209, Me.Row09LowerDLabel, Me.LabelSlot512, Me.SecondLowerLabel09, Me.ValueLabelA2},
            New Control() {Me.F2Label10K, Me.Row10UpperLabelA, Me.Row10UpperLabelB, Me.Row10UpperLabelC, Me.Row10UpperLabelD, Me.Row10LowerTextBoxA, Me.Row10LowerTextBoxB, Me.ListLabel210, Me.Row10LowerLabelD, Me.LabelSlot52, Me.SecondLowerLabel10, Me.GroupTwoNumberTen},
            New Control() {Me.F2Label11K, Me.Row11UpperLabelA, Me.Row11UpperLabelB, Me.Row11UpperLabelC, Me.Row11UpperLabelD, Me.Row11LowerTextBoxA, Me.Row11LowerTextBoxB, Me.ListLabel211, Me.Row11LowerLabelD, Me.SecondUpperLabel11, Me.SecondLowerLabel11, Me.GroupTwoNumberEleven},
            New Control() {Me.F2Label12K, Me.Row12UpperLabelA, Me.Row12UpperLabelB, Me.Row12UpperLabelC, Me.Row12UpperLabelD, Me.Row12LowerTextBoxA, Me.Row12LowerTextBoxB, Me.ListLabel212, Me.Row12LowerLabelD, Me.LabelSlot53, Me.SecondLowerLabel12, Me.GroupTwoNumberTwelve},
            New Control() {Me.F2Label13K, Me.Row13UpperLabelA, Me.Row13UpperLabelB, Me.Row13UpperLabelC, Me.Row13UpperLabelD, Me.Row13LowerTextBoxA, Me.Row13LowerTextBoxB, Me.ListLabel213, Me.Row13LowerLabelD, Me.SecondUpperLabel13, Me.SecondLowerLabel13, Me.GroupTwoNumberThirteen},
            New Control() {Me.F2Label14K, Me.Row14UpperLabelA, Me.Row14UpperLabelB, Me.Row14UpperLabelC, Me.Row14UpperLabelD, Me.Row14LowerTextBoxA, Me.Row14LowerTextBoxB, Me.ListLabel214, Me.Row14LowerLabelD, Me.SecondUpperLabel14, Me.SecondLowerLabel14, Me.GroupTwoNumberFourteen},
            New Control() {Me.F2Label15K, Me.Row15UpperLabelA, Me.Row15UpperLabelB, Me.Row15UpperLabelC, Me.Row15UpperLabelD, Me.Row15LowerTextBoxA, Me.Row15LowerTextBoxB, Me.ListLabel215, Me.Row15LowerLabelD, Me.SecondUpperLabel15, Me.SecondLowerLabel15, Me.GroupTwoNumberFifteen},
            New Control() {Me.F2Label16K, Me.Row16UpperLabelA, Me.Row16UpperLabelB, Me.Row16UpperLabelC, Me.Row16UpperLabelD, Me.Row16LowerTextBoxA, Me.Row16LowerTextBoxB, Me.ListLabel216, Me.Row16LowerLabelD, Me.SecondUpperLabel16, Me.SecondLowerLabel16, Me.GroupTwoNumberSixteen},
            New Control() {Me.F2Label17K, Me.Row17UpperALabel, Me.Row17UpperBLabel, Me.Row17UpperCLabel, Me.Row17UpperDLabel, Me.Row17LowerATextBox, Me.Row17LowerBTextBox, Me.ListLabel217, Me.Row17LowerDLabel, Me.SecondUpperLabel17, Me.SecondLowerLabel17, Me.GroupTwoNumberSeventeen},
            New Control() {Me.F2Label18K, Me.Row18UpperALabel, Me.Row18UpperBLabel, Me.Row18UpperCLabel, Me.Row18UpperDLabel, Me.Row18LowerATextBox, Me.Row18LowerBTextBox, Me.ListLabel218, Me.Row18LowerDLabel, Me.SecondUpperLabel18, Me.SecondLowerLabel18, Me.GroupTwoNumberEighteen},
            New Control() {Me.F2Label19K, Me.Caption19UpperA, Me.Caption19UpperB, Me.Caption19UpperC, Me.Caption19UpperD, Me.InputBox19LowerA, Me.InputBox19LowerB, Me.ListLabel219, Me.Caption19LowerD, Me.SecondUpperLabel19, Me.SecondLowerLabel19, Me.ValueLabelB2},
            New Control() {Me.LabelSlot09, Me.LabelSlot122, Me.LabelSlot06, Me.LabelSlot05, Me.LabelSlot04, Me.TextBoxSlot10, Me.TextBoxSlot07, Me.LabelSlot11, Me.LabelSlot03, Me.SecondUpperLabel20, Me.SecondLowerLabel20, Nothing},
            New Control() {Me.F2Label21K, Me.Caption21UpperA, Me.Caption21UpperB, Me.Caption21UpperC, Me.Caption21UpperD, Me.InputBox21LowerA, Me.InputBox21LowerB, Me.ListLabel221, Me.Caption21LowerD, Me.SecondUpperLabel21, Me.SecondLowerLabel21, Me.GroupTwoNumberTwentyOne},
            New Control() {Me.F2Label22K, Me.Caption22UpperA, Me.Caption22UpperB, Me.Caption22UpperC, Me.Caption22UpperD, Me.InputBox22LowerA, Me.InputBox22LowerB, Me.ListLabel222, Me.Caption22LowerD, Me.SecondUpperLabel22, Me.SecondLowerLabel22, Me.GroupTwoNumberTwentyTwo},
            New Control() {Me.LabelSlot132, Me.LabelSlot212, Me.LabelSlot192, Me.LabelSlot182, Me.LabelSlot172, Me.TextBoxSlot22, Me.TextBoxSlot20, Me.LabelSlot152, Me.LabelSlot162, Me.SecondUpperLabel23, Me.SecondLowerLabel23, Nothing},
            New Control() {Me.F2Label24K, Me.Caption24UpperA, Me.Caption24UpperB, Me.Caption24UpperC, Me.Caption24UpperD, Me.InputBox24LowerA, Me.InputBox24LowerB, Me.ListLabel224, Me.Caption24LowerD, Me.SecondUpperLabel24, Me.SecondLowerLabel24, Me.GroupTwoNumberTwentyFour},
            New Control() {Me.F2Label25K, Me.Caption25UpperA, Me.Caption25UpperB, Me.Caption25UpperC, Me.Caption25UpperD, Me.InputBox25LowerA, Me.InputBox25LowerB, Me.ListLabel225, Me.Caption25LowerD, Me.SecondUpperLabel25, Me.SecondLowerLabel25, Me.GroupTwoNumberTwentyFive},
            New Control() {Me.F2Label26K, Me.Caption26UpperA, Me.Caption26UpperB, Me.Caption26UpperC, Me.Caption26UpperD, Me.InputBox26LowerA, Me.InputBox26LowerB, Me.ListLabel226, Me.Caption26LowerD, Me.SecondUpperLabel26, Me.SecondLowerLabel26, Me.GroupTwoNumberTwentySix},
            New Control() {Me.F2Label27K, Me.Row27UpperALabel, Me.Row27UpperBLabel, Me.Row27UpperCLabel, Me.Row27UpperDLabel, Me.InputBox27LowerA, Me.Row27LowerBTextBox, Me.ListLabel227, Me.Row27LowerDLabel, Me.SecondUpperLabel27, Me.SecondLowerLabel27, Me.GroupTwoNumberTwentySeven},
            New Control() {Me.F2Label28K, Me.Row28UpperALabel, Me.Row28UpperBLabel, Me.Row28UpperCLabel, Me.Row28UpperDLabel, Me.Row28LowerATextBox, Me.Row28LowerBTextBox, Me.ListLabel228, Me.Row28LowerDLabel, Me.SecondUpperLabel28, Me.Label2_28, Me.GroupTwoNumberTwentyEight},
            New Control() {Me.F2Label29K, Me.Row29UpperALabel, Me.Row29UpperBLabel, Me.Row29UpperCLabel, Me.Row29UpperDLabel, Me.Row29LowerATextBox, Me.Row29LowerBTextBox, Me.ListLabel229, Me.Row29LowerDLabel, Me.SecondUpperLabel29, Me.Label2_29, Me.GroupTwoNumberTwentyNine},
            New Control() {Me.F2Label30K, Me.Row30UpperALabel, Me.Row30UpperBLabel, Me.Row30UpperCLabel, Me.Row30UpperDLabel, Me.Row30LowerATextBox, Me.Row30LowerBTextBox, Me.ListLabel230, Me.Row30LowerDLabel, Me.SecondUpperLabel30, Me.Label2_30, Me.GroupTwoNumberThirty},
            New Control() {Me.GroupTwoKeyThirtyOne, Me.Row31UpperALabel, Me.Row31UpperBLabel, Me.Row31UpperCLabel, Me.Row31UpperDLabel, Me.Caption31LowerA, Me.Caption31LowerB, Me.Caption31LowerC, Me.Caption31LowerD, Me.SecondUpperLabel31, Me.SecondLowerLabel31},
            New Control() {Me.LabelSlot352, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Me.SecondUpperLabel32},
            New Control() {Me.LabelSlot292, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Me.SecondUpperLabel33},
            New Control() {Me.LabelSlot422, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Me.SecondUpperLabel34},
            New Control() {Me.LabelSlot442, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Me.SecondUpperLabel35},
            New Control() {Me.LabelSlot462, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Me.SecondUpperLabel36}})
        '3ページ
        Me.SectionTab3 = New TabPage("3ページ") With {.Name = "SectionTab3"}
        Me.Label3_01 = New UserControl.myLabel() With {.Name = "Label3_01"}
        Me.Label3_02 = New UserControl.myLabel() With {.Name = "Label3_02"}
        Me.Cell3_03A = New UserControl.myLabel() With {.Name = "Cell3_03A"}
        Me.Cell3_03B = New UserControl.myLabel() With {.Name = "Cell3_03B"}
        Me.Cell3_03C = New UserControl.myLabel() With {.Name = "Cell3_03C"}
        Me.Label3_10 = New UserControl.myLabel() With {.Name = "Label3_10"}
        Me.Section3Row11A = New UserControl.myTextBox() With {.Name = "Section3Row11A"}
        Me.Cell3_12A = New UserControl.myLabel() With {.Name = "Cell3_12A"}
        Me.Cell3_12B = New UserControl.myTextBox() With {.Name = "Cell3_12B"}
        Me.Cell3_12C = New UserControl.myTextBox() With {.Name = "Cell3_12C"}
        Me.Cell3_13A = New UserControl.myLabel() With {.Name = "Cell3_13A"}
        Me.Cell3_13B = New UserControl.myLabel() With {.Name = "Cell3_13B"}
        Me.Cell3_13C = New UserControl.myLabel() With {.Name = "Cell3_13C"}
        Me.Cell3_14A = New UserControl.myLabel() With {.Name = "Cell3_14A"}
        Me.Cell3_15A = New UserControl.myLabel() With {.Name = "Cell3_15A"}
        Me.Cell3_16A = New UserControl.myLabel() With {.Name = "Cell3_16A"}
        MainForm.PlaceRows(Me.SectionTab3, New Control()() {
            New Control() {Me.Label3_01},
            New Control() {Me.Label3_02},
            New Control() {Me.Cell3_03A, Me.Cell3_03B, Me.Cell3_03C},
            New Control() {Me.Label3_10},
            New Control() {Me.Section3Row11A},
            New Control() {Me.Cell3_12A, Me.Cell3_12B, Me.Cell3_12C},
            New Control() {Me.Cell3_13A, Me.Cell3_13B, Me.Cell3_13C},
            New Control() {Me.Cell3_14A},
            New Control() {Me.Cell3_15A},
            New Control() {Me.Cell3_16A}})
        '4ページ
        Me.SectionTab4 = New TabPage("4ページ") With {.Name = "SectionTab4"}
        Me.StatusLabelB = New UserControl.myLabel() With {.Name = "StatusLabelB"}
        Me.StatusLabelC = New UserControl.myLabel() With {.Name = "StatusLabelC"}
        Me.Cell4_03A = New UserControl.myLabel() With {.Name = "Cell4_03A"}
        Me.Cell4_03B = New UserControl.myLabel() With {.Name = "Cell4_03B"}
        Me.Cell4_03C = New UserControl.myLabel() With {.Name = "Cell4_03C"}
        Me.StatusLabelA = New UserControl.myLabel() With {.Name = "StatusLabelA"}
        Me.Section4Row11A = New UserControl.myTextBox() With {.Name = "Section4Row11A"}
        Me.Cell4_12A = New UserControl.myLabel() With {.Name = "Cell4_12A"}
        Me.Cell4_12B = New UserControl.myTextBox() With {.Name = "Cell4_12B"}
        Me.Cell4_12C = New UserControl.myTextBox() With {.Name = "Cell4_12C"}
        Me.Cell4_13A = New UserControl.myLabel() With {.Name = "Cell4_13A"}
        Me.Cell4_13B = New UserControl.myLabel() With {.Name = "Cell4_13B"}
        Me.Cell4_13C = New UserControl.myLabel() With {.Name = "Cell4_13C"}
        Me.Cell4_14A = New UserControl.myLabel() With {.Name = "Cell4_14A"}
        Me.Cell4_15A = New UserControl.myLabel() With {.Name = "Cell4_15A"}
        Me.Cell4_16A = New UserControl.myLabel() With {.Name = "Cell4_16A"}
        MainForm.PlaceRows(Me.SectionTab4, New Control()() {
            New Control() {Me.StatusLabelB},
            New Control() {Me.StatusLabelC},
            New Control() {Me.Cell4_03A, Me.Cell4_03B, Me.Cell4_03C},
            New Control() {Me.StatusLabelA},
            New Control() {Me.Section4Row11A},
            New Control() {Me.Cell4_12A, Me.Cell4_12B, Me.Cell4_12C},
            New Control() {Me.Cell4_13A, Me.Cell4_13B, Me.Cell4_13C},
            New Control() {Me.Cell4_14A},
            New Control() {Me.Cell4_15A},
            New Control() {Me.Cell4_16A}})
        '5ページ
        Me.SectionTab5 = New TabPage("5ページ") With {.Name = "SectionTab5"}
        Me.Section5Label01B = New UserControl.myLabel() With {.Name = "Section5Label01B"}
        Me.Section5Label01C = New UserControl.myLabel() With {.Name = "Section5Label01C"}
        Me.Section5Label01D = New UserControl.myLabel() With {.Name = "Section5Label01D"}
        Me.GroupFiveTextBoxD = New UserControl.myTextBox() With {.Name = "GroupFiveTextBoxD"}
        Me.Section5Entry03D = New UserControl.myTextBox() With {.Name = "Section5Entry03D"}
        Me.Section5Label04D = New UserControl.myLabel() With {.Name = "Section5Label04D"}
        Me.Section5Label05D = New UserControl.myLabel() With {.Name = "Section5Label05D"}
        Me.Section5Entry06D = New UserControl.myTextBox() With {.Name = "Section5Entry06D"}
        Me.Section5Label07D = New UserControl.myLabel() With {.Name = "Section5Label07D"}
        Me.Section5Label00D = New UserControl.myLabel() With {.Name = "Section5Label00D"}
        Me.Section5Label08B = New UserControl.myLabel() With {.Name = "Section5Label08B"}
        Me.Section5Label08C = New UserControl.myLabel() With {.Name = "Section5Label08C"}
        Me.Cell5_08D = New UserControl.myLabel() With {.Name = "Cell5_08D"}
        Me.Cell5_09B = New UserControl.myLabel() With {.Name = "Cell5_09B"}
        Me.Cell5_09C = New UserControl.myLabel() With {.Name = "Cell5_09C"}
        Me.Cell5_09D = New UserControl.myLabel() With {.Name = "Cell5_09D"}
        Me.Section5Entry10B = New UserControl.myTextBox() With {.Name = "Section5Entry10B"}
        Me.Cell5_10C = New UserControl.myTextBox() With {.Name = "Cell5_10C"}
        Me.Cell5_10D = New UserControl.myLabel() With {.Name = "Cell5_10D"}
        Me.Cell5_11B = New UserControl.myTextBox() With {.Name = "Cell5_11B"}
        Me.Cell5_11C = New UserControl.myTextBox() With {.Name = "Cell5_11C"}
        Me.Cell5_11D = New UserControl.myLabel() With {.Name = "Cell5_11D"}
        Me.Cell5_12B = New UserControl.myLabel() With {.Name = "Cell5_12B"}
        Me.Cell5_12C = New UserControl.myLabel() With {.Name = "Cell5_12C"}
        Me.Cell5_12D = New UserControl.myLabel() With {.Name = "Cell5_12D"}
        Me.Cell5_13B = New UserControl.myLabel() With {.Name = "Cell5_13B"}
        Me.Cell5_13C = New UserControl.myLabel() With {.Name = "Cell5_13C"}
        Me.Cell5_13D = New UserControl.myLabel() With {.Name = "Cell5_13D"}
        Me.Cell5_20B = New UserControl.myLabel() With {.Name = "Cell5_20B"}
        Me.Cell5_20C = New UserControl.myLabel() With {.Name = "Cell5_20C"}
        Me.Cell5_20D = New UserControl.myLabel() With {.Name = "Cell5_20D"}
        Me.Cell5_21B = New UserControl.myLabel() With {.Name = "Cell5_21B"}
        Me.Cell5_21C = New UserControl.myLabel() With {.Name = "Cell5_21C"}
        Me.Cell5_21D = New UserControl.myLabel() With {.Name = "Cell5_21D"}
        MainForm.PlaceRows(Me.SectionTab5, New Control()() {
            New Control() {Me.Section5Label01B, Me.Section5Label01C, Me.Section5Label01D},
            New Control() {Nothing, Nothing, Me.GroupFiveTextBoxD},
            New Control() {Nothing, Nothing, Me.Section5Entry03D},
            New Control() {Nothing, Nothing, Me.Section5Label04D},
            New Control() {Nothing, Nothing, Me.Section5Label05D},
            New Control() {Nothing, Nothing, Me.Section5Entry06D},
            New Control() {Nothing, Nothing, Me.Section5Label07D},
            New Control() {Nothing, Nothing, Me.Section5Label00D},
            New Control() {Me.Section5Label08B, Me.Section5Label08C, Me.Cell5_08D},
            New Control() {Me.Cell5_09B, Me.Cell5_09C, Me.Cell5_09D},
            New Control() {Me.Section5Entry10B, Me.Cell5_10C, Me.Cell5_10D},
            New Control() {Me.Cell5_11B, Me.Cell5_11C, Me.Cell5_11D},
            New Control() {Me.Cell5_12B, Me.Cell5_12C, Me.Cell5_12D},
            New Control() {Me.Cell5_13B, Me.Cell5_13C, Me.Cell5_13D},
            New Control() {Me.Cell5_20B, Me.Cell5_20C, Me.Cell5_20D},
            New Control() {Me.Cell5_21B, Me.Cell5_21C, Me.Cell5_21D}})
        '6ページ
        Me.SectionTab6 = New TabPage("6ページ") With {.Name = "SectionTab6"}
        Me.Section6Label01B = New UserControl.myLabel() With {.Name = "Section6Label01B"}
        Me.Section6Label01C = New UserControl.myLabel() With {.Name = "Section6Label01C"}
        Me.Section6Label01D = New UserControl.myLabel() With {.Name = "Section6Label01D"}
        Me.Section6Label02B = New UserControl.myLabel() With {.Name = "Section6Label02B"}
        Me.Section6Label02C = New UserControl.myLabel() With {.Name = "Section6Label02C"}
        Me.Section6Label02D = New UserControl.myLabel() With {.Name = "Section6Label02D"}
        Me.Section6Label03B = New UserControl.myLabel() With {.Name = "Section6Label03B"}
        Me.Section6Label03C = New UserControl.myLabel() With {.Name = "Section6Label03C"}
        Me.Section6Label03D = New UserControl.myLabel() With {.Name = "Section6Label03D"}
        Me.Section6Label04B = New UserControl.myLabel() With {.Name = "Section6Label04B"}
        Me.Section6Label04C = New UserControl.myLabel() With {.Name = "Section6Label04C"}
        Me.Section6Label04D = New UserControl.myLabel() With {.Name = "Section6Label04D"}
        Me.Section6Label07B = New UserControl.myLabel() With {.Name = "Section6Label07B"}
        Me.Section6Label07C = New UserControl.myLabel() With {.Name = "Section6Label07C"}
        Me.Section6Label07D = New UserControl.myLabel() With {.Name = "Section6Label07D"}
        Me.Section6Label08B = New UserControl.myLabel() With {.Name = "Section6Label08B"}
        Me.Section6Label08C = New UserControl.myLabel() With {.Name = "Section6Label08C"}
        Me.Section6Label08D = New UserControl.myLabel() With {.Name = "Section6Label08D"}
        Me.Section6Label09B = New UserControl.myLabel() With {.Name = "Section6Label09B"}
        Me.Section6Label09C = New UserControl.myLabel() With {.Name = "Section6Label09C"}
        Me.Section6Label09D = New UserControl.myLabel() With {.Name = "Section6Label09D"}
        Me.Section6Label10D = New UserControl.myLabel() With {.Name = "Section6Label10D"}
        Me.Section6Label11B = New UserControl.myLabel() With {.Name = "Section6Label11B"}
        Me.Section6Label11C = New UserControl.myLabel() With {.Name = "Section6Label11C"}
        Me.Section6Label11D = New UserControl.myLabel() With {.Name = "Section6Label11D"}
        Me.Section6Label12B = New UserControl.myLabel() With {.Name = "Section6Label12B"}
        Me.Section6Label12C = New UserControl.myLabel() With {.Name = "Section6Label12C"}
        Me.Section6Label12D = New UserControl.myLabel() With {.Name = "Section6Label12D"}
        Me.Section6Label13D = New UserControl.myLabel() With {.Name = "Section6Label13D"}
        Me.Section6Label14B = New UserControl.myLabel() With {.Name = "Section6Label14B"}
        Me.Section6Label14C = New UserControl.myLabel() With {.Name = "Section6Label14C"}
        Me.Section6Label14D = New UserControl.myLabel() With {.Name = "Section6Label14D"}
        Me.Section6Label15B = New UserControl.myLabel() With {.Name = "Section6Label15B"}
        Me.Section6Label15C = New UserControl.myLabel() With {.Name = "Section6Label15C"}
        Me.Section6Label15D = New UserControl.myLabel() With {.Name = "Section6Label15D"}
        Me.Section6Label16D = New UserControl.myLabel() With {.Name = "Section6Label16D"}
        MainForm.PlaceRows(Me.SectionTab6, New Control()() {
            New Control() {Me.Section6Label01B, Me.Section6Label01C, Me.Section6Label01D},
            New Control() {Me.Section6Label02B, Me.Section6Label02C, Me.Section6Label02D},
            New Control() {Me.Section6Label03B, Me.Section6Label03C, Me.Section6Label03D},
            New Control() {Me.Section6Label04B, Me.Section6Label04C, Me.Section6Label04D},
            New Control() {Me.Section6Label07B, Me.Section6Label07C, Me.Section6Label07D},
            New Control() {Me.Section6Label08B, Me.Section6Label08C, Me.Section6Label08D},
            New Control() {Me.Section6Label09B, Me.Section6Label09C, Me.Section6Label09D},
            New Control() {Nothing, Nothing, Me.Section6Label10D},
            New Control() {Me.Section6Label11B, Me.Section6Label11C, Me.Section6Label11D},
            New Control() {Me.Section6Label12B, Me.Section6Label12C, Me.Section6Label12D},
            New Control() {Nothing, Nothing, Me.Section6Label13D},
            New Control() {Me.Section6Label14B, Me.Section6Label14C, Me.Section6Label14D},
            New Control() {Me.Section6Label15B, Me.Section6Label15C, Me.Section6Label15D},
            New Control() {Nothing, Nothing, Me.Section6Label16D}})
        '7ページ
        Me.SectionTab7 = New TabPage("7ページ") With {.Name = "SectionTab7"}
        Me.GroupSevenLabelOne = New UserControl.myLabel() With {.Name = "GroupSevenLabelOne"}
        Me.ExtraLabel2Key40 = New UserControl.myLabel() With {.Name = "ExtraLabel2Key40"}
        Me.ExtraLabel2Start40 = New UserControl.myLabel() With {.Name = "ExtraLabel2Start40"}
        Me.GroupSevenLabelTwo = New UserControl.myLabel() With {.Name = "GroupSevenLabelTwo"}
        Me.ExtraLabel2Key63 = New UserControl.myLabel() With {.Name = "ExtraLabel2Key63"}
        Me.ExtraLabel2Start63 = New UserControl.myLabel() With {.Name = "ExtraLabel2Start63"}
        Me.GroupSevenLabelFour = New UserControl.myLabel() With {.Name = "GroupSevenLabelFour"}
        Me.ExtraLabel3Start40 = New UserControl.myLabel() With {.Name = "ExtraLabel3Start40"}
        Me.GroupSevenLabelSeven = New UserControl.myLabel() With {.Name = "GroupSevenLabelSeven"}
        Me.ExtraLabel3Start63 = New UserControl.myLabel() With {.Name = "ExtraLabel3Start63"}
        Me.GroupSevenLabelEight = New UserControl.myLabel() With {.Name = "GroupSevenLabelEight"}
        Me.GroupSevenLabelNine = New UserControl.myLabel() With {.Name = "GroupSevenLabelNine"}
        Me.GroupSevenTextBoxTen = New UserControl.myTextBox() With {.Name = "GroupSevenTextBoxTen"}
        Me.ExtraTextBox = New UserControl.myTextBox() With {.Name = "ExtraTextBox"}
        Me.F7_EX1_00S = New UserControl.myLabel() With {.Name = "F7_EX1_00S"}
        Me.GroupSevenLabelEleven = New UserControl.myLabel() With {.Name = "GroupSevenLabelEleven"}
        Me.GroupSevenLabelTwelve = New UserControl.myLabel() With {.Name = "GroupSevenLabelTwelve"}
        Me.GroupSevenLabelFifteen = New UserControl.myLabel() With {.Name = "GroupSevenLabelFifteen"}
        Me.GroupSevenLabelSixteen = New UserControl.myLabel() With {.Name = "GroupSevenLabelSixteen"}
        Me.GroupSevenLabelSeventeen = New UserControl.myLabel() With {.Name = "GroupSevenLabelSeventeen"}
        Me.GroupSevenLabelEighteen = New UserControl.myLabel() With {.Name = "GroupSevenLabelEighteen"}
        Me.Section7Label19 = New UserControl.myLabel() With {.Name = "Section7Label19"}
        Me.Section7Label20 = New UserControl.myLabel() With {.Name = "Section7Label20"}
        Me.GroupSevenTextBoxTwentyOne = New UserControl.myTextBox() With {.Name = "GroupSevenTextBoxTwentyOne"}
        Me.Section7Label22 = New UserControl.myLabel() With {.Name = "Section7Label22"}
        Me.Section7Label23 = New UserControl.myLabel() With {.Name = "Section7Label23"}
        Me.Section7Label26 = New UserControl.myLabel() With {.Name = "Section7Label26"}
        MainForm.PlaceRows(Me.SectionTab7, New Control()() {
            New Control() {Me.GroupSevenLabelOne, Me.ExtraLabel2Key40, Me.ExtraLabel2Start40},
            New Control() {Me.GroupSevenLabelTwo, Me.ExtraLabel2Key63, Me.ExtraLabel2Start63},
            New Control() {Me.GroupSevenLabelFour, Me.ExtraLabel3Start40},
            New Control() {Me.GroupSevenLabelSeven, Me.ExtraLabel3Start63},
            New Control() {Me.GroupSevenLabelEight},
            New Control() {Me.GroupSevenLabelNine},
            New Control() {Me.GroupSevenTextBoxTen, Me.ExtraTextBox, Me.F7_EX1_00S},
            New Control() {Me.GroupSevenLabelEleven},
            New Control() {Me.GroupSevenLabelTwelve},
            New Control() {Me.GroupSevenLabelFifteen},
            New Control() {Me.GroupSevenLabelSixteen},
            New Control() {Me.GroupSevenLabelSeventeen},
            New Control() {Me.GroupSevenLabelEighteen},
            New Control() {Me.Section7Label19},
            New Control() {Me.Section7Label20},
            New Control() {Me.GroupSevenTextBoxTwentyOne},
            New Control() {Me.Section7Label22},
            New Control() {Me.Section7Label23},
            New Control() {Me.Section7Label26}})
        'Cell5_11B/C の Enter/Leave とラベルのクリックが名前で探す相方のラベル
        For Each txt As UserControl.myTextBox In New UserControl.myTextBox() {Me.Cell5_11B, Me.Cell5_11C}
            Dim partner As New UserControl.myLabel() With {.Name = txt.Name & TextTransformer.TransformAndIntern("\ŀɆ")}
            partner.SetBounds(txt.Left, txt.Bottom, txt.Width, 4)
            AddHandler partner.Click, AddressOf HandleLabelClick
            Me.SectionTab5.Controls.Add(partner)
        Next
        Me.tabTab1 = New UserControl.myTabControl() With {.Name = "tabTab1"}
        Me.tabTab1.TabPages.AddRange(New TabPage() {Me.Section1Page, Me.SectionTab2, Me.SectionTab3, Me.SectionTab4, Me.SectionTab5, Me.SectionTab6, Me.SectionTab7})
        Me.lblTitle = New UserControl.myLabel() With {.Name = "lblTitle"}
        Me.HDR_MSG = New UserControl.myLabel() With {.Name = "HDR_MSG"}
        Me.lblLink1 = New LinkLabel() With {.Name = "lblLink1"}
        Me.btnExport = New UserControl.myButton() With {.Name = "btnExport", .Text = "出力(F6)"}
        Me.btnPreview = New UserControl.myButton() With {.Name = "btnPreview", .Text = "プレビュー(F7)"}
        Me.btnPrint = New UserControl.myButton() With {.Name = "btnPrint", .Text = "印刷(F8)"}
        Me.btnOK = New UserControl.myButton() With {.Name = "btnOK", .Text = "実行(F10)"}
        Me.btnCancel = New UserControl.myButton() With {.Name = "btnCancel", .Text = "閉じる(F12)"}
        MainForm.PlaceFrame(Me, Me.lblTitle, Me.HDR_MSG, Me.tabTab1, Me.lblLink1, New Control() {Me.btnExport, Me.btnPreview, Me.btnPrint, Me.btnOK, Me.btnCancel})
        Me.Name = "MainForm2"
    End Sub

#End Region

End Class
