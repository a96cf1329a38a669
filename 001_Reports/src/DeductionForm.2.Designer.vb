Option Strict Off
Option Explicit On
Partial Public Class DeductionForm
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DeductionForm))
        Me.Label1 = New UserControl.myLabel
        Me.AccountGrid1 = New UserControl.myC1TrueDBGrid
        Me.Label2 = New UserControl.myLabel
        Me.AccountGrid2 = New UserControl.myC1TrueDBGrid
        Me.DetailGrid = New UserControl.myC1TrueDBGrid
        Me.txtKeisanhouhou = New UserControl.myTextBox
        Me.Label3 = New UserControl.myLabel
        Me.TotalLabelSecond = New UserControl.myLabel
        Me.Label147 = New UserControl.myLabel
        Me.TotalLabelThird = New UserControl.myLabel
        Me.Label4 = New UserControl.myLabel
        Me.Label5 = New UserControl.myLabel
        Me.AccountGrid3 = New UserControl.myC1TrueDBGrid
        Me.Label7 = New UserControl.myLabel
        Me.AmountTextBox1 = New UserControl.myTextBox
        Me.AmountTextBox2 = New UserControl.myTextBox
        Me.BasisLabel = New UserControl.myLabel
        Me.AllowanceText = New UserControl.myTextBox
        Me.TotalLabel = New UserControl.myLabel
        Me.BaseAmountBox = New UserControl.myTextBox
        Me.AvailableAmountLabel = New UserControl.myLabel
        Me.txtTokusyu = New UserControl.myTextBox
        Me.Label10 = New UserControl.myLabel
        Me.Label91 = New UserControl.myLabel
        Me.Label94 = New UserControl.myLabel
        Me.Label98 = New UserControl.myLabel
        Me.Label97 = New UserControl.myLabel
        Me.Label90 = New UserControl.myLabel
        Me.Label71 = New UserControl.myLabel
        Me.Label93 = New UserControl.myLabel
        Me.Label72 = New UserControl.myLabel
        Me.Label73 = New UserControl.myLabel
        Me.Label51 = New UserControl.myLabel
        Me.Label321 = New UserControl.myLabel
        Me.Label322 = New UserControl.myLabel
        Me.Label323 = New UserControl.myLabel
        Me.Label324 = New UserControl.myLabel
        Me.Label325 = New UserControl.myLabel
        Me.Label327 = New UserControl.myLabel
        Me.Label328 = New UserControl.myLabel
        Me.Label329 = New UserControl.myLabel
        Me.Label330 = New UserControl.myLabel
        Me.Label331 = New UserControl.myLabel
        Me.Label332 = New UserControl.myLabel
        Me.Label333 = New UserControl.myLabel
        Me.Label34 = New UserControl.myLabel
        Me.Label335 = New UserControl.myLabel
        Me.Label336 = New UserControl.myLabel
        Me.Label37 = New UserControl.myLabel
        Me.DeductionOption1Radio = New System.Windows.Forms.RadioButton
        Me.Label6 = New UserControl.myLabel
        Me.Label8 = New UserControl.myLabel
        Me.DeductionNoRadio = New System.Windows.Forms.RadioButton
        Me.FirstBracketLabel = New UserControl.myLabel
        Me.FirstBracketRemainderLabel = New UserControl.myLabel
        Me.NoteLabel3 = New UserControl.myLabel
        Me.FeeLabel = New UserControl.myLabel
        Me.Label9 = New UserControl.myLabel
        Me.Label11 = New UserControl.myLabel
        Me.tabTab1 = New UserControl.myTabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnSel1 = New UserControl.myButton
        Me.TotalLabelFirst = New UserControl.myLabel
        Me.MyLabel6 = New UserControl.myLabel
        Me.btnSel2 = New UserControl.myButton
        Me.btnSel3 = New UserControl.myButton
        Me.MyLabel9 = New UserControl.myLabel
        Me.MyLabel1 = New UserControl.myLabel
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.MyLabel2 = New UserControl.myLabel
        Me.AdjustmentBox = New UserControl.myTextBox
        Me.MyLabel4 = New UserControl.myLabel
        Me.Label12 = New UserControl.myLabel
        Me.MyLabel3 = New UserControl.myLabel
        Me.Label13 = New UserControl.myLabel
        CType(Me.AccountGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccountGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccountGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.FormatD = ""
        Me.Label1.FormatN = ""
        Me.Label1.Location = New System.Drawing.Point(0, 8)
        Me.Label1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label1.Name = ""
        Me.Label1.Size = New System.Drawing.Size(237, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.TextInit = TextTransformer.TransformAndIntern("枒欴㋷煐鶦繀㙦螵樖薾缬㭭蘊皖")
        '
        'AccountGrid1
        '
        Me.AccountGrid1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AccountGrid1.CaptionHeight = 16
        Me.AccountGrid1.CellImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AccountGrid1.CollapseColor = System.Drawing.Color.Black
        Me.AccountGrid1.ExpandColor = System.Drawing.Color.Black
        Me.AccountGrid1.GroupByCaption = ""
        Me.AccountGrid1.Images.Add(CType(resources.GetObject(""), System.Drawing.Image))
        Me.AccountGrid1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AccountGrid1.Location = New System.Drawing.Point(4, 28)
        Me.AccountGrid1.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.AccountGrid1.Name = TextTransformer.TransformAndIntern("CőɆ̰")
        Me.AccountGrid1.PreviewInfo.Caption = ""
        Me.AccountGrid1.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.AccountGrid1.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.AccountGrid1.PreviewInfo.ZoomFactor = 75
        Me.AccountGrid1.RecordSelectorWidth = 17
        Me.AccountGrid1.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.AccountGrid1.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.AccountGrid1.RowHeight = 14
        Me.AccountGrid1.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.AccountGrid1.Size = New System.Drawing.Size(877, 153)
        Me.AccountGrid1.TabIndex = 4
        Me.AccountGrid1.Text = ""
        Me.AccountGrid1.PropBag = ""
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label2.FormatD = ""
        Me.Label2.FormatN = ""
        Me.Label2.Location = New System.Drawing.Point(644, 180)
        Me.Label2.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label2.Name = ""
        Me.Label2.Size = New System.Drawing.Size(237, 49)
        Me.Label2.TabIndex = 7
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.TextInit = ""
        Me.Label2.UseExBorder = True
        '
        'AccountGrid2
        '
        Me.AccountGrid2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AccountGrid2.CaptionHeight = 16
        Me.AccountGrid2.CellImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AccountGrid2.CollapseColor = System.Drawing.Color.Black
        Me.AccountGrid2.ExpandColor = System.Drawing.Color.Black
        Me.AccountGrid2.GroupByCaption = ""
        Me.AccountGrid2.Images.Add(CType(resources.GetObject(""), System.Drawing.Image))
        Me.AccountGrid2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AccountGrid2.Location = New System.Drawing.Point(4, 216)
        Me.AccountGrid2.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.AccountGrid2.Name = TextTransformer.TransformAndIntern("CőɆ̳")
        Me.AccountGrid2.PreviewInfo.Caption = ""
        Me.AccountGrid2.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.AccountGrid2.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.AccountGrid2.PreviewInfo.ZoomFactor = 75
        Me.AccountGrid2.RecordSelectorWidth = 17
        Me.AccountGrid2.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.AccountGrid2.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.AccountGrid2.RowHeight = 14
        Me.AccountGrid2.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.AccountGrid2.Size = New System.Drawing.Size(433, 112)
        Me.AccountGrid2.TabIndex = 13
        Me.AccountGrid2.Text = ""
        Me.AccountGrid2.PropBag = ""
        '
        'DetailGrid
        '
        Me.DetailGrid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailGrid.CaptionHeight = 16
        Me.DetailGrid.CellImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DetailGrid.CollapseColor = System.Drawing.Color.Black
        Me.DetailGrid.ExpandColor = System.Drawing.Color.Black
        Me.DetailGrid.GroupByCaption = ""
        Me.DetailGrid.Images.Add(CType(resources.GetObject(""), System.Drawing.Image))
        Me.DetailGrid.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DetailGrid.Location = New System.Drawing.Point(444, 364)
        Me.DetailGrid.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.DetailGrid.Name = TextTransformer.TransformAndIntern("CőɆ̵")
        Me.DetailGrid.PreviewInfo.Caption = ""
        Me.DetailGrid.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DetailGrid.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DetailGrid.PreviewInfo.ZoomFactor = 75
        Me.DetailGrid.RecordSelectorWidth = 17
        Me.DetailGrid.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.DetailGrid.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.DetailGrid.RowHeight = 14
        Me.DetailGrid.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.DetailGrid.Size = New System.Drawing.Size(397, 112)
        Me.DetailGrid.TabIndex = 22
        Me.DetailGrid.Text = ""
        Me.DetailGrid.PropBag = ""
        '
        'txtKeisanhouhou
        '
        Me.txtKeisanhouhou.AutoSize = False
        Me.txtKeisanhouhou.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKeisanhouhou.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKeisanhouhou.FormatD = ""
        Me.txtKeisanhouhou.FormatN = ""
        Me.txtKeisanhouhou.Location = New System.Drawing.Point(644, 228)
        Me.txtKeisanhouhou.MoveFocus = True
        Me.txtKeisanhouhou.Multiline = True
        Me.txtKeisanhouhou.Name = ""
        Me.txtKeisanhouhou.Size = New System.Drawing.Size(237, 88)
        Me.txtKeisanhouhou.TabIndex = 8
        Me.txtKeisanhouhou.TextInit = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.FormatD = ""
        Me.Label3.FormatN = ""
        Me.Label3.Location = New System.Drawing.Point(0, 196)
        Me.Label3.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label3.Name = ""
        Me.Label3.Size = New System.Drawing.Size(152, 20)
        Me.Label3.TabIndex = 9
        Me.Label3.TextInit = TextTransformer.TransformAndIntern("圹俫㋼迅吚悝㙭嚇舲")
        '
        'TotalLabelSecond
        '
        Me.TotalLabelSecond.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.TotalLabelSecond.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TotalLabelSecond.FormatD = ""
        Me.TotalLabelSecond.FormatN = ""
        Me.TotalLabelSecond.Location = New System.Drawing.Point(352, 192)
        Me.TotalLabelSecond.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.TotalLabelSecond.Name = ""
        Me.TotalLabelSecond.Size = New System.Drawing.Size(85, 25)
        Me.TotalLabelSecond.TabIndex = 12
        Me.TotalLabelSecond.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TotalLabelSecond.TextInit = ""
        Me.TotalLabelSecond.UseExBorder = True
        '
        'Label147
        '
        Me.Label147.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label147.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label147.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label147.FormatD = ""
        Me.Label147.FormatN = ""
        Me.Label147.Location = New System.Drawing.Point(268, 192)
        Me.Label147.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label147.Name = ""
        Me.Label147.Size = New System.Drawing.Size(85, 25)
        Me.Label147.TabIndex = 11
        Me.Label147.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label147.TextInit = TextTransformer.TransformAndIntern("凿簉尰圊踉")
        Me.Label147.UseExBorder = True
        '
        'TotalLabelThird
        '
        Me.TotalLabelThird.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TotalLabelThird.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TotalLabelThird.FormatD = ""
        Me.TotalLabelThird.FormatN = ""
        Me.TotalLabelThird.Location = New System.Drawing.Point(332, 340)
        Me.TotalLabelThird.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.TotalLabelThird.Name = ""
        Me.TotalLabelThird.Size = New System.Drawing.Size(69, 25)
        Me.TotalLabelThird.TabIndex = 18
        Me.TotalLabelThird.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TotalLabelThird.TextInit = ""
        Me.TotalLabelThird.UseExBorder = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.FormatD = ""
        Me.Label4.FormatN = ""
        Me.Label4.Location = New System.Drawing.Point(248, 340)
        Me.Label4.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label4.Name = ""
        Me.Label4.Size = New System.Drawing.Size(85, 25)
        Me.Label4.TabIndex = 17
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.TextInit = TextTransformer.TransformAndIntern("凿簉尰圊踉")
        Me.Label4.UseExBorder = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.FormatD = ""
        Me.Label5.FormatN = ""
        Me.Label5.Location = New System.Drawing.Point(4, 344)
        Me.Label5.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label5.Name = ""
        Me.Label5.Size = New System.Drawing.Size(143, 20)
        Me.Label5.TabIndex = 15
        Me.Label5.TextInit = TextTransformer.TransformAndIntern("刡婗側尐憝㕭垇贲")
        '
        'AccountGrid3
        '
        Me.AccountGrid3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AccountGrid3.CaptionHeight = 16
        Me.AccountGrid3.CellImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AccountGrid3.CollapseColor = System.Drawing.Color.Black
        Me.AccountGrid3.ExpandColor = System.Drawing.Color.Black
        Me.AccountGrid3.GroupByCaption = ""
        Me.AccountGrid3.Images.Add(CType(resources.GetObject(""), System.Drawing.Image))
        Me.AccountGrid3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AccountGrid3.Location = New System.Drawing.Point(4, 364)
        Me.AccountGrid3.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.AccountGrid3.Name = TextTransformer.TransformAndIntern("CőɆ̲")
        Me.AccountGrid3.PreviewInfo.Caption = ""
        Me.AccountGrid3.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.AccountGrid3.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.AccountGrid3.PreviewInfo.ZoomFactor = 75
        Me.AccountGrid3.RecordSelectorWidth = 17
        Me.AccountGrid3.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.AccountGrid3.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.AccountGrid3.RowHeight = 14
        Me.AccountGrid3.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.AccountGrid3.Size = New System.Drawing.Size(397, 112)
        Me.AccountGrid3.TabIndex = 19
        Me.AccountGrid3.Text = ""
        Me.AccountGrid3.PropBag = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.FormatD = ""
        Me.Label7.FormatN = ""
        Me.Label7.Location = New System.Drawing.Point(440, 344)
        Me.Label7.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label7.Name = ""
        Me.Label7.Size = New System.Drawing.Size(281, 20)
        Me.Label7.TabIndex = 21
        Me.Label7.TextInit = TextTransformer.TransformAndIntern("稟甖嫤㏵嬌蹻廠籃㡧儹魫㯽榜鳕㹭庇騲")
        '
        'AmountTextBox1
        '
        Me.AmountTextBox1.AutoSize = False
        Me.AmountTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AmountTextBox1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AmountTextBox1.FormatD = ""
        Me.AmountTextBox1.FormatN = ""
        Me.AmountTextBox1.Location = New System.Drawing.Point(380, 28)
        Me.AmountTextBox1.MoveFocus = True
        Me.AmountTextBox1.Name = TextTransformer.TransformAndIntern("HĲȰ")
        Me.AmountTextBox1.Size = New System.Drawing.Size(97, 25)
        Me.AmountTextBox1.TabIndex = 3
        Me.AmountTextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AmountTextBox1.TextInit = TextTransformer.TransformAndIntern("HĲȰ")
        '
        'AmountTextBox2
        '
        Me.AmountTextBox2.AutoSize = False
        Me.AmountTextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AmountTextBox2.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AmountTextBox2.FormatD = ""
        Me.AmountTextBox2.FormatN = ""
        Me.AmountTextBox2.Location = New System.Drawing.Point(380, 52)
        Me.AmountTextBox2.MoveFocus = True
        Me.AmountTextBox2.Name = TextTransformer.TransformAndIntern("HĲȳ")
        Me.AmountTextBox2.Size = New System.Drawing.Size(97, 25)
        Me.AmountTextBox2.TabIndex = 7
        Me.AmountTextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AmountTextBox2.TextInit = TextTransformer.TransformAndIntern("HĲȳ")
        '
        'BasisLabel
        '
        Me.BasisLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BasisLabel.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BasisLabel.FormatD = ""
        Me.BasisLabel.FormatN = ""
        Me.BasisLabel.Location = New System.Drawing.Point(380, 76)
        Me.BasisLabel.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.BasisLabel.Name = TextTransformer.TransformAndIntern("HĲȲ")
        Me.BasisLabel.Size = New System.Drawing.Size(97, 25)
        Me.BasisLabel.TabIndex = 10
        Me.BasisLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BasisLabel.TextInit = TextTransformer.TransformAndIntern("HĲȲ")
        Me.BasisLabel.UseExBorder = True
        '
        'AllowanceText
        '
        Me.AllowanceText.AutoSize = False
        Me.AllowanceText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AllowanceText.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AllowanceText.FormatD = ""
        Me.AllowanceText.FormatN = ""
        Me.AllowanceText.Location = New System.Drawing.Point(380, 100)
        Me.AllowanceText.MoveFocus = True
        Me.AllowanceText.Name = TextTransformer.TransformAndIntern("HĲȵ")
        Me.AllowanceText.Size = New System.Drawing.Size(97, 25)
        Me.AllowanceText.TabIndex = 13
        Me.AllowanceText.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AllowanceText.TextInit = TextTransformer.TransformAndIntern("HĲȵ")
        '
        'TotalLabel
        '
        Me.TotalLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TotalLabel.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TotalLabel.FormatD = ""
        Me.TotalLabel.FormatN = ""
        Me.TotalLabel.Location = New System.Drawing.Point(380, 124)
        Me.TotalLabel.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.TotalLabel.Name = TextTransformer.TransformAndIntern("HĲȴ")
        Me.TotalLabel.Size = New System.Drawing.Size(97, 25)
        Me.TotalLabel.TabIndex = 16
        Me.TotalLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TotalLabel.TextInit = TextTransformer.TransformAndIntern("HĲȴ")
        Me.TotalLabel.UseExBorder = True
        '
        'BaseAmountBox
        '
        Me.BaseAmountBox.AutoSize = False
        Me.BaseAmountBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BaseAmountBox.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BaseAmountBox.FormatD = ""
        Me.BaseAmountBox.FormatN = ""
        Me.BaseAmountBox.Location = New System.Drawing.Point(380, 204)
        Me.BaseAmountBox.MoveFocus = True
        Me.BaseAmountBox.Name = TextTransformer.TransformAndIntern("HĲȷ")
        Me.BaseAmountBox.Size = New System.Drawing.Size(97, 25)
        Me.BaseAmountBox.TabIndex = 21
        Me.BaseAmountBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.BaseAmountBox.TextInit = TextTransformer.TransformAndIntern("HĲȷ")
        '
        'AvailableAmountLabel
        '
        Me.AvailableAmountLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AvailableAmountLabel.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AvailableAmountLabel.FormatD = ""
        Me.AvailableAmountLabel.FormatN = ""
        Me.AvailableAmountLabel.Location = New System.Drawing.Point(380, 252)
        Me.AvailableAmountLabel.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.AvailableAmountLabel.Name = TextTransformer.TransformAndIntern("HĲȶ")
        Me.AvailableAmountLabel.Size = New System.Drawing.Size(97, 25)
        Me.AvailableAmountLabel.TabIndex = 27
        Me.AvailableAmountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AvailableAmountLabel.TextInit = TextTransformer.TransformAndIntern("HĲȶ")
        Me.AvailableAmountLabel.UseExBorder = True
        '
        'txtTokusyu
        '
        Me.txtTokusyu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTokusyu.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTokusyu.FormatD = ""
        Me.txtTokusyu.FormatN = ""
        Me.txtTokusyu.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTokusyu.Location = New System.Drawing.Point(500, 28)
        Me.txtTokusyu.MoveFocus = True
        Me.txtTokusyu.Multiline = True
        Me.txtTokusyu.Name = ""
        Me.txtTokusyu.Size = New System.Drawing.Size(440, 232)
        Me.txtTokusyu.TabIndex = 47
        Me.txtTokusyu.TextInit = ""
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label10.FormatD = ""
        Me.Label10.FormatN = ""
        Me.Label10.Location = New System.Drawing.Point(4, 28)
        Me.Label10.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label10.Name = ""
        Me.Label10.Size = New System.Drawing.Size(345, 25)
        Me.Label10.TabIndex = 1
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label10.TextInit = TextTransformer.TransformAndIntern("倆匩衞䲫㑢㖀㚌怪噱嬂瑳婧鑌")
        Me.Label10.UseExBorder = True
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label91.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label91.FormatD = ""
        Me.Label91.FormatN = ""
        Me.Label91.Location = New System.Drawing.Point(92, 52)
        Me.Label91.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label91.Name = ""
        Me.Label91.Size = New System.Drawing.Size(257, 25)
        Me.Label91.TabIndex = 5
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label91.TextInit = TextTransformer.TransformAndIntern("販儂崚屝關㕢硻噯号蕩㩯㭬㲎膼鿒嬊騉")
        Me.Label91.UseExBorder = True
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label94.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label94.FormatD = ""
        Me.Label94.FormatN = ""
        Me.Label94.Location = New System.Drawing.Point(92, 76)
        Me.Label94.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label94.Name = ""
        Me.Label94.Size = New System.Drawing.Size(257, 25)
        Me.Label94.TabIndex = 8
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label94.TextInit = ""
        Me.Label94.UseExBorder = True
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label98.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label98.FormatD = ""
        Me.Label98.FormatN = ""
        Me.Label98.Location = New System.Drawing.Point(92, 100)
        Me.Label98.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label98.Name = ""
        Me.Label98.Size = New System.Drawing.Size(257, 25)
        Me.Label98.TabIndex = 11
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label98.TextInit = TextTransformer.TransformAndIntern("未影倂絳啧鵌")
        Me.Label98.UseExBorder = True
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label97.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label97.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label97.FormatD = ""
        Me.Label97.FormatN = ""
        Me.Label97.Location = New System.Drawing.Point(4, 124)
        Me.Label97.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label97.Name = ""
        Me.Label97.Size = New System.Drawing.Size(345, 25)
        Me.Label97.TabIndex = 14
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label97.TextInit = ""
        Me.Label97.UseExBorder = True
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label90.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label90.FormatD = ""
        Me.Label90.FormatN = ""
        Me.Label90.Location = New System.Drawing.Point(4, 204)
        Me.Label90.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label90.Name = ""
        Me.Label90.Size = New System.Drawing.Size(345, 25)
        Me.Label90.TabIndex = 19
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label90.TextInit = TextTransformer.TransformAndIntern("朠彿倌㍧䨅埒猥故垓㥭鯓鍌")
        Me.Label90.UseExBorder = True
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label71.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label71.FormatD = ""
        Me.Label71.FormatN = ""
        Me.Label71.Location = New System.Drawing.Point(4, 252)
        Me.Label71.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label71.Name = ""
        Me.Label71.Size = New System.Drawing.Size(345, 25)
        Me.Label71.TabIndex = 25
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label71.TextInit = TextTransformer.TransformAndIntern("靃荢眼坄癴圩斬酮婄㥦䒌扫湅劓㹭黓行")
        Me.Label71.UseExBorder = True
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label93.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label93.FormatD = ""
        Me.Label93.FormatN = ""
        Me.Label93.Location = New System.Drawing.Point(116, 276)
        Me.Label93.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label93.Name = ""
        Me.Label93.Size = New System.Drawing.Size(233, 25)
        Me.Label93.TabIndex = 31
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label93.TextInit = ""
        Me.Label93.UseExBorder = True
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label72.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label72.FormatD = ""
        Me.Label72.FormatN = ""
        Me.Label72.Location = New System.Drawing.Point(116, 300)
        Me.Label72.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label72.Name = ""
        Me.Label72.Size = New System.Drawing.Size(233, 49)
        Me.Label72.TabIndex = 34
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label72.TextInit = TextTransformer.TransformAndIntern("靛荺眴坌發圡斤酦遌")
        Me.Label72.UseExBorder = True
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label73.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label73.FormatD = ""
        Me.Label73.FormatN = ""
        Me.Label73.Location = New System.Drawing.Point(116, 348)
        Me.Label73.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label73.Name = ""
        Me.Label73.Size = New System.Drawing.Size(233, 25)
        Me.Label73.TabIndex = 40
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label73.TextInit = ""
        Me.Label73.UseExBorder = True
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label51.FormatD = ""
        Me.Label51.FormatN = ""
        Me.Label51.Location = New System.Drawing.Point(0, 8)
        Me.Label51.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label51.Name = ""
        Me.Label51.Size = New System.Drawing.Size(199, 20)
        Me.Label51.TabIndex = 0
        Me.Label51.TextInit = TextTransformer.TransformAndIntern("貳儘崜屛闖筶坠齉㡭茊熖")
        '
        'Label321
        '
        Me.Label321.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label321.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label321.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label321.FormatD = ""
        Me.Label321.FormatN = ""
        Me.Label321.Location = New System.Drawing.Point(348, 28)
        Me.Label321.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label321.Name = ""
        Me.Label321.Size = New System.Drawing.Size(33, 25)
        Me.Label321.TabIndex = 2
        Me.Label321.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label321.TextInit = TextTransformer.TransformAndIntern("Xㆦɜ")
        Me.Label321.UseExBorder = True
        '
        'Label322
        '
        Me.Label322.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label322.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label322.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label322.FormatD = ""
        Me.Label322.FormatN = ""
        Me.Label322.Location = New System.Drawing.Point(348, 52)
        Me.Label322.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label322.Name = ""
        Me.Label322.Size = New System.Drawing.Size(33, 25)
        Me.Label322.TabIndex = 6
        Me.Label322.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label322.TextInit = TextTransformer.TransformAndIntern("X㇯ɜ")
        Me.Label322.UseExBorder = True
        '
        'Label323
        '
        Me.Label323.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label323.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label323.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label323.FormatD = ""
        Me.Label323.FormatN = ""
        Me.Label323.Location = New System.Drawing.Point(348, 76)
        Me.Label323.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label323.Name = ""
        Me.Label323.Size = New System.Drawing.Size(33, 25)
        Me.Label323.TabIndex = 9
        Me.Label323.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label323.TextInit = TextTransformer.TransformAndIntern("X㇍ɜ")
        Me.Label323.UseExBorder = True
        '
        'Label324
        '
        Me.Label324.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label324.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label324.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label324.FormatD = ""
        Me.Label324.FormatN = ""
        Me.Label324.Location = New System.Drawing.Point(348, 100)
        Me.Label324.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label324.Name = ""
        Me.Label324.Size = New System.Drawing.Size(33, 25)
        Me.Label324.TabIndex = 12
        Me.Label324.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label324.TextInit = TextTransformer.TransformAndIntern("X㇉ɜ")
        Me.Label324.UseExBorder = True
        '
        'Label325
        '
        Me.Label325.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label325.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label325.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label325.FormatD = ""
        Me.Label325.FormatN = ""
        Me.Label325.Location = New System.Drawing.Point(348, 124)
        Me.Label325.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label325.Name = ""
        Me.Label325.Size = New System.Drawing.Size(33, 25)
        Me.Label325.TabIndex = 15
        Me.Label325.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label325.TextInit = TextTransformer.TransformAndIntern("X㇙ɜ")
        Me.Label325.UseExBorder = True
        '
        'Label327
        '
        Me.Label327.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label327.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label327.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label327.FormatD = ""
        Me.Label327.FormatN = ""
        Me.Label327.Location = New System.Drawing.Point(116, 372)
        Me.Label327.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label327.Name = ""
        Me.Label327.Size = New System.Drawing.Size(233, 49)
        Me.Label327.TabIndex = 43
        Me.Label327.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label327.TextInit = TextTransformer.TransformAndIntern("靛荺眴坌發圡斤酦遌")
        Me.Label327.UseExBorder = True
        '
        'Label328
        '
        Me.Label328.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label328.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label328.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label328.FormatD = ""
        Me.Label328.FormatN = ""
        Me.Label328.Location = New System.Drawing.Point(348, 204)
        Me.Label328.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label328.Name = ""
        Me.Label328.Size = New System.Drawing.Size(33, 25)
        Me.Label328.TabIndex = 20
        Me.Label328.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label328.TextInit = TextTransformer.TransformAndIntern("X㇚ɜ")
        Me.Label328.UseExBorder = True
        '
        'Label329
        '
        Me.Label329.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label329.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label329.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label329.FormatD = ""
        Me.Label329.FormatN = ""
        Me.Label329.Location = New System.Drawing.Point(348, 252)
        Me.Label329.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label329.Name = ""
        Me.Label329.Size = New System.Drawing.Size(33, 25)
        Me.Label329.TabIndex = 26
        Me.Label329.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label329.TextInit = TextTransformer.TransformAndIntern("X㇊ɜ")
        Me.Label329.UseExBorder = True
        '
        'Label330
        '
        Me.Label330.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label330.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label330.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label330.FormatD = ""
        Me.Label330.FormatN = ""
        Me.Label330.Location = New System.Drawing.Point(348, 276)
        Me.Label330.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label330.Name = ""
        Me.Label330.Size = New System.Drawing.Size(33, 25)
        Me.Label330.TabIndex = 32
        Me.Label330.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label330.TextInit = TextTransformer.TransformAndIntern("X㇃ɜ")
        Me.Label330.UseExBorder = True
        '
        'Label331
        '
        Me.Label331.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label331.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label331.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label331.FormatD = ""
        Me.Label331.FormatN = ""
        Me.Label331.Location = New System.Drawing.Point(348, 300)
        Me.Label331.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label331.Name = ""
        Me.Label331.Size = New System.Drawing.Size(33, 49)
        Me.Label331.TabIndex = 35
        Me.Label331.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label331.TextInit = ""
        Me.Label331.UseExBorder = True
        '
        'Label332
        '
        Me.Label332.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label332.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label332.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label332.FormatD = ""
        Me.Label332.FormatN = ""
        Me.Label332.Location = New System.Drawing.Point(348, 348)
        Me.Label332.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label332.Name = ""
        Me.Label332.Size = New System.Drawing.Size(33, 25)
        Me.Label332.TabIndex = 41
        Me.Label332.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label332.TextInit = TextTransformer.TransformAndIntern("X㇃ɜ")
        Me.Label332.UseExBorder = True
        '
        'Label333
        '
        Me.Label333.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label333.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label333.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label333.FormatD = ""
        Me.Label333.FormatN = ""
        Me.Label333.Location = New System.Drawing.Point(348, 372)
        Me.Label333.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label333.Name = ""
        Me.Label333.Size = New System.Drawing.Size(33, 49)
        Me.Label333.TabIndex = 44
        Me.Label333.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label333.TextInit = ""
        Me.Label333.UseExBorder = True
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label34.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label34.FormatD = ""
        Me.Label34.FormatN = ""
        Me.Label34.Location = New System.Drawing.Point(4, 52)
        Me.Label34.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label34.Name = ""
        Me.Label34.Size = New System.Drawing.Size(89, 73)
        Me.Label34.TabIndex = 4
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label34.TextInit = TextTransformer.TransformAndIntern("丑揼衚䲯㑦ԁ" & ChrW(&H601) & "㞂㢂渤味夀ఈഎ灳幧行")
        Me.Label34.UseExBorder = True
        '
        'Label335
        '
        Me.Label335.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label335.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label335.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label335.FormatD = ""
        Me.Label335.FormatN = ""
        Me.Label335.Location = New System.Drawing.Point(28, 276)
        Me.Label335.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label335.Name = ""
        Me.Label335.Size = New System.Drawing.Size(90, 73)
        Me.Label335.TabIndex = 30
        Me.Label335.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label335.TextInit = ""
        Me.Label335.UseExBorder = True
        '
        'Label336
        '
        Me.Label336.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label336.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label336.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label336.FormatD = ""
        Me.Label336.FormatN = ""
        Me.Label336.Location = New System.Drawing.Point(28, 348)
        Me.Label336.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label336.Name = ""
        Me.Label336.Size = New System.Drawing.Size(90, 73)
        Me.Label336.TabIndex = 39
        Me.Label336.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label336.TextInit = ""
        Me.Label336.UseExBorder = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.FormatD = ""
        Me.Label37.FormatN = ""
        Me.Label37.Location = New System.Drawing.Point(496, 8)
        Me.Label37.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label37.Name = ""
        Me.Label37.Size = New System.Drawing.Size(194, 20)
        Me.Label37.TabIndex = 46
        Me.Label37.TextInit = "特記事項（注意事項）"
        '
        'DeductionOption1Radio
        '
        Me.DeductionOption1Radio.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.DeductionOption1Radio.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DeductionOption1Radio.Location = New System.Drawing.Point(5, 277)
        Me.DeductionOption1Radio.Name = ""
        Me.DeductionOption1Radio.Size = New System.Drawing.Size(23, 71)
        Me.DeductionOption1Radio.TabIndex = 29
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label6.FormatD = ""
        Me.Label6.FormatN = ""
        Me.Label6.Location = New System.Drawing.Point(4, 276)
        Me.Label6.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label6.Name = ""
        Me.Label6.Size = New System.Drawing.Size(25, 73)
        Me.Label6.TabIndex = 28
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label6.TextInit = ""
        Me.Label6.UseExBorder = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label8.FormatD = ""
        Me.Label8.FormatN = ""
        Me.Label8.Location = New System.Drawing.Point(4, 348)
        Me.Label8.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label8.Name = ""
        Me.Label8.Size = New System.Drawing.Size(25, 73)
        Me.Label8.TabIndex = 37
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label8.TextInit = ""
        Me.Label8.UseExBorder = True
        '
        'DeductionNoRadio
        '
        Me.DeductionNoRadio.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.DeductionNoRadio.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DeductionNoRadio.Location = New System.Drawing.Point(5, 349)
        Me.DeductionNoRadio.Name = ""
        Me.DeductionNoRadio.Size = New System.Drawing.Size(23, 71)
        Me.DeductionNoRadio.TabIndex = 38
        '
        'FirstBracketLabel
        '
        Me.FirstBracketLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FirstBracketLabel.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FirstBracketLabel.FormatD = ""
        Me.FirstBracketLabel.FormatN = ""
        Me.FirstBracketLabel.Location = New System.Drawing.Point(380, 276)
        Me.FirstBracketLabel.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.FirstBracketLabel.Name = TextTransformer.TransformAndIntern("HĲȹ")
        Me.FirstBracketLabel.Size = New System.Drawing.Size(97, 25)
        Me.FirstBracketLabel.TabIndex = 33
        Me.FirstBracketLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FirstBracketLabel.TextInit = TextTransformer.TransformAndIntern("HĲȹ")
        Me.FirstBracketLabel.UseExBorder = True
        '
        'FirstBracketRemainderLabel
        '
        Me.FirstBracketRemainderLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FirstBracketRemainderLabel.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FirstBracketRemainderLabel.FormatD = ""
        Me.FirstBracketRemainderLabel.FormatN = ""
        Me.FirstBracketRemainderLabel.Location = New System.Drawing.Point(380, 300)
        Me.FirstBracketRemainderLabel.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.FirstBracketRemainderLabel.Name = TextTransformer.TransformAndIntern("HĲȸ")
        Me.FirstBracketRemainderLabel.Size = New System.Drawing.Size(97, 49)
        Me.FirstBracketRemainderLabel.TabIndex = 36
        Me.FirstBracketRemainderLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FirstBracketRemainderLabel.TextInit = TextTransformer.TransformAndIntern("HĲȸ")
        Me.FirstBracketRemainderLabel.UseExBorder = True
        '
        'NoteLabel3
        '
        Me.NoteLabel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.NoteLabel3.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NoteLabel3.FormatD = ""
        Me.NoteLabel3.FormatN = ""
        Me.NoteLabel3.Location = New System.Drawing.Point(380, 348)
        Me.NoteLabel3.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.NoteLabel3.Name = TextTransformer.TransformAndIntern("Hĳȱ")
        Me.NoteLabel3.Size = New System.Drawing.Size(97, 25)
        Me.NoteLabel3.TabIndex = 42
        Me.NoteLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NoteLabel3.TextInit = TextTransformer.TransformAndIntern("Hĳȱ")
        Me.NoteLabel3.UseExBorder = True
        '
        'FeeLabel
        '
        Me.FeeLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FeeLabel.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FeeLabel.FormatD = ""
        Me.FeeLabel.FormatN = ""
        Me.FeeLabel.Location = New System.Drawing.Point(380, 372)
        Me.FeeLabel.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.FeeLabel.Name = TextTransformer.TransformAndIntern("HĳȰ")
        Me.FeeLabel.Size = New System.Drawing.Size(97, 49)
        Me.FeeLabel.TabIndex = 45
        Me.FeeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FeeLabel.TextInit = TextTransformer.TransformAndIntern("HĳȰ")
        Me.FeeLabel.UseExBorder = True
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.FormatD = ""
        Me.Label9.FormatN = ""
        Me.Label9.Location = New System.Drawing.Point(208, 476)
        Me.Label9.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label9.Name = ""
        Me.Label9.Size = New System.Drawing.Size(195, 20)
        Me.Label9.TabIndex = 20
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Label9.TextInit = TextTransformer.TransformAndIntern("‵躿兘㏰闛芄汗銥㢔齡㩉㭽㱛㴃")
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label11.FormatD = ""
        Me.Label11.FormatN = ""
        Me.Label11.Location = New System.Drawing.Point(292, 28)
        Me.Label11.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label11.Name = ""
        Me.Label11.Size = New System.Drawing.Size(421, 21)
        Me.Label11.TabIndex = 5
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label11.TextInit = ""
        Me.Label11.UseExBorder = True
        '
        'tabTab1
        '
        Me.tabTab1.Anchor = CType(System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right Or System.Windows.Forms.AnchorStyles.Bottom, System.Windows.Forms.AnchorStyles)
        Me.tabTab1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tabTab1.Controls.Add(Me.TabPage1)
        Me.tabTab1.Controls.Add(Me.TabPage2)
        Me.tabTab1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tabTab1.Location = New System.Drawing.Point(4, 16)
        Me.tabTab1.mySelectNextControl = True
        Me.tabTab1.Name = ""
        Me.tabTab1.SelectedIndex = 0
        Me.tabTab1.Size = New System.Drawing.Size(982, 532)
        Me.tabTab1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Controls.Add(Me.btnSel1)
        Me.TabPage1.Controls.Add(Me.TotalLabelFirst)
        Me.TabPage1.Controls.Add(Me.MyLabel6)
        Me.TabPage1.Controls.Add(Me.btnSel2)
        Me.TabPage1.Controls.Add(Me.btnSel3)
        Me.TabPage1.Controls.Add(Me.MyLabel9)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.AccountGrid1)
        Me.TabPage1.Controls.Add(Me.txtKeisanhouhou)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.AccountGrid2)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TotalLabelSecond)
        Me.TabPage1.Controls.Add(Me.Label147)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.TotalLabelThird)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.AccountGrid3)
        Me.TabPage1.Controls.Add(Me.DetailGrid)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.MyLabel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 31)
        Me.TabPage1.Name = ""
        Me.TabPage1.Size = New System.Drawing.Size(974, 497)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "材料計算一式"
        '
        'btnSel1
        '
        Me.btnSel1.CatchEnter = False
        Me.btnSel1.ColorType = UserControl.myButton.GEnm_btnColorType.EnterButton
        Me.btnSel1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSel1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSel1.Location = New System.Drawing.Point(388, 4)
        Me.btnSel1.Name = ""
        Me.btnSel1.Size = New System.Drawing.Size(72, 24)
        Me.btnSel1.TabIndex = 1
        Me.btnSel1.Text = TextTransformer.TransformAndIntern("冁謰鉺憟")
        '
        'TotalLabelFirst
        '
        Me.TotalLabelFirst.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.TotalLabelFirst.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TotalLabelFirst.FormatD = ""
        Me.TotalLabelFirst.FormatN = ""
        Me.TotalLabelFirst.Location = New System.Drawing.Point(544, 4)
        Me.TotalLabelFirst.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.TotalLabelFirst.Name = ""
        Me.TotalLabelFirst.Size = New System.Drawing.Size(85, 25)
        Me.TotalLabelFirst.TabIndex = 3
        Me.TotalLabelFirst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TotalLabelFirst.TextInit = ""
        Me.TotalLabelFirst.UseExBorder = True
        '
        'MyLabel6
        '
        Me.MyLabel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.MyLabel6.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyLabel6.FormatD = ""
        Me.MyLabel6.FormatN = ""
        Me.MyLabel6.Location = New System.Drawing.Point(460, 4)
        Me.MyLabel6.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel6.Name = ""
        Me.MyLabel6.Size = New System.Drawing.Size(85, 25)
        Me.MyLabel6.TabIndex = 2
        Me.MyLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel6.TextInit = TextTransformer.TransformAndIntern("凿簉尰圊踉")
        Me.MyLabel6.UseExBorder = True
        '
        'btnSel2
        '
        Me.btnSel2.CatchEnter = False
        Me.btnSel2.ColorType = UserControl.myButton.GEnm_btnColorType.EnterButton
        Me.btnSel2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSel2.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSel2.Location = New System.Drawing.Point(196, 192)
        Me.btnSel2.Name = ""
        Me.btnSel2.Size = New System.Drawing.Size(72, 24)
        Me.btnSel2.TabIndex = 10
        Me.btnSel2.Text = TextTransformer.TransformAndIntern("冁謰鉺憟")
        '
        'btnSel3
        '
        Me.btnSel3.CatchEnter = False
        Me.btnSel3.ColorType = UserControl.myButton.GEnm_btnColorType.EnterButton
        Me.btnSel3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSel3.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSel3.Location = New System.Drawing.Point(176, 340)
        Me.btnSel3.Name = ""
        Me.btnSel3.Size = New System.Drawing.Size(72, 24)
        Me.btnSel3.TabIndex = 16
        Me.btnSel3.Text = TextTransformer.TransformAndIntern("冁謰鉺憟")
        '
        'MyLabel9
        '
        Me.MyLabel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.MyLabel9.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyLabel9.FormatD = ""
        Me.MyLabel9.FormatN = ""
        Me.MyLabel9.Location = New System.Drawing.Point(272, 216)
        Me.MyLabel9.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel9.Name = ""
        Me.MyLabel9.Size = New System.Drawing.Size(81, 46)
        Me.MyLabel9.TabIndex = 14
        Me.MyLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel9.TextInit = TextTransformer.TransformAndIntern("靤筈ȉ̉慲铎")
        Me.MyLabel9.UseExBorder = True
        '
        'MyLabel1
        '
        Me.MyLabel1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel1.ForeColor = System.Drawing.Color.Red
        Me.MyLabel1.FormatD = ""
        Me.MyLabel1.FormatN = ""
        Me.MyLabel1.Location = New System.Drawing.Point(648, 8)
        Me.MyLabel1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel1.Name = ""
        Me.MyLabel1.Size = New System.Drawing.Size(288, 20)
        Me.MyLabel1.TabIndex = 6
        Me.MyLabel1.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.MyLabel1.TextInit = TextTransformer.TransformAndIntern(ChrW(&H202F) & "趺嫠瘹㑾睔龢㜌寛茜㩝㭖繓钫㹩饡⁉ⅽ≛⌃")
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.Add(Me.MyLabel2)
        Me.TabPage2.Controls.Add(Me.AdjustmentBox)
        Me.TabPage2.Controls.Add(Me.MyLabel4)
        Me.TabPage2.Controls.Add(Me.DeductionOption1Radio)
        Me.TabPage2.Controls.Add(Me.DeductionNoRadio)
        Me.TabPage2.Controls.Add(Me.Label98)
        Me.TabPage2.Controls.Add(Me.Label97)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.Label94)
        Me.TabPage2.Controls.Add(Me.Label51)
        Me.TabPage2.Controls.Add(Me.BasisLabel)
        Me.TabPage2.Controls.Add(Me.AllowanceText)
        Me.TabPage2.Controls.Add(Me.Label321)
        Me.TabPage2.Controls.Add(Me.TotalLabel)
        Me.TabPage2.Controls.Add(Me.Label322)
        Me.TabPage2.Controls.Add(Me.Label323)
        Me.TabPage2.Controls.Add(Me.Label324)
        Me.TabPage2.Controls.Add(Me.Label325)
        Me.TabPage2.Controls.Add(Me.AmountTextBox2)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label91)
        Me.TabPage2.Controls.Add(Me.AmountTextBox1)
        Me.TabPage2.Controls.Add(Me.Label332)
        Me.TabPage2.Controls.Add(Me.Label90)
        Me.TabPage2.Controls.Add(Me.Label335)
        Me.TabPage2.Controls.Add(Me.Label336)
        Me.TabPage2.Controls.Add(Me.Label71)
        Me.TabPage2.Controls.Add(Me.Label72)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.FirstBracketLabel)
        Me.TabPage2.Controls.Add(Me.FirstBracketRemainderLabel)
        Me.TabPage2.Controls.Add(Me.NoteLabel3)
        Me.TabPage2.Controls.Add(Me.FeeLabel)
        Me.TabPage2.Controls.Add(Me.Label73)
        Me.TabPage2.Controls.Add(Me.Label333)
        Me.TabPage2.Controls.Add(Me.Label93)
        Me.TabPage2.Controls.Add(Me.BaseAmountBox)
        Me.TabPage2.Controls.Add(Me.Label327)
        Me.TabPage2.Controls.Add(Me.Label328)
        Me.TabPage2.Controls.Add(Me.Label329)
        Me.TabPage2.Controls.Add(Me.Label330)
        Me.TabPage2.Controls.Add(Me.Label331)
        Me.TabPage2.Controls.Add(Me.AvailableAmountLabel)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.TabPage2.Controls.Add(Me.txtTokusyu)
        Me.TabPage2.Controls.Add(Me.MyLabel3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 31)
        Me.TabPage2.Name = ""
        Me.TabPage2.Size = New System.Drawing.Size(974, 497)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "特記事項"
        '
        'MyLabel2
        '
        Me.MyLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.MyLabel2.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyLabel2.FormatD = ""
        Me.MyLabel2.FormatN = ""
        Me.MyLabel2.Location = New System.Drawing.Point(4, 228)
        Me.MyLabel2.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel2.Name = ""
        Me.MyLabel2.Size = New System.Drawing.Size(345, 25)
        Me.MyLabel2.TabIndex = 22
        Me.MyLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel2.TextInit = ""
        Me.MyLabel2.UseExBorder = True
        '
        'AdjustmentBox
        '
        Me.AdjustmentBox.AutoSize = False
        Me.AdjustmentBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AdjustmentBox.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AdjustmentBox.FormatD = ""
        Me.AdjustmentBox.FormatN = ""
        Me.AdjustmentBox.Location = New System.Drawing.Point(380, 228)
        Me.AdjustmentBox.MoveFocus = True
        Me.AdjustmentBox.Name = TextTransformer.TransformAndIntern("Hĳȳ")
        Me.AdjustmentBox.Size = New System.Drawing.Size(97, 25)
        Me.AdjustmentBox.TabIndex = 24
        Me.AdjustmentBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AdjustmentBox.TextInit = TextTransformer.TransformAndIntern("Hĳȳ")
        '
        'MyLabel4
        '
        Me.MyLabel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.MyLabel4.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyLabel4.FormatD = ""
        Me.MyLabel4.FormatN = ""
        Me.MyLabel4.Location = New System.Drawing.Point(348, 228)
        Me.MyLabel4.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel4.Name = ""
        Me.MyLabel4.Size = New System.Drawing.Size(33, 25)
        Me.MyLabel4.TabIndex = 23
        Me.MyLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel4.TextInit = ""
        Me.MyLabel4.UseExBorder = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.FormatD = ""
        Me.Label12.FormatN = ""
        Me.Label12.Location = New System.Drawing.Point(0, 184)
        Me.Label12.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label12.Name = ""
        Me.Label12.Size = New System.Drawing.Size(217, 20)
        Me.Label12.TabIndex = 18
        Me.Label12.TextInit = TextTransformer.TransformAndIntern("非荹眹坃癱圢斡酡遉㥭耊炖")
        '
        'MyLabel3
        '
        Me.MyLabel3.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel3.ForeColor = System.Drawing.Color.Red
        Me.MyLabel3.FormatD = ""
        Me.MyLabel3.FormatN = ""
        Me.MyLabel3.Location = New System.Drawing.Point(156, 148)
        Me.MyLabel3.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel3.Name = ""
        Me.MyLabel3.Size = New System.Drawing.Size(328, 20)
        Me.MyLabel3.TabIndex = 17
        Me.MyLabel3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.MyLabel3.TextInit = ""
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.FormatD = ""
        Me.Label13.FormatN = ""
        Me.Label13.Location = New System.Drawing.Point(280, 16)
        Me.Label13.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label13.Name = ""
        Me.Label13.Size = New System.Drawing.Size(304, 24)
        Me.Label13.TabIndex = 1
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label13.TextInit = ""
        '
        'DeductionForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(988, 550)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.tabTab1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ""
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        CType(Me.AccountGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccountGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccountGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTab1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

	End Sub
#End Region
End Class
