<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DatePickerForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnD01 As UserControl.myButton
    Friend WithEvents lblSun As UserControl.myLabel
    Friend WithEvents grpMonth As System.Windows.Forms.GroupBox
    Friend WithEvents btnM03 As System.Windows.Forms.RadioButton
    Friend WithEvents btnM01 As System.Windows.Forms.RadioButton
    Friend WithEvents btnM12 As System.Windows.Forms.RadioButton
    Friend WithEvents btnM02 As System.Windows.Forms.RadioButton
    Friend WithEvents btnM05 As System.Windows.Forms.RadioButton
    Friend WithEvents btnM06 As System.Windows.Forms.RadioButton
    Friend WithEvents btnM11 As System.Windows.Forms.RadioButton
    Friend WithEvents btnM10 As System.Windows.Forms.RadioButton
    Friend WithEvents btnM04 As System.Windows.Forms.RadioButton
    Friend WithEvents btnM09 As System.Windows.Forms.RadioButton
    Friend WithEvents btnM08 As System.Windows.Forms.RadioButton
    Friend WithEvents btnM07 As System.Windows.Forms.RadioButton
    Friend WithEvents btnD02 As UserControl.myButton
    Friend WithEvents btnD04 As UserControl.myButton
    Friend WithEvents btnD03 As UserControl.myButton
    Friend WithEvents btnD06 As UserControl.myButton
    Friend WithEvents btnD05 As UserControl.myButton
    Friend WithEvents btnD07 As UserControl.myButton
    Friend WithEvents btnD14 As UserControl.myButton
    Friend WithEvents btnD13 As UserControl.myButton
    Friend WithEvents btnD12 As UserControl.myButton
    Friend WithEvents btnD11 As UserControl.myButton
    Friend WithEvents btnD10 As UserControl.myButton
    Friend WithEvents btnD09 As UserControl.myButton
    Friend WithEvents btnD08 As UserControl.myButton
    Friend WithEvents btnD21 As UserControl.myButton
    Friend WithEvents btnD20 As UserControl.myButton
    Friend WithEvents btnD19 As UserControl.myButton
    Friend WithEvents btnD18 As UserControl.myButton
    Friend WithEvents btnD17 As UserControl.myButton
    Friend WithEvents btnD16 As UserControl.myButton
    Friend WithEvents btnD15 As UserControl.myButton
    Friend WithEvents btnD28 As UserControl.myButton
    Friend WithEvents btnD27 As UserControl.myButton
    Friend WithEvents btnD26 As UserControl.myButton
    Friend WithEvents btnD25 As UserControl.myButton
    Friend WithEvents btnD24 As UserControl.myButton
    Friend WithEvents btnD23 As UserControl.myButton
    Friend WithEvents btnD22 As UserControl.myButton
    Friend WithEvents btnD35 As UserControl.myButton
    Friend WithEvents btnD34 As UserControl.myButton
    Friend WithEvents btnD33 As UserControl.myButton
    Friend WithEvents btnD32 As UserControl.myButton
    Friend WithEvents btnD31 As UserControl.myButton
    Friend WithEvents btnD30 As UserControl.myButton
    Friend WithEvents btnD29 As UserControl.myButton
    Friend WithEvents btnD41 As UserControl.myButton
    Friend WithEvents btnD40 As UserControl.myButton
    Friend WithEvents btnD39 As UserControl.myButton
    Friend WithEvents btnD38 As UserControl.myButton
    Friend WithEvents btnD37 As UserControl.myButton
    Friend WithEvents btnD36 As UserControl.myButton
    Friend WithEvents lblMon As UserControl.myLabel
    Friend WithEvents lblTue As UserControl.myLabel
    Friend WithEvents lblThu As UserControl.myLabel
    Friend WithEvents lblWed As UserControl.myLabel
    Friend WithEvents lblSat As UserControl.myLabel
    Friend WithEvents lblFri As UserControl.myLabel
    Friend WithEvents lblYear As UserControl.myLabel
    Friend WithEvents lblMonth As UserControl.myLabel
    Friend WithEvents btnD00 As UserControl.myButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnD01 = New UserControl.myButton
        Me.lblSun = New UserControl.myLabel
        Me.grpMonth = New System.Windows.Forms.GroupBox
        Me.btnM03 = New System.Windows.Forms.RadioButton
        Me.btnM01 = New System.Windows.Forms.RadioButton
        Me.btnM12 = New System.Windows.Forms.RadioButton
        Me.btnM02 = New System.Windows.Forms.RadioButton
        Me.btnM05 = New System.Windows.Forms.RadioButton
        Me.btnM06 = New System.Windows.Forms.RadioButton
        Me.btnM11 = New System.Windows.Forms.RadioButton
        Me.btnM10 = New System.Windows.Forms.RadioButton
        Me.btnM04 = New System.Windows.Forms.RadioButton
        Me.btnM09 = New System.Windows.Forms.RadioButton
        Me.btnM08 = New System.Windows.Forms.RadioButton
        Me.btnM07 = New System.Windows.Forms.RadioButton
        Me.btnD02 = New UserControl.myButton
        Me.btnD04 = New UserControl.myButton
        Me.btnD03 = New UserControl.myButton
        Me.btnD06 = New UserControl.myButton
        Me.btnD05 = New UserControl.myButton
        Me.btnD07 = New UserControl.myButton
        Me.btnD14 = New UserControl.myButton
        Me.btnD13 = New UserControl.myButton
        Me.btnD12 = New UserControl.myButton
        Me.btnD11 = New UserControl.myButton
        Me.btnD10 = New UserControl.myButton
        Me.btnD09 = New UserControl.myButton
        Me.btnD08 = New UserControl.myButton
        Me.btnD21 = New UserControl.myButton
        Me.btnD20 = New UserControl.myButton
        Me.btnD19 = New UserControl.myButton
        Me.btnD18 = New UserControl.myButton
        Me.btnD17 = New UserControl.myButton
        Me.btnD16 = New UserControl.myButton
        Me.btnD15 = New UserControl.myButton
        Me.btnD28 = New UserControl.myButton
        Me.btnD27 = New UserControl.myButton
        Me.btnD26 = New UserControl.myButton
        Me.btnD25 = New UserControl.myButton
        Me.btnD24 = New UserControl.myButton
        Me.btnD23 = New UserControl.myButton
        Me.btnD22 = New UserControl.myButton
        Me.btnD35 = New UserControl.myButton
        Me.btnD34 = New UserControl.myButton
        Me.btnD33 = New UserControl.myButton
        Me.btnD32 = New UserControl.myButton
        Me.btnD31 = New UserControl.myButton
        Me.btnD30 = New UserControl.myButton
        Me.btnD29 = New UserControl.myButton
        Me.btnD00 = New UserControl.myButton
        Me.btnD41 = New UserControl.myButton
        Me.btnD40 = New UserControl.myButton
        Me.btnD39 = New UserControl.myButton
        Me.btnD38 = New UserControl.myButton
        Me.btnD37 = New UserControl.myButton
        Me.btnD36 = New UserControl.myButton
        Me.lblMon = New UserControl.myLabel
        Me.lblTue = New UserControl.myLabel
        Me.lblThu = New UserControl.myLabel
        Me.lblWed = New UserControl.myLabel
        Me.lblSat = New UserControl.myLabel
        Me.lblFri = New UserControl.myLabel
        Me.lblYear = New UserControl.myLabel
        Me.lblMonth = New UserControl.myLabel
        Me.grpMonth.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnD01
        '
        Me.btnD01.BackColor = System.Drawing.Color.White
        Me.btnD01.CatchEnter = True
        Me.btnD01.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD01.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD01.ForeColor = System.Drawing.Color.Black
        Me.btnD01.Location = New System.Drawing.Point(66, 121)
        Me.btnD01.Name = "btnD01"
        Me.btnD01.Size = New System.Drawing.Size(54, 32)
        Me.btnD01.TabIndex = 23
        Me.btnD01.TabStop = False
        Me.btnD01.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD01.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSun
        '
        Me.lblSun.BackColor = System.Drawing.Color.Transparent
        Me.lblSun.FormatD = ""
        Me.lblSun.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSun.ForeColor = System.Drawing.Color.Red
        Me.lblSun.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSun.Location = New System.Drawing.Point(11, 99)
        Me.lblSun.Name = "lblSun"
        Me.lblSun.FormatN = ""
        Me.lblSun.Size = New System.Drawing.Size(54, 22)
        Me.lblSun.TabIndex = 4
        Me.lblSun.Text = TextTransformer.TransformAndIntern("旤")
        Me.lblSun.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpMonth
        '
        Me.grpMonth.BackColor = System.Drawing.Color.Transparent
        Me.grpMonth.Controls.Add(Me.btnM03)
        Me.grpMonth.Controls.Add(Me.btnM01)
        Me.grpMonth.Controls.Add(Me.btnM12)
        Me.grpMonth.Controls.Add(Me.btnM02)
        Me.grpMonth.Controls.Add(Me.btnM05)
        Me.grpMonth.Controls.Add(Me.btnM06)
        Me.grpMonth.Controls.Add(Me.btnM11)
        Me.grpMonth.Controls.Add(Me.btnM10)
        Me.grpMonth.Controls.Add(Me.btnM04)
        Me.grpMonth.Controls.Add(Me.btnM09)
        Me.grpMonth.Controls.Add(Me.btnM08)
        Me.grpMonth.Controls.Add(Me.btnM07)
        Me.grpMonth.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpMonth.Location = New System.Drawing.Point(110, 11)
        Me.grpMonth.Name = "grpMonth"
        Me.grpMonth.Size = New System.Drawing.Size(286, 77)
        Me.grpMonth.TabIndex = 63
        Me.grpMonth.TabStop = False
        Me.grpMonth.Text = TextTransformer.TransformAndIntern("朋酺悟")
        '
        'btnM03
        '
        Me.btnM03.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnM03.BackColor = System.Drawing.SystemColors.Control
        Me.btnM03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnM03.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnM03.ForeColor = System.Drawing.Color.Black
        Me.btnM03.Location = New System.Drawing.Point(99, 22)
        Me.btnM03.Name = "btnM03"
        Me.btnM03.Size = New System.Drawing.Size(45, 23)
        Me.btnM03.TabIndex = 66
        Me.btnM03.Text = TextTransformer.TransformAndIntern("2")
        Me.btnM03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnM01
        '
        Me.btnM01.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnM01.BackColor = System.Drawing.SystemColors.Control
        Me.btnM01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnM01.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnM01.ForeColor = System.Drawing.Color.Black
        Me.btnM01.Location = New System.Drawing.Point(11, 22)
        Me.btnM01.Name = "btnM01"
        Me.btnM01.Size = New System.Drawing.Size(45, 23)
        Me.btnM01.TabIndex = 64
        Me.btnM01.Text = TextTransformer.TransformAndIntern("0")
        Me.btnM01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnM12
        '
        Me.btnM12.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnM12.BackColor = System.Drawing.SystemColors.Control
        Me.btnM12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnM12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnM12.ForeColor = System.Drawing.Color.Black
        Me.btnM12.Location = New System.Drawing.Point(231, 44)
        Me.btnM12.Name = "btnM12"
        Me.btnM12.Size = New System.Drawing.Size(45, 23)
        Me.btnM12.TabIndex = 75
        Me.btnM12.Text = TextTransformer.TransformAndIntern("3ĳ")
        Me.btnM12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnM02
        '
        Me.btnM02.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnM02.BackColor = System.Drawing.SystemColors.Control
        Me.btnM02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnM02.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnM02.ForeColor = System.Drawing.Color.Black
        Me.btnM02.Location = New System.Drawing.Point(55, 22)
        Me.btnM02.Name = "btnM02"
        Me.btnM02.Size = New System.Drawing.Size(45, 23)
        Me.btnM02.TabIndex = 65
        Me.btnM02.Text = TextTransformer.TransformAndIntern("3")
        Me.btnM02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnM05
        '
        Me.btnM05.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnM05.BackColor = System.Drawing.SystemColors.Control
        Me.btnM05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnM05.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnM05.ForeColor = System.Drawing.Color.Black
        Me.btnM05.Location = New System.Drawing.Point(187, 22)
        Me.btnM05.Name = "btnM05"
        Me.btnM05.Size = New System.Drawing.Size(45, 23)
        Me.btnM05.TabIndex = 68
        Me.btnM05.Text = TextTransformer.TransformAndIntern("4")
        Me.btnM05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnM06
        '
        Me.btnM06.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnM06.BackColor = System.Drawing.SystemColors.Control
        Me.btnM06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnM06.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnM06.ForeColor = System.Drawing.Color.Black
        Me.btnM06.Location = New System.Drawing.Point(231, 22)
        Me.btnM06.Name = "btnM06"
        Me.btnM06.Size = New System.Drawing.Size(45, 23)
        Me.btnM06.TabIndex = 69
        Me.btnM06.Text = TextTransformer.TransformAndIntern("7")
        Me.btnM06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnM11
        '
        Me.btnM11.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnM11.BackColor = System.Drawing.SystemColors.Control
        Me.btnM11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnM11.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnM11.ForeColor = System.Drawing.Color.Black
        Me.btnM11.Location = New System.Drawing.Point(187, 44)
        Me.btnM11.Name = "btnM11"
        Me.btnM11.Size = New System.Drawing.Size(45, 23)
        Me.btnM11.TabIndex = 74
        Me.btnM11.Text = TextTransformer.TransformAndIntern("3İ")
        Me.btnM11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnM10
        '
        Me.btnM10.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnM10.BackColor = System.Drawing.SystemColors.Control
        Me.btnM10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnM10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnM10.ForeColor = System.Drawing.Color.Black
        Me.btnM10.Location = New System.Drawing.Point(143, 44)
        Me.btnM10.Name = "btnM10"
        Me.btnM10.Size = New System.Drawing.Size(45, 23)
        Me.btnM10.TabIndex = 73
        Me.btnM10.Text = TextTransformer.TransformAndIntern("3ı")
        Me.btnM10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnM04
        '
        Me.btnM04.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnM04.BackColor = System.Drawing.SystemColors.Control
        Me.btnM04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnM04.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnM04.ForeColor = System.Drawing.Color.Black
        Me.btnM04.Location = New System.Drawing.Point(143, 22)
        Me.btnM04.Name = "btnM04"
        Me.btnM04.Size = New System.Drawing.Size(45, 23)
        Me.btnM04.TabIndex = 67
        Me.btnM04.Text = TextTransformer.TransformAndIntern("5")
        Me.btnM04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnM09
        '
        Me.btnM09.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnM09.BackColor = System.Drawing.SystemColors.Control
        Me.btnM09.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnM09.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnM09.ForeColor = System.Drawing.Color.Black
        Me.btnM09.Location = New System.Drawing.Point(99, 44)
        Me.btnM09.Name = "btnM09"
        Me.btnM09.Size = New System.Drawing.Size(45, 23)
        Me.btnM09.TabIndex = 72
        Me.btnM09.Text = TextTransformer.TransformAndIntern("8")
        Me.btnM09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnM08
        '
        Me.btnM08.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnM08.BackColor = System.Drawing.SystemColors.Control
        Me.btnM08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnM08.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnM08.ForeColor = System.Drawing.Color.Black
        Me.btnM08.Location = New System.Drawing.Point(55, 44)
        Me.btnM08.Name = "btnM08"
        Me.btnM08.Size = New System.Drawing.Size(45, 23)
        Me.btnM08.TabIndex = 71
        Me.btnM08.Text = TextTransformer.TransformAndIntern("9")
        Me.btnM08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnM07
        '
        Me.btnM07.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnM07.BackColor = System.Drawing.SystemColors.Control
        Me.btnM07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnM07.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnM07.ForeColor = System.Drawing.Color.Black
        Me.btnM07.Location = New System.Drawing.Point(11, 44)
        Me.btnM07.Name = "btnM07"
        Me.btnM07.Size = New System.Drawing.Size(45, 23)
        Me.btnM07.TabIndex = 70
        Me.btnM07.Text = TextTransformer.TransformAndIntern("6")
        Me.btnM07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnD02
        '
        Me.btnD02.BackColor = System.Drawing.Color.White
        Me.btnD02.CatchEnter = True
        Me.btnD02.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD02.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD02.ForeColor = System.Drawing.Color.Black
        Me.btnD02.Location = New System.Drawing.Point(121, 121)
        Me.btnD02.Name = "btnD02"
        Me.btnD02.Size = New System.Drawing.Size(54, 32)
        Me.btnD02.TabIndex = 64
        Me.btnD02.TabStop = False
        Me.btnD02.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD02.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD04
        '
        Me.btnD04.BackColor = System.Drawing.Color.White
        Me.btnD04.CatchEnter = True
        Me.btnD04.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD04.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD04.ForeColor = System.Drawing.Color.Black
        Me.btnD04.Location = New System.Drawing.Point(231, 121)
        Me.btnD04.Name = "btnD04"
        Me.btnD04.Size = New System.Drawing.Size(54, 32)
        Me.btnD04.TabIndex = 66
        Me.btnD04.TabStop = False
        Me.btnD04.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD04.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD03
        '
        Me.btnD03.BackColor = System.Drawing.Color.White
        Me.btnD03.CatchEnter = True
        Me.btnD03.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD03.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD03.ForeColor = System.Drawing.Color.Black
        Me.btnD03.Location = New System.Drawing.Point(176, 121)
        Me.btnD03.Name = "btnD03"
        Me.btnD03.Size = New System.Drawing.Size(54, 32)
        Me.btnD03.TabIndex = 65
        Me.btnD03.TabStop = False
        Me.btnD03.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD03.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD06
        '
        Me.btnD06.BackColor = System.Drawing.Color.White
        Me.btnD06.CatchEnter = True
        Me.btnD06.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD06.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD06.ForeColor = System.Drawing.Color.Blue
        Me.btnD06.Location = New System.Drawing.Point(341, 121)
        Me.btnD06.Name = "btnD06"
        Me.btnD06.Size = New System.Drawing.Size(54, 32)
        Me.btnD06.TabIndex = 68
        Me.btnD06.TabStop = False
        Me.btnD06.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD06.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD05
        '
        Me.btnD05.BackColor = System.Drawing.Color.White
        Me.btnD05.CatchEnter = True
        Me.btnD05.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD05.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD05.ForeColor = System.Drawing.Color.Black
        Me.btnD05.Location = New System.Drawing.Point(286, 121)
        Me.btnD05.Name = "btnD05"
        Me.btnD05.Size = New System.Drawing.Size(54, 32)
        Me.btnD05.TabIndex = 67
        Me.btnD05.TabStop = False
        Me.btnD05.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD05.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD07
        '
        Me.btnD07.BackColor = System.Drawing.Color.White
        Me.btnD07.CatchEnter = True
        Me.btnD07.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD07.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD07.ForeColor = System.Drawing.Color.Red
        Me.btnD07.Location = New System.Drawing.Point(11, 154)
        Me.btnD07.Name = "btnD07"
        Me.btnD07.Size = New System.Drawing.Size(54, 32)
        Me.btnD07.TabIndex = 69
        Me.btnD07.TabStop = False
        Me.btnD07.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD07.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD14
        '
        Me.btnD14.BackColor = System.Drawing.Color.White
        Me.btnD14.CatchEnter = True
        Me.btnD14.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD14.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD14.ForeColor = System.Drawing.Color.Red
        Me.btnD14.Location = New System.Drawing.Point(11, 187)
        Me.btnD14.Name = "btnD14"
        Me.btnD14.Size = New System.Drawing.Size(54, 32)
        Me.btnD14.TabIndex = 76
        Me.btnD14.TabStop = False
        Me.btnD14.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD13
        '
        Me.btnD13.BackColor = System.Drawing.Color.White
        Me.btnD13.CatchEnter = True
        Me.btnD13.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD13.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD13.ForeColor = System.Drawing.Color.Blue
        Me.btnD13.Location = New System.Drawing.Point(341, 154)
        Me.btnD13.Name = "btnD13"
        Me.btnD13.Size = New System.Drawing.Size(54, 32)
        Me.btnD13.TabIndex = 75
        Me.btnD13.TabStop = False
        Me.btnD13.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD12
        '
        Me.btnD12.BackColor = System.Drawing.Color.White
        Me.btnD12.CatchEnter = True
        Me.btnD12.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD12.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD12.ForeColor = System.Drawing.Color.Black
        Me.btnD12.Location = New System.Drawing.Point(286, 154)
        Me.btnD12.Name = "btnD12"
        Me.btnD12.Size = New System.Drawing.Size(54, 32)
        Me.btnD12.TabIndex = 74
        Me.btnD12.TabStop = False
        Me.btnD12.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD11
        '
        Me.btnD11.BackColor = System.Drawing.Color.White
        Me.btnD11.CatchEnter = True
        Me.btnD11.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD11.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD11.ForeColor = System.Drawing.Color.Black
        Me.btnD11.Location = New System.Drawing.Point(231, 154)
        Me.btnD11.Name = "btnD11"
        Me.btnD11.Size = New System.Drawing.Size(54, 32)
        Me.btnD11.TabIndex = 73
        Me.btnD11.TabStop = False
        Me.btnD11.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD10
        '
        Me.btnD10.BackColor = System.Drawing.Color.White
        Me.btnD10.CatchEnter = True
        Me.btnD10.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD10.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD10.ForeColor = System.Drawing.Color.Black
        Me.btnD10.Location = New System.Drawing.Point(176, 154)
        Me.btnD10.Name = "btnD10"
        Me.btnD10.Size = New System.Drawing.Size(54, 32)
        Me.btnD10.TabIndex = 72
        Me.btnD10.TabStop = False
        Me.btnD10.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD09
        '
        Me.btnD09.BackColor = System.Drawing.Color.White
        Me.btnD09.CatchEnter = True
        Me.btnD09.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD09.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD09.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD09.ForeColor = System.Drawing.Color.Black
        Me.btnD09.Location = New System.Drawing.Point(121, 154)
        Me.btnD09.Name = "btnD09"
        Me.btnD09.Size = New System.Drawing.Size(54, 32)
        Me.btnD09.TabIndex = 71
        Me.btnD09.TabStop = False
        Me.btnD09.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD09.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD08
        '
        Me.btnD08.BackColor = System.Drawing.Color.White
        Me.btnD08.CatchEnter = True
        Me.btnD08.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD08.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD08.ForeColor = System.Drawing.Color.Black
        Me.btnD08.Location = New System.Drawing.Point(66, 154)
        Me.btnD08.Name = "btnD08"
        Me.btnD08.Size = New System.Drawing.Size(54, 32)
        Me.btnD08.TabIndex = 70
        Me.btnD08.TabStop = False
        Me.btnD08.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD08.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD21
        '
        Me.btnD21.BackColor = System.Drawing.Color.White
        Me.btnD21.CatchEnter = True
        Me.btnD21.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD21.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD21.ForeColor = System.Drawing.Color.Red
        Me.btnD21.Location = New System.Drawing.Point(11, 220)
        Me.btnD21.Name = "btnD21"
        Me.btnD21.Size = New System.Drawing.Size(54, 32)
        Me.btnD21.TabIndex = 83
        Me.btnD21.TabStop = False
        Me.btnD21.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD20
        '
        Me.btnD20.BackColor = System.Drawing.Color.White
        Me.btnD20.CatchEnter = True
        Me.btnD20.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD20.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD20.ForeColor = System.Drawing.Color.Blue
        Me.btnD20.Location = New System.Drawing.Point(341, 187)
        Me.btnD20.Name = "btnD20"
        Me.btnD20.Size = New System.Drawing.Size(54, 32)
        Me.btnD20.TabIndex = 82
        Me.btnD20.TabStop = False
        Me.btnD20.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD19
        '
        Me.btnD19.BackColor = System.Drawing.Color.White
        Me.btnD19.CatchEnter = True
        Me.btnD19.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD19.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD19.ForeColor = System.Drawing.Color.Black
        Me.btnD19.Location = New System.Drawing.Point(286, 187)
        Me.btnD19.Name = "btnD19"
        Me.btnD19.Size = New System.Drawing.Size(54, 32)
        Me.btnD19.TabIndex = 81
        Me.btnD19.TabStop = False
        Me.btnD19.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD18
        '
        Me.btnD18.BackColor = System.Drawing.Color.White
        Me.btnD18.CatchEnter = True
        Me.btnD18.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD18.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD18.ForeColor = System.Drawing.Color.Black
        Me.btnD18.Location = New System.Drawing.Point(231, 187)
        Me.btnD18.Name = "btnD18"
        Me.btnD18.Size = New System.Drawing.Size(54, 32)
        Me.btnD18.TabIndex = 80
        Me.btnD18.TabStop = False
        Me.btnD18.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD17
        '
        Me.btnD17.BackColor = System.Drawing.Color.White
        Me.btnD17.CatchEnter = True
        Me.btnD17.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD17.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD17.ForeColor = System.Drawing.Color.Black
        Me.btnD17.Location = New System.Drawing.Point(176, 187)
        Me.btnD17.Name = "btnD17"
        Me.btnD17.Size = New System.Drawing.Size(54, 32)
        Me.btnD17.TabIndex = 79
        Me.btnD17.TabStop = False
        Me.btnD17.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD16
        '
        Me.btnD16.BackColor = System.Drawing.Color.White
        Me.btnD16.CatchEnter = True
        Me.btnD16.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD16.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD16.ForeColor = System.Drawing.Color.Black
        Me.btnD16.Location = New System.Drawing.Point(121, 187)
        Me.btnD16.Name = "btnD16"
        Me.btnD16.Size = New System.Drawing.Size(54, 32)
        Me.btnD16.TabIndex = 78
        Me.btnD16.TabStop = False
        Me.btnD16.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD15
        '
        Me.btnD15.BackColor = System.Drawing.Color.White
        Me.btnD15.CatchEnter = True
        Me.btnD15.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD15.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD15.ForeColor = System.Drawing.Color.Black
        Me.btnD15.Location = New System.Drawing.Point(66, 187)
        Me.btnD15.Name = "btnD15"
        Me.btnD15.Size = New System.Drawing.Size(54, 32)
        Me.btnD15.TabIndex = 77
        Me.btnD15.TabStop = False
        Me.btnD15.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD28
        '
        Me.btnD28.BackColor = System.Drawing.Color.White
        Me.btnD28.CatchEnter = True
        Me.btnD28.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD28.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD28.ForeColor = System.Drawing.Color.Red
        Me.btnD28.Location = New System.Drawing.Point(11, 253)
        Me.btnD28.Name = "btnD28"
        Me.btnD28.Size = New System.Drawing.Size(54, 32)
        Me.btnD28.TabIndex = 90
        Me.btnD28.TabStop = False
        Me.btnD28.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD27
        '
        Me.btnD27.BackColor = System.Drawing.Color.White
        Me.btnD27.CatchEnter = True
        Me.btnD27.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD27.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD27.ForeColor = System.Drawing.Color.Blue
        Me.btnD27.Location = New System.Drawing.Point(341, 220)
        Me.btnD27.Name = "btnD27"
        Me.btnD27.Size = New System.Drawing.Size(54, 32)
        Me.btnD27.TabIndex = 89
        Me.btnD27.TabStop = False
        Me.btnD27.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD26
        '
        Me.btnD26.BackColor = System.Drawing.Color.White
        Me.btnD26.CatchEnter = True
        Me.btnD26.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD26.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD26.ForeColor = System.Drawing.Color.Black
        Me.btnD26.Location = New System.Drawing.Point(286, 220)
        Me.btnD26.Name = "btnD26"
        Me.btnD26.Size = New System.Drawing.Size(54, 32)
        Me.btnD26.TabIndex = 88
        Me.btnD26.TabStop = False
        Me.btnD26.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD25
        '
        Me.btnD25.BackColor = System.Drawing.Color.White
        Me.btnD25.CatchEnter = True
        Me.btnD25.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD25.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD25.ForeColor = System.Drawing.Color.Black
        Me.btnD25.Location = New System.Drawing.Point(231, 220)
        Me.btnD25.Name = "btnD25"
        Me.btnD25.Size = New System.Drawing.Size(54, 32)
        Me.btnD25.TabIndex = 87
        Me.btnD25.TabStop = False
        Me.btnD25.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD24
        '
        Me.btnD24.BackColor = System.Drawing.Color.White
        Me.btnD24.CatchEnter = True
        Me.btnD24.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD24.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD24.ForeColor = System.Drawing.Color.Black
        Me.btnD24.Location = New System.Drawing.Point(176, 220)
        Me.btnD24.Name = "btnD24"
        Me.btnD24.Size = New System.Drawing.Size(54, 32)
        Me.btnD24.TabIndex = 86
        Me.btnD24.TabStop = False
        Me.btnD24.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD23
        '
        Me.btnD23.BackColor = System.Drawing.Color.White
        Me.btnD23.CatchEnter = True
        Me.btnD23.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD23.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD23.ForeColor = System.Drawing.Color.Black
        Me.btnD23.Location = New System.Drawing.Point(121, 220)
        Me.btnD23.Name = "btnD23"
        Me.btnD23.Size = New System.Drawing.Size(54, 32)
        Me.btnD23.TabIndex = 85
        Me.btnD23.TabStop = False
        Me.btnD23.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD22
        '
        Me.btnD22.BackColor = System.Drawing.Color.White
        Me.btnD22.CatchEnter = True
        Me.btnD22.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD22.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD22.ForeColor = System.Drawing.Color.Black
        Me.btnD22.Location = New System.Drawing.Point(66, 220)
        Me.btnD22.Name = "btnD22"
        Me.btnD22.Size = New System.Drawing.Size(54, 32)
        Me.btnD22.TabIndex = 84
        Me.btnD22.TabStop = False
        Me.btnD22.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD35
        '
        Me.btnD35.BackColor = System.Drawing.Color.White
        Me.btnD35.CatchEnter = True
        Me.btnD35.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD35.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD35.ForeColor = System.Drawing.Color.Red
        Me.btnD35.Location = New System.Drawing.Point(11, 286)
        Me.btnD35.Name = "btnD35"
        Me.btnD35.Size = New System.Drawing.Size(54, 32)
        Me.btnD35.TabIndex = 97
        Me.btnD35.TabStop = False
        Me.btnD35.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD35.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD34
        '
        Me.btnD34.BackColor = System.Drawing.Color.White
        Me.btnD34.CatchEnter = True
        Me.btnD34.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD34.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD34.ForeColor = System.Drawing.Color.Blue
        Me.btnD34.Location = New System.Drawing.Point(341, 253)
        Me.btnD34.Name = "btnD34"
        Me.btnD34.Size = New System.Drawing.Size(54, 32)
        Me.btnD34.TabIndex = 96
        Me.btnD34.TabStop = False
        Me.btnD34.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD33
        '
        Me.btnD33.BackColor = System.Drawing.Color.White
        Me.btnD33.CatchEnter = True
        Me.btnD33.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD33.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD33.ForeColor = System.Drawing.Color.Black
        Me.btnD33.Location = New System.Drawing.Point(286, 253)
        Me.btnD33.Name = "btnD33"
        Me.btnD33.Size = New System.Drawing.Size(54, 32)
        Me.btnD33.TabIndex = 95
        Me.btnD33.TabStop = False
        Me.btnD33.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD33.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD32
        '
        Me.btnD32.BackColor = System.Drawing.Color.White
        Me.btnD32.CatchEnter = True
        Me.btnD32.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD32.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD32.ForeColor = System.Drawing.Color.Black
        Me.btnD32.Location = New System.Drawing.Point(231, 253)
        Me.btnD32.Name = "btnD32"
        Me.btnD32.Size = New System.Drawing.Size(54, 32)
        Me.btnD32.TabIndex = 94
        Me.btnD32.TabStop = False
        Me.btnD32.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD31
        '
        Me.btnD31.BackColor = System.Drawing.Color.White
        Me.btnD31.CatchEnter = True
        Me.btnD31.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD31.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD31.ForeColor = System.Drawing.Color.Black
        Me.btnD31.Location = New System.Drawing.Point(176, 253)
        Me.btnD31.Name = "btnD31"
        Me.btnD31.Size = New System.Drawing.Size(54, 32)
        Me.btnD31.TabIndex = 93
        Me.btnD31.TabStop = False
        Me.btnD31.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD30
        '
        Me.btnD30.BackColor = System.Drawing.Color.White
        Me.btnD30.CatchEnter = True
        Me.btnD30.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD30.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD30.ForeColor = System.Drawing.Color.Black
        Me.btnD30.Location = New System.Drawing.Point(121, 253)
        Me.btnD30.Name = "btnD30"
        Me.btnD30.Size = New System.Drawing.Size(54, 32)
        Me.btnD30.TabIndex = 92
        Me.btnD30.TabStop = False
        Me.btnD30.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD29
        '
        Me.btnD29.BackColor = System.Drawing.Color.White
        Me.btnD29.CatchEnter = True
        Me.btnD29.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD29.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD29.ForeColor = System.Drawing.Color.Black
        Me.btnD29.Location = New System.Drawing.Point(66, 253)
        Me.btnD29.Name = "btnD29"
        Me.btnD29.Size = New System.Drawing.Size(54, 32)
        Me.btnD29.TabIndex = 91
        Me.btnD29.TabStop = False
        Me.btnD29.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD00
        '
        Me.btnD00.BackColor = System.Drawing.Color.White
        Me.btnD00.CatchEnter = True
        Me.btnD00.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD00.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD00.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD00.ForeColor = System.Drawing.Color.Red
        Me.btnD00.Location = New System.Drawing.Point(11, 121)
        Me.btnD00.Name = "btnD00"
        Me.btnD00.Size = New System.Drawing.Size(54, 32)
        Me.btnD00.TabIndex = 104
        Me.btnD00.TabStop = False
        Me.btnD00.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD00.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD41
        '
        Me.btnD41.BackColor = System.Drawing.Color.White
        Me.btnD41.CatchEnter = True
        Me.btnD41.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD41.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD41.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD41.ForeColor = System.Drawing.Color.Blue
        Me.btnD41.Location = New System.Drawing.Point(341, 286)
        Me.btnD41.Name = "btnD41"
        Me.btnD41.Size = New System.Drawing.Size(54, 32)
        Me.btnD41.TabIndex = 103
        Me.btnD41.TabStop = False
        Me.btnD41.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD41.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD40
        '
        Me.btnD40.BackColor = System.Drawing.Color.White
        Me.btnD40.CatchEnter = True
        Me.btnD40.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD40.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD40.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD40.ForeColor = System.Drawing.Color.Black
        Me.btnD40.Location = New System.Drawing.Point(286, 286)
        Me.btnD40.Name = "btnD40"
        Me.btnD40.Size = New System.Drawing.Size(54, 32)
        Me.btnD40.TabIndex = 102
        Me.btnD40.TabStop = False
        Me.btnD40.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD40.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD39
        '
        Me.btnD39.BackColor = System.Drawing.Color.White
        Me.btnD39.CatchEnter = True
        Me.btnD39.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD39.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD39.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD39.ForeColor = System.Drawing.Color.Black
        Me.btnD39.Location = New System.Drawing.Point(231, 286)
        Me.btnD39.Name = "btnD39"
        Me.btnD39.Size = New System.Drawing.Size(54, 32)
        Me.btnD39.TabIndex = 101
        Me.btnD39.TabStop = False
        Me.btnD39.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD39.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD38
        '
        Me.btnD38.BackColor = System.Drawing.Color.White
        Me.btnD38.CatchEnter = True
        Me.btnD38.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD38.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD38.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD38.ForeColor = System.Drawing.Color.Black
        Me.btnD38.Location = New System.Drawing.Point(176, 286)
        Me.btnD38.Name = "btnD38"
        Me.btnD38.Size = New System.Drawing.Size(54, 32)
        Me.btnD38.TabIndex = 100
        Me.btnD38.TabStop = False
        Me.btnD38.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD38.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD37
        '
        Me.btnD37.BackColor = System.Drawing.Color.White
        Me.btnD37.CatchEnter = True
        Me.btnD37.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD37.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD37.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD37.ForeColor = System.Drawing.Color.Black
        Me.btnD37.Location = New System.Drawing.Point(121, 286)
        Me.btnD37.Name = "btnD37"
        Me.btnD37.Size = New System.Drawing.Size(54, 32)
        Me.btnD37.TabIndex = 99
        Me.btnD37.TabStop = False
        Me.btnD37.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD37.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnD36
        '
        Me.btnD36.BackColor = System.Drawing.Color.White
        Me.btnD36.CatchEnter = True
        Me.btnD36.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnD36.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnD36.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnD36.ForeColor = System.Drawing.Color.Black
        Me.btnD36.Location = New System.Drawing.Point(66, 286)
        Me.btnD36.Name = "btnD36"
        Me.btnD36.Size = New System.Drawing.Size(54, 32)
        Me.btnD36.TabIndex = 98
        Me.btnD36.TabStop = False
        Me.btnD36.Text = TextTransformer.TransformAndIntern(";ĸ")
        Me.btnD36.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblMon
        '
        Me.lblMon.BackColor = System.Drawing.Color.Transparent
        Me.lblMon.FormatD = ""
        Me.lblMon.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMon.ForeColor = System.Drawing.Color.Black
        Me.lblMon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMon.Location = New System.Drawing.Point(66, 99)
        Me.lblMon.Name = "lblMon"
        Me.lblMon.FormatN = ""
        Me.lblMon.Size = New System.Drawing.Size(54, 22)
        Me.lblMon.TabIndex = 105
        Me.lblMon.Text = TextTransformer.TransformAndIntern("有")
        Me.lblMon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTue
        '
        Me.lblTue.BackColor = System.Drawing.Color.Transparent
        Me.lblTue.FormatD = ""
        Me.lblTue.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTue.ForeColor = System.Drawing.Color.Black
        Me.lblTue.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTue.Location = New System.Drawing.Point(121, 99)
        Me.lblTue.Name = "lblTue"
        Me.lblTue.FormatN = ""
        Me.lblTue.Size = New System.Drawing.Size(54, 22)
        Me.lblTue.TabIndex = 106
        Me.lblTue.Text = TextTransformer.TransformAndIntern("灪")
        Me.lblTue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblThu
        '
        Me.lblThu.BackColor = System.Drawing.Color.Transparent
        Me.lblThu.FormatD = ""
        Me.lblThu.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThu.ForeColor = System.Drawing.Color.Black
        Me.lblThu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblThu.Location = New System.Drawing.Point(231, 99)
        Me.lblThu.Name = "lblThu"
        Me.lblThu.FormatN = ""
        Me.lblThu.Size = New System.Drawing.Size(54, 22)
        Me.lblThu.TabIndex = 108
        Me.lblThu.Text = TextTransformer.TransformAndIntern("朩")
        Me.lblThu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWed
        '
        Me.lblWed.BackColor = System.Drawing.Color.Transparent
        Me.lblWed.FormatD = ""
        Me.lblWed.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblWed.ForeColor = System.Drawing.Color.Black
        Me.lblWed.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblWed.Location = New System.Drawing.Point(176, 99)
        Me.lblWed.Name = "lblWed"
        Me.lblWed.FormatN = ""
        Me.lblWed.Size = New System.Drawing.Size(54, 22)
        Me.lblWed.TabIndex = 107
        Me.lblWed.Text = TextTransformer.TransformAndIntern("氵")
        Me.lblWed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSat
        '
        Me.lblSat.BackColor = System.Drawing.Color.Transparent
        Me.lblSat.FormatD = ""
        Me.lblSat.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSat.ForeColor = System.Drawing.Color.Blue
        Me.lblSat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSat.Location = New System.Drawing.Point(341, 99)
        Me.lblSat.Name = "lblSat"
        Me.lblSat.FormatN = ""
        Me.lblSat.Size = New System.Drawing.Size(54, 22)
        Me.lblSat.TabIndex = 110
        Me.lblSat.Text = TextTransformer.TransformAndIntern("圞")
        Me.lblSat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFri
        '
        Me.lblFri.BackColor = System.Drawing.Color.Transparent
        Me.lblFri.FormatD = ""
        Me.lblFri.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFri.ForeColor = System.Drawing.Color.Black
        Me.lblFri.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFri.Location = New System.Drawing.Point(286, 99)
        Me.lblFri.Name = "lblFri"
        Me.lblFri.FormatN = ""
        Me.lblFri.Size = New System.Drawing.Size(54, 22)
        Me.lblFri.TabIndex = 109
        Me.lblFri.Text = TextTransformer.TransformAndIntern("釐")
        Me.lblFri.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblYear
        '
        Me.lblYear.BackColor = System.Drawing.Color.Transparent
        Me.lblYear.FormatD = ""
        Me.lblYear.Font = New System.Drawing.Font("ms gothic", 18.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYear.ForeColor = System.Drawing.Color.Navy
        Me.lblYear.Location = New System.Drawing.Point(11, 11)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.FormatN = ""
        Me.lblYear.Size = New System.Drawing.Size(88, 33)
        Me.lblYear.TabIndex = 111
        Me.lblYear.Text = TextTransformer.TransformAndIntern("7Ĵȳ̲婵")
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblMonth
        '
        Me.lblMonth.BackColor = System.Drawing.Color.Transparent
        Me.lblMonth.FormatD = ""
        Me.lblMonth.Font = New System.Drawing.Font("ms gothic", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMonth.ForeColor = System.Drawing.Color.Navy
        Me.lblMonth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMonth.Location = New System.Drawing.Point(11, 44)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.FormatN = ""
        Me.lblMonth.Size = New System.Drawing.Size(88, 44)
        Me.lblMonth.TabIndex = 113
        Me.lblMonth.Text = TextTransformer.TransformAndIntern("2İ攉")
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'DatePickerForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(11, 21)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(406, 331)
        Me.Controls.Add(Me.lblMonth)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.lblSat)
        Me.Controls.Add(Me.lblFri)
        Me.Controls.Add(Me.lblThu)
        Me.Controls.Add(Me.lblWed)
        Me.Controls.Add(Me.lblTue)
        Me.Controls.Add(Me.lblMon)
        Me.Controls.Add(Me.btnD00)
        Me.Controls.Add(Me.btnD41)
        Me.Controls.Add(Me.btnD40)
        Me.Controls.Add(Me.btnD39)
        Me.Controls.Add(Me.btnD38)
        Me.Controls.Add(Me.btnD37)
        Me.Controls.Add(Me.btnD36)
        Me.Controls.Add(Me.btnD35)
        Me.Controls.Add(Me.btnD34)
        Me.Controls.Add(Me.btnD33)
        Me.Controls.Add(Me.btnD32)
        Me.Controls.Add(Me.btnD31)
        Me.Controls.Add(Me.btnD30)
        Me.Controls.Add(Me.btnD29)
        Me.Controls.Add(Me.btnD28)
        Me.Controls.Add(Me.btnD27)
        Me.Controls.Add(Me.btnD26)
        Me.Controls.Add(Me.btnD25)
        Me.Controls.Add(Me.btnD24)
        Me.Controls.Add(Me.btnD23)
        Me.Controls.Add(Me.btnD22)
        Me.Controls.Add(Me.btnD21)
        Me.Controls.Add(Me.btnD20)
        Me.Controls.Add(Me.btnD19)
        Me.Controls.Add(Me.btnD18)
        Me.Controls.Add(Me.btnD17)
        Me.Controls.Add(Me.btnD16)
        Me.Controls.Add(Me.btnD15)
        Me.Controls.Add(Me.btnD14)
        Me.Controls.Add(Me.btnD13)
        Me.Controls.Add(Me.btnD12)
        Me.Controls.Add(Me.btnD11)
        Me.Controls.Add(Me.btnD10)
        Me.Controls.Add(Me.btnD09)
        Me.Controls.Add(Me.btnD08)
        Me.Controls.Add(Me.btnD07)
        Me.Controls.Add(Me.btnD06)
        Me.Controls.Add(Me.btnD05)
        Me.Controls.Add(Me.btnD04)
        Me.Controls.Add(Me.btnD03)
        Me.Controls.Add(Me.btnD02)
        Me.Controls.Add(Me.grpMonth)
        Me.Controls.Add(Me.lblSun)
        Me.Controls.Add(Me.btnD01)
        Me.Font = New System.Drawing.Font("ms gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DatePickerForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        Me.grpMonth.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
