Partial Public Class AccountReportForm
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub BuildLayout()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AccountReportForm))
        Me.lblTitle = New UserControl.myLabel
        Me.Label1 = New UserControl.myLabel
        Me.btnCancel = New UserControl.myButton
        Me.btnPrint = New UserControl.myButton
        Me.HDR_MSG = New UserControl.myLabel
        Me.SttsBar2 = New System.Windows.Forms.StatusBar
        Me.DataGrid = New UserControl.myC1TrueDBGrid
        Me.btnPreview = New UserControl.myButton
        Me.EndMonthCombo = New UserControl.myComboBox
        Me.Label6 = New UserControl.myLabel
        Me.LB_001 = New UserControl.myLabel
        Me.StartMonthCombo = New UserControl.myComboBox
        Me.chkKaipage = New System.Windows.Forms.CheckBox
        Me.btnExport = New UserControl.myButton
        Me.lblGridHelp = New UserControl.myLabel
        Me.cmdRelSisan = New UserControl.myButton
        Me.cmdSelSisan = New UserControl.myButton
        Me.cmdRelHusai = New UserControl.myButton
        Me.cmdSelHusai = New UserControl.myButton
        Me.cmdRelAll = New UserControl.myButton
        Me.cmdSelAll = New UserControl.myButton
        Me.MyLabel1 = New UserControl.myLabel
        Me.cmdSelSyunyu = New UserControl.myButton
        Me.MyLabel2 = New UserControl.myLabel
        Me.MyLabel3 = New UserControl.myLabel
        Me.MyLabel4 = New UserControl.myLabel
        Me.MyLabel5 = New UserControl.myLabel
        Me.cmdRelSyunyu = New UserControl.myButton
        Me.cmdRelSisyutu = New UserControl.myButton
        Me.cmdSelSisyutu = New UserControl.myButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblFilterKamokuY1 = New UserControl.myLabel
        Me.lblFilterKamokuN = New UserControl.myLabel
        Me.rdoFilterKamokuN = New System.Windows.Forms.RadioButton
        Me.rdoFilterKamokuY = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblFilterKamokuY2 = New UserControl.myLabel
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.lblTitle.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.FormatD = ""
        Me.lblTitle.FormatN = ""
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblTitle.Name = ""
        Me.lblTitle.Size = New System.Drawing.Size(283, 28)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblTitle.TextInit = ""
        Me.lblTitle.UseExBorder = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.FormatD = ""
        Me.Label1.FormatN = ""
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label1.Name = ""
        Me.Label1.Size = New System.Drawing.Size(283, 28)
        Me.Label1.TabIndex = 1
        Me.Label1.TextInit = ""
        '
        'btnCancel
        '
        Me.btnCancel.CatchEnter = False
        Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.Fond2
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(864, 8)
        Me.btnCancel.Name = ""
        Me.btnCancel.Size = New System.Drawing.Size(128, 32)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = ""
        '
        'btnPrint
        '
        Me.btnPrint.CatchEnter = False
        Me.btnPrint.ColorType = UserControl.myButton.GEnm_btnColorType.Fond2
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(736, 8)
        Me.btnPrint.Name = ""
        Me.btnPrint.Size = New System.Drawing.Size(128, 32)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = ""
        '
        'HDR_MSG
        '
        Me.HDR_MSG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.HDR_MSG.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HDR_MSG.ForeColor = System.Drawing.Color.Red
        Me.HDR_MSG.FormatD = ""
        Me.HDR_MSG.FormatN = ""
        Me.HDR_MSG.Location = New System.Drawing.Point(16, 44)
        Me.HDR_MSG.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.HDR_MSG.Name = ""
        Me.HDR_MSG.Size = New System.Drawing.Size(976, 22)
        Me.HDR_MSG.TabIndex = 6
        Me.HDR_MSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.HDR_MSG.TextInit = ""
        '
        'SttsBar2
        '
        Me.SttsBar2.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SttsBar2.Location = New System.Drawing.Point(0, 616)
        Me.SttsBar2.Name = ""
        Me.SttsBar2.ShowPanels = True
        Me.SttsBar2.Size = New System.Drawing.Size(1004, 24)
        Me.SttsBar2.SizingGrip = False
        Me.SttsBar2.TabIndex = 16
        '
        'DataGrid
        '
        Me.DataGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGrid.CaptionHeight = 16
        Me.DataGrid.CellImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DataGrid.CollapseColor = System.Drawing.Color.Black
        Me.DataGrid.ExpandColor = System.Drawing.Color.Black
        Me.DataGrid.GroupByCaption = "Drag a column header here to group by that column"
        Me.DataGrid.Images.Add(CType(resources.GetObject(""), System.Drawing.Image))
        Me.DataGrid.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DataGrid.Location = New System.Drawing.Point(348, 108)
        Me.DataGrid.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.DataGrid.Name = TextTransformer.TransformAndIntern("CőɆ̰")
        Me.DataGrid.PreviewInfo.Caption = ""
        Me.DataGrid.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DataGrid.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DataGrid.PreviewInfo.ZoomFactor = 75
        Me.DataGrid.RecordSelectorWidth = 17
        Me.DataGrid.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.DataGrid.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.DataGrid.RowHeight = 14
        Me.DataGrid.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.DataGrid.Size = New System.Drawing.Size(355, 504)
        Me.DataGrid.TabIndex = 13
        Me.DataGrid.Text = ""
        Me.DataGrid.PropBag = ""
        '
        'btnPreview
        '
        Me.btnPreview.CatchEnter = False
        Me.btnPreview.ColorType = UserControl.myButton.GEnm_btnColorType.Fond2
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPreview.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPreview.Location = New System.Drawing.Point(608, 8)
        Me.btnPreview.Name = ""
        Me.btnPreview.Size = New System.Drawing.Size(128, 32)
        Me.btnPreview.TabIndex = 3
        Me.btnPreview.Text = ""
        '
        'EndMonthCombo
        '
        Me.EndMonthCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EndMonthCombo.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.EndMonthCombo.Location = New System.Drawing.Point(208, 80)
        Me.EndMonthCombo.MaxDropDownItems = 30
        Me.EndMonthCombo.myAutoComplete = False
        Me.EndMonthCombo.myAutoDropDown = False
        Me.EndMonthCombo.myValue = CType(Nothing, String)
        Me.EndMonthCombo.Name = ""
        Me.EndMonthCombo.Size = New System.Drawing.Size(104, 24)
        Me.EndMonthCombo.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label6.FormatD = ""
        Me.Label6.FormatN = ""
        Me.Label6.Location = New System.Drawing.Point(180, 82)
        Me.Label6.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label6.Name = ""
        Me.Label6.Size = New System.Drawing.Size(28, 20)
        Me.Label6.TabIndex = 9
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label6.TextInit = TextTransformer.TransformAndIntern("｟")
        '
        'LB_001
        '
        Me.LB_001.BackColor = System.Drawing.Color.Transparent
        Me.LB_001.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_001.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LB_001.FormatD = ""
        Me.LB_001.FormatN = ""
        Me.LB_001.Location = New System.Drawing.Point(24, 82)
        Me.LB_001.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.LB_001.Name = ""
        Me.LB_001.Size = New System.Drawing.Size(48, 20)
        Me.LB_001.TabIndex = 7
        Me.LB_001.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LB_001.TextInit = TextTransformer.TransformAndIntern("朝钒")
        '
        'StartMonthCombo
        '
        Me.StartMonthCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StartMonthCombo.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StartMonthCombo.Location = New System.Drawing.Point(76, 80)
        Me.StartMonthCombo.MaxDropDownItems = 30
        Me.StartMonthCombo.myAutoComplete = False
        Me.StartMonthCombo.myAutoDropDown = False
        Me.StartMonthCombo.myValue = CType(Nothing, String)
        Me.StartMonthCombo.Name = ""
        Me.StartMonthCombo.Size = New System.Drawing.Size(104, 24)
        Me.StartMonthCombo.TabIndex = 8
        '
        'chkKaipage
        '
        Me.chkKaipage.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKaipage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKaipage.Location = New System.Drawing.Point(24, 120)
        Me.chkKaipage.Name = ""
        Me.chkKaipage.Size = New System.Drawing.Size(224, 24)
        Me.chkKaipage.TabIndex = 11
        Me.chkKaipage.Text = TextTransformer.TransformAndIntern("卾区摎㌊緛珧吭㝬洿㧟㫸㮻㱛㶊")
        '
        'btnExport
        '
        Me.btnExport.CatchEnter = False
        Me.btnExport.ColorType = UserControl.myButton.GEnm_btnColorType.Fond2
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExport.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnExport.Location = New System.Drawing.Point(480, 8)
        Me.btnExport.Name = ""
        Me.btnExport.Size = New System.Drawing.Size(128, 32)
        Me.btnExport.TabIndex = 2
        Me.btnExport.Text = ""
        '
        'lblGridHelp
        '
        Me.lblGridHelp.AutoSize = True
        Me.lblGridHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblGridHelp.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGridHelp.ForeColor = System.Drawing.Color.Blue
        Me.lblGridHelp.FormatD = ""
        Me.lblGridHelp.FormatN = ""
        Me.lblGridHelp.Location = New System.Drawing.Point(348, 80)
        Me.lblGridHelp.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblGridHelp.Name = ""
        Me.lblGridHelp.Size = New System.Drawing.Size(424, 20)
        Me.lblGridHelp.TabIndex = 12
        Me.lblGridHelp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGridHelp.TextInit = ""
        '
        'cmdRelSisan
        '
        Me.cmdRelSisan.CatchEnter = False
        Me.cmdRelSisan.ColorType = UserControl.myButton.GEnm_btnColorType.Fond2
        Me.cmdRelSisan.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdRelSisan.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdRelSisan.ForeColor = System.Drawing.Color.Blue
        Me.cmdRelSisan.Location = New System.Drawing.Point(128, 104)
        Me.cmdRelSisan.Name = ""
        Me.cmdRelSisan.Size = New System.Drawing.Size(64, 28)
        Me.cmdRelSisan.TabIndex = 8
        Me.cmdRelSisan.Text = TextTransformer.TransformAndIntern("八裡鑥")
        '
        'cmdSelSisan
        '
        Me.cmdSelSisan.CatchEnter = False
        Me.cmdSelSisan.ColorType = UserControl.myButton.GEnm_btnColorType.Fond2
        Me.cmdSelSisan.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdSelSisan.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSelSisan.ForeColor = System.Drawing.Color.Blue
        Me.cmdSelSisan.Location = New System.Drawing.Point(56, 104)
        Me.cmdSelSisan.Name = ""
        Me.cmdSelSisan.Size = New System.Drawing.Size(64, 28)
        Me.cmdSelSisan.TabIndex = 7
        Me.cmdSelSisan.Text = TextTransformer.TransformAndIntern("八酺悟")
        '
        'cmdRelHusai
        '
        Me.cmdRelHusai.CatchEnter = False
        Me.cmdRelHusai.ColorType = UserControl.myButton.GEnm_btnColorType.Fond2
        Me.cmdRelHusai.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdRelHusai.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdRelHusai.ForeColor = System.Drawing.Color.Blue
        Me.cmdRelHusai.Location = New System.Drawing.Point(128, 140)
        Me.cmdRelHusai.Name = ""
        Me.cmdRelHusai.Size = New System.Drawing.Size(64, 28)
        Me.cmdRelHusai.TabIndex = 11
        Me.cmdRelHusai.Text = TextTransformer.TransformAndIntern("八裡鑥")
        '
        'cmdSelHusai
        '
        Me.cmdSelHusai.CatchEnter = False
        Me.cmdSelHusai.ColorType = UserControl.myButton.GEnm_btnColorType.Fond2
        Me.cmdSelHusai.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdSelHusai.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSelHusai.ForeColor = System.Drawing.Color.Blue
        Me.cmdSelHusai.Location = New System.Drawing.Point(56, 140)
        Me.cmdSelHusai.Name = ""
        Me.cmdSelHusai.Size = New System.Drawing.Size(64, 28)
        Me.cmdSelHusai.TabIndex = 10
        Me.cmdSelHusai.Text = TextTransformer.TransformAndIntern("八酺悟")
        '
        'cmdRelAll
        '
        Me.cmdRelAll.CatchEnter = False
        Me.cmdRelAll.ColorType = UserControl.myButton.GEnm_btnColorType.Fond2
        Me.cmdRelAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdRelAll.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdRelAll.ForeColor = System.Drawing.Color.Blue
        Me.cmdRelAll.Location = New System.Drawing.Point(128, 184)
        Me.cmdRelAll.Name = ""
        Me.cmdRelAll.Size = New System.Drawing.Size(64, 28)
        Me.cmdRelAll.TabIndex = 14
        Me.cmdRelAll.Text = TextTransformer.TransformAndIntern("八裡鑥")
        '
        'cmdSelAll
        '
        Me.cmdSelAll.CatchEnter = False
        Me.cmdSelAll.ColorType = UserControl.myButton.GEnm_btnColorType.Fond2
        Me.cmdSelAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdSelAll.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSelAll.ForeColor = System.Drawing.Color.Blue
        Me.cmdSelAll.Location = New System.Drawing.Point(56, 184)
        Me.cmdSelAll.Name = ""
        Me.cmdSelAll.Size = New System.Drawing.Size(64, 28)
        Me.cmdSelAll.TabIndex = 13
        Me.cmdSelAll.Text = TextTransformer.TransformAndIntern("八酺悟")
        '
        'MyLabel1
        '
        Me.MyLabel1.AutoSize = True
        Me.MyLabel1.BackColor = System.Drawing.Color.Transparent
        Me.MyLabel1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel1.ForeColor = System.Drawing.Color.Black
        Me.MyLabel1.FormatD = ""
        Me.MyLabel1.FormatN = ""
        Me.MyLabel1.Location = New System.Drawing.Point(12, 36)
        Me.MyLabel1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel1.Name = ""
        Me.MyLabel1.Size = New System.Drawing.Size(41, 20)
        Me.MyLabel1.TabIndex = 0
        Me.MyLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel1.TextInit = TextTransformer.TransformAndIntern("双偤")
        '
        'cmdSelSyunyu
        '
        Me.cmdSelSyunyu.CatchEnter = False
        Me.cmdSelSyunyu.ColorType = UserControl.myButton.GEnm_btnColorType.Fond2
        Me.cmdSelSyunyu.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdSelSyunyu.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSelSyunyu.ForeColor = System.Drawing.Color.Blue
        Me.cmdSelSyunyu.Location = New System.Drawing.Point(56, 32)
        Me.cmdSelSyunyu.Name = ""
        Me.cmdSelSyunyu.Size = New System.Drawing.Size(64, 28)
        Me.cmdSelSyunyu.TabIndex = 1
        Me.cmdSelSyunyu.Text = TextTransformer.TransformAndIntern("八酺悟")
        '
        'MyLabel2
        '
        Me.MyLabel2.AutoSize = True
        Me.MyLabel2.BackColor = System.Drawing.Color.Transparent
        Me.MyLabel2.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel2.ForeColor = System.Drawing.Color.Black
        Me.MyLabel2.FormatD = ""
        Me.MyLabel2.FormatN = ""
        Me.MyLabel2.Location = New System.Drawing.Point(12, 72)
        Me.MyLabel2.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel2.Name = ""
        Me.MyLabel2.Size = New System.Drawing.Size(41, 20)
        Me.MyLabel2.TabIndex = 3
        Me.MyLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel2.TextInit = TextTransformer.TransformAndIntern("攭僻")
        '
        'MyLabel3
        '
        Me.MyLabel3.AutoSize = True
        Me.MyLabel3.BackColor = System.Drawing.Color.Transparent
        Me.MyLabel3.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel3.ForeColor = System.Drawing.Color.Black
        Me.MyLabel3.FormatD = ""
        Me.MyLabel3.FormatN = ""
        Me.MyLabel3.Location = New System.Drawing.Point(12, 144)
        Me.MyLabel3.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel3.Name = ""
        Me.MyLabel3.Size = New System.Drawing.Size(41, 20)
        Me.MyLabel3.TabIndex = 9
        Me.MyLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel3.TextInit = TextTransformer.TransformAndIntern("貢冴")
        '
        'MyLabel4
        '
        Me.MyLabel4.AutoSize = True
        Me.MyLabel4.BackColor = System.Drawing.Color.Transparent
        Me.MyLabel4.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel4.ForeColor = System.Drawing.Color.Black
        Me.MyLabel4.FormatD = ""
        Me.MyLabel4.FormatN = ""
        Me.MyLabel4.Location = New System.Drawing.Point(12, 108)
        Me.MyLabel4.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel4.Name = ""
        Me.MyLabel4.Size = New System.Drawing.Size(41, 20)
        Me.MyLabel4.TabIndex = 6
        Me.MyLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel4.TextInit = TextTransformer.TransformAndIntern("賅琢")
        '
        'MyLabel5
        '
        Me.MyLabel5.AutoSize = True
        Me.MyLabel5.BackColor = System.Drawing.Color.Transparent
        Me.MyLabel5.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel5.ForeColor = System.Drawing.Color.Black
        Me.MyLabel5.FormatD = ""
        Me.MyLabel5.FormatN = ""
        Me.MyLabel5.Location = New System.Drawing.Point(12, 188)
        Me.MyLabel5.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel5.Name = ""
        Me.MyLabel5.Size = New System.Drawing.Size(37, 20)
        Me.MyLabel5.TabIndex = 12
        Me.MyLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel5.TextInit = TextTransformer.TransformAndIntern("兪ㅧ")
        '
        'cmdRelSyunyu
        '
        Me.cmdRelSyunyu.CatchEnter = False
        Me.cmdRelSyunyu.ColorType = UserControl.myButton.GEnm_btnColorType.Fond2
        Me.cmdRelSyunyu.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdRelSyunyu.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdRelSyunyu.ForeColor = System.Drawing.Color.Blue
        Me.cmdRelSyunyu.Location = New System.Drawing.Point(128, 32)
        Me.cmdRelSyunyu.Name = ""
        Me.cmdRelSyunyu.Size = New System.Drawing.Size(64, 28)
        Me.cmdRelSyunyu.TabIndex = 2
        Me.cmdRelSyunyu.Text = TextTransformer.TransformAndIntern("八裡鑥")
        '
        'cmdRelSisyutu
        '
        Me.cmdRelSisyutu.CatchEnter = False
        Me.cmdRelSisyutu.ColorType = UserControl.myButton.GEnm_btnColorType.Fond2
        Me.cmdRelSisyutu.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdRelSisyutu.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdRelSisyutu.ForeColor = System.Drawing.Color.Blue
        Me.cmdRelSisyutu.Location = New System.Drawing.Point(128, 68)
        Me.cmdRelSisyutu.Name = ""
        Me.cmdRelSisyutu.Size = New System.Drawing.Size(64, 28)
        Me.cmdRelSisyutu.TabIndex = 5
        Me.cmdRelSisyutu.Text = TextTransformer.TransformAndIntern("八裡鑥")
        '
        'cmdSelSisyutu
        '
        Me.cmdSelSisyutu.CatchEnter = False
        Me.cmdSelSisyutu.ColorType = UserControl.myButton.GEnm_btnColorType.Fond2
        Me.cmdSelSisyutu.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdSelSisyutu.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSelSisyutu.ForeColor = System.Drawing.Color.Blue
        Me.cmdSelSisyutu.Location = New System.Drawing.Point(56, 68)
        Me.cmdSelSisyutu.Name = ""
        Me.cmdSelSisyutu.Size = New System.Drawing.Size(64, 28)
        Me.cmdSelSisyutu.TabIndex = 4
        Me.cmdSelSisyutu.Text = TextTransformer.TransformAndIntern("八酺悟")
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.MyLabel5)
        Me.GroupBox1.Controls.Add(Me.cmdRelSisyutu)
        Me.GroupBox1.Controls.Add(Me.MyLabel2)
        Me.GroupBox1.Controls.Add(Me.MyLabel3)
        Me.GroupBox1.Controls.Add(Me.MyLabel1)
        Me.GroupBox1.Controls.Add(Me.cmdRelHusai)
        Me.GroupBox1.Controls.Add(Me.cmdSelAll)
        Me.GroupBox1.Controls.Add(Me.cmdSelSisyutu)
        Me.GroupBox1.Controls.Add(Me.cmdSelSyunyu)
        Me.GroupBox1.Controls.Add(Me.cmdSelSisan)
        Me.GroupBox1.Controls.Add(Me.cmdRelAll)
        Me.GroupBox1.Controls.Add(Me.MyLabel4)
        Me.GroupBox1.Controls.Add(Me.cmdRelSisan)
        Me.GroupBox1.Controls.Add(Me.cmdSelHusai)
        Me.GroupBox1.Controls.Add(Me.cmdRelSyunyu)
        Me.GroupBox1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(724, 260)
        Me.GroupBox1.Name = ""
        Me.GroupBox1.Size = New System.Drawing.Size(208, 224)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = TextTransformer.TransformAndIntern("万揪鉽憚㓸賡遥")
        '
        'lblFilterKamokuY1
        '
        Me.lblFilterKamokuY1.AutoSize = True
        Me.lblFilterKamokuY1.BackColor = System.Drawing.Color.Transparent
        Me.lblFilterKamokuY1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFilterKamokuY1.ForeColor = System.Drawing.Color.Black
        Me.lblFilterKamokuY1.FormatD = ""
        Me.lblFilterKamokuY1.FormatN = ""
        Me.lblFilterKamokuY1.Location = New System.Drawing.Point(28, 64)
        Me.lblFilterKamokuY1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblFilterKamokuY1.Name = ""
        Me.lblFilterKamokuY1.Size = New System.Drawing.Size(163, 19)
        Me.lblFilterKamokuY1.TabIndex = 3
        Me.lblFilterKamokuY1.TextInit = TextTransformer.TransformAndIntern("后僳缅崴㑡呠咟䤮㡬㥾")
        '
        'lblFilterKamokuN
        '
        Me.lblFilterKamokuN.AutoSize = True
        Me.lblFilterKamokuN.BackColor = System.Drawing.Color.Transparent
        Me.lblFilterKamokuN.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFilterKamokuN.ForeColor = System.Drawing.Color.Black
        Me.lblFilterKamokuN.FormatD = ""
        Me.lblFilterKamokuN.FormatN = ""
        Me.lblFilterKamokuN.Location = New System.Drawing.Point(28, 32)
        Me.lblFilterKamokuN.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblFilterKamokuN.Name = ""
        Me.lblFilterKamokuN.Size = New System.Drawing.Size(93, 19)
        Me.lblFilterKamokuN.TabIndex = 1
        Me.lblFilterKamokuN.TextInit = TextTransformer.TransformAndIntern("たㅼ㉢㍭緓珯")
        '
        'rdoFilterKamokuN
        '
        Me.rdoFilterKamokuN.BackColor = System.Drawing.Color.Transparent
        Me.rdoFilterKamokuN.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoFilterKamokuN.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoFilterKamokuN.Location = New System.Drawing.Point(8, 32)
        Me.rdoFilterKamokuN.Name = ""
        Me.rdoFilterKamokuN.Size = New System.Drawing.Size(20, 19)
        Me.rdoFilterKamokuN.TabIndex = 0
        '
        'rdoFilterKamokuY
        '
        Me.rdoFilterKamokuY.BackColor = System.Drawing.Color.Transparent
        Me.rdoFilterKamokuY.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoFilterKamokuY.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoFilterKamokuY.Location = New System.Drawing.Point(8, 64)
        Me.rdoFilterKamokuY.Name = ""
        Me.rdoFilterKamokuY.Size = New System.Drawing.Size(20, 19)
        Me.rdoFilterKamokuY.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.lblFilterKamokuY2)
        Me.GroupBox2.Controls.Add(Me.lblFilterKamokuY1)
        Me.GroupBox2.Controls.Add(Me.lblFilterKamokuN)
        Me.GroupBox2.Controls.Add(Me.rdoFilterKamokuN)
        Me.GroupBox2.Controls.Add(Me.rdoFilterKamokuY)
        Me.GroupBox2.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(724, 112)
        Me.GroupBox2.Name = ""
        Me.GroupBox2.Size = New System.Drawing.Size(208, 120)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = TextTransformer.TransformAndIntern("衬砹篓痯")
        '
        'lblFilterKamokuY2
        '
        Me.lblFilterKamokuY2.AutoSize = True
        Me.lblFilterKamokuY2.BackColor = System.Drawing.Color.Transparent
        Me.lblFilterKamokuY2.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFilterKamokuY2.ForeColor = System.Drawing.Color.Black
        Me.lblFilterKamokuY2.FormatD = ""
        Me.lblFilterKamokuY2.FormatN = ""
        Me.lblFilterKamokuY2.Location = New System.Drawing.Point(28, 88)
        Me.lblFilterKamokuY2.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblFilterKamokuY2.Name = ""
        Me.lblFilterKamokuY2.Size = New System.Drawing.Size(159, 18)
        Me.lblFilterKamokuY2.TabIndex = 4
        Me.lblFilterKamokuY2.TextInit = ""
        '
        'AccountReportForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1004, 640)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblGridHelp)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.chkKaipage)
        Me.Controls.Add(Me.EndMonthCombo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LB_001)
        Me.Controls.Add(Me.StartMonthCombo)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.DataGrid)
        Me.Controls.Add(Me.SttsBar2)
        Me.Controls.Add(Me.HDR_MSG)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = ""
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
