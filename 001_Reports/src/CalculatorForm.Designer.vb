Partial Class CalculatorForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btn0 As UserControl.myButton
    Friend WithEvents btnDiv As UserControl.myButton
    Friend WithEvents btnMul As UserControl.myButton
    Friend WithEvents btnSub As UserControl.myButton
    Friend WithEvents btnAdd As UserControl.myButton
    Friend WithEvents btnDot As UserControl.myButton
    Friend WithEvents btnEqu As UserControl.myButton
    Friend WithEvents btnMR As UserControl.myButton
    Friend WithEvents btnMC As UserControl.myButton
    Friend WithEvents btnMA As UserControl.myButton
    Friend WithEvents btnMS As UserControl.myButton
    Friend WithEvents btnBS As UserControl.myButton
    Friend WithEvents btnTI As UserControl.myButton
    Friend WithEvents btnTO As UserControl.myButton
    Friend WithEvents btnPer As UserControl.myButton
    Friend WithEvents btnSgn As UserControl.myButton
    Friend WithEvents btn1 As UserControl.myButton
    Friend WithEvents btn2 As UserControl.myButton
    Friend WithEvents btn3 As UserControl.myButton
    Friend WithEvents btn4 As UserControl.myButton
    Friend WithEvents btn5 As UserControl.myButton
    Friend WithEvents btn6 As UserControl.myButton
    Friend WithEvents btn7 As UserControl.myButton
    Friend WithEvents btn8 As UserControl.myButton
    Friend WithEvents btn9 As UserControl.myButton
    Friend WithEvents lblOpe As UserControl.myLabel
    Friend WithEvents Label9 As UserControl.myLabel
    Friend WithEvents Label10 As UserControl.myLabel
    Friend WithEvents Label11 As UserControl.myLabel
    Friend WithEvents Label12 As UserControl.myLabel
    Friend WithEvents Label13 As UserControl.myLabel
    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents Label1 As UserControl.myLabel
    Friend WithEvents lblDispOpe As UserControl.myLabel
    Friend WithEvents lblDispMem As UserControl.myLabel
    Friend WithEvents Label2 As UserControl.myLabel
    Friend WithEvents lblMem As UserControl.myLabel
    Friend WithEvents lblDisplay As UserControl.myLabel
    Friend WithEvents Label4 As UserControl.myLabel
    Friend WithEvents btnAC As UserControl.myButton
    Friend WithEvents btnC As UserControl.myButton
    Friend WithEvents Label7 As UserControl.myLabel
    Friend WithEvents lbnVal1 As UserControl.myLabel
    Friend WithEvents lblVal2 As UserControl.myLabel
    Friend WithEvents lblOpeS As UserControl.myLabel
    Friend WithEvents lblValS As UserControl.myLabel
    Friend WithEvents lblRes As UserControl.myLabel
    Friend WithEvents lblDispTax As UserControl.myLabel
    Friend WithEvents btnEnd As UserControl.myButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn1 = New UserControl.myButton
        Me.btn2 = New UserControl.myButton
        Me.btn3 = New UserControl.myButton
        Me.btn4 = New UserControl.myButton
        Me.btn5 = New UserControl.myButton
        Me.btn6 = New UserControl.myButton
        Me.btn7 = New UserControl.myButton
        Me.btn8 = New UserControl.myButton
        Me.btn9 = New UserControl.myButton
        Me.btn0 = New UserControl.myButton
        Me.btnDiv = New UserControl.myButton
        Me.btnMul = New UserControl.myButton
        Me.btnSub = New UserControl.myButton
        Me.btnAdd = New UserControl.myButton
        Me.btnDot = New UserControl.myButton
        Me.btnEqu = New UserControl.myButton
        Me.btnAC = New UserControl.myButton
        Me.btnC = New UserControl.myButton
        Me.btnMR = New UserControl.myButton
        Me.btnMC = New UserControl.myButton
        Me.btnMA = New UserControl.myButton
        Me.btnMS = New UserControl.myButton
        Me.btnEnd = New UserControl.myButton
        Me.btnBS = New UserControl.myButton
        Me.btnTI = New UserControl.myButton
        Me.btnTO = New UserControl.myButton
        Me.btnPer = New UserControl.myButton
        Me.btnSgn = New UserControl.myButton
        Me.lblDisplay = New UserControl.myLabel
        Me.lblDispOpe = New UserControl.myLabel
        Me.lbnVal1 = New UserControl.myLabel
        Me.lblOpe = New UserControl.myLabel
        Me.lblVal2 = New UserControl.myLabel
        Me.lblOpeS = New UserControl.myLabel
        Me.lblValS = New UserControl.myLabel
        Me.Label9 = New UserControl.myLabel
        Me.Label10 = New UserControl.myLabel
        Me.Label11 = New UserControl.myLabel
        Me.Label12 = New UserControl.myLabel
        Me.Label13 = New UserControl.myLabel
        Me.btnCancel = New UserControl.myButton
        Me.Label1 = New UserControl.myLabel
        Me.lblDispMem = New UserControl.myLabel
        Me.Label2 = New UserControl.myLabel
        Me.lblMem = New UserControl.myLabel
        Me.Label4 = New UserControl.myLabel
        Me.lblDispTax = New UserControl.myLabel
        Me.Label7 = New UserControl.myLabel
        Me.lblRes = New UserControl.myLabel
        Me.SuspendLayout()
        '
        'btn1
        '
        Me.btn1.BackColor = System.Drawing.Color.White
        Me.btn1.CatchEnter = True
        Me.btn1.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn1.Font = New System.Drawing.Font(msGetString(1745), 19.0!)
        Me.btn1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btn1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn1.Location = New System.Drawing.Point(46, 204)
        Me.btn1.Name = TextTransformer.TransformAndIntern("fŷɬ̰")
        Me.btn1.Size = New System.Drawing.Size(34, 34)
        Me.btn1.TabIndex = 23
        Me.btn1.TabStop = False
        Me.btn1.Text = TextTransformer.TransformAndIntern("0")
        '
        'btn2
        '
        Me.btn2.BackColor = System.Drawing.Color.White
        Me.btn2.CatchEnter = True
        Me.btn2.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn2.Font = New System.Drawing.Font(msGetString(1745), 19.0!)
        Me.btn2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btn2.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn2.Location = New System.Drawing.Point(81, 204)
        Me.btn2.Name = TextTransformer.TransformAndIntern("fŷɬ̳")
        Me.btn2.Size = New System.Drawing.Size(34, 34)
        Me.btn2.TabIndex = 24
        Me.btn2.TabStop = False
        Me.btn2.Text = TextTransformer.TransformAndIntern("3")
        '
        'btn3
        '
        Me.btn3.BackColor = System.Drawing.Color.White
        Me.btn3.CatchEnter = True
        Me.btn3.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btn3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn3.Font = New System.Drawing.Font(msGetString(1745), 19.0!)
        Me.btn3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btn3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn3.Location = New System.Drawing.Point(116, 204)
        Me.btn3.Name = TextTransformer.TransformAndIntern("fŷɬ̲")
        Me.btn3.Size = New System.Drawing.Size(34, 34)
        Me.btn3.TabIndex = 25
        Me.btn3.TabStop = False
        Me.btn3.Text = TextTransformer.TransformAndIntern("2")
        '
        'btn4
        '
        Me.btn4.BackColor = System.Drawing.Color.White
        Me.btn4.CatchEnter = True
        Me.btn4.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btn4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn4.Font = New System.Drawing.Font(msGetString(1745), 19.0!)
        Me.btn4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btn4.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn4.Location = New System.Drawing.Point(46, 169)
        Me.btn4.Name = TextTransformer.TransformAndIntern("fŷɬ̵")
        Me.btn4.Size = New System.Drawing.Size(34, 34)
        Me.btn4.TabIndex = 17
        Me.btn4.TabStop = False
        Me.btn4.Text = TextTransformer.TransformAndIntern("5")
        '
        'btn5
        '
        Me.btn5.BackColor = System.Drawing.Color.White
        Me.btn5.CatchEnter = True
        Me.btn5.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btn5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn5.Font = New System.Drawing.Font(msGetString(1745), 19.0!)
        Me.btn5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btn5.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn5.Location = New System.Drawing.Point(81, 169)
        Me.btn5.Name = TextTransformer.TransformAndIntern("fŷɬ̴")
        Me.btn5.Size = New System.Drawing.Size(34, 34)
        Me.btn5.TabIndex = 18
        Me.btn5.TabStop = False
        Me.btn5.Text = TextTransformer.TransformAndIntern("4")
        '
        'btn6
        '
        Me.btn6.BackColor = System.Drawing.Color.White
        Me.btn6.CatchEnter = True
        Me.btn6.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btn6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn6.Font = New System.Drawing.Font(msGetString(1745), 19.0!)
        Me.btn6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btn6.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn6.Location = New System.Drawing.Point(116, 169)
        Me.btn6.Name = TextTransformer.TransformAndIntern("fŷɬ̷")
        Me.btn6.Size = New System.Drawing.Size(34, 34)
        Me.btn6.TabIndex = 19
        Me.btn6.TabStop = False
        Me.btn6.Text = TextTransformer.TransformAndIntern("7")
        '
        'btn7
        '
        Me.btn7.BackColor = System.Drawing.Color.White
        Me.btn7.CatchEnter = True
        Me.btn7.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btn7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn7.Font = New System.Drawing.Font(msGetString(1745), 19.0!)
        Me.btn7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btn7.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn7.Location = New System.Drawing.Point(46, 134)
        Me.btn7.Name = TextTransformer.TransformAndIntern("fŷɬ̶")
        Me.btn7.Size = New System.Drawing.Size(34, 34)
        Me.btn7.TabIndex = 11
        Me.btn7.TabStop = False
        Me.btn7.Text = TextTransformer.TransformAndIntern("6")
        '
        'btn8
        '
        Me.btn8.BackColor = System.Drawing.Color.White
        Me.btn8.CatchEnter = True
        Me.btn8.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btn8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn8.Font = New System.Drawing.Font(msGetString(1745), 19.0!)
        Me.btn8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btn8.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn8.Location = New System.Drawing.Point(81, 134)
        Me.btn8.Name = TextTransformer.TransformAndIntern("fŷɬ̹")
        Me.btn8.Size = New System.Drawing.Size(34, 34)
        Me.btn8.TabIndex = 12
        Me.btn8.TabStop = False
        Me.btn8.Text = TextTransformer.TransformAndIntern("9")
        '
        'btn9
        '
        Me.btn9.BackColor = System.Drawing.Color.White
        Me.btn9.CatchEnter = True
        Me.btn9.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btn9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn9.Font = New System.Drawing.Font(msGetString(1745), 19.0!)
        Me.btn9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btn9.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn9.Location = New System.Drawing.Point(116, 134)
        Me.btn9.Name = TextTransformer.TransformAndIntern("fŷɬ̸")
        Me.btn9.Size = New System.Drawing.Size(34, 34)
        Me.btn9.TabIndex = 13
        Me.btn9.TabStop = False
        Me.btn9.Text = TextTransformer.TransformAndIntern("8")
        '
        'btn0
        '
        Me.btn0.BackColor = System.Drawing.Color.White
        Me.btn0.CatchEnter = True
        Me.btn0.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btn0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn0.Font = New System.Drawing.Font(msGetString(1745), 19.0!)
        Me.btn0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btn0.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn0.Location = New System.Drawing.Point(46, 239)
        Me.btn0.Name = TextTransformer.TransformAndIntern("fŷɬ̱")
        Me.btn0.Size = New System.Drawing.Size(34, 34)
        Me.btn0.TabIndex = 29
        Me.btn0.TabStop = False
        Me.btn0.Text = TextTransformer.TransformAndIntern("1")
        '
        'btnDiv
        '
        Me.btnDiv.BackColor = System.Drawing.Color.White
        Me.btnDiv.CatchEnter = True
        Me.btnDiv.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btnDiv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDiv.Font = New System.Drawing.Font(msGetString(1745), 19.0!)
        Me.btnDiv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btnDiv.Location = New System.Drawing.Point(151, 134)
        Me.btnDiv.Name = msGetString(1680)
        Me.btnDiv.Size = New System.Drawing.Size(34, 34)
        Me.btnDiv.TabIndex = 14
        Me.btnDiv.TabStop = False
        Me.btnDiv.Text = TextTransformer.TransformAndIntern("ö")
        '
        'btnMul
        '
        Me.btnMul.BackColor = System.Drawing.Color.White
        Me.btnMul.CatchEnter = True
        Me.btnMul.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btnMul.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMul.Font = New System.Drawing.Font(msGetString(1745), 19.0!)
        Me.btnMul.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btnMul.Location = New System.Drawing.Point(151, 169)
        Me.btnMul.Name = msGetString(1680)
        Me.btnMul.Size = New System.Drawing.Size(34, 34)
        Me.btnMul.TabIndex = 20
        Me.btnMul.TabStop = False
        Me.btnMul.Text = TextTransformer.TransformAndIntern("Ö")
        '
        'btnSub
        '
        Me.btnSub.BackColor = System.Drawing.Color.White
        Me.btnSub.CatchEnter = True
        Me.btnSub.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btnSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSub.Font = New System.Drawing.Font(msGetString(1745), 19.0!)
        Me.btnSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btnSub.Location = New System.Drawing.Point(151, 204)
        Me.btnSub.Name = msGetString(1680, , 11)
        Me.btnSub.Size = New System.Drawing.Size(34, 34)
        Me.btnSub.TabIndex = 26
        Me.btnSub.TabStop = False
        Me.btnSub.Text = TextTransformer.TransformAndIntern("，")
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.White
        Me.btnAdd.CatchEnter = True
        Me.btnAdd.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Font = New System.Drawing.Font(msGetString(1745), 19.0!)
        Me.btnAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btnAdd.Location = New System.Drawing.Point(151, 239)
        Me.btnAdd.Name = msGetString(1680, , 12)
        Me.btnAdd.Size = New System.Drawing.Size(34, 34)
        Me.btnAdd.TabIndex = 31
        Me.btnAdd.TabStop = False
        Me.btnAdd.Text = TextTransformer.TransformAndIntern("＊")
        '
        'btnDot
        '
        Me.btnDot.BackColor = System.Drawing.Color.White
        Me.btnDot.CatchEnter = True
        Me.btnDot.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btnDot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDot.Font = New System.Drawing.Font(msGetString(1745), 29.0!)
        Me.btnDot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btnDot.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDot.Location = New System.Drawing.Point(116, 239)
        Me.btnDot.Name = msGetString(1680, , 13)
        Me.btnDot.Size = New System.Drawing.Size(34, 34)
        Me.btnDot.TabIndex = 30
        Me.btnDot.TabStop = False
        Me.btnDot.Text = TextTransformer.TransformAndIntern("/")
        '
        'btnEqu
        '
        Me.btnEqu.BackColor = System.Drawing.Color.White
        Me.btnEqu.CatchEnter = True
        Me.btnEqu.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btnEqu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEqu.Font = New System.Drawing.Font(msGetString(1745), 19.0!)
        Me.btnEqu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btnEqu.Location = New System.Drawing.Point(186, 204)
        Me.btnEqu.Name = msGetString(1680, , 14)
        Me.btnEqu.Size = New System.Drawing.Size(34, 69)
        Me.btnEqu.TabIndex = 27
        Me.btnEqu.TabStop = False
        Me.btnEqu.Text = TextTransformer.TransformAndIntern("＜")
        '
        'btnAC
        '
        Me.btnAC.BackColor = System.Drawing.Color.White
        Me.btnAC.CatchEnter = True
        Me.btnAC.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btnAC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAC.Font = New System.Drawing.Font(msGetString(1745), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btnAC.Location = New System.Drawing.Point(186, 85)
        Me.btnAC.Name = TextTransformer.TransformAndIntern("gŰɭ̓т")
        Me.btnAC.Size = New System.Drawing.Size(34, 48)
        Me.btnAC.TabIndex = 9
        Me.btnAC.TabStop = False
        Me.btnAC.Text = TextTransformer.TransformAndIntern("Cł")
        '
        'btnC
        '
        Me.btnC.BackColor = System.Drawing.Color.White
        Me.btnC.CatchEnter = True
        Me.btnC.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btnC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnC.Font = New System.Drawing.Font(msGetString(1745), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btnC.Location = New System.Drawing.Point(186, 134)
        Me.btnC.Name = TextTransformer.TransformAndIntern("fŷɬ͂")
        Me.btnC.Size = New System.Drawing.Size(34, 34)
        Me.btnC.TabIndex = 15
        Me.btnC.TabStop = False
        Me.btnC.Text = TextTransformer.TransformAndIntern("B")
        Me.btnC.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnMR
        '
        Me.btnMR.BackColor = System.Drawing.Color.White
        Me.btnMR.CatchEnter = True
        Me.btnMR.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btnMR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMR.Font = New System.Drawing.Font(msGetString(1745), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btnMR.Location = New System.Drawing.Point(11, 169)
        Me.btnMR.Name = TextTransformer.TransformAndIntern("gŰɭ" & ChrW(&H34F) & "ѓ")
        Me.btnMR.Size = New System.Drawing.Size(34, 34)
        Me.btnMR.TabIndex = 16
        Me.btnMR.TabStop = False
        Me.btnMR.Text = TextTransformer.TransformAndIntern("Oœ")
        Me.btnMR.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnMC
        '
        Me.btnMC.BackColor = System.Drawing.Color.White
        Me.btnMC.CatchEnter = True
        Me.btnMC.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btnMC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMC.Font = New System.Drawing.Font(msGetString(1745), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btnMC.Location = New System.Drawing.Point(11, 134)
        Me.btnMC.Name = TextTransformer.TransformAndIntern("gŰɭ" & ChrW(&H34F) & "т")
        Me.btnMC.Size = New System.Drawing.Size(34, 34)
        Me.btnMC.TabIndex = 10
        Me.btnMC.TabStop = False
        Me.btnMC.Text = TextTransformer.TransformAndIntern("Oł")
        Me.btnMC.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnMA
        '
        Me.btnMA.BackColor = System.Drawing.Color.White
        Me.btnMA.CatchEnter = True
        Me.btnMA.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btnMA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMA.Font = New System.Drawing.Font(msGetString(1745), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btnMA.Location = New System.Drawing.Point(11, 239)
        Me.btnMA.Name = TextTransformer.TransformAndIntern("gŰɭ" & ChrW(&H34F) & "р")
        Me.btnMA.Size = New System.Drawing.Size(34, 34)
        Me.btnMA.TabIndex = 28
        Me.btnMA.TabStop = False
        Me.btnMA.Text = TextTransformer.TransformAndIntern("OĪ")
        Me.btnMA.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnMS
        '
        Me.btnMS.BackColor = System.Drawing.Color.White
        Me.btnMS.CatchEnter = True
        Me.btnMS.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btnMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMS.Font = New System.Drawing.Font(msGetString(1745), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btnMS.Location = New System.Drawing.Point(11, 204)
        Me.btnMS.Name = TextTransformer.TransformAndIntern("gŰɭ" & ChrW(&H34F) & "ђ")
        Me.btnMS.Size = New System.Drawing.Size(34, 34)
        Me.btnMS.TabIndex = 22
        Me.btnMS.TabStop = False
        Me.btnMS.Text = TextTransformer.TransformAndIntern("OĬ")
        Me.btnMS.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnEnd
        '
        Me.btnEnd.CatchEnter = True
        Me.btnEnd.ColorType = UserControl.myButton.GEnm_btnColorType.CA
        Me.btnEnd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEnd.Font = New System.Drawing.Font(msGetString(1745), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEnd.ForeColor = System.Drawing.Color.Black
        Me.btnEnd.Location = New System.Drawing.Point(11, 284)
        Me.btnEnd.Name = msGetString(1747, , 23)
        Me.btnEnd.Size = New System.Drawing.Size(99, 28)
        Me.btnEnd.TabIndex = 32
        Me.btnEnd.Text = TextTransformer.TransformAndIntern("MŊ")
        '
        'btnBS
        '
        Me.btnBS.BackColor = System.Drawing.Color.White
        Me.btnBS.CatchEnter = True
        Me.btnBS.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btnBS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBS.Font = New System.Drawing.Font(msGetString(1745), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btnBS.Location = New System.Drawing.Point(186, 169)
        Me.btnBS.Name = TextTransformer.TransformAndIntern("gŰɭ̀ђ")
        Me.btnBS.Size = New System.Drawing.Size(34, 34)
        Me.btnBS.TabIndex = 21
        Me.btnBS.TabStop = False
        Me.btnBS.Text = TextTransformer.TransformAndIntern("@Œ")
        Me.btnBS.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnTI
        '
        Me.btnTI.BackColor = System.Drawing.Color.White
        Me.btnTI.CatchEnter = True
        Me.btnTI.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btnTI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTI.Font = New System.Drawing.Font(msGetString(1745), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btnTI.Location = New System.Drawing.Point(116, 85)
        Me.btnTI.Name = TextTransformer.TransformAndIntern("gŰɭ͖ш")
        Me.btnTI.Size = New System.Drawing.Size(34, 48)
        Me.btnTI.TabIndex = 7
        Me.btnTI.TabStop = False
        Me.btnTI.Text = TextTransformer.TransformAndIntern("稌躽")
        Me.btnTI.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTI.Visible = False
        '
        'btnTO
        '
        Me.btnTO.BackColor = System.Drawing.Color.White
        Me.btnTO.CatchEnter = True
        Me.btnTO.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btnTO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTO.Font = New System.Drawing.Font(msGetString(1745), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btnTO.Location = New System.Drawing.Point(81, 85)
        Me.btnTO.Name = TextTransformer.TransformAndIntern("gŰɭ͖ю")
        Me.btnTO.Size = New System.Drawing.Size(34, 48)
        Me.btnTO.TabIndex = 6
        Me.btnTO.TabStop = False
        Me.btnTO.Text = TextTransformer.TransformAndIntern("稌掝")
        Me.btnTO.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTO.Visible = False
        '
        'btnPer
        '
        Me.btnPer.BackColor = System.Drawing.Color.White
        Me.btnPer.CatchEnter = True
        Me.btnPer.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btnPer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPer.Font = New System.Drawing.Font(msGetString(1745), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btnPer.Location = New System.Drawing.Point(151, 85)
        Me.btnPer.Name = msGetString(1680, , 15)
        Me.btnPer.Size = New System.Drawing.Size(34, 48)
        Me.btnPer.TabIndex = 8
        Me.btnPer.TabStop = False
        Me.btnPer.Text = TextTransformer.TransformAndIntern("＄")
        '
        'btnSgn
        '
        Me.btnSgn.BackColor = System.Drawing.Color.White
        Me.btnSgn.CatchEnter = True
        Me.btnSgn.ColorType = UserControl.myButton.GEnm_btnColorType.CO
        Me.btnSgn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSgn.Font = New System.Drawing.Font(msGetString(1745), 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnSgn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.btnSgn.Location = New System.Drawing.Point(46, 85)
        Me.btnSgn.Name = msGetString(1680, , 16)
        Me.btnSgn.Size = New System.Drawing.Size(34, 48)
        Me.btnSgn.TabIndex = 5
        Me.btnSgn.TabStop = False
        Me.btnSgn.Text = TextTransformer.TransformAndIntern("°")
        '
        'lblDisplay
        '
        Me.lblDisplay.BackColor = System.Drawing.Color.White
        Me.lblDisplay.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDisplay.FormatD = msGetString(1680, , 17)
        Me.lblDisplay.Font = New System.Drawing.Font(msGetString(1745), 21.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDisplay.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblDisplay.Location = New System.Drawing.Point(11, 44)
        Me.lblDisplay.Name = msGetString(1680, , 18)
        Me.lblDisplay.FormatN = msGetString(1680, , 19)
        Me.lblDisplay.Size = New System.Drawing.Size(209, 35)
        Me.lblDisplay.TabIndex = 1
        Me.lblDisplay.Text = msGetString(1680, , 20)
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblDispOpe
        '
        Me.lblDispOpe.BackColor = System.Drawing.Color.White
        Me.lblDispOpe.FormatD = msGetString(1680, , 21)
        Me.lblDispOpe.Font = New System.Drawing.Font(msGetString(1745), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDispOpe.Location = New System.Drawing.Point(15, 48)
        Me.lblDispOpe.Name = msGetString(1680, , 22)
        Me.lblDispOpe.FormatN = msGetString(1680, , 23)
        Me.lblDispOpe.Size = New System.Drawing.Size(10, 12)
        Me.lblDispOpe.TabIndex = 2
        Me.lblDispOpe.Text = TextTransformer.TransformAndIntern("Ö")
        Me.lblDispOpe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbnVal1
        '
        Me.lbnVal1.BackColor = System.Drawing.Color.White
        Me.lbnVal1.FormatD = msGetString(1680, , 22)
        Me.lbnVal1.Font = New System.Drawing.Font(msGetString(1745), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbnVal1.Location = New System.Drawing.Point(59, 384)
        Me.lbnVal1.Name = msGetString(1680, , 24)
        Me.lbnVal1.FormatN = msGetString(1680, , 25)
        Me.lbnVal1.Size = New System.Drawing.Size(56, 23)
        Me.lbnVal1.TabIndex = 37
        Me.lbnVal1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbnVal1.UseExBorder = True
        '
        'lblOpe
        '
        Me.lblOpe.BackColor = System.Drawing.Color.White
        Me.lblOpe.FormatD = msGetString(1680, , 23)
        Me.lblOpe.Font = New System.Drawing.Font(msGetString(1745), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOpe.Location = New System.Drawing.Point(114, 384)
        Me.lblOpe.Name = msGetString(1680, , 26)
        Me.lblOpe.FormatN = msGetString(1680, , 27)
        Me.lblOpe.Size = New System.Drawing.Size(56, 23)
        Me.lblOpe.TabIndex = 38
        Me.lblOpe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblOpe.UseExBorder = True
        '
        'lblVal2
        '
        Me.lblVal2.BackColor = System.Drawing.Color.White
        Me.lblVal2.FormatD = msGetString(1680, , 24)
        Me.lblVal2.Font = New System.Drawing.Font(msGetString(1745), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVal2.Location = New System.Drawing.Point(169, 384)
        Me.lblVal2.Name = msGetString(1680, , 28)
        Me.lblVal2.FormatN = msGetString(1680, , 29)
        Me.lblVal2.Size = New System.Drawing.Size(56, 23)
        Me.lblVal2.TabIndex = 39
        Me.lblVal2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblVal2.UseExBorder = True
        '
        'lblOpeS
        '
        Me.lblOpeS.BackColor = System.Drawing.Color.White
        Me.lblOpeS.FormatD = msGetString(1680, , 25)
        Me.lblOpeS.Font = New System.Drawing.Font(msGetString(1745), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOpeS.Location = New System.Drawing.Point(114, 406)
        Me.lblOpeS.Name = msGetString(1680, , 30)
        Me.lblOpeS.FormatN = msGetString(1680, , 31)
        Me.lblOpeS.Size = New System.Drawing.Size(56, 23)
        Me.lblOpeS.TabIndex = 41
        Me.lblOpeS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblOpeS.UseExBorder = True
        '
        'lblValS
        '
        Me.lblValS.BackColor = System.Drawing.Color.White
        Me.lblValS.FormatD = msGetString(1680, , 26)
        Me.lblValS.Font = New System.Drawing.Font(msGetString(1745), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValS.Location = New System.Drawing.Point(169, 406)
        Me.lblValS.Name = msGetString(1680, , 32)
        Me.lblValS.FormatN = msGetString(1680, , 33)
        Me.lblValS.Size = New System.Drawing.Size(56, 23)
        Me.lblValS.TabIndex = 42
        Me.lblValS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblValS.UseExBorder = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label9.FormatD = msGetString(1680, , 27)
        Me.Label9.Font = New System.Drawing.Font(msGetString(1745), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(59, 362)
        Me.Label9.Name = msGetString(1680, , 34)
        Me.Label9.FormatN = msGetString(1680, , 35)
        Me.Label9.Size = New System.Drawing.Size(56, 23)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = TextTransformer.TransformAndIntern("RŢɮ̰")
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label9.UseExBorder = True
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label10.FormatD = msGetString(1680, , 28)
        Me.Label10.Font = New System.Drawing.Font(msGetString(1745), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(114, 362)
        Me.Label10.Name = msGetString(1680, , 36)
        Me.Label10.FormatN = msGetString(1680, , 37)
        Me.Label10.Size = New System.Drawing.Size(56, 23)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = TextTransformer.TransformAndIntern("LŲɤ")
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label10.UseExBorder = True
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label11.FormatD = msGetString(1680, , 29)
        Me.Label11.Font = New System.Drawing.Font(msGetString(1745), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(169, 362)
        Me.Label11.Name = msGetString(1680, , 38)
        Me.Label11.FormatN = msGetString(1680, , 39)
        Me.Label11.Size = New System.Drawing.Size(56, 23)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = TextTransformer.TransformAndIntern("RŢɮ̳")
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label11.UseExBorder = True
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label12.FormatD = msGetString(1680, , 30)
        Me.Label12.Font = New System.Drawing.Font(msGetString(1745), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(4, 384)
        Me.Label12.Name = msGetString(1680, , 40)
        Me.Label12.FormatN = msGetString(1680, , 41)
        Me.Label12.Size = New System.Drawing.Size(56, 23)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = msGetString(1680, , 42)
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label12.UseExBorder = True
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label13.FormatD = msGetString(1680, , 31)
        Me.Label13.Font = New System.Drawing.Font(msGetString(1745), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 406)
        Me.Label13.Name = msGetString(1680, , 43)
        Me.Label13.FormatN = msGetString(1680, , 44)
        Me.Label13.Size = New System.Drawing.Size(56, 23)
        Me.Label13.TabIndex = 40
        Me.Label13.Text = TextTransformer.TransformAndIntern("WŢɴͤ")
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label13.UseExBorder = True
        '
        'btnCancel
        '
        Me.btnCancel.CatchEnter = True
        Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.CA
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font(msGetString(1745), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Location = New System.Drawing.Point(121, 284)
        Me.btnCancel.Name = msGetString(1680, , 45)
        Me.btnCancel.Size = New System.Drawing.Size(99, 28)
        Me.btnCancel.TabIndex = 33
        Me.btnCancel.Text = TextTransformer.TransformAndIntern("ｲ﹨ﶞﱼﮘ")
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label1.FormatD = msGetString(1680, , 32)
        Me.Label1.Font = New System.Drawing.Font(msGetString(1745), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 340)
        Me.Label1.Name = msGetString(1680, , 46)
        Me.Label1.FormatN = msGetString(1680, , 47)
        Me.Label1.Size = New System.Drawing.Size(220, 16)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = TextTransformer.TransformAndIntern("チ㇕㋇㎳擇崰")
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.UseExBorder = True
        '
        'lblDispMem
        '
        Me.lblDispMem.BackColor = System.Drawing.Color.White
        Me.lblDispMem.FormatD = msGetString(1680, , 33)
        Me.lblDispMem.Font = New System.Drawing.Font(msGetString(1745), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDispMem.Location = New System.Drawing.Point(15, 66)
        Me.lblDispMem.Name = msGetString(1680, , 48)
        Me.lblDispMem.FormatN = msGetString(1680, , 49)
        Me.lblDispMem.Size = New System.Drawing.Size(10, 12)
        Me.lblDispMem.TabIndex = 3
        Me.lblDispMem.Text = TextTransformer.TransformAndIntern("L")
        Me.lblDispMem.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label2.FormatD = msGetString(1680, , 34)
        Me.Label2.Font = New System.Drawing.Font(msGetString(1745), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(114, 439)
        Me.Label2.Name = msGetString(1680, , 50)
        Me.Label2.FormatN = msGetString(1680, , 51)
        Me.Label2.Size = New System.Drawing.Size(56, 23)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = TextTransformer.TransformAndIntern("Nŧɬ")
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.UseExBorder = True
        '
        'lblMem
        '
        Me.lblMem.BackColor = System.Drawing.Color.White
        Me.lblMem.FormatD = msGetString(1680, , 35)
        Me.lblMem.Font = New System.Drawing.Font(msGetString(1745), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMem.Location = New System.Drawing.Point(169, 439)
        Me.lblMem.Name = msGetString(1680, , 52)
        Me.lblMem.FormatN = msGetString(1680, , 53)
        Me.lblMem.Size = New System.Drawing.Size(56, 23)
        Me.lblMem.TabIndex = 44
        Me.lblMem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMem.UseExBorder = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.FormatD = msGetString(1680, , 36)
        Me.Label4.Font = New System.Drawing.Font(msGetString(1745), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(11, 4)
        Me.Label4.Name = msGetString(1680, , 54)
        Me.Label4.FormatN = msGetString(1680, , 55)
        Me.Label4.Size = New System.Drawing.Size(210, 35)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = msGetString(1680, , 56)
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label4.UseExBorder = True
        '
        'lblDispTax
        '
        Me.lblDispTax.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDispTax.FormatD = msGetString(1680, , 37)
        Me.lblDispTax.Font = New System.Drawing.Font(msGetString(1745), 10.5!, System.Drawing.FontStyle.Bold)
        Me.lblDispTax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.lblDispTax.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDispTax.Location = New System.Drawing.Point(9, 87)
        Me.lblDispTax.Name = msGetString(1680, , 57)
        Me.lblDispTax.FormatN = msGetString(1680, , 58)
        Me.lblDispTax.Size = New System.Drawing.Size(34, 14)
        Me.lblDispTax.TabIndex = 4
        Me.lblDispTax.Text = TextTransformer.TransformAndIntern("稌掝")
        Me.lblDispTax.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label7.FormatD = msGetString(1680, , 38)
        Me.Label7.Font = New System.Drawing.Font(msGetString(1745), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 439)
        Me.Label7.Name = msGetString(1680, , 59)
        Me.Label7.FormatN = msGetString(1680, , 60)
        Me.Label7.Size = New System.Drawing.Size(56, 23)
        Me.Label7.TabIndex = 47
        Me.Label7.Text = msGetString(1680, , 61)
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label7.UseExBorder = True
        '
        'lblRes
        '
        Me.lblRes.BackColor = System.Drawing.Color.White
        Me.lblRes.FormatD = msGetString(1680, , 39)
        Me.lblRes.Font = New System.Drawing.Font(msGetString(1745), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRes.Location = New System.Drawing.Point(59, 439)
        Me.lblRes.Name = msGetString(1680, , 62)
        Me.lblRes.FormatN = msGetString(1680, , 63)
        Me.lblRes.Size = New System.Drawing.Size(56, 23)
        Me.lblRes.TabIndex = 48
        Me.lblRes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblRes.UseExBorder = True
        '
        'CalculatorForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(11, 21)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(229, 318)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblRes)
        Me.Controls.Add(Me.lblDispTax)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblMem)
        Me.Controls.Add(Me.lblDispMem)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblValS)
        Me.Controls.Add(Me.lblOpeS)
        Me.Controls.Add(Me.lblVal2)
        Me.Controls.Add(Me.lblOpe)
        Me.Controls.Add(Me.lbnVal1)
        Me.Controls.Add(Me.lblDispOpe)
        Me.Controls.Add(Me.btnSgn)
        Me.Controls.Add(Me.btnPer)
        Me.Controls.Add(Me.btnTO)
        Me.Controls.Add(Me.btnTI)
        Me.Controls.Add(Me.btnBS)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.btnMS)
        Me.Controls.Add(Me.btnMA)
        Me.Controls.Add(Me.btnMC)
        Me.Controls.Add(Me.btnMR)
        Me.Controls.Add(Me.btnC)
        Me.Controls.Add(Me.btnAC)
        Me.Controls.Add(Me.btnEqu)
        Me.Controls.Add(Me.btnDot)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnSub)
        Me.Controls.Add(Me.btnMul)
        Me.Controls.Add(Me.btnDiv)
        Me.Controls.Add(Me.btn0)
        Me.Controls.Add(Me.btn9)
        Me.Controls.Add(Me.btn8)
        Me.Controls.Add(Me.btn7)
        Me.Controls.Add(Me.btn6)
        Me.Controls.Add(Me.btn5)
        Me.Controls.Add(Me.btn4)
        Me.Controls.Add(Me.btn3)
        Me.Controls.Add(Me.btn2)
        Me.Controls.Add(Me.btn1)
        Me.Controls.Add(Me.lblDisplay)
        Me.Font = New System.Drawing.Font(msGetString(1745), 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = msGetString(1680, , 64)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = msGetString(1680, , 65)
        Me.ResumeLayout(False)

    End Sub
End Class
