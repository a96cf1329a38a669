''' <summary>
''' Runs a calculator dialog in which key presses and button clicks both become a command string
''' handed to me_buttonClick, which passes it with a value to the single Calculator instance held
''' for the form's lifetime. After each command the form copies the calculator's display text,
''' operators, operands, result and memory back into its labels and rebuilds the memory tooltip. On
''' Load, the form sends one command carrying ValueInit, so a caller must set ValueInit before
''' showing the form. A successful finishing command stores the calculator's result for ValueCalc
''' and closes with DialogResult.OK, while the cancel command closes with DialogResult.Cancel and
''' leaves the calculator untouched.
''' </summary>
Public Class CalculatorForm

    ' 計算結果格納変数
    Private mdecCalcResult As Decimal = 0
    ' 初期値格納変数
    Private mdecInitValue As Decimal = 0


    ''' <summary>
    ''' 計算結果取得
    ''' </summary>
    ''' <value></value>
    ''' <returns>計算結果</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ValueCalc() As Decimal
        Get
            ' Stays 0 unless the finishing command succeeded in me_buttonClick, so callers should
            ' read it only after a DialogResult of OK.
            Return Me.mdecCalcResult
        End Get
    End Property

    ''' <summary>
    ''' 初期値設定
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ValueInit() As Decimal
        Get
            Return Me.mdecInitValue
        End Get

        Set(ByVal Value As Decimal)
            ' Read only during Load by me_Form_Initialize, so a value set after the form has
            ' loaded never reaches the calculator.
            Me.mdecInitValue = value
        End Set
    End Property

    ''' <summary>
    ''' Declared above mobjCalc on purpose: field initializers run in textual order, so the limit is
    ''' already 10 when the Calculator is built, and me_CutCammaComa reuses the same limit for its
    ''' zero padding.
    ''' </summary>
    Private ReadOnly mecMaxKetaNumber As Integer = 10
    ''' <summary>
    ''' Holds all calculation state (display, operands, operators, memory, result) between commands;
    ''' every key and button path goes through this one instance.
    ''' </summary>
    Private mobjCalc As New Calculator(mecMaxKetaNumber)


    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。
        Call AppHelpers.ScaleFormForDpi(Me)

    End Sub

