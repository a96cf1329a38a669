Partial Public Class LedgerForm
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(LedgerForm))
        Me.lblTitle = New UserControl.myLabel
        Me.Label1 = New UserControl.myLabel
        Me.btnOK = New UserControl.myButton
        Me.btnCancel = New UserControl.myButton
        Me.btnPrint = New UserControl.myButton
        Me.HDR_MSG = New UserControl.myLabel
        Me.SttsBar2 = New System.Windows.Forms.StatusBar
        Me.SttsBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.DataGrid = New UserControl.myC1TrueDBGrid
        Me.btnKamoku = New UserControl.myButton
        Me.btnTekiyou = New UserControl.myButton
        Me.MonthComboBox = New UserControl.myComboBox
        Me.MonthLabel = New UserControl.myLabel
        Me.lblZandakaTitle = New UserControl.myLabel
        Me.DescriptionDropdown = New UserControl.myC1TrueDBDropdown
        Me.drpKamoku = New UserControl.myC1TrueDBDropdown
        Me.lblKurikosiZandaka = New UserControl.myLabel
        Me.btnLineDelete = New UserControl.myButton
        Me.btnLineCopy = New UserControl.myButton
        Me.btnExport = New UserControl.myButton
        Me.btnResetCol = New UserControl.myButton
        Me.btnLineInsert = New UserControl.myButton
        Me.btnLineUp = New UserControl.myButton
        Me.btnLineDown = New UserControl.myButton
        Me.btnSort = New UserControl.myButton
        Me.Label7 = New UserControl.myLabel
        Me.btnPrevMonth = New UserControl.myButton
        Me.btnNextMonth = New UserControl.myButton
        Me.btnCurMonth = New UserControl.myButton
        Me.btnAllManth = New UserControl.myButton
        Me.drpMemo = New UserControl.myC1TrueDBDropdown
        CType(Me.SttsBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DescriptionDropdown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.drpKamoku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.drpMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(148, Byte), CType(137, Byte), CType(107, Byte))
        Me.lblTitle.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.FormatD = ""
        Me.lblTitle.FormatN = ""
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Margins = New UserControl.myLabel.clsMargins(0, 0, 4, 0)
        Me.lblTitle.Name = ""
        Me.lblTitle.Size = New System.Drawing.Size(283, 28)
        Me.lblTitle.TabIndex = 0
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
        'btnOK
        '
        Me.btnOK.CatchEnter = False
        Me.btnOK.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Location = New System.Drawing.Point(764, 8)
        Me.btnOK.Name = TextTransformer.TransformAndIntern("gŰɭ͍ъ")
        Me.btnOK.Size = New System.Drawing.Size(116, 32)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = ""
        '
        'btnCancel
        '
        Me.btnCancel.CatchEnter = False
        Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(880, 8)
        Me.btnCancel.Name = ""
        Me.btnCancel.Size = New System.Drawing.Size(116, 32)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = ""
        '
        'btnPrint
        '
        Me.btnPrint.CatchEnter = False
        Me.btnPrint.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(648, 8)
        Me.btnPrint.Name = ""
        Me.btnPrint.Size = New System.Drawing.Size(116, 32)
        Me.btnPrint.TabIndex = 5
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
        Me.HDR_MSG.Size = New System.Drawing.Size(980, 22)
        Me.HDR_MSG.TabIndex = 8
        Me.HDR_MSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.HDR_MSG.TextInit = ""
        '
        'SttsBar2
        '
        Me.SttsBar2.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SttsBar2.Location = New System.Drawing.Point(0, 616)
        Me.SttsBar2.Name = ""
        Me.SttsBar2.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.SttsBarPanel1})
        Me.SttsBar2.ShowPanels = True
        Me.SttsBar2.Size = New System.Drawing.Size(1004, 24)
        Me.SttsBar2.SizingGrip = False
        Me.SttsBar2.TabIndex = 28
        '
        'SttsBarPanel1
        '
        Me.SttsBarPanel1.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.SttsBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.SttsBarPanel1.Width = 1004
        '
        'DataGrid
        '
        Me.DataGrid.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.DataGrid.CaptionHeight = 16
        Me.DataGrid.CellImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DataGrid.CollapseColor = System.Drawing.Color.Black
        Me.DataGrid.ExpandColor = System.Drawing.Color.Black
        Me.DataGrid.GroupByCaption = ""
        Me.DataGrid.Images.Add(CType(resources.GetObject(""), System.Drawing.Image))
        Me.DataGrid.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DataGrid.Location = New System.Drawing.Point(8, 128)
        Me.DataGrid.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.DataGrid.Name = TextTransformer.TransformAndIntern("CőɆ̰")
        Me.DataGrid.PreviewInfo.Caption = ""
        Me.DataGrid.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DataGrid.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DataGrid.PreviewInfo.ZoomFactor = 75.0R
        Me.DataGrid.RecordSelectorWidth = 17
        Me.DataGrid.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.DataGrid.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.DataGrid.RowHeight = 14
        Me.DataGrid.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.DataGrid.Size = New System.Drawing.Size(986, 484)
        Me.DataGrid.TabIndex = 25
        Me.DataGrid.Text = ""
        Me.DataGrid.PropBag = ""
        '
        'btnKamoku
        '
        Me.btnKamoku.CatchEnter = False
        Me.btnKamoku.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnKamoku.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnKamoku.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKamoku.Location = New System.Drawing.Point(300, 8)
        Me.btnKamoku.Name = ""
        Me.btnKamoku.Size = New System.Drawing.Size(116, 32)
        Me.btnKamoku.TabIndex = 2
        Me.btnKamoku.Text = ""
        '
        'btnTekiyou
        '
        Me.btnTekiyou.CatchEnter = False
        Me.btnTekiyou.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnTekiyou.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTekiyou.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTekiyou.Location = New System.Drawing.Point(416, 8)
        Me.btnTekiyou.Name = ""
        Me.btnTekiyou.Size = New System.Drawing.Size(116, 32)
        Me.btnTekiyou.TabIndex = 3
        Me.btnTekiyou.Text = ""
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
        Me.MonthComboBox.Name = ""
        Me.MonthComboBox.Size = New System.Drawing.Size(104, 24)
        Me.MonthComboBox.TabIndex = 10
        '
        'MonthLabel
        '
        Me.MonthLabel.BackColor = System.Drawing.Color.FromArgb(CType(148, Byte), CType(137, Byte), CType(107, Byte))
        Me.MonthLabel.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MonthLabel.ForeColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(255, Byte))
        Me.MonthLabel.FormatD = ""
        Me.MonthLabel.FormatN = ""
        Me.MonthLabel.Location = New System.Drawing.Point(16, 72)
        Me.MonthLabel.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MonthLabel.Name = ""
        Me.MonthLabel.Size = New System.Drawing.Size(68, 24)
        Me.MonthLabel.TabIndex = 9
        Me.MonthLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MonthLabel.TextInit = TextTransformer.TransformAndIntern("有")
        Me.MonthLabel.UseExBorder = True
        '
        'lblZandakaTitle
        '
        Me.lblZandakaTitle.BackColor = System.Drawing.Color.FromArgb(CType(148, Byte), CType(137, Byte), CType(107, Byte))
        Me.lblZandakaTitle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblZandakaTitle.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZandakaTitle.ForeColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(255, Byte))
        Me.lblZandakaTitle.FormatD = ""
        Me.lblZandakaTitle.FormatN = ""
        Me.lblZandakaTitle.Location = New System.Drawing.Point(800, 100)
        Me.lblZandakaTitle.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblZandakaTitle.Name = ""
        Me.lblZandakaTitle.Size = New System.Drawing.Size(73, 23)
        Me.lblZandakaTitle.TabIndex = 23
        Me.lblZandakaTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblZandakaTitle.TextInit = TextTransformer.TransformAndIntern("閏壈榉駙")
        Me.lblZandakaTitle.UseExBorder = True
        '
        'DescriptionDropdown
        '
        Me.DescriptionDropdown.AllowColMove = True
        Me.DescriptionDropdown.AllowColSelect = True
        Me.DescriptionDropdown.AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.AllRows
        Me.DescriptionDropdown.AlternatingRows = False
        Me.DescriptionDropdown.CaptionHeight = 16
        Me.DescriptionDropdown.ColumnCaptionHeight = 16
        Me.DescriptionDropdown.ColumnFooterHeight = 16
        Me.DescriptionDropdown.FetchRowStyles = False
        Me.DescriptionDropdown.Images.Add(CType(resources.GetObject(""), System.Drawing.Image))
        Me.DescriptionDropdown.LayoutFileName = ""
        Me.DescriptionDropdown.LayoutName = ""
        Me.DescriptionDropdown.LayoutURL = ""
        Me.DescriptionDropdown.Location = New System.Drawing.Point(64, 176)
        Me.DescriptionDropdown.Name = ""
        Me.DescriptionDropdown.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.DescriptionDropdown.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.DescriptionDropdown.RowHeight = 14
        Me.DescriptionDropdown.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.DescriptionDropdown.ScrollTips = False
        Me.DescriptionDropdown.Size = New System.Drawing.Size(882, 384)
        Me.DescriptionDropdown.TabIndex = 27
        Me.DescriptionDropdown.Text = ""
        Me.DescriptionDropdown.Visible = False
        Me.DescriptionDropdown.PropBag = ""
        '
        'drpKamoku
        '
        Me.drpKamoku.AllowColMove = True
        Me.drpKamoku.AllowColSelect = True
        Me.drpKamoku.AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.AllRows
        Me.drpKamoku.AlternatingRows = False
        Me.drpKamoku.CaptionHeight = 16
        Me.drpKamoku.ColumnCaptionHeight = 16
        Me.drpKamoku.ColumnFooterHeight = 16
        Me.drpKamoku.FetchRowStyles = False
        Me.drpKamoku.Images.Add(CType(resources.GetObject(""), System.Drawing.Image))
        Me.drpKamoku.LayoutFileName = ""
        Me.drpKamoku.LayoutName = ""
        Me.drpKamoku.LayoutURL = ""
        Me.drpKamoku.Location = New System.Drawing.Point(40, 152)
        Me.drpKamoku.Name = ""
        Me.drpKamoku.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.drpKamoku.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.drpKamoku.RowHeight = 14
        Me.drpKamoku.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.drpKamoku.ScrollTips = False
        Me.drpKamoku.Size = New System.Drawing.Size(504, 384)
        Me.drpKamoku.TabIndex = 26
        Me.drpKamoku.Text = TextTransformer.TransformAndIntern("s")
        Me.drpKamoku.Visible = False
        Me.drpKamoku.PropBag = ""
        '
        'lblKurikosiZandaka
        '
        Me.lblKurikosiZandaka.BackColor = System.Drawing.Color.FromArgb(CType(204, Byte), CType(255, Byte), CType(255, Byte))
        Me.lblKurikosiZandaka.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblKurikosiZandaka.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKurikosiZandaka.ForeColor = System.Drawing.Color.Black
        Me.lblKurikosiZandaka.FormatD = ""
        Me.lblKurikosiZandaka.FormatN = ""
        Me.lblKurikosiZandaka.Location = New System.Drawing.Point(872, 100)
        Me.lblKurikosiZandaka.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblKurikosiZandaka.Name = ""
        Me.lblKurikosiZandaka.Size = New System.Drawing.Size(102, 23)
        Me.lblKurikosiZandaka.TabIndex = 24
        Me.lblKurikosiZandaka.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKurikosiZandaka.TextInit = ""
        Me.lblKurikosiZandaka.UseExBorder = True
        '
        'btnLineDelete
        '
        Me.btnLineDelete.CatchEnter = False
        Me.btnLineDelete.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnLineDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLineDelete.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLineDelete.Location = New System.Drawing.Point(336, 72)
        Me.btnLineDelete.Name = ""
        Me.btnLineDelete.Size = New System.Drawing.Size(92, 24)
        Me.btnLineDelete.TabIndex = 17
        Me.btnLineDelete.Text = TextTransformer.TransformAndIntern("5襏偈镥")
        '
        'btnLineCopy
        '
        Me.btnLineCopy.CatchEnter = False
        Me.btnLineCopy.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnLineCopy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLineCopy.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLineCopy.Location = New System.Drawing.Point(528, 72)
        Me.btnLineCopy.Name = ""
        Me.btnLineCopy.Size = New System.Drawing.Size(92, 24)
        Me.btnLineCopy.TabIndex = 19
        Me.btnLineCopy.Text = TextTransformer.TransformAndIntern("4襈㊰㏖㓽")
        '
        'btnExport
        '
        Me.btnExport.CatchEnter = False
        Me.btnExport.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExport.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnExport.Location = New System.Drawing.Point(532, 8)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(116, 32)
        Me.btnExport.TabIndex = 4
        Me.btnExport.Text = ""
        '
        'btnResetCol
        '
        Me.btnResetCol.CatchEnter = False
        Me.btnResetCol.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnResetCol.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnResetCol.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnResetCol.Location = New System.Drawing.Point(204, 72)
        Me.btnResetCol.Name = ""
        Me.btnResetCol.Size = New System.Drawing.Size(116, 24)
        Me.btnResetCol.TabIndex = 15
        Me.btnResetCol.Text = TextTransformer.TransformAndIntern("刐彃㊗則㑨朹㙘")
        '
        'btnLineInsert
        '
        Me.btnLineInsert.CatchEnter = False
        Me.btnLineInsert.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnLineInsert.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLineInsert.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLineInsert.Location = New System.Drawing.Point(432, 72)
        Me.btnLineInsert.Name = ""
        Me.btnLineInsert.Size = New System.Drawing.Size(92, 24)
        Me.btnLineInsert.TabIndex = 18
        Me.btnLineInsert.Text = TextTransformer.TransformAndIntern("5襏愽剤")
        '
        'btnLineUp
        '
        Me.btnLineUp.CatchEnter = False
        Me.btnLineUp.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnLineUp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLineUp.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLineUp.Location = New System.Drawing.Point(336, 100)
        Me.btnLineUp.Name = ""
        Me.btnLineUp.Size = New System.Drawing.Size(92, 24)
        Me.btnLineUp.TabIndex = 20
        Me.btnLineUp.Text = TextTransformer.TransformAndIntern("丈ㅹ")
        '
        'btnLineDown
        '
        Me.btnLineDown.CatchEnter = False
        Me.btnLineDown.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnLineDown.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLineDown.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLineDown.Location = New System.Drawing.Point(432, 100)
        Me.btnLineDown.Name = ""
        Me.btnLineDown.Size = New System.Drawing.Size(92, 24)
        Me.btnLineDown.TabIndex = 21
        Me.btnLineDown.Text = TextTransformer.TransformAndIntern("三ㅹ")
        '
        'btnSort
        '
        Me.btnSort.CatchEnter = False
        Me.btnSort.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnSort.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSort.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSort.Location = New System.Drawing.Point(204, 100)
        Me.btnSort.Name = ""
        Me.btnSort.Size = New System.Drawing.Size(116, 24)
        Me.btnSort.TabIndex = 16
        Me.btnSort.Text = TextTransformer.TransformAndIntern("无俜㉤晶嘖")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.FormatD = ""
        Me.Label7.FormatN = ""
        Me.Label7.Location = New System.Drawing.Point(528, 104)
        Me.Label7.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label7.Name = ""
        Me.Label7.Size = New System.Drawing.Size(267, 18)
        Me.Label7.TabIndex = 22
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label7.TextInit = TextTransformer.TransformAndIntern(ChrW(&H2028) & "优䰚竫囚㕡㘌匀㡓泯䓑弄哬㵭顕㾎⁽⅛∃")
        '
        'btnPrevMonth
        '
        Me.btnPrevMonth.CatchEnter = False
        Me.btnPrevMonth.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnPrevMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrevMonth.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrevMonth.Location = New System.Drawing.Point(68, 100)
        Me.btnPrevMonth.Name = ""
        Me.btnPrevMonth.Size = New System.Drawing.Size(36, 24)
        Me.btnPrevMonth.TabIndex = 12
        Me.btnPrevMonth.Text = TextTransformer.TransformAndIntern("↑")
        '
        'btnNextMonth
        '
        Me.btnNextMonth.CatchEnter = False
        Me.btnNextMonth.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnNextMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNextMonth.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNextMonth.Location = New System.Drawing.Point(152, 100)
        Me.btnNextMonth.Name = ""
        Me.btnNextMonth.Size = New System.Drawing.Size(36, 24)
        Me.btnNextMonth.TabIndex = 14
        Me.btnNextMonth.Text = TextTransformer.TransformAndIntern("↓")
        '
        'btnCurMonth
        '
        Me.btnCurMonth.CatchEnter = False
        Me.btnCurMonth.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnCurMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCurMonth.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCurMonth.Location = New System.Drawing.Point(108, 100)
        Me.btnCurMonth.Name = ""
        Me.btnCurMonth.Size = New System.Drawing.Size(40, 24)
        Me.btnCurMonth.TabIndex = 13
        Me.btnCurMonth.Text = TextTransformer.TransformAndIntern("仈昉")
        '
        'btnAllManth
        '
        Me.btnAllManth.CatchEnter = False
        Me.btnAllManth.ColorType = UserControl.myButton.GEnm_btnColorType.ctDefault
        Me.btnAllManth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAllManth.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAllManth.Location = New System.Drawing.Point(16, 100)
        Me.btnAllManth.Name = ""
        Me.btnAllManth.Size = New System.Drawing.Size(44, 24)
        Me.btnAllManth.TabIndex = 11
        Me.btnAllManth.Text = TextTransformer.TransformAndIntern("兪ㅧ")
        '
        'drpMemo
        '
        Me.drpMemo.AllowColMove = True
        Me.drpMemo.AllowColSelect = True
        Me.drpMemo.AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.AllRows
        Me.drpMemo.AlternatingRows = False
        Me.drpMemo.CaptionHeight = 16
        Me.drpMemo.ColumnCaptionHeight = 16
        Me.drpMemo.ColumnFooterHeight = 16
        Me.drpMemo.FetchRowStyles = False
        Me.drpMemo.Images.Add(CType(resources.GetObject(""), System.Drawing.Image))
        Me.drpMemo.LayoutFileName = ""
        Me.drpMemo.LayoutName = ""
        Me.drpMemo.LayoutURL = ""
        Me.drpMemo.Location = New System.Drawing.Point(92, 200)
        Me.drpMemo.Name = ""
        Me.drpMemo.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.drpMemo.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.drpMemo.RowHeight = 14
        Me.drpMemo.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.drpMemo.ScrollTips = False
        Me.drpMemo.Size = New System.Drawing.Size(377, 384)
        Me.drpMemo.TabIndex = 29
        Me.drpMemo.Text = TextTransformer.TransformAndIntern("s")
        Me.drpMemo.Visible = False
        Me.drpMemo.PropBag = ""
        '
        'LedgerForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 300)
        Me.ClientSize = New System.Drawing.Size(1004, 640)
        Me.Controls.Add(Me.drpMemo)
        Me.Controls.Add(Me.btnAllManth)
        Me.Controls.Add(Me.btnCurMonth)
        Me.Controls.Add(Me.btnNextMonth)
        Me.Controls.Add(Me.btnPrevMonth)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnSort)
        Me.Controls.Add(Me.btnLineDown)
        Me.Controls.Add(Me.btnLineUp)
        Me.Controls.Add(Me.btnLineInsert)
        Me.Controls.Add(Me.DescriptionDropdown)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnLineCopy)
        Me.Controls.Add(Me.btnLineDelete)
        Me.Controls.Add(Me.lblKurikosiZandaka)
        Me.Controls.Add(Me.drpKamoku)
        Me.Controls.Add(Me.lblZandakaTitle)
        Me.Controls.Add(Me.MonthLabel)
        Me.Controls.Add(Me.MonthComboBox)
        Me.Controls.Add(Me.btnTekiyou)
        Me.Controls.Add(Me.btnKamoku)
        Me.Controls.Add(Me.DataGrid)
        Me.Controls.Add(Me.SttsBar2)
        Me.Controls.Add(Me.HDR_MSG)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnResetCol)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = ""
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        CType(Me.SttsBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DescriptionDropdown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.drpKamoku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.drpMemo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


#End Region

End Class
