Partial Public Class MonthlyLedgerForm
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナ生成のコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub BuildLayout()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MonthlyLedgerForm))
        Me.lblTitle = New UserControl.myLabel()
        Me.Label1 = New UserControl.myLabel()
        Me.btnOK = New UserControl.myButton()
        Me.btnCancel = New UserControl.myButton()
        Me.btnPrint = New UserControl.myButton()
        Me.HDR_MSG = New UserControl.myLabel()
        Me.SttsBar2 = New System.Windows.Forms.StatusBar()
        Me.SttsBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.DataGrid = New UserControl.myC1TrueDBGrid()
        Me.btnKamoku = New UserControl.myButton()
        Me.MonthComboBox = New UserControl.myComboBox()
        Me.lblTuki = New UserControl.myLabel()
        Me.drpKamoku = New UserControl.myC1TrueDBDropdown()
        Me.btnLineDelete = New UserControl.myButton()
        Me.btnLineCopy = New UserControl.myButton()
        Me.btnExport = New UserControl.myButton()
        Me.btnResetCol = New UserControl.myButton()
        Me.btnLineInsert = New UserControl.myButton()
        Me.btnLineDown = New UserControl.myButton()
        Me.btnLineUp = New UserControl.myButton()
        Me.btnSort = New UserControl.myButton()
        Me.Label7 = New UserControl.myLabel()
        Me.btnAllManth = New UserControl.myButton()
        Me.btnCurMonth = New UserControl.myButton()
        Me.btnNextMonth = New UserControl.myButton()
        Me.btnPrevMonth = New UserControl.myButton()
        CType(Me.SttsBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.drpKamoku, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.lblTitle.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.FormatD = TextTransformer.TransformAndIntern("")
        Me.lblTitle.FormatN = TextTransformer.TransformAndIntern("")
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblTitle.Name = TextTransformer.TransformAndIntern("")
        Me.lblTitle.Size = New System.Drawing.Size(283, 28)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblTitle.TextInit = TextTransformer.TransformAndIntern("")
        Me.lblTitle.UseExBorder = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.FormatD = TextTransformer.TransformAndIntern("")
        Me.Label1.FormatN = TextTransformer.TransformAndIntern("")
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label1.Name = TextTransformer.TransformAndIntern("")
        Me.Label1.Size = New System.Drawing.Size(283, 28)
        Me.Label1.TabIndex = 1
        Me.Label1.TextInit = TextTransformer.TransformAndIntern("")
        '
        'btnOK
        '
        Me.btnOK.CatchEnter = False
        Me.btnOK.ColorType = UserControl.myButton.GEnm_btnColorType.CB_UPDATE
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Location = New System.Drawing.Point(676, 8)
        Me.btnOK.Name = TextTransformer.TransformAndIntern("gŰɭ͍ъ")
        Me.btnOK.Size = New System.Drawing.Size(124, 32)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = TextTransformer.TransformAndIntern("")
        '
        'btnCancel
        '
        Me.btnCancel.CatchEnter = False
        Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.CB_UPDATE
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(800, 8)
        Me.btnCancel.Name = TextTransformer.TransformAndIntern("")
        Me.btnCancel.Size = New System.Drawing.Size(124, 32)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = TextTransformer.TransformAndIntern("")
        '
        'btnPrint
        '
        Me.btnPrint.CatchEnter = False
        Me.btnPrint.ColorType = UserControl.myButton.GEnm_btnColorType.CB_UPDATE
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(552, 8)
        Me.btnPrint.Name = TextTransformer.TransformAndIntern("")
        Me.btnPrint.Size = New System.Drawing.Size(124, 32)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = TextTransformer.TransformAndIntern("")
        '
        'HDR_MSG
        '
        Me.HDR_MSG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.HDR_MSG.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HDR_MSG.ForeColor = System.Drawing.Color.Red
        Me.HDR_MSG.FormatD = TextTransformer.TransformAndIntern("")
        Me.HDR_MSG.FormatN = TextTransformer.TransformAndIntern("")
        Me.HDR_MSG.Location = New System.Drawing.Point(16, 44)
        Me.HDR_MSG.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.HDR_MSG.Name = TextTransformer.TransformAndIntern("")
        Me.HDR_MSG.Size = New System.Drawing.Size(904, 22)
        Me.HDR_MSG.TabIndex = 7
        Me.HDR_MSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.HDR_MSG.TextInit = TextTransformer.TransformAndIntern("")
        '
        'SttsBar2
        '
        Me.SttsBar2.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SttsBar2.Location = New System.Drawing.Point(0, 616)
        Me.SttsBar2.Name = TextTransformer.TransformAndIntern("")
        Me.SttsBar2.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.SttsBarPanel1})
        Me.SttsBar2.ShowPanels = True
        Me.SttsBar2.Size = New System.Drawing.Size(936, 24)
        Me.SttsBar2.SizingGrip = False
        Me.SttsBar2.TabIndex = 24
        '
        'SttsBarPanel1
        '
        Me.SttsBarPanel1.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.SttsBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.SttsBarPanel1.Width = 936
        '
        'DataGrid
        '
        Me.DataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGrid.CaptionHeight = 16
        Me.DataGrid.CellImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DataGrid.CollapseColor = System.Drawing.Color.Black
        Me.DataGrid.ExpandColor = System.Drawing.Color.Black
        Me.DataGrid.GroupByCaption = TextTransformer.TransformAndIntern("")
        Me.DataGrid.Images.Add(CType(resources.GetObject(TextTransformer.TransformAndIntern("")), System.Drawing.Image))
        Me.DataGrid.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DataGrid.Location = New System.Drawing.Point(17, 128)
        Me.DataGrid.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.DataGrid.Name = TextTransformer.TransformAndIntern("CőɆ̰")
        Me.DataGrid.PreviewInfo.Caption = TextTransformer.TransformAndIntern("")
        Me.DataGrid.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DataGrid.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DataGrid.PreviewInfo.ZoomFactor = 75
        Me.DataGrid.RecordSelectorWidth = 17
        Me.DataGrid.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.DataGrid.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.DataGrid.RowHeight = 14
        Me.DataGrid.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.DataGrid.Size = New System.Drawing.Size(905, 484)
        Me.DataGrid.TabIndex = 22
        Me.DataGrid.Text = TextTransformer.TransformAndIntern("")
        Me.DataGrid.PropBag = TextTransformer.TransformAndIntern("")
        '
        'btnKamoku
        '
        Me.btnKamoku.CatchEnter = False
        Me.btnKamoku.ColorType = UserControl.myButton.GEnm_btnColorType.CB_UPDATE
        Me.btnKamoku.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnKamoku.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKamoku.Location = New System.Drawing.Point(304, 8)
        Me.btnKamoku.Name = TextTransformer.TransformAndIntern("")
        Me.btnKamoku.Size = New System.Drawing.Size(124, 32)
        Me.btnKamoku.TabIndex = 2
        Me.btnKamoku.Text = TextTransformer.TransformAndIntern("")
        '
        'MonthComboBox
        '
        Me.MonthComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MonthComboBox.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MonthComboBox.Location = New System.Drawing.Point(84, 72)
        Me.MonthComboBox.MaxDropDownItems = 30
        Me.MonthComboBox.myAutoComplete = False
        Me.MonthComboBox.myAutoDropDown = False
        Me.MonthComboBox.myValue = Nothing
        Me.MonthComboBox.Name = TextTransformer.TransformAndIntern("")
        Me.MonthComboBox.Size = New System.Drawing.Size(104, 24)
        Me.MonthComboBox.TabIndex = 9
        '
        'lblTuki
        '
        Me.lblTuki.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.lblTuki.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern(""), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTuki.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTuki.FormatD = TextTransformer.TransformAndIntern("")
        Me.lblTuki.FormatN = TextTransformer.TransformAndIntern("")
        Me.lblTuki.Location = New System.Drawing.Point(16, 72)
        Me.lblTuki.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblTuki.Name = TextTransformer.TransformAndIntern("")
        Me.lblTuki.Size = New System.Drawing.Size(68, 24)
        Me.lblTuki.TabIndex = 8
        Me.lblTuki.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblTuki.TextInit = TextTransformer.TransformAndIntern("有")
        Me.lblTuki.UseExBorder = True
        '
        'drpKamoku
        '
        Me.drpKamoku.AllowColMove = True
        Me.drpKamoku.AllowColSelect = True
        Me.drpKamoku.AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None
        Me.drpKamoku.AlternatingRows = False
        Me.drpKamoku.CaptionHeight = 16
        Me.drpKamoku.ColumnCaptionHeight = 16
        Me.drpKamoku.ColumnFooterHeight = 16
        Me.drpKamoku.FetchRowStyles = False
        Me.drpKamoku.Images.Add(CType(resources.GetObject(TextTransformer.TransformAndIntern("")), System.Drawing.Image))
        Me.drpKamoku.LayoutFileName = TextTransformer.TransformAndIntern("")
        Me.drpKamoku.LayoutName = TextTransformer.TransformAndIntern("")
        Me.drpKamoku.LayoutURL = TextTransformer.TransformAndIntern("")
        Me.drpKamoku.Location = New System.Drawing.Point(40, 152)
        Me.drpKamoku.Name = TextTransformer.TransformAndIntern("")
        Me.drpKamoku.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.drpKamoku.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.drpKamoku.RowHeight = 14
        Me.drpKamoku.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.drpKamoku.ScrollTips = False
        Me.drpKamoku.Size = New System.Drawing.Size(504, 384)
        Me.drpKamoku.TabIndex = 23
        Me.drpKamoku.Text = TextTransformer.TransformAndIntern("")
        Me.drpKamoku.Visible = False
        Me.drpKamoku.PropBag = TextTransformer.TransformAndIntern("")
        '
        'btnLineDelete
        '
        Me.btnLineDelete.CatchEnter = False
        Me.btnLineDelete.ColorType = UserControl.myButton.GEnm_btnColorType.CB_UPDATE
        Me.btnLineDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLineDelete.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLineDelete.Location = New System.Drawing.Point(336, 72)
        Me.btnLineDelete.Name = TextTransformer.TransformAndIntern("")
        Me.btnLineDelete.Size = New System.Drawing.Size(92, 24)
        Me.btnLineDelete.TabIndex = 16
        Me.btnLineDelete.Text = TextTransformer.TransformAndIntern("5襏偈镥")
        '
        'btnLineCopy
        '
        Me.btnLineCopy.CatchEnter = False
        Me.btnLineCopy.ColorType = UserControl.myButton.GEnm_btnColorType.CB_UPDATE
        Me.btnLineCopy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLineCopy.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLineCopy.Location = New System.Drawing.Point(528, 72)
        Me.btnLineCopy.Name = TextTransformer.TransformAndIntern("")
        Me.btnLineCopy.Size = New System.Drawing.Size(92, 24)
        Me.btnLineCopy.TabIndex = 18
        Me.btnLineCopy.Text = TextTransformer.TransformAndIntern("4襈㊰㏖㓽")
        '
        'btnExport
        '
        Me.btnExport.CatchEnter = False
        Me.btnExport.ColorType = UserControl.myButton.GEnm_btnColorType.CB_UPDATE
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExport.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnExport.Location = New System.Drawing.Point(428, 8)
        Me.btnExport.Name = TextTransformer.TransformAndIntern("")
        Me.btnExport.Size = New System.Drawing.Size(124, 32)
        Me.btnExport.TabIndex = 3
        Me.btnExport.Text = TextTransformer.TransformAndIntern("")
        '
        'btnResetCol
        '
        Me.btnResetCol.CatchEnter = False
        Me.btnResetCol.ColorType = UserControl.myButton.GEnm_btnColorType.CB_UPDATE
        Me.btnResetCol.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnResetCol.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnResetCol.Location = New System.Drawing.Point(204, 72)
        Me.btnResetCol.Name = TextTransformer.TransformAndIntern("")
        Me.btnResetCol.Size = New System.Drawing.Size(116, 24)
        Me.btnResetCol.TabIndex = 14
        Me.btnResetCol.Text = TextTransformer.TransformAndIntern("刐彃㊗則㑨朹㙘")
        '
        'btnLineInsert
        '
        Me.btnLineInsert.CatchEnter = False
        Me.btnLineInsert.ColorType = UserControl.myButton.GEnm_btnColorType.CB_UPDATE
        Me.btnLineInsert.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLineInsert.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLineInsert.Location = New System.Drawing.Point(432, 72)
        Me.btnLineInsert.Name = TextTransformer.TransformAndIntern("")
        Me.btnLineInsert.Size = New System.Drawing.Size(92, 24)
        Me.btnLineInsert.TabIndex = 17
        Me.btnLineInsert.Text = TextTransformer.TransformAndIntern("5襏愽剤")
        '
        'btnLineDown
        '
        Me.btnLineDown.CatchEnter = False
        Me.btnLineDown.ColorType = UserControl.myButton.GEnm_btnColorType.CB_UPDATE
        Me.btnLineDown.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLineDown.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLineDown.Location = New System.Drawing.Point(432, 100)
        Me.btnLineDown.Name = TextTransformer.TransformAndIntern("")
        Me.btnLineDown.Size = New System.Drawing.Size(92, 24)
        Me.btnLineDown.TabIndex = 20
        Me.btnLineDown.Text = TextTransformer.TransformAndIntern("三ㅹ")
        '
        'btnLineUp
        '
        Me.btnLineUp.CatchEnter = False
        Me.btnLineUp.ColorType = UserControl.myButton.GEnm_btnColorType.CB_UPDATE
        Me.btnLineUp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLineUp.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLineUp.Location = New System.Drawing.Point(336, 100)
        Me.btnLineUp.Name = TextTransformer.TransformAndIntern("")
        Me.btnLineUp.Size = New System.Drawing.Size(92, 24)
        Me.btnLineUp.TabIndex = 19
        Me.btnLineUp.Text = TextTransformer.TransformAndIntern("丈ㅹ")
        '
        'btnSort
        '
        Me.btnSort.CatchEnter = False
        Me.btnSort.ColorType = UserControl.myButton.GEnm_btnColorType.CB_UPDATE
        Me.btnSort.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSort.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSort.Location = New System.Drawing.Point(204, 100)
        Me.btnSort.Name = TextTransformer.TransformAndIntern("")
        Me.btnSort.Size = New System.Drawing.Size(116, 24)
        Me.btnSort.TabIndex = 15
        Me.btnSort.Text = TextTransformer.TransformAndIntern("无俜㉤晶嘖")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.FormatD = TextTransformer.TransformAndIntern("")
        Me.Label7.FormatN = TextTransformer.TransformAndIntern("")
        Me.Label7.Location = New System.Drawing.Point(528, 104)
        Me.Label7.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label7.Name = TextTransformer.TransformAndIntern("")
        Me.Label7.Size = New System.Drawing.Size(267, 18)
        Me.Label7.TabIndex = 21
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label7.TextInit = TextTransformer.TransformAndIntern(ChrW(8232) & "优䰚竫囚㕡㘌匀㡓泯䓑弄哬㵭顕㾎⁽⅛∃")
        '
        'btnAllManth
        '
        Me.btnAllManth.CatchEnter = False
        Me.btnAllManth.ColorType = UserControl.myButton.GEnm_btnColorType.CB_UPDATE
        Me.btnAllManth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAllManth.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAllManth.Location = New System.Drawing.Point(16, 100)
        Me.btnAllManth.Name = TextTransformer.TransformAndIntern("")
        Me.btnAllManth.Size = New System.Drawing.Size(44, 24)
        Me.btnAllManth.TabIndex = 10
        Me.btnAllManth.Text = TextTransformer.TransformAndIntern("兪ㅧ")
        '
        'btnCurMonth
        '
        Me.btnCurMonth.CatchEnter = False
        Me.btnCurMonth.ColorType = UserControl.myButton.GEnm_btnColorType.CB_UPDATE
        Me.btnCurMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCurMonth.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCurMonth.Location = New System.Drawing.Point(108, 100)
        Me.btnCurMonth.Name = TextTransformer.TransformAndIntern("")
        Me.btnCurMonth.Size = New System.Drawing.Size(40, 24)
        Me.btnCurMonth.TabIndex = 12
        Me.btnCurMonth.Text = TextTransformer.TransformAndIntern("仈昉")
        '
        'btnNextMonth
        '
        Me.btnNextMonth.CatchEnter = False
        Me.btnNextMonth.ColorType = UserControl.myButton.GEnm_btnColorType.CB_UPDATE
        Me.btnNextMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNextMonth.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNextMonth.Location = New System.Drawing.Point(152, 100)
        Me.btnNextMonth.Name = TextTransformer.TransformAndIntern("")
        Me.btnNextMonth.Size = New System.Drawing.Size(36, 24)
        Me.btnNextMonth.TabIndex = 13
        Me.btnNextMonth.Text = TextTransformer.TransformAndIntern("↓")
        '
        'btnPrevMonth
        '
        Me.btnPrevMonth.CatchEnter = False
        Me.btnPrevMonth.ColorType = UserControl.myButton.GEnm_btnColorType.CB_UPDATE
        Me.btnPrevMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrevMonth.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrevMonth.Location = New System.Drawing.Point(68, 100)
        Me.btnPrevMonth.Name = TextTransformer.TransformAndIntern("")
        Me.btnPrevMonth.Size = New System.Drawing.Size(36, 24)
        Me.btnPrevMonth.TabIndex = 11
        Me.btnPrevMonth.Text = TextTransformer.TransformAndIntern("↑")
        '
        'MonthlyLedgerForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 300)
        Me.ClientSize = New System.Drawing.Size(936, 640)
        Me.Controls.Add(Me.btnAllManth)
        Me.Controls.Add(Me.btnCurMonth)
        Me.Controls.Add(Me.btnNextMonth)
        Me.Controls.Add(Me.btnPrevMonth)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnSort)
        Me.Controls.Add(Me.btnLineDown)
        Me.Controls.Add(Me.btnLineUp)
        Me.Controls.Add(Me.btnLineInsert)
        Me.Controls.Add(Me.btnResetCol)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnLineCopy)
        Me.Controls.Add(Me.btnLineDelete)
        Me.Controls.Add(Me.drpKamoku)
        Me.Controls.Add(Me.lblTuki)
        Me.Controls.Add(Me.MonthComboBox)
        Me.Controls.Add(Me.btnKamoku)
        Me.Controls.Add(Me.DataGrid)
        Me.Controls.Add(Me.SttsBar2)
        Me.Controls.Add(Me.HDR_MSG)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = TextTransformer.TransformAndIntern("")
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = TextTransformer.TransformAndIntern("")
        CType(Me.SttsBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.drpKamoku, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