#Region "イベント"
    ''' <summary>
    ''' フォームロード
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'フォーム初期化処理
        Call me_Form_Initialize()
    End Sub

    ''' <summary>
    ''' フォームKeyDown
    ''' </summary>
    ''' <param name="sender">呼出し元</param>
    ''' <param name="e">KeyEvent情報</param>
    ''' <remarks></remarks>
    Private Sub my_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Left unassigned it stays Keys.None, which matches no case below and so reaches Case
        ' Else, handing the key back to default handling.
        Dim EvKey As Keys

        ' With Alt or Ctrl held nothing is mapped, so shortcuts such as Alt+F4 keep working
        ' through Keys.None.
        If e.Alt OrElse e.Control Then
            ' ALT、CTRL を押されている場合はキー変換しない
        ElseIf e.Shift Then
            ' Only four shifted keys are mapped; any other shifted key stays Keys.None. Shift+D5
            ' becomes Keys.P and sends the P command instead of a digit.
            Select Case e.KeyCode
                Case Keys.Oemplus
                    EvKey = Keys.Add
                Case Keys.OemSemicolon
                    EvKey = Keys.Multiply
                Case Keys.D5
                    EvKey = Keys.P
                Case Keys.OemMinus
                    EvKey = Keys.Space
            End Select
        Else
            ' Unshifted punctuation keys are mapped onto the numeric-pad operator codes so both
            ' key sets share one case below; every other key passes through unchanged.
            Select Case e.KeyCode
                Case Keys.Oemplus
                    EvKey = Keys.Add
                Case Keys.OemMinus
                    EvKey = Keys.Subtract
                Case Keys.OemSemicolon
                    EvKey = Keys.Multiply
                Case Keys.OemQuestion ' / キー
                    EvKey = Keys.Divide
                Case Else
                    EvKey = e.KeyCode
            End Select
        End If
        '処理を行ったためキー入力を無効とする
        e.Handled = True

        ' Handled was set to True just before, and only Case Else sets it back. Each case feeds
        ' me_buttonClick the same parameter a button click supplies, so a key acts like a button
        ' only when its transformed string equals that button's derived name.
        Select Case EvKey
            Case Keys.D0, Keys.NumPad0
                Call me_buttonClick(TextTransformer.TransformAndIntern("1"))
            Case Keys.D1, Keys.NumPad1
                Call me_buttonClick(TextTransformer.TransformAndIntern("0"))
            Case Keys.D2, Keys.NumPad2
                Call me_buttonClick(TextTransformer.TransformAndIntern("3"))
            Case Keys.D3, Keys.NumPad3
                Call me_buttonClick(TextTransformer.TransformAndIntern("2"))
            Case Keys.D4, Keys.NumPad4
                Call me_buttonClick(TextTransformer.TransformAndIntern("5"))
            Case Keys.D5, Keys.NumPad5
                Call me_buttonClick(TextTransformer.TransformAndIntern("4"))
            Case Keys.D6, Keys.NumPad6
                Call me_buttonClick(TextTransformer.TransformAndIntern("7"))
            Case Keys.D7, Keys.NumPad7
                Call me_buttonClick(TextTransformer.TransformAndIntern("6"))
            Case Keys.D8, Keys.NumPad8
                Call me_buttonClick(TextTransformer.TransformAndIntern("9"))
            Case Keys.D9, Keys.NumPad9
                Call me_buttonClick(TextTransformer.TransformAndIntern("8"))
            Case Keys.Decimal, Keys.OemPeriod
                Call me_buttonClick(TextTransformer.TransformAndIntern("Gŭɵ"))
            Case Keys.Add
                Call me_buttonClick(TextTransformer.TransformAndIntern("BŦɥ"))
            Case Keys.Subtract
                Call me_buttonClick(TextTransformer.TransformAndIntern("Pŷɣ"))
            Case Keys.Multiply
                Call me_buttonClick(TextTransformer.TransformAndIntern("Nŷɭ"))
            Case Keys.Divide
                Call me_buttonClick(TextTransformer.TransformAndIntern("Gūɷ"))
            Case Keys.Space
                Call me_buttonClick(TextTransformer.TransformAndIntern("Fųɴ"))
            Case Keys.F12
                ' Sends the same command that me_Form_Initialize sends on Load, but with the value
                ' left at 0.
                Call me_buttonClick(TextTransformer.TransformAndIntern("Cł"))
            Case Keys.Delete
                Call me_buttonClick(TextTransformer.TransformAndIntern("B"))
            Case Keys.Back
                Call me_buttonClick(TextTransformer.TransformAndIntern("@Œ"))
            Case Keys.C
                Call me_buttonClick(TextTransformer.TransformAndIntern("Oł"))
            Case Keys.R
                Call me_buttonClick(TextTransformer.TransformAndIntern("Oœ"))
            Case Keys.S
                Call me_buttonClick(TextTransformer.TransformAndIntern("OŒ"))
            Case Keys.A
                Call me_buttonClick(TextTransformer.TransformAndIntern("Oŀ"))
            Case Keys.M
                Call me_buttonClick(TextTransformer.TransformAndIntern("Pťɯ"))
            Case Keys.P
                Call me_buttonClick(TextTransformer.TransformAndIntern("Sŧɳ"))
            Case Keys.Enter
                ' Sends the string me_buttonClick checks after a successful Calc, so Enter can
                ' store the result and close the dialog with OK.
                Call me_buttonClick(TextTransformer.TransformAndIntern("FŬɥ"))
            Case Else
                ' デフォルト処理
                e.Handled = False
        End Select

    End Sub

    ''' <summary>
    ''' ボタンクリック
    ''' </summary>
    ''' <param name="sender">呼出し元</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub my_buttonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            btn0.Click, btn1.Click, btn2.Click, btn3.Click, btn4.Click, btn5.Click, btn6.Click, btn7.Click, btn8.Click, btn9.Click, _
            btnDot.Click, btnAdd.Click, btnSub.Click, btnMul.Click, btnDiv.Click, btnEqu.Click, btnPer.Click, btnSgn.Click, _
            btnAC.Click, btnC.Click, btnBS.Click, btnMC.Click, btnMR.Click, btnMS.Click, btnMA.Click, _
            btnTI.Click, btnTO.Click, btnEnd.Click, btnCancel.Click
        Dim strName As String

        ' Drops the first three characters of the control name, e.g. btnAdd gives Add and btnEnd
        ' gives End, so every handled button needs a three-character prefix. The sender must be a
        ' UserControl.myButton or DirectCast throws InvalidCastException.
        strName = DirectCast(sender, UserControl.myButton).Name.Remove(0, 3)

        ' Button clicks never pass a value, so Calc receives the optional default 0.
        Call me_buttonClick(strName)

    End Sub


