Partial Class PrintOptionsForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '必要なコンポーネント
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnPrintC = New UserControl.myButton()
        Me.btnCancel = New UserControl.myButton()
        Me.chkPrint04 = New System.Windows.Forms.CheckBox()
        Me.chkPrint03 = New System.Windows.Forms.CheckBox()
        Me.chkPrint02 = New System.Windows.Forms.CheckBox()
        Me.chkPrint01 = New System.Windows.Forms.CheckBox()
        Me.chkPreview = New System.Windows.Forms.CheckBox()
        Me.lblSubmitDateDesc = New UserControl.myLabel()
        Me.chkPrintEmpty = New System.Windows.Forms.CheckBox()
        Me.txtSubmitDate = New UserControl.myTextBox()
        Me.lblSubmitDate = New UserControl.myLabel()
        Me.lblSimeiKana = New UserControl.myLabel()
        Me.txtSimeiKana = New UserControl.myTextBox()
        Me.lblSimei = New UserControl.myLabel()
        Me.txtSimei = New UserControl.myTextBox()
        Me.lblTel1 = New UserControl.myLabel()
        Me.lblAddr = New UserControl.myLabel()
        Me.txtAddr = New UserControl.myTextBox()
        Me.txtTel1 = New UserControl.myTextBox()
        Me.lblNouen = New UserControl.myLabel()
        Me.txtNouen = New UserControl.myTextBox()
        Me.lblSyokugyo = New UserControl.myLabel()
        Me.txtSyokugyo = New UserControl.myTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnPrintM = New UserControl.myButton()
        Me.tabTab1 = New UserControl.myTabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.MyLabel2 = New UserControl.myLabel()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lblSeiriNoDesc = New UserControl.myLabel()
        Me.lblSeiriNo = New UserControl.myLabel()
        Me.txtSeiriNo = New UserControl.myTextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.HDR_MSG = New UserControl.myLabel()
        Me.GroupBox1.SuspendLayout()
        Me.tabTab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPrintC
        '
        Me.btnPrintC.CatchEnter = False
        Me.btnPrintC.ColorType = UserControl.myButton.GEnm_btnColorType.Normal
        Me.btnPrintC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrintC.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrintC.Location = New System.Drawing.Point(20, 60)
        Me.btnPrintC.Name = TextTransformer.TransformAndIntern("")
        Me.btnPrintC.Size = New System.Drawing.Size(160, 32)
        Me.btnPrintC.TabIndex = 1
        Me.btnPrintC.Text = TextTransformer.TransformAndIntern("")
        '
        'btnCancel
        '
        Me.btnCancel.CatchEnter = False
        Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.Normal
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(395, 450)
        Me.btnCancel.Name = TextTransformer.TransformAndIntern("")
        Me.btnCancel.Size = New System.Drawing.Size(115, 32)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = TextTransformer.TransformAndIntern("")
        '
        'chkPrint04
        '
        Me.chkPrint04.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPrint04.ForeColor = System.Drawing.Color.Navy
        Me.chkPrint04.Location = New System.Drawing.Point(10, 120)
        Me.chkPrint04.Name = TextTransformer.TransformAndIntern("")
        Me.chkPrint04.Size = New System.Drawing.Size(470, 25)
        Me.chkPrint04.TabIndex = 3
        Me.chkPrint04.Text = TextTransformer.TransformAndIntern("")
        '
        'chkPrint03
        '
        Me.chkPrint03.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPrint03.ForeColor = System.Drawing.Color.Navy
        Me.chkPrint03.Location = New System.Drawing.Point(10, 85)
        Me.chkPrint03.Name = TextTransformer.TransformAndIntern("")
        Me.chkPrint03.Size = New System.Drawing.Size(470, 25)
        Me.chkPrint03.TabIndex = 2
        Me.chkPrint03.Text = TextTransformer.TransformAndIntern("")
        '
        'chkPrint02
        '
        Me.chkPrint02.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPrint02.ForeColor = System.Drawing.Color.Navy
        Me.chkPrint02.Location = New System.Drawing.Point(10, 50)
        Me.chkPrint02.Name = TextTransformer.TransformAndIntern("")
        Me.chkPrint02.Size = New System.Drawing.Size(470, 25)
        Me.chkPrint02.TabIndex = 1
        Me.chkPrint02.Text = TextTransformer.TransformAndIntern("")
        '
        'chkPrint01
        '
        Me.chkPrint01.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPrint01.ForeColor = System.Drawing.Color.Navy
        Me.chkPrint01.Location = New System.Drawing.Point(10, 15)
        Me.chkPrint01.Name = TextTransformer.TransformAndIntern("")
        Me.chkPrint01.Size = New System.Drawing.Size(470, 25)
        Me.chkPrint01.TabIndex = 0
        Me.chkPrint01.Text = TextTransformer.TransformAndIntern("")
        '
        'chkPreview
        '
        Me.chkPreview.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPreview.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPreview.Location = New System.Drawing.Point(15, 25)
        Me.chkPreview.Name = TextTransformer.TransformAndIntern("")
        Me.chkPreview.Size = New System.Drawing.Size(145, 24)
        Me.chkPreview.TabIndex = 0
        Me.chkPreview.Text = TextTransformer.TransformAndIntern("")
        '
        'lblSubmitDateDesc
        '
        Me.lblSubmitDateDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblSubmitDateDesc.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSubmitDateDesc.ForeColor = System.Drawing.Color.FromArgb(0, 96, 0)
        Me.lblSubmitDateDesc.FormatD = TextTransformer.TransformAndIntern("")
        Me.lblSubmitDateDesc.FormatN = TextTransformer.TransformAndIntern("")
        Me.lblSubmitDateDesc.Location = New System.Drawing.Point(195, 10)
        Me.lblSubmitDateDesc.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblSubmitDateDesc.Name = TextTransformer.TransformAndIntern("")
        Me.lblSubmitDateDesc.Size = New System.Drawing.Size(210, 26)
        Me.lblSubmitDateDesc.TabIndex = 2
        Me.lblSubmitDateDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSubmitDateDesc.TextInit = TextTransformer.TransformAndIntern("")
        '
        'chkPrintEmpty
        '
        Me.chkPrintEmpty.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPrintEmpty.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrintEmpty.Location = New System.Drawing.Point(40, 150)
        Me.chkPrintEmpty.Name = TextTransformer.TransformAndIntern("")
        Me.chkPrintEmpty.Size = New System.Drawing.Size(440, 24)
        Me.chkPrintEmpty.TabIndex = 4
        Me.chkPrintEmpty.Text = TextTransformer.TransformAndIntern("")
        '
        'txtSubmitDate
        '
        Me.txtSubmitDate.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!)
        Me.txtSubmitDate.FormatD = TextTransformer.TransformAndIntern("")
        Me.txtSubmitDate.FormatN = TextTransformer.TransformAndIntern("")
        Me.txtSubmitDate.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSubmitDate.Location = New System.Drawing.Point(90, 10)
        Me.txtSubmitDate.MoveFocus = True
        Me.txtSubmitDate.Name = TextTransformer.TransformAndIntern("")
        Me.txtSubmitDate.TabIndex = 1
        Me.txtSubmitDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSubmitDate.TextInit = TextTransformer.TransformAndIntern("")
        '
        'lblSubmitDate
        '
        Me.lblSubmitDate.BackColor = System.Drawing.Color.Transparent
        Me.lblSubmitDate.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSubmitDate.ForeColor = System.Drawing.Color.Navy
        Me.lblSubmitDate.FormatD = TextTransformer.TransformAndIntern("")
        Me.lblSubmitDate.FormatN = TextTransformer.TransformAndIntern("")
        Me.lblSubmitDate.Location = New System.Drawing.Point(0, 10)
        Me.lblSubmitDate.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblSubmitDate.Name = TextTransformer.TransformAndIntern("")
        Me.lblSubmitDate.Size = New System.Drawing.Size(85, 26)
        Me.lblSubmitDate.TabIndex = 0
        Me.lblSubmitDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSubmitDate.TextInit = TextTransformer.TransformAndIntern("揓僸柤")
        '
        'lblSimeiKana
        '
        Me.lblSimeiKana.BackColor = System.Drawing.Color.Transparent
        Me.lblSimeiKana.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSimeiKana.ForeColor = System.Drawing.Color.Navy
        Me.lblSimeiKana.FormatD = TextTransformer.TransformAndIntern("")
        Me.lblSimeiKana.FormatN = TextTransformer.TransformAndIntern("")
        Me.lblSimeiKana.Location = New System.Drawing.Point(0, 110)
        Me.lblSimeiKana.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblSimeiKana.Name = TextTransformer.TransformAndIntern("")
        Me.lblSimeiKana.Size = New System.Drawing.Size(85, 26)
        Me.lblSimeiKana.TabIndex = 7
        Me.lblSimeiKana.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSimeiKana.TextInit = TextTransformer.TransformAndIntern("")
        '
        'txtSimeiKana
        '
        Me.txtSimeiKana.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSimeiKana.FormatD = TextTransformer.TransformAndIntern("")
        Me.txtSimeiKana.FormatN = TextTransformer.TransformAndIntern("")
        Me.txtSimeiKana.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txtSimeiKana.Location = New System.Drawing.Point(90, 110)
        Me.txtSimeiKana.MoveFocus = True
        Me.txtSimeiKana.Name = TextTransformer.TransformAndIntern("")
        Me.txtSimeiKana.Size = New System.Drawing.Size(240, 24)
        Me.txtSimeiKana.TabIndex = 8
        Me.txtSimeiKana.TextInit = TextTransformer.TransformAndIntern("")
        '
        'lblSimei
        '
        Me.lblSimei.BackColor = System.Drawing.Color.Transparent
        Me.lblSimei.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSimei.ForeColor = System.Drawing.Color.Navy
        Me.lblSimei.FormatD = TextTransformer.TransformAndIntern("")
        Me.lblSimei.FormatN = TextTransformer.TransformAndIntern("")
        Me.lblSimei.Location = New System.Drawing.Point(0, 80)
        Me.lblSimei.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblSimei.Name = TextTransformer.TransformAndIntern("")
        Me.lblSimei.Size = New System.Drawing.Size(85, 26)
        Me.lblSimei.TabIndex = 5
        Me.lblSimei.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSimei.TextInit = TextTransformer.TransformAndIntern("氍唌")
        '
        'txtSimei
        '
        Me.txtSimei.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSimei.FormatD = TextTransformer.TransformAndIntern("")
        Me.txtSimei.FormatN = TextTransformer.TransformAndIntern("")
        Me.txtSimei.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSimei.Location = New System.Drawing.Point(90, 80)
        Me.txtSimei.MoveFocus = True
        Me.txtSimei.Name = TextTransformer.TransformAndIntern("")
        Me.txtSimei.Size = New System.Drawing.Size(240, 24)
        Me.txtSimei.TabIndex = 6
        Me.txtSimei.TextInit = TextTransformer.TransformAndIntern("")
        '
        'lblTel1
        '
        Me.lblTel1.BackColor = System.Drawing.Color.Transparent
        Me.lblTel1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTel1.ForeColor = System.Drawing.Color.Navy
        Me.lblTel1.FormatD = TextTransformer.TransformAndIntern("")
        Me.lblTel1.FormatN = TextTransformer.TransformAndIntern("")
        Me.lblTel1.Location = New System.Drawing.Point(0, 200)
        Me.lblTel1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblTel1.Name = TextTransformer.TransformAndIntern("")
        Me.lblTel1.Size = New System.Drawing.Size(85, 26)
        Me.lblTel1.TabIndex = 13
        Me.lblTel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTel1.TextInit = TextTransformer.TransformAndIntern("雿譲睨僶")
        '
        'lblAddr
        '
        Me.lblAddr.BackColor = System.Drawing.Color.Transparent
        Me.lblAddr.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAddr.ForeColor = System.Drawing.Color.Navy
        Me.lblAddr.FormatD = TextTransformer.TransformAndIntern("")
        Me.lblAddr.FormatN = TextTransformer.TransformAndIntern("")
        Me.lblAddr.Location = New System.Drawing.Point(0, 50)
        Me.lblAddr.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblAddr.Name = TextTransformer.TransformAndIntern("")
        Me.lblAddr.Size = New System.Drawing.Size(85, 26)
        Me.lblAddr.TabIndex = 3
        Me.lblAddr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAddr.TextInit = TextTransformer.TransformAndIntern("位捁")
        '
        'txtAddr
        '
        Me.txtAddr.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAddr.FormatD = TextTransformer.TransformAndIntern("")
        Me.txtAddr.FormatN = TextTransformer.TransformAndIntern("")
        Me.txtAddr.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAddr.Location = New System.Drawing.Point(90, 50)
        Me.txtAddr.MoveFocus = True
        Me.txtAddr.Name = TextTransformer.TransformAndIntern("")
        Me.txtAddr.Size = New System.Drawing.Size(320, 24)
        Me.txtAddr.TabIndex = 4
        Me.txtAddr.TextInit = TextTransformer.TransformAndIntern("")
        '
        'txtTel1
        '
        Me.txtTel1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTel1.FormatD = TextTransformer.TransformAndIntern("")
        Me.txtTel1.FormatN = TextTransformer.TransformAndIntern("")
        Me.txtTel1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTel1.Location = New System.Drawing.Point(90, 200)
        Me.txtTel1.MaxLength = 13
        Me.txtTel1.MoveFocus = True
        Me.txtTel1.Name = TextTransformer.TransformAndIntern("")
        Me.txtTel1.Size = New System.Drawing.Size(130, 24)
        Me.txtTel1.TabIndex = 14
        Me.txtTel1.TextInit = TextTransformer.TransformAndIntern("")
        '
        'lblNouen
        '
        Me.lblNouen.BackColor = System.Drawing.Color.Transparent
        Me.lblNouen.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNouen.ForeColor = System.Drawing.Color.Navy
        Me.lblNouen.FormatD = TextTransformer.TransformAndIntern("")
        Me.lblNouen.FormatN = TextTransformer.TransformAndIntern("")
        Me.lblNouen.Location = New System.Drawing.Point(0, 170)
        Me.lblNouen.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblNouen.Name = TextTransformer.TransformAndIntern("")
        Me.lblNouen.Size = New System.Drawing.Size(85, 26)
        Me.lblNouen.TabIndex = 11
        Me.lblNouen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblNouen.TextInit = TextTransformer.TransformAndIntern("辱嘐嘌")
        '
        'txtNouen
        '
        Me.txtNouen.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNouen.FormatD = TextTransformer.TransformAndIntern("")
        Me.txtNouen.FormatN = TextTransformer.TransformAndIntern("")
        Me.txtNouen.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNouen.Location = New System.Drawing.Point(90, 170)
        Me.txtNouen.MoveFocus = True
        Me.txtNouen.Name = TextTransformer.TransformAndIntern("")
        Me.txtNouen.Size = New System.Drawing.Size(240, 24)
        Me.txtNouen.TabIndex = 12
        Me.txtNouen.TextInit = TextTransformer.TransformAndIntern("")
        '
        'lblSyokugyo
        '
        Me.lblSyokugyo.BackColor = System.Drawing.Color.Transparent
        Me.lblSyokugyo.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSyokugyo.ForeColor = System.Drawing.Color.Navy
        Me.lblSyokugyo.FormatD = TextTransformer.TransformAndIntern("")
        Me.lblSyokugyo.FormatN = TextTransformer.TransformAndIntern("")
        Me.lblSyokugyo.Location = New System.Drawing.Point(0, 140)
        Me.lblSyokugyo.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblSyokugyo.Name = TextTransformer.TransformAndIntern("")
        Me.lblSyokugyo.Size = New System.Drawing.Size(85, 26)
        Me.lblSyokugyo.TabIndex = 9
        Me.lblSyokugyo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSyokugyo.TextInit = TextTransformer.TransformAndIntern("楮第嘌")
        '
        'txtSyokugyo
        '
        Me.txtSyokugyo.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSyokugyo.FormatD = TextTransformer.TransformAndIntern("")
        Me.txtSyokugyo.FormatN = TextTransformer.TransformAndIntern("")
        Me.txtSyokugyo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSyokugyo.Location = New System.Drawing.Point(90, 140)
        Me.txtSyokugyo.MoveFocus = True
        Me.txtSyokugyo.Name = TextTransformer.TransformAndIntern("")
        Me.txtSyokugyo.Size = New System.Drawing.Size(240, 24)
        Me.txtSyokugyo.TabIndex = 10
        Me.txtSyokugyo.TextInit = TextTransformer.TransformAndIntern("")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnPrintM)
        Me.GroupBox1.Controls.Add(Me.btnPrintC)
        Me.GroupBox1.Controls.Add(Me.chkPreview)
        Me.GroupBox1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(10, 390)
        Me.GroupBox1.Name = TextTransformer.TransformAndIntern("")
        Me.GroupBox1.Size = New System.Drawing.Size(370, 105)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = TextTransformer.TransformAndIntern("")
        '
        'btnPrintM
        '
        Me.btnPrintM.CatchEnter = False
        Me.btnPrintM.ColorType = UserControl.myButton.GEnm_btnColorType.Normal
        Me.btnPrintM.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrintM.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrintM.Location = New System.Drawing.Point(190, 60)
        Me.btnPrintM.Name = TextTransformer.TransformAndIntern("")
        Me.btnPrintM.Size = New System.Drawing.Size(160, 32)
        Me.btnPrintM.TabIndex = 2
        Me.btnPrintM.Text = TextTransformer.TransformAndIntern("")
        '
        'tabTab1
        '
        Me.tabTab1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tabTab1.Controls.Add(Me.TabPage1)
        Me.tabTab1.Controls.Add(Me.TabPage2)
        Me.tabTab1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tabTab1.Location = New System.Drawing.Point(10, 30)
        Me.tabTab1.mySelectNextControl = True
        Me.tabTab1.Name = TextTransformer.TransformAndIntern("")
        Me.tabTab1.SelectedIndex = 0
        Me.tabTab1.Size = New System.Drawing.Size(495, 305)
        Me.tabTab1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.chkPrint01)
        Me.TabPage1.Controls.Add(Me.chkPrint04)
        Me.TabPage1.Controls.Add(Me.chkPrint03)
        Me.TabPage1.Controls.Add(Me.chkPrint02)
        Me.TabPage1.Controls.Add(Me.chkPrintEmpty)
        Me.TabPage1.Controls.Add(Me.MyLabel2)
        Me.TabPage1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage1.Location = New System.Drawing.Point(4, 31)
        Me.TabPage1.Name = TextTransformer.TransformAndIntern("")
        Me.TabPage1.Size = New System.Drawing.Size(487, 270)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = TextTransformer.TransformAndIntern("〆創倳鍻暜㔁")
        '
        'MyLabel2
        '
        Me.MyLabel2.AutoSize = True
        Me.MyLabel2.BackColor = System.Drawing.Color.Transparent
        Me.MyLabel2.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel2.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.MyLabel2.FormatD = TextTransformer.TransformAndIntern("")
        Me.MyLabel2.FormatN = TextTransformer.TransformAndIntern("")
        Me.MyLabel2.Location = New System.Drawing.Point(10, 195)
        Me.MyLabel2.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel2.Name = TextTransformer.TransformAndIntern("")
        Me.MyLabel2.Size = New System.Drawing.Size(449, 19)
        Me.MyLabel2.TabIndex = 5
        Me.MyLabel2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.MyLabel2.TextInit = TextTransformer.TransformAndIntern("‥拍另曾㑰㕰㙶呧十墐冭㭼㰓䌛黸㽡" & ChrW(&H2002) & "䉽䥛謎拤┄♯琀䎜䫪髹⭤ⱛⴃ")
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lblSeiriNoDesc)
        Me.TabPage2.Controls.Add(Me.lblSeiriNo)
        Me.TabPage2.Controls.Add(Me.txtSeiriNo)
        Me.TabPage2.Controls.Add(Me.lblSubmitDateDesc)
        Me.TabPage2.Controls.Add(Me.txtSubmitDate)
        Me.TabPage2.Controls.Add(Me.lblSubmitDate)
        Me.TabPage2.Controls.Add(Me.lblSimeiKana)
        Me.TabPage2.Controls.Add(Me.txtSimeiKana)
        Me.TabPage2.Controls.Add(Me.lblSimei)
        Me.TabPage2.Controls.Add(Me.txtSimei)
        Me.TabPage2.Controls.Add(Me.lblTel1)
        Me.TabPage2.Controls.Add(Me.lblAddr)
        Me.TabPage2.Controls.Add(Me.txtAddr)
        Me.TabPage2.Controls.Add(Me.txtTel1)
        Me.TabPage2.Controls.Add(Me.lblNouen)
        Me.TabPage2.Controls.Add(Me.txtNouen)
        Me.TabPage2.Controls.Add(Me.lblSyokugyo)
        Me.TabPage2.Controls.Add(Me.txtSyokugyo)
        Me.TabPage2.Location = New System.Drawing.Point(4, 31)
        Me.TabPage2.Name = TextTransformer.TransformAndIntern("")
        Me.TabPage2.Size = New System.Drawing.Size(487, 270)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = TextTransformer.TransformAndIntern("〆創奓鬆独㔁")
        Me.TabPage2.Visible = False
        '
        'lblSeiriNoDesc
        '
        Me.lblSeiriNoDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblSeiriNoDesc.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeiriNoDesc.ForeColor = System.Drawing.Color.Navy
        Me.lblSeiriNoDesc.FormatD = TextTransformer.TransformAndIntern("")
        Me.lblSeiriNoDesc.FormatN = TextTransformer.TransformAndIntern("")
        Me.lblSeiriNoDesc.Location = New System.Drawing.Point(185, 240)
        Me.lblSeiriNoDesc.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblSeiriNoDesc.Name = TextTransformer.TransformAndIntern("")
        Me.lblSeiriNoDesc.Size = New System.Drawing.Size(300, 26)
        Me.lblSeiriNoDesc.TabIndex = 17
        Me.lblSeiriNoDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSeiriNoDesc.TextInit = TextTransformer.TransformAndIntern("")
        '
        'lblSeiriNo
        '
        Me.lblSeiriNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSeiriNo.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeiriNo.ForeColor = System.Drawing.Color.Navy
        Me.lblSeiriNo.FormatD = TextTransformer.TransformAndIntern("")
        Me.lblSeiriNo.FormatN = TextTransformer.TransformAndIntern("")
        Me.lblSeiriNo.Location = New System.Drawing.Point(0, 240)
        Me.lblSeiriNo.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblSeiriNo.Name = TextTransformer.TransformAndIntern("")
        Me.lblSeiriNo.Size = New System.Drawing.Size(85, 26)
        Me.lblSeiriNo.TabIndex = 15
        Me.lblSeiriNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSeiriNo.TextInit = TextTransformer.TransformAndIntern("数甅睨僶")
        '
        'txtSeiriNo
        '
        Me.txtSeiriNo.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSeiriNo.FormatD = TextTransformer.TransformAndIntern("")
        Me.txtSeiriNo.FormatN = TextTransformer.TransformAndIntern("")
        Me.txtSeiriNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSeiriNo.Location = New System.Drawing.Point(90, 240)
        Me.txtSeiriNo.MaxLength = 13
        Me.txtSeiriNo.MoveFocus = True
        Me.txtSeiriNo.Name = TextTransformer.TransformAndIntern("")
        Me.txtSeiriNo.Size = New System.Drawing.Size(85, 24)
        Me.txtSeiriNo.TabIndex = 16
        Me.txtSeiriNo.TextInit = TextTransformer.TransformAndIntern("")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tabTab1)
        Me.GroupBox2.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox2.Location = New System.Drawing.Point(10, 40)
        Me.GroupBox2.Name = TextTransformer.TransformAndIntern("")
        Me.GroupBox2.Size = New System.Drawing.Size(510, 340)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = TextTransformer.TransformAndIntern("却匴蠯墛")
        '
        'HDR_MSG
        '
        Me.HDR_MSG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.HDR_MSG.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HDR_MSG.ForeColor = System.Drawing.Color.Red
        Me.HDR_MSG.FormatD = TextTransformer.TransformAndIntern("")
        Me.HDR_MSG.FormatN = TextTransformer.TransformAndIntern("")
        Me.HDR_MSG.Location = New System.Drawing.Point(10, 10)
        Me.HDR_MSG.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.HDR_MSG.Name = TextTransformer.TransformAndIntern("")
        Me.HDR_MSG.Size = New System.Drawing.Size(510, 22)
        Me.HDR_MSG.TabIndex = 0
        Me.HDR_MSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.HDR_MSG.TextInit = TextTransformer.TransformAndIntern("")
        '
        'PrintOptionsForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(529, 503)
        Me.Controls.Add(Me.HDR_MSG)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = TextTransformer.TransformAndIntern("")
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = TextTransformer.TransformAndIntern("")
        Me.GroupBox1.ResumeLayout(False)
        Me.tabTab1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents chkPrint04 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrint03 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrint02 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrint01 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPreview As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintEmpty As System.Windows.Forms.CheckBox
    Friend WithEvents txtSimeiKana As UserControl.myTextBox
    Friend WithEvents txtSimei As UserControl.myTextBox
    Friend WithEvents txtAddr As UserControl.myTextBox
    Friend WithEvents txtTel1 As UserControl.myTextBox
    Friend WithEvents txtNouen As UserControl.myTextBox
    Friend WithEvents txtSyokugyo As UserControl.myTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPrintC As UserControl.myButton
    Friend WithEvents btnPrintM As UserControl.myButton
    Friend WithEvents tabTab1 As UserControl.myTabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents MyLabel2 As UserControl.myLabel
    Friend WithEvents txtSeiriNo As UserControl.myTextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents HDR_MSG As UserControl.myLabel
    Friend WithEvents lblSimeiKana As UserControl.myLabel
    Friend WithEvents lblSimei As UserControl.myLabel
    Friend WithEvents lblTel1 As UserControl.myLabel
    Friend WithEvents lblAddr As UserControl.myLabel
    Friend WithEvents lblNouen As UserControl.myLabel
    Friend WithEvents lblSyokugyo As UserControl.myLabel
    Friend WithEvents lblSeiriNoDesc As UserControl.myLabel
    Friend WithEvents lblSeiriNo As UserControl.myLabel
    Friend WithEvents lblSubmitDateDesc As UserControl.myLabel
    Friend WithEvents txtSubmitDate As UserControl.myTextBox
    Friend WithEvents lblSubmitDate As UserControl.myLabel
End Class