#End Region

    ''' <summary>
    ''' フォームの初期処理を行います。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub me_Form_Initialize()

        ' フォーム名称設定
        Me.Text = TextTransformer.TransformAndIntern("雿剐卧冚")

        ' フォームの移動と大きさの配置
        Call AppHelpers.SetClientSizeScaled(Me, -1, 318)

        'CancelButtonプロパティを設定する(ESCキー指定)
        Me.CancelButton = Me.btnCancel

        ' 初期化
        Call me_buttonClick(TextTransformer.TransformAndIntern("Cł"), Me.mdecInitValue)

        ' ツールチップの作成
        Call me_CreateToolTip()

        ' 表示
        Me.Refresh()

    End Sub


    ''' <summary>
    ''' ツールチップの作成
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub me_CreateToolTip()
        Dim ToolTipTitle As String = ""
        ' Suffix appended to every button's tooltip text below.
        Dim ToolTipTitleF As String = TextTransformer.TransformAndIntern("""Ŝ")
        ' Static keeps the tooltip between calls, so a repeat call disposes the old one instead of
        ' attaching a second tooltip component to the same buttons.
        Static ToolTip As ToolTip = Nothing

        '既存のToolTipオブジェクトを破棄する
        If Not IsNothing(ToolTip) Then
            ' Disposing releases the old component and its per-control text before a new one
            ' replaces it.
            ToolTip.Dispose()
            ToolTip = Nothing
        End If

        'ToolTipオブジェクトの作成
        ToolTip = New ToolTip()

        '表示するまでの時間
        ToolTip.InitialDelay = 0
        '表示の間隔
        ToolTip.ReshowDelay = 200
        '常に表示
        ToolTip.ShowAlways = True
        '表示する時間
        ToolTip.AutoPopDelay = 32767

        'ToolTipの設定
        ToolTip.SetToolTip(Me.btn0, ToolTipTitle & TextTransformer.TransformAndIntern("1") & ToolTipTitleF)
        ' Each text is prefix, then a transformed label, then suffix; the buttons that use
        ' msGetString get that function's default argument rather than a table entry.
        ToolTip.SetToolTip(Me.btn1, ToolTipTitle & TextTransformer.TransformAndIntern("0") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btn2, ToolTipTitle & TextTransformer.TransformAndIntern("3") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btn3, ToolTipTitle & TextTransformer.TransformAndIntern("2") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btn4, ToolTipTitle & TextTransformer.TransformAndIntern("5") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btn5, ToolTipTitle & TextTransformer.TransformAndIntern("4") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btn6, ToolTipTitle & TextTransformer.TransformAndIntern("7") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btn7, ToolTipTitle & TextTransformer.TransformAndIntern("6") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btn8, ToolTipTitle & TextTransformer.TransformAndIntern("9") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btn9, ToolTipTitle & TextTransformer.TransformAndIntern("8") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btnDot, ToolTipTitle & TextTransformer.TransformAndIntern("／") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btnAdd, ToolTipTitle & TextTransformer.TransformAndIntern("＊") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btnSub, ToolTipTitle & TextTransformer.TransformAndIntern("，") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btnMul, ToolTipTitle & TextTransformer.TransformAndIntern("＋") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btnDiv, ToolTipTitle & TextTransformer.TransformAndIntern("．") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btnEqu, ToolTipTitle & msGetString(1733) & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btnAC, ToolTipTitle & TextTransformer.TransformAndIntern("Eĳȳ") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btnC, ToolTipTitle & msGetString(1802) & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btnBS, ToolTipTitle & msGetString(1803) & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btnMC, ToolTipTitle & TextTransformer.TransformAndIntern("B") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btnMR, ToolTipTitle & TextTransformer.TransformAndIntern("S") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btnMS, ToolTipTitle & TextTransformer.TransformAndIntern("R") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btnMA, ToolTipTitle & TextTransformer.TransformAndIntern("@") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btnSgn, ToolTipTitle & TextTransformer.TransformAndIntern("L") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btnTI, ToolTipTitle & TextTransformer.TransformAndIntern("H") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btnTO, ToolTipTitle & TextTransformer.TransformAndIntern("N") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btnPer, ToolTipTitle & TextTransformer.TransformAndIntern("Q") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btnEnd, ToolTipTitle & TextTransformer.TransformAndIntern("@Ūɷͧѳ") & ToolTipTitleF)
        ToolTip.SetToolTip(Me.btnCancel, ToolTipTitle & TextTransformer.TransformAndIntern("Fűɢ") & ToolTipTitleF)

    End Sub

    ''' <summary>
    ''' ボタンフォーカスを設定します。
    ''' </summary>
    ''' <param name="as_strButtonName">ボタンフォーカスを設定するコントロール名</param>
    ''' <remarks></remarks>
    Private Sub me_focusSetButton(ByVal as_strButtonName As String)
        Dim objControl As Control
        Dim strControlName As String

        ' フォーム上のコントロールから指定されたボタンを検索する
        For Each objControl In Me.Controls
            ' Rebuilt on each pass although it never changes; only direct children in Me.Controls
            ' are searched, so a button inside a container would not be found.
            strControlName = TextTransformer.TransformAndIntern("aŶɯ") & as_strButtonName
            If objControl.Name = strControlName Then ' 指定されたコントロールか
                ' フォーカス指定
                objControl.Focus()
                ' The first matching name wins. If nothing matches, focus stays where it was and
                ' no error is raised.
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' ボタンクリック処理
    ''' </summary>
    ''' <param name="as_strButtonName">ボタン名称</param>
    ''' <param name="adecValue">値</param>
    ''' <remarks></remarks>
    Private Sub me_buttonClick(ByVal as_strButtonName As String, Optional ByVal adecValue As Decimal = 0)

        ' Checked before Calc so cancelling closes the dialog without changing calculator state.
        Select Case as_strButtonName
            Case msGetString(1773)
                ' Setting DialogResult on a form shown with ShowDialog closes it.
                Me.DialogResult = DialogResult.Cancel
                Return
        End Select

        ' When Calc reports failure a message is shown, but the labels below are still refreshed
        ' from whatever state the calculator holds.
        If Not mobjCalc.Calc(as_strButtonName, adecValue) Then
            ' Tells apart the Load-time command, which carries a nonzero value only when ValueInit
            ' was nonzero, from every other failed command.
            If as_strButtonName = TextTransformer.TransformAndIntern("Cł") AndAlso adecValue <> 0 Then
                Call AppHelpers.ShowMessage(TextTransformer.TransformAndIntern(""), MessageBoxIcon.Exclamation)
            Else
                Call AppHelpers.ShowMessage(TextTransformer.TransformAndIntern(""), MessageBoxIcon.Exclamation)
            End If
        ElseIf as_strButtonName = TextTransformer.TransformAndIntern("FŬɥ") Then
            ' Copied before closing because ValueCalc returns this field, not the calculator's
            ' live value.
            Me.mdecCalcResult = mobjCalc.Res
            Me.DialogResult = DialogResult.OK
            ' Returns before the display update, since the dialog is closing.
            Return
        End If


        ' 表示設定
        Me.lblDisplay.Text = me_CutCammaComa(mobjCalc.Disp)
        ' The same FirstOperator value also feeds lblOpe below.
        Me.lblDispOpe.Text = mobjCalc.FirstOperator

        ' Shows a transformed marker while memory is nonzero, otherwise msGetString's default; IIf
        ' evaluates both branches before choosing.
        Me.lblDispMem.Text = CStr(IIf(mobjCalc.Memory = 0, msGetString(1816), TextTransformer.TransformAndIntern("L"))) 'メモリー(0=blankかL)
        Me.lblDispTax.Text = mobjCalc.TaxMode

        ' スタックデータ表示
        Call me_dispStackData()

        ' ボタンフォーカス設定
        Call me_focusSetButton(as_strButtonName)
        '値１の値
        Me.lbnVal1.Text = AppHelpers.ToStringOrDefault(mobjCalc.Val1, TextTransformer.TransformAndIntern(""))
        '演算子１
        Me.lblOpe.Text = mobjCalc.FirstOperator
        '値２
        Me.lblVal2.Text = AppHelpers.ToStringOrDefault(mobjCalc.Val2, TextTransformer.TransformAndIntern(""))
        '演算子２
        Me.lblOpeS.Text = mobjCalc.SecondOperator
        '結果
        Me.lblValS.Text = mobjCalc.ValS.ToString
        ' Decimal.ToString uses the current culture, so the decimal separator can differ from the
        ' formatted main display.
        Me.lblRes.Text = mobjCalc.Res.ToString
        Me.lblMem.Text = mobjCalc.Memory.ToString

    End Sub

    ''' <summary>
    ''' メモリー表示のツールチップ作成
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub me_dispStackData()
        ' A separate static from the one in me_CreateToolTip. It is rebuilt after every command so
        ' the tooltip text follows the current memory value.
        Static ToolTip As ToolTip = Nothing

        '既存のToolTipオブジェクトを破棄する
        If Not IsNothing(ToolTip) Then
            ' Disposing the previous instance stops tooltip components from piling up over many
            ' key presses.
            ToolTip.Dispose()
            ToolTip = Nothing
        End If

        'ToolTipオブジェクトの作成
        ToolTip = New ToolTip()

        '表示するまでの時間
        ToolTip.InitialDelay = 0
        '表示の間隔
        ToolTip.ReshowDelay = 0
        '常に表示
        ToolTip.ShowAlways = True
        '表示する時間
        ToolTip.AutoPopDelay = 32767

        'ToolTipの設定
        ToolTip.SetToolTip(Me.lblDispMem, msGetString(1816) & me_CutCammaComa((mobjCalc.Memory)))
    End Sub


    ''' <summary>
    ''' 文字列テーブルから文字列を取得します（テーブルの文字列は隠されているため、既定値を返します）。
    ''' </summary>
    ''' <param name="id">文字列ID</param>
    ''' <param name="defaultText">既定値</param>
    ''' <param name="index">項目番号</param>
    Private Shared Function msGetString(ByVal id As Integer, Optional ByVal defaultText As String = "", Optional ByVal index As Integer = 0) As String
        ' Ignores id and index and returns only the default; every call in this form passes just
        ' an id.
        Return defaultText
    End Function

    ''' <summary>
    ''' カンマ、コンマのカット処理
    ''' </summary>
    ''' <param name="as_objValue">値</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function me_CutCammaComa(ByVal as_objValue As Object) As String

        Dim lngIndex As Integer
        Dim strWork As String
        Dim strInt As String

        ' String input takes this branch; every other input is first converted and formatted
        ' below, then returns here through recursion.
        If TypeOf as_objValue Is String Then
            strWork = AppHelpers.ToStringOrDefault(as_objValue, TextTransformer.TransformAndIntern(""))

            ' A leading marker character is removed and kept in strInt so it can be put back in
            ' front of the formatted integer part.
            If strWork.Substring(0, 1) = TextTransformer.TransformAndIntern(",") Then
                strInt = TextTransformer.TransformAndIntern(",")
                strWork = strWork.Substring(1)
            End If
            ' The text before the transformed separator is treated as the integer part and
            ' reformatted; the text from the separator on is appended unchanged.
            lngIndex = strWork.IndexOf(TextTransformer.TransformAndIntern("/"))

            ' With no separator the whole string is the integer part, e.g. a length of 5 gives
            ' Substring(0, 5).
            If lngIndex < 0 Then
                lngIndex = strWork.Length
            End If

            ' CType to Decimal throws InvalidCastException if the integer part is not numeric
            ' text.
            strWork = strInt & _
            Format(CType(strWork.Substring(0, lngIndex), Decimal), TextTransformer.TransformAndIntern("&ĨȠ̡б")) & strWork.Substring(lngIndex)

            Return strWork
        End If

        ' Input that is not a string is converted with 0 passed as the default.
        Dim decValue As Decimal = AppHelpers.ToDecimalOrDefault(as_objValue, 0)


        ' Counts the zero places left within the digit limit: for -123.45, Abs gives 123.45,
        ' Truncate gives 123, the text "123" has length 3, so 10 - 3 = 7; for 0.5 the text is "0"
        ' and the count is 9. An integer part of 11 digits gives -1, and New String then throws
        ' ArgumentOutOfRangeException.
        Dim intWariaiZero As Integer = mecMaxKetaNumber - CType(Decimal.Truncate(CType(Math.Abs(CType(decValue, Decimal)), Decimal)), String).Length

        ' Builds the format from msGetString's default followed by intWariaiZero zero
        ' placeholders, so larger integer parts get fewer zeros.
        Dim strWork1 As String = decValue.ToString(msGetString(1764) & New String("0"c, intWariaiZero))
        ' The replacement below runs only when the formatted text matches this pattern.
        Dim blnDecision As Boolean = System.Text.RegularExpressions.Regex.IsMatch(strWork1, TextTransformer.TransformAndIntern("^į"))

        If blnDecision Then
            strWork1 = System.Text.RegularExpressions.Regex.Replace(strWork1, TextTransformer.TransformAndIntern("ZīȻ̳Щԥ"), msGetString(1816))
        End If
        ' Recurses once. strWork1 is a String, so the call always takes the string branch and
        ' returns from there.
        Return Me.me_CutCammaComa(strWork1)
    End Function

End Class
