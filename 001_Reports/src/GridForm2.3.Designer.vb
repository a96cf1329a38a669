Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class GridForm2
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()>  Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(GridForm2))
		Me.Label1 = New UserControl.myLabel()
		Me.Label912 = New UserControl.myLabel()
		Me.Kamoku01 = New UserControl.myLabel()
		Me.Label118 = New UserControl.myLabel()
		Me.Label3 = New UserControl.myLabel()
		Me.Label4 = New UserControl.myLabel()
		Me.Kamoku03 = New UserControl.myLabel()
		Me.Kamoku02 = New UserControl.myLabel()
		Me.Kamoku04 = New UserControl.myLabel()
		Me.Kamoku05 = New UserControl.myLabel()
		Me.Kamoku06 = New UserControl.myLabel()
		Me.Kamoku12 = New UserControl.myLabel()
		Me.Kamoku11 = New UserControl.myLabel()
		Me.Kamoku10 = New UserControl.myLabel()
		Me.Kamoku08 = New UserControl.myLabel()
		Me.Kamoku09 = New UserControl.myLabel()
		Me.Kamoku07 = New UserControl.myLabel()
		Me.Kamoku15 = New UserControl.myLabel()
		Me.Kamoku13 = New UserControl.myLabel()
		Me.Kamoku14 = New UserControl.myLabel()
		Me.Label21 = New UserControl.myLabel()
		Me.Label22 = New UserControl.myLabel()
		Me.Label23 = New UserControl.myLabel()
		Me.Label9 = New UserControl.myLabel()
		Me.GRD1 = New UserControl.myC1TrueDBGrid()
		Me.DetailGrid = New UserControl.myC1TrueDBGrid()
		Me.Label147 = New UserControl.myLabel()
		Me.TotalLabel01 = New UserControl.myLabel()
		Me.TotalLabel02 = New UserControl.myLabel()
		Me.Label10 = New UserControl.myLabel()
		Me.SecondaryGrid = New UserControl.myC1TrueDBGrid()
		Me.Label12 = New UserControl.myLabel()
		Me.Label13 = New UserControl.myLabel()
		Me.DetailGrid4 = New UserControl.myC1TrueDBGrid()
		Me.DetailGrid5 = New UserControl.myC1TrueDBGrid()
		Me.TotalLabel03 = New UserControl.myLabel()
		Me.Label15 = New UserControl.myLabel()
		Me.Label16 = New UserControl.myLabel()
		Me.Label29 = New UserControl.myLabel()
		Me.Label30 = New UserControl.myLabel()
		Me.Label31 = New UserControl.myLabel()
		Me.Label2 = New UserControl.myLabel()
		Me.Label5 = New UserControl.myLabel()
		Me.Label6 = New UserControl.myLabel()
		Me.Label8 = New UserControl.myLabel()
		Me.Label27 = New UserControl.myLabel()
		Me.Label28 = New UserControl.myLabel()
		Me.Label32 = New UserControl.myLabel()
		Me.Label33 = New UserControl.myLabel()
		Me.Label34 = New UserControl.myLabel()
		Me.Label35 = New UserControl.myLabel()
		Me.Label36 = New UserControl.myLabel()
		Me.Label37 = New UserControl.myLabel()
		Me.Label11 = New UserControl.myLabel()
		Me.tabTab1 = New UserControl.myTabControl()
		Me.TabPage1 = New System.Windows.Forms.TabPage
		Me.MyLabel10 = New UserControl.myLabel()
		Me.MyLabel9 = New UserControl.myLabel()
		Me.MyLabel8 = New UserControl.myLabel()
		Me.MyLabel7 = New UserControl.myLabel()
		Me.TotalLabel04 = New UserControl.myLabel()
		Me.Label17 = New UserControl.myLabel()
		Me.Label14 = New UserControl.myLabel()
		Me.MyLabel5 = New UserControl.myLabel()
		Me.TabPage2 = New System.Windows.Forms.TabPage
		Me.btnSel3 = New UserControl.myButton()
		Me.btnSel5 = New UserControl.myButton()
		Me.btnSel2 = New UserControl.myButton()
		Me.MyLabel6 = New UserControl.myLabel()
		Me.MyLabel4 = New UserControl.myLabel()
		Me.txtNinbun = New UserControl.myTextBox()
		Me.MyLabel2 = New UserControl.myLabel()
		Me.MyLabel1 = New UserControl.myLabel()
		Me.MyLabel3 = New UserControl.myLabel()
		Me.Label7 = New UserControl.myLabel()
		CType(Me.GRD1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.SecondaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DetailGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DetailGrid5, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.tabTab1.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.TabPage2.SuspendLayout()
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label1.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label1.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label1.Location = New System.Drawing.Point(0, 8)
		Me.Label1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label1.Name = TextTransformer.TransformAndIntern("")
		Me.Label1.Size = New System.Drawing.Size(126, 20)
		Me.Label1.TabIndex = 0
		Me.Label1.TextInit = TextTransformer.TransformAndIntern("叉偣鏔魉㑭咇谲")
		'
		'Label912
		'
		Me.Label912.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label912.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label912.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label912.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label912.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label912.Location = New System.Drawing.Point(4, 28)
		Me.Label912.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label912.Name = TextTransformer.TransformAndIntern("")
		Me.Label912.Size = New System.Drawing.Size(129, 41)
		Me.Label912.TabIndex = 3
		Me.Label912.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label912.TextInit = TextTransformer.TransformAndIntern("匸匇")
		Me.Label912.UseExBorder = True
		'
		'Kamoku01
		'
		Me.Kamoku01.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Kamoku01.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Kamoku01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Kamoku01.FormatD = TextTransformer.TransformAndIntern("")
		Me.Kamoku01.FormatN = TextTransformer.TransformAndIntern("")
		Me.Kamoku01.Location = New System.Drawing.Point(28, 68)
		Me.Kamoku01.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Kamoku01.Name = TextTransformer.TransformAndIntern("")
		Me.Kamoku01.Size = New System.Drawing.Size(105, 25)
		Me.Kamoku01.TabIndex = 8
		Me.Kamoku01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Kamoku01.TextInit = TextTransformer.TransformAndIntern("")
		Me.Kamoku01.UseExBorder = True
		'
		'Label118
		'
		Me.Label118.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label118.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label118.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label118.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label118.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label118.Location = New System.Drawing.Point(4, 68)
		Me.Label118.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label118.Name = TextTransformer.TransformAndIntern("")
		Me.Label118.Size = New System.Drawing.Size(25, 217)
		Me.Label118.TabIndex = 7
		Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label118.TextInit = TextTransformer.TransformAndIntern("")
		Me.Label118.UseExBorder = True
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label3.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label3.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label3.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label3.Location = New System.Drawing.Point(4, 284)
		Me.Label3.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label3.Name = TextTransformer.TransformAndIntern("")
		Me.Label3.Size = New System.Drawing.Size(25, 73)
		Me.Label3.TabIndex = 18
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label3.TextInit = TextTransformer.TransformAndIntern("")
		Me.Label3.UseExBorder = True
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label4.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label4.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label4.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label4.Location = New System.Drawing.Point(28, 212)
		Me.Label4.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label4.Name = TextTransformer.TransformAndIntern("")
		Me.Label4.Size = New System.Drawing.Size(25, 73)
		Me.Label4.TabIndex = 14
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label4.TextInit = TextTransformer.TransformAndIntern("")
		Me.Label4.UseExBorder = True
		'
		'Kamoku03
		'
		Me.Kamoku03.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Kamoku03.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Kamoku03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Kamoku03.FormatD = TextTransformer.TransformAndIntern("")
		Me.Kamoku03.FormatN = TextTransformer.TransformAndIntern("")
		Me.Kamoku03.Location = New System.Drawing.Point(28, 116)
		Me.Kamoku03.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Kamoku03.Name = TextTransformer.TransformAndIntern("")
		Me.Kamoku03.Size = New System.Drawing.Size(105, 25)
		Me.Kamoku03.TabIndex = 10
		Me.Kamoku03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Kamoku03.TextInit = TextTransformer.TransformAndIntern("")
		Me.Kamoku03.UseExBorder = True
		'
		'Kamoku02
		'
		Me.Kamoku02.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Kamoku02.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Kamoku02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Kamoku02.FormatD = TextTransformer.TransformAndIntern("")
		Me.Kamoku02.FormatN = TextTransformer.TransformAndIntern("")
		Me.Kamoku02.Location = New System.Drawing.Point(28, 92)
		Me.Kamoku02.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Kamoku02.Name = TextTransformer.TransformAndIntern("")
		Me.Kamoku02.Size = New System.Drawing.Size(105, 25)
		Me.Kamoku02.TabIndex = 9
		Me.Kamoku02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Kamoku02.TextInit = TextTransformer.TransformAndIntern("")
		Me.Kamoku02.UseExBorder = True
		'
		'Kamoku04
		'
		Me.Kamoku04.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Kamoku04.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Kamoku04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Kamoku04.FormatD = TextTransformer.TransformAndIntern("")
		Me.Kamoku04.FormatN = TextTransformer.TransformAndIntern("")
		Me.Kamoku04.Location = New System.Drawing.Point(28, 140)
		Me.Kamoku04.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Kamoku04.Name = TextTransformer.TransformAndIntern("")
		Me.Kamoku04.Size = New System.Drawing.Size(105, 25)
		Me.Kamoku04.TabIndex = 11
		Me.Kamoku04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Kamoku04.TextInit = TextTransformer.TransformAndIntern("")
		Me.Kamoku04.UseExBorder = True
		'
		'Kamoku05
		'
		Me.Kamoku05.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Kamoku05.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Kamoku05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Kamoku05.FormatD = TextTransformer.TransformAndIntern("")
		Me.Kamoku05.FormatN = TextTransformer.TransformAndIntern("")
		Me.Kamoku05.Location = New System.Drawing.Point(28, 164)
		Me.Kamoku05.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Kamoku05.Name = TextTransformer.TransformAndIntern("")
		Me.Kamoku05.Size = New System.Drawing.Size(105, 25)
		Me.Kamoku05.TabIndex = 12
		Me.Kamoku05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Kamoku05.TextInit = TextTransformer.TransformAndIntern("")
		Me.Kamoku05.UseExBorder = True
		'
		'Kamoku06
		'
		Me.Kamoku06.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Kamoku06.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Kamoku06.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Kamoku06.FormatD = TextTransformer.TransformAndIntern("")
		Me.Kamoku06.FormatN = TextTransformer.TransformAndIntern("")
		Me.Kamoku06.Location = New System.Drawing.Point(28, 188)
		Me.Kamoku06.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Kamoku06.Name = TextTransformer.TransformAndIntern("")
		Me.Kamoku06.Size = New System.Drawing.Size(105, 25)
		Me.Kamoku06.TabIndex = 13
		Me.Kamoku06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Kamoku06.TextInit = TextTransformer.TransformAndIntern("")
		Me.Kamoku06.UseExBorder = True
		'
		'Kamoku12
		'
		Me.Kamoku12.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Kamoku12.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Kamoku12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Kamoku12.FormatD = TextTransformer.TransformAndIntern("")
		Me.Kamoku12.FormatN = TextTransformer.TransformAndIntern("")
		Me.Kamoku12.Location = New System.Drawing.Point(28, 332)
		Me.Kamoku12.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Kamoku12.Name = TextTransformer.TransformAndIntern("")
		Me.Kamoku12.Size = New System.Drawing.Size(105, 25)
		Me.Kamoku12.TabIndex = 21
		Me.Kamoku12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Kamoku12.TextInit = TextTransformer.TransformAndIntern("")
		Me.Kamoku12.UseExBorder = True
		'
		'Kamoku11
		'
		Me.Kamoku11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Kamoku11.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Kamoku11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Kamoku11.FormatD = TextTransformer.TransformAndIntern("")
		Me.Kamoku11.FormatN = TextTransformer.TransformAndIntern("")
		Me.Kamoku11.Location = New System.Drawing.Point(28, 308)
		Me.Kamoku11.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Kamoku11.Name = TextTransformer.TransformAndIntern("")
		Me.Kamoku11.Size = New System.Drawing.Size(105, 25)
		Me.Kamoku11.TabIndex = 20
		Me.Kamoku11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Kamoku11.TextInit = TextTransformer.TransformAndIntern("")
		Me.Kamoku11.UseExBorder = True
		'
		'Kamoku10
		'
		Me.Kamoku10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Kamoku10.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Kamoku10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Kamoku10.FormatD = TextTransformer.TransformAndIntern("")
		Me.Kamoku10.FormatN = TextTransformer.TransformAndIntern("")
		Me.Kamoku10.Location = New System.Drawing.Point(28, 284)
		Me.Kamoku10.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Kamoku10.Name = TextTransformer.TransformAndIntern("")
		Me.Kamoku10.Size = New System.Drawing.Size(105, 25)
		Me.Kamoku10.TabIndex = 19
		Me.Kamoku10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Kamoku10.TextInit = TextTransformer.TransformAndIntern("")
		Me.Kamoku10.UseExBorder = True
		'
		'Kamoku08
		'
		Me.Kamoku08.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Kamoku08.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Kamoku08.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Kamoku08.FormatD = TextTransformer.TransformAndIntern("")
		Me.Kamoku08.FormatN = TextTransformer.TransformAndIntern("")
		Me.Kamoku08.Location = New System.Drawing.Point(52, 236)
		Me.Kamoku08.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Kamoku08.Name = TextTransformer.TransformAndIntern("")
		Me.Kamoku08.Size = New System.Drawing.Size(81, 25)
		Me.Kamoku08.TabIndex = 16
		Me.Kamoku08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Kamoku08.TextInit = TextTransformer.TransformAndIntern("")
		Me.Kamoku08.UseExBorder = True
		'
		'Kamoku09
		'
		Me.Kamoku09.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Kamoku09.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Kamoku09.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Kamoku09.FormatD = TextTransformer.TransformAndIntern("")
		Me.Kamoku09.FormatN = TextTransformer.TransformAndIntern("")
		Me.Kamoku09.Location = New System.Drawing.Point(52, 260)
		Me.Kamoku09.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Kamoku09.Name = TextTransformer.TransformAndIntern("")
		Me.Kamoku09.Size = New System.Drawing.Size(81, 25)
		Me.Kamoku09.TabIndex = 17
		Me.Kamoku09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Kamoku09.TextInit = TextTransformer.TransformAndIntern("")
		Me.Kamoku09.UseExBorder = True
		'
		'Kamoku07
		'
		Me.Kamoku07.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Kamoku07.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Kamoku07.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Kamoku07.FormatD = TextTransformer.TransformAndIntern("")
		Me.Kamoku07.FormatN = TextTransformer.TransformAndIntern("")
		Me.Kamoku07.Location = New System.Drawing.Point(52, 212)
		Me.Kamoku07.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Kamoku07.Name = TextTransformer.TransformAndIntern("")
		Me.Kamoku07.Size = New System.Drawing.Size(81, 25)
		Me.Kamoku07.TabIndex = 15
		Me.Kamoku07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Kamoku07.TextInit = TextTransformer.TransformAndIntern("")
		Me.Kamoku07.UseExBorder = True
		'
		'Kamoku15
		'
		Me.Kamoku15.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Kamoku15.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Kamoku15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Kamoku15.FormatD = TextTransformer.TransformAndIntern("")
		Me.Kamoku15.FormatN = TextTransformer.TransformAndIntern("")
		Me.Kamoku15.Location = New System.Drawing.Point(28, 428)
		Me.Kamoku15.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Kamoku15.Name = TextTransformer.TransformAndIntern("")
		Me.Kamoku15.Size = New System.Drawing.Size(105, 25)
		Me.Kamoku15.TabIndex = 26
		Me.Kamoku15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Kamoku15.TextInit = TextTransformer.TransformAndIntern("")
		Me.Kamoku15.UseExBorder = True
		'
		'Kamoku13
		'
		Me.Kamoku13.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Kamoku13.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Kamoku13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Kamoku13.FormatD = TextTransformer.TransformAndIntern("")
		Me.Kamoku13.FormatN = TextTransformer.TransformAndIntern("")
		Me.Kamoku13.Location = New System.Drawing.Point(28, 380)
		Me.Kamoku13.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Kamoku13.Name = TextTransformer.TransformAndIntern("")
		Me.Kamoku13.Size = New System.Drawing.Size(105, 25)
		Me.Kamoku13.TabIndex = 24
		Me.Kamoku13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Kamoku13.TextInit = TextTransformer.TransformAndIntern("")
		Me.Kamoku13.UseExBorder = True
		'
		'Kamoku14
		'
		Me.Kamoku14.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Kamoku14.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Kamoku14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Kamoku14.FormatD = TextTransformer.TransformAndIntern("")
		Me.Kamoku14.FormatN = TextTransformer.TransformAndIntern("")
		Me.Kamoku14.Location = New System.Drawing.Point(28, 404)
		Me.Kamoku14.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Kamoku14.Name = TextTransformer.TransformAndIntern("")
		Me.Kamoku14.Size = New System.Drawing.Size(105, 25)
		Me.Kamoku14.TabIndex = 25
		Me.Kamoku14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Kamoku14.TextInit = TextTransformer.TransformAndIntern("")
		Me.Kamoku14.UseExBorder = True
		'
		'Label21
		'
		Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label21.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label21.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label21.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label21.Location = New System.Drawing.Point(4, 356)
		Me.Label21.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label21.Name = TextTransformer.TransformAndIntern("")
		Me.Label21.Size = New System.Drawing.Size(129, 25)
		Me.Label21.TabIndex = 22
		Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label21.TextInit = TextTransformer.TransformAndIntern("辶琠火褉")
		Me.Label21.UseExBorder = True
		'
		'Label22
		'
		Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label22.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label22.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label22.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label22.Location = New System.Drawing.Point(4, 380)
		Me.Label22.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label22.Name = TextTransformer.TransformAndIntern("")
		Me.Label22.Size = New System.Drawing.Size(25, 73)
		Me.Label22.TabIndex = 23
		Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label22.TextInit = TextTransformer.TransformAndIntern("")
		Me.Label22.UseExBorder = True
		'
		'Label23
		'
		Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label23.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label23.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label23.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label23.Location = New System.Drawing.Point(4, 452)
		Me.Label23.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label23.Name = TextTransformer.TransformAndIntern("")
		Me.Label23.Size = New System.Drawing.Size(129, 25)
		Me.Label23.TabIndex = 27
		Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label23.TextInit = TextTransformer.TransformAndIntern("")
		Me.Label23.UseExBorder = True
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.Color.Transparent
		Me.Label9.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label9.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label9.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label9.Location = New System.Drawing.Point(444, 148)
		Me.Label9.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label9.Name = TextTransformer.TransformAndIntern("")
		Me.Label9.Size = New System.Drawing.Size(108, 20)
		Me.Label9.TabIndex = 22
		Me.Label9.TextInit = TextTransformer.TransformAndIntern("雁便躿㍭喇輲")
		'
		'GRD1
		'
		Me.GRD1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.GRD1.CaptionHeight = 16
		Me.GRD1.CellImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.GRD1.CollapseColor = System.Drawing.Color.Black
		Me.GRD1.ExpandColor = System.Drawing.Color.Black
		Me.GRD1.GroupByCaption = TextTransformer.TransformAndIntern("")
		Me.GRD1.Images.Add(CType(resources.GetObject(TextTransformer.TransformAndIntern("")), System.Drawing.Image))
		Me.GRD1.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.GRD1.Location = New System.Drawing.Point(132, 28)
		Me.GRD1.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
		Me.GRD1.Name = TextTransformer.TransformAndIntern("CőɆ̰")
		Me.GRD1.PreviewInfo.Caption = TextTransformer.TransformAndIntern("")
		Me.GRD1.PreviewInfo.Location = New System.Drawing.Point(0, 0)
		Me.GRD1.PreviewInfo.Size = New System.Drawing.Size(0, 0)
		Me.GRD1.PreviewInfo.ZoomFactor = 75
		Me.GRD1.RecordSelectorWidth = 17
		Me.GRD1.RowDivider.Color = System.Drawing.Color.DarkGray
		Me.GRD1.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
		Me.GRD1.RowHeight = 14
		Me.GRD1.RowSubDividerColor = System.Drawing.Color.DarkGray
		Me.GRD1.Size = New System.Drawing.Size(817, 449)
		Me.GRD1.TabIndex = 28
		Me.GRD1.Text = TextTransformer.TransformAndIntern("")
		Me.GRD1.PropBag = TextTransformer.TransformAndIntern("")
		'
		'DetailGrid
		'
		Me.DetailGrid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.DetailGrid.CaptionHeight = 16
		Me.DetailGrid.CellImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.DetailGrid.CollapseColor = System.Drawing.Color.Black
		Me.DetailGrid.ExpandColor = System.Drawing.Color.Black
		Me.DetailGrid.GroupByCaption = TextTransformer.TransformAndIntern("")
		Me.DetailGrid.Images.Add(CType(resources.GetObject(TextTransformer.TransformAndIntern("")), System.Drawing.Image))
		Me.DetailGrid.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.DetailGrid.Location = New System.Drawing.Point(448, 168)
		Me.DetailGrid.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
		Me.DetailGrid.Name = TextTransformer.TransformAndIntern("CőɆ̳")
		Me.DetailGrid.PreviewInfo.Caption = TextTransformer.TransformAndIntern("")
		Me.DetailGrid.PreviewInfo.Location = New System.Drawing.Point(0, 0)
		Me.DetailGrid.PreviewInfo.Size = New System.Drawing.Size(0, 0)
		Me.DetailGrid.PreviewInfo.ZoomFactor = 75
		Me.DetailGrid.RecordSelectorWidth = 17
		Me.DetailGrid.RowDivider.Color = System.Drawing.Color.DarkGray
		Me.DetailGrid.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
		Me.DetailGrid.RowHeight = 14
		Me.DetailGrid.RowSubDividerColor = System.Drawing.Color.DarkGray
		Me.DetailGrid.Size = New System.Drawing.Size(441, 151)
		Me.DetailGrid.TabIndex = 27
		Me.DetailGrid.Text = TextTransformer.TransformAndIntern("")
		Me.DetailGrid.PropBag = TextTransformer.TransformAndIntern("")
		'
		'Label147
		'
		Me.Label147.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label147.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label147.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label147.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label147.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label147.Location = New System.Drawing.Point(660, 144)
		Me.Label147.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label147.Name = TextTransformer.TransformAndIntern("")
		Me.Label147.Size = New System.Drawing.Size(85, 25)
		Me.Label147.TabIndex = 24
		Me.Label147.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label147.TextInit = TextTransformer.TransformAndIntern("凿簉尰圊踉")
		Me.Label147.UseExBorder = True
		'
		'TotalLabel01
		'
		Me.TotalLabel01.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(187, Byte), Integer))
		Me.TotalLabel01.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TotalLabel01.FormatD = TextTransformer.TransformAndIntern("")
		Me.TotalLabel01.FormatN = TextTransformer.TransformAndIntern("")
		Me.TotalLabel01.Location = New System.Drawing.Point(744, 144)
		Me.TotalLabel01.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.TotalLabel01.Name = TextTransformer.TransformAndIntern("")
		Me.TotalLabel01.Size = New System.Drawing.Size(69, 25)
		Me.TotalLabel01.TabIndex = 25
		Me.TotalLabel01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.TotalLabel01.TextInit = TextTransformer.TransformAndIntern("")
		Me.TotalLabel01.UseExBorder = True
		'
		'TotalLabel02
		'
		Me.TotalLabel02.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(187, Byte), Integer))
		Me.TotalLabel02.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TotalLabel02.FormatD = TextTransformer.TransformAndIntern("")
		Me.TotalLabel02.FormatN = TextTransformer.TransformAndIntern("")
		Me.TotalLabel02.Location = New System.Drawing.Point(756, 4)
		Me.TotalLabel02.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.TotalLabel02.Name = TextTransformer.TransformAndIntern("")
		Me.TotalLabel02.Size = New System.Drawing.Size(85, 25)
		Me.TotalLabel02.TabIndex = 20
		Me.TotalLabel02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.TotalLabel02.TextInit = TextTransformer.TransformAndIntern("")
		Me.TotalLabel02.UseExBorder = True
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label10.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label10.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label10.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label10.Location = New System.Drawing.Point(672, 4)
		Me.Label10.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label10.Name = TextTransformer.TransformAndIntern("")
		Me.Label10.Size = New System.Drawing.Size(85, 25)
		Me.Label10.TabIndex = 19
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label10.TextInit = TextTransformer.TransformAndIntern("凿簉尰圊踉")
		Me.Label10.UseExBorder = True
		'
		'SecondaryGrid
		'
		Me.SecondaryGrid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.SecondaryGrid.CaptionHeight = 16
		Me.SecondaryGrid.CellImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.SecondaryGrid.CollapseColor = System.Drawing.Color.Black
		Me.SecondaryGrid.ExpandColor = System.Drawing.Color.Black
		Me.SecondaryGrid.GroupByCaption = TextTransformer.TransformAndIntern("")
		Me.SecondaryGrid.Images.Add(CType(resources.GetObject(TextTransformer.TransformAndIntern("")), System.Drawing.Image))
		Me.SecondaryGrid.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.SecondaryGrid.Location = New System.Drawing.Point(448, 28)
		Me.SecondaryGrid.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
		Me.SecondaryGrid.Name = TextTransformer.TransformAndIntern("CőɆ̲")
		Me.SecondaryGrid.PreviewInfo.Caption = TextTransformer.TransformAndIntern("")
		Me.SecondaryGrid.PreviewInfo.Location = New System.Drawing.Point(0, 0)
		Me.SecondaryGrid.PreviewInfo.Size = New System.Drawing.Size(0, 0)
		Me.SecondaryGrid.PreviewInfo.ZoomFactor = 75
		Me.SecondaryGrid.RecordSelectorWidth = 17
		Me.SecondaryGrid.RowDivider.Color = System.Drawing.Color.DarkGray
		Me.SecondaryGrid.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
		Me.SecondaryGrid.RowHeight = 14
		Me.SecondaryGrid.RowSubDividerColor = System.Drawing.Color.DarkGray
		Me.SecondaryGrid.Size = New System.Drawing.Size(393, 109)
		Me.SecondaryGrid.TabIndex = 21
		Me.SecondaryGrid.Text = TextTransformer.TransformAndIntern("")
		Me.SecondaryGrid.PropBag = TextTransformer.TransformAndIntern("")
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.Color.Transparent
		Me.Label12.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label12.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label12.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label12.Location = New System.Drawing.Point(444, 8)
		Me.Label12.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label12.Name = TextTransformer.TransformAndIntern("")
		Me.Label12.Size = New System.Drawing.Size(108, 20)
		Me.Label12.TabIndex = 17
		Me.Label12.TextInit = TextTransformer.TransformAndIntern("雗勋卡㍭喇輲")
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.BackColor = System.Drawing.Color.Transparent
		Me.Label13.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label13.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label13.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label13.Location = New System.Drawing.Point(0, 8)
		Me.Label13.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label13.Name = TextTransformer.TransformAndIntern("")
		Me.Label13.Size = New System.Drawing.Size(210, 20)
		Me.Label13.TabIndex = 0
		Me.Label13.TextInit = TextTransformer.TransformAndIntern("达琨灣䷬崞㕩滜命鋜㥭宇脲")
		'
		'DetailGrid4
		'
		Me.DetailGrid4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.DetailGrid4.CaptionHeight = 16
		Me.DetailGrid4.CellImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.DetailGrid4.CollapseColor = System.Drawing.Color.Black
		Me.DetailGrid4.ExpandColor = System.Drawing.Color.Black
		Me.DetailGrid4.GroupByCaption = TextTransformer.TransformAndIntern("")
		Me.DetailGrid4.Images.Add(CType(resources.GetObject(TextTransformer.TransformAndIntern("")), System.Drawing.Image))
		Me.DetailGrid4.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.DetailGrid4.Location = New System.Drawing.Point(52, 28)
		Me.DetailGrid4.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
		Me.DetailGrid4.Name = TextTransformer.TransformAndIntern("CőɆ̵")
		Me.DetailGrid4.PreviewInfo.Caption = TextTransformer.TransformAndIntern("")
		Me.DetailGrid4.PreviewInfo.Location = New System.Drawing.Point(0, 0)
		Me.DetailGrid4.PreviewInfo.Size = New System.Drawing.Size(0, 0)
		Me.DetailGrid4.PreviewInfo.ZoomFactor = 75
		Me.DetailGrid4.RecordSelectorWidth = 17
		Me.DetailGrid4.RowDivider.Color = System.Drawing.Color.DarkGray
		Me.DetailGrid4.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
		Me.DetailGrid4.RowHeight = 14
		Me.DetailGrid4.RowSubDividerColor = System.Drawing.Color.DarkGray
		Me.DetailGrid4.Size = New System.Drawing.Size(385, 401)
		Me.DetailGrid4.TabIndex = 15
		Me.DetailGrid4.Text = TextTransformer.TransformAndIntern("")
		Me.DetailGrid4.PropBag = TextTransformer.TransformAndIntern("")
		'
		'DetailGrid5
		'
		Me.DetailGrid5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.DetailGrid5.CaptionHeight = 16
		Me.DetailGrid5.CellImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.DetailGrid5.CollapseColor = System.Drawing.Color.Black
		Me.DetailGrid5.ExpandColor = System.Drawing.Color.Black
		Me.DetailGrid5.GroupByCaption = TextTransformer.TransformAndIntern("")
		Me.DetailGrid5.Images.Add(CType(resources.GetObject(TextTransformer.TransformAndIntern("")), System.Drawing.Image))
		Me.DetailGrid5.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.DetailGrid5.Location = New System.Drawing.Point(448, 348)
		Me.DetailGrid5.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
		Me.DetailGrid5.Name = TextTransformer.TransformAndIntern("CőɆ̴")
		Me.DetailGrid5.PreviewInfo.Caption = TextTransformer.TransformAndIntern("")
		Me.DetailGrid5.PreviewInfo.Location = New System.Drawing.Point(0, 0)
		Me.DetailGrid5.PreviewInfo.Size = New System.Drawing.Size(0, 0)
		Me.DetailGrid5.PreviewInfo.ZoomFactor = 75
		Me.DetailGrid5.RecordSelectorWidth = 17
		Me.DetailGrid5.RowDivider.Color = System.Drawing.Color.DarkGray
		Me.DetailGrid5.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
		Me.DetailGrid5.RowHeight = 14
		Me.DetailGrid5.RowSubDividerColor = System.Drawing.Color.DarkGray
		Me.DetailGrid5.Size = New System.Drawing.Size(525, 151)
		Me.DetailGrid5.TabIndex = 36
		Me.DetailGrid5.Text = TextTransformer.TransformAndIntern("")
		Me.DetailGrid5.PropBag = TextTransformer.TransformAndIntern("")
		'
		'TotalLabel03
		'
		Me.TotalLabel03.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(187, Byte), Integer))
		Me.TotalLabel03.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TotalLabel03.FormatD = TextTransformer.TransformAndIntern("")
		Me.TotalLabel03.FormatN = TextTransformer.TransformAndIntern("")
		Me.TotalLabel03.Location = New System.Drawing.Point(820, 324)
		Me.TotalLabel03.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.TotalLabel03.Name = TextTransformer.TransformAndIntern("")
		Me.TotalLabel03.Size = New System.Drawing.Size(77, 25)
		Me.TotalLabel03.TabIndex = 34
		Me.TotalLabel03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.TotalLabel03.TextInit = TextTransformer.TransformAndIntern("")
		Me.TotalLabel03.UseExBorder = True
		'
		'Label15
		'
		Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label15.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label15.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label15.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label15.Location = New System.Drawing.Point(736, 324)
		Me.Label15.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label15.Name = TextTransformer.TransformAndIntern("")
		Me.Label15.Size = New System.Drawing.Size(85, 25)
		Me.Label15.TabIndex = 33
		Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label15.TextInit = TextTransformer.TransformAndIntern("凿簉尰圊踉")
		Me.Label15.UseExBorder = True
		'
		'Label16
		'
		Me.Label16.AutoSize = True
		Me.Label16.BackColor = System.Drawing.Color.Transparent
		Me.Label16.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label16.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label16.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label16.Location = New System.Drawing.Point(444, 328)
		Me.Label16.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label16.Name = TextTransformer.TransformAndIntern("")
		Me.Label16.Size = New System.Drawing.Size(143, 20)
		Me.Label16.TabIndex = 31
		Me.Label16.TextInit = TextTransformer.TransformAndIntern("尊应舃繣䨊㕭垇贲")
		'
		'Label29
		'
		Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label29.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label29.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label29.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label29.Location = New System.Drawing.Point(608, 168)
		Me.Label29.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label29.Name = TextTransformer.TransformAndIntern("")
		Me.Label29.Size = New System.Drawing.Size(205, 21)
		Me.Label29.TabIndex = 26
		Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label29.TextInit = TextTransformer.TransformAndIntern("攬籤驌")
		Me.Label29.UseExBorder = True
		'
		'Label30
		'
		Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label30.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label30.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label30.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label30.Location = New System.Drawing.Point(324, 28)
		Me.Label30.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label30.Name = TextTransformer.TransformAndIntern("")
		Me.Label30.Size = New System.Drawing.Size(157, 21)
		Me.Label30.TabIndex = 4
		Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label30.TextInit = TextTransformer.TransformAndIntern("辻琫灮㍨挚鲒滙呺鋙")
		Me.Label30.UseExBorder = True
		'
		'Label31
		'
		Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label31.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label31.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label31.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label31.Location = New System.Drawing.Point(792, 28)
		Me.Label31.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label31.Name = TextTransformer.TransformAndIntern("")
		Me.Label31.Size = New System.Drawing.Size(157, 21)
		Me.Label31.TabIndex = 6
		Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label31.TextInit = TextTransformer.TransformAndIntern("辻琫灮㍨挚戯滙呺鋙")
		Me.Label31.UseExBorder = True
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label2.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label2.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label2.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label2.Location = New System.Drawing.Point(668, 348)
		Me.Label2.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label2.Name = TextTransformer.TransformAndIntern("")
		Me.Label2.Size = New System.Drawing.Size(229, 21)
		Me.Label2.TabIndex = 35
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label2.TextInit = TextTransformer.TransformAndIntern("攬籤驌")
		Me.Label2.UseExBorder = True
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label5.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label5.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label5.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label5.Location = New System.Drawing.Point(148, 28)
		Me.Label5.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label5.Name = TextTransformer.TransformAndIntern("")
		Me.Label5.Size = New System.Drawing.Size(145, 21)
		Me.Label5.TabIndex = 2
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label5.TextInit = TextTransformer.TransformAndIntern("朚颒櫙偺黙")
		Me.Label5.UseExBorder = True
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label6.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label6.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label6.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label6.Location = New System.Drawing.Point(292, 28)
		Me.Label6.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label6.Name = TextTransformer.TransformAndIntern("")
		Me.Label6.Size = New System.Drawing.Size(145, 21)
		Me.Label6.TabIndex = 3
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label6.TextInit = TextTransformer.TransformAndIntern("朚是櫙偺黙")
		Me.Label6.UseExBorder = True
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label8.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label8.ForeColor = System.Drawing.Color.White
		Me.Label8.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label8.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label8.Location = New System.Drawing.Point(4, 28)
		Me.Label8.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label8.Name = TextTransformer.TransformAndIntern("")
		Me.Label8.Size = New System.Drawing.Size(145, 41)
		Me.Label8.TabIndex = 1
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label8.TextInit = TextTransformer.TransformAndIntern("")
		Me.Label8.UseExBorder = True
		'
		'Label27
		'
		Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label27.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label27.ForeColor = System.Drawing.Color.White
		Me.Label27.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label27.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label27.Location = New System.Drawing.Point(12, 76)
		Me.Label27.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label27.Name = TextTransformer.TransformAndIntern("")
		Me.Label27.Size = New System.Drawing.Size(16, 56)
		Me.Label27.TabIndex = 5
		Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label27.TextInit = TextTransformer.TransformAndIntern("")
		'
		'Label28
		'
		Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label28.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label28.ForeColor = System.Drawing.Color.White
		Me.Label28.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label28.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label28.Location = New System.Drawing.Point(28, 84)
		Me.Label28.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label28.Name = TextTransformer.TransformAndIntern("")
		Me.Label28.Size = New System.Drawing.Size(16, 48)
		Me.Label28.TabIndex = 6
		Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label28.TextInit = TextTransformer.TransformAndIntern("")
		'
		'Label32
		'
		Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label32.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label32.ForeColor = System.Drawing.Color.White
		Me.Label32.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label32.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label32.Location = New System.Drawing.Point(28, 148)
		Me.Label32.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label32.Name = TextTransformer.TransformAndIntern("")
		Me.Label32.Size = New System.Drawing.Size(16, 56)
		Me.Label32.TabIndex = 9
		Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label32.TextInit = TextTransformer.TransformAndIntern("勑ĎȈ煨")
		'
		'Label33
		'
		Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label33.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label33.ForeColor = System.Drawing.Color.White
		Me.Label33.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label33.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label33.Location = New System.Drawing.Point(12, 148)
		Me.Label33.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label33.Name = TextTransformer.TransformAndIntern("")
		Me.Label33.Size = New System.Drawing.Size(16, 56)
		Me.Label33.TabIndex = 8
		Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label33.TextInit = TextTransformer.TransformAndIntern("")
		'
		'Label34
		'
		Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label34.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label34.ForeColor = System.Drawing.Color.White
		Me.Label34.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label34.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label34.Location = New System.Drawing.Point(4, 68)
		Me.Label34.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label34.Name = TextTransformer.TransformAndIntern("")
		Me.Label34.Size = New System.Drawing.Size(49, 73)
		Me.Label34.TabIndex = 4
		Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label34.TextInit = TextTransformer.TransformAndIntern("")
		Me.Label34.UseExBorder = True
		'
		'Label35
		'
		Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label35.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label35.ForeColor = System.Drawing.Color.White
		Me.Label35.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label35.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label35.Location = New System.Drawing.Point(4, 212)
		Me.Label35.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label35.Name = TextTransformer.TransformAndIntern("")
		Me.Label35.Size = New System.Drawing.Size(49, 121)
		Me.Label35.TabIndex = 10
		Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label35.TextInit = TextTransformer.TransformAndIntern("")
		Me.Label35.UseExBorder = True
		'
		'Label36
		'
		Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label36.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label36.ForeColor = System.Drawing.Color.White
		Me.Label36.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label36.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label36.Location = New System.Drawing.Point(4, 332)
		Me.Label36.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label36.Name = TextTransformer.TransformAndIntern("")
		Me.Label36.Size = New System.Drawing.Size(49, 73)
		Me.Label36.TabIndex = 13
		Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label36.TextInit = TextTransformer.TransformAndIntern("")
		Me.Label36.UseExBorder = True
		'
		'Label37
		'
		Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label37.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label37.ForeColor = System.Drawing.Color.White
		Me.Label37.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label37.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label37.Location = New System.Drawing.Point(4, 140)
		Me.Label37.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label37.Name = TextTransformer.TransformAndIntern("")
		Me.Label37.Size = New System.Drawing.Size(49, 73)
		Me.Label37.TabIndex = 7
		Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label37.TextInit = TextTransformer.TransformAndIntern("")
		Me.Label37.UseExBorder = True
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label11.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label11.ForeColor = System.Drawing.Color.White
		Me.Label11.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label11.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label11.Location = New System.Drawing.Point(4, 404)
		Me.Label11.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label11.Name = TextTransformer.TransformAndIntern("")
		Me.Label11.Size = New System.Drawing.Size(145, 25)
		Me.Label11.TabIndex = 14
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label11.TextInit = TextTransformer.TransformAndIntern("")
		Me.Label11.UseExBorder = True
		'
		'tabTab1
		'
		Me.tabTab1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tabTab1.Appearance = System.Windows.Forms.TabAppearance.Buttons
		Me.tabTab1.Controls.Add(Me.TabPage1)
		Me.tabTab1.Controls.Add(Me.TabPage2)
		Me.tabTab1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.tabTab1.Location = New System.Drawing.Point(4, 16)
		Me.tabTab1.mySelectNextControl = True
		Me.tabTab1.Name = TextTransformer.TransformAndIntern("")
		Me.tabTab1.SelectedIndex = 0
		Me.tabTab1.Size = New System.Drawing.Size(982, 535)
		Me.tabTab1.TabIndex = 0
		'
		'TabPage1
		'
		Me.TabPage1.AutoScroll = True
		Me.TabPage1.Controls.Add(Me.MyLabel10)
		Me.TabPage1.Controls.Add(Me.MyLabel9)
		Me.TabPage1.Controls.Add(Me.MyLabel8)
		Me.TabPage1.Controls.Add(Me.MyLabel7)
		Me.TabPage1.Controls.Add(Me.Label912)
		Me.TabPage1.Controls.Add(Me.TotalLabel04)
		Me.TabPage1.Controls.Add(Me.Label17)
		Me.TabPage1.Controls.Add(Me.Label14)
		Me.TabPage1.Controls.Add(Me.Kamoku01)
		Me.TabPage1.Controls.Add(Me.Label118)
		Me.TabPage1.Controls.Add(Me.Label3)
		Me.TabPage1.Controls.Add(Me.Label4)
		Me.TabPage1.Controls.Add(Me.Kamoku03)
		Me.TabPage1.Controls.Add(Me.Label21)
		Me.TabPage1.Controls.Add(Me.Label22)
		Me.TabPage1.Controls.Add(Me.Label23)
		Me.TabPage1.Controls.Add(Me.Kamoku06)
		Me.TabPage1.Controls.Add(Me.Kamoku12)
		Me.TabPage1.Controls.Add(Me.Label31)
		Me.TabPage1.Controls.Add(Me.Kamoku10)
		Me.TabPage1.Controls.Add(Me.Kamoku08)
		Me.TabPage1.Controls.Add(Me.Kamoku09)
		Me.TabPage1.Controls.Add(Me.Kamoku07)
		Me.TabPage1.Controls.Add(Me.Kamoku15)
		Me.TabPage1.Controls.Add(Me.Kamoku13)
		Me.TabPage1.Controls.Add(Me.Kamoku14)
		Me.TabPage1.Controls.Add(Me.Kamoku11)
		Me.TabPage1.Controls.Add(Me.Kamoku05)
		Me.TabPage1.Controls.Add(Me.Label30)
		Me.TabPage1.Controls.Add(Me.Kamoku04)
		Me.TabPage1.Controls.Add(Me.Kamoku02)
		Me.TabPage1.Controls.Add(Me.GRD1)
		Me.TabPage1.Controls.Add(Me.Label1)
		Me.TabPage1.Controls.Add(Me.MyLabel5)
		Me.TabPage1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.TabPage1.Location = New System.Drawing.Point(4, 31)
		Me.TabPage1.Name = TextTransformer.TransformAndIntern("")
		Me.TabPage1.Size = New System.Drawing.Size(974, 500)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = TextTransformer.TransformAndIntern("")
		'
		'MyLabel10
		'
		Me.MyLabel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.MyLabel10.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.MyLabel10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.MyLabel10.FormatD = TextTransformer.TransformAndIntern("")
		Me.MyLabel10.FormatN = TextTransformer.TransformAndIntern("")
		Me.MyLabel10.Location = New System.Drawing.Point(792, 48)
		Me.MyLabel10.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.MyLabel10.Name = TextTransformer.TransformAndIntern("")
		Me.MyLabel10.Size = New System.Drawing.Size(81, 21)
		Me.MyLabel10.TabIndex = 169
		Me.MyLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.MyLabel10.TextInit = TextTransformer.TransformAndIntern("敲郎")
		Me.MyLabel10.UseExBorder = True
		'
		'MyLabel9
		'
		Me.MyLabel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.MyLabel9.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.MyLabel9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.MyLabel9.FormatD = TextTransformer.TransformAndIntern("")
		Me.MyLabel9.FormatN = TextTransformer.TransformAndIntern("")
		Me.MyLabel9.Location = New System.Drawing.Point(324, 48)
		Me.MyLabel9.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.MyLabel9.Name = TextTransformer.TransformAndIntern("")
		Me.MyLabel9.Size = New System.Drawing.Size(81, 21)
		Me.MyLabel9.TabIndex = 168
		Me.MyLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.MyLabel9.TextInit = TextTransformer.TransformAndIntern("敲郎")
		Me.MyLabel9.UseExBorder = True
		'
		'MyLabel8
		'
		Me.MyLabel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.MyLabel8.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.MyLabel8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.MyLabel8.FormatD = TextTransformer.TransformAndIntern("")
		Me.MyLabel8.FormatN = TextTransformer.TransformAndIntern("")
		Me.MyLabel8.Location = New System.Drawing.Point(228, 28)
		Me.MyLabel8.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.MyLabel8.Name = TextTransformer.TransformAndIntern("")
		Me.MyLabel8.Size = New System.Drawing.Size(97, 41)
		Me.MyLabel8.TabIndex = 167
		Me.MyLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.MyLabel8.TextInit = TextTransformer.TransformAndIntern("")
		Me.MyLabel8.UseExBorder = True
		'
		'MyLabel7
		'
		Me.MyLabel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.MyLabel7.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.MyLabel7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.MyLabel7.FormatD = TextTransformer.TransformAndIntern("")
		Me.MyLabel7.FormatN = TextTransformer.TransformAndIntern("")
		Me.MyLabel7.Location = New System.Drawing.Point(132, 28)
		Me.MyLabel7.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.MyLabel7.Name = TextTransformer.TransformAndIntern("")
		Me.MyLabel7.Size = New System.Drawing.Size(97, 41)
		Me.MyLabel7.TabIndex = 4
		Me.MyLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.MyLabel7.TextInit = TextTransformer.TransformAndIntern("佘俛镠祌")
		Me.MyLabel7.UseExBorder = True
		'
		'TotalLabel04
		'
		Me.TotalLabel04.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(187, Byte), Integer))
		Me.TotalLabel04.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TotalLabel04.FormatD = TextTransformer.TransformAndIntern("")
		Me.TotalLabel04.FormatN = TextTransformer.TransformAndIntern("")
		Me.TotalLabel04.Location = New System.Drawing.Point(640, 4)
		Me.TotalLabel04.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.TotalLabel04.Name = TextTransformer.TransformAndIntern("")
		Me.TotalLabel04.Size = New System.Drawing.Size(77, 25)
		Me.TotalLabel04.TabIndex = 2
		Me.TotalLabel04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.TotalLabel04.TextInit = TextTransformer.TransformAndIntern("")
		Me.TotalLabel04.UseExBorder = True
		'
		'Label17
		'
		Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label17.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label17.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label17.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label17.Location = New System.Drawing.Point(556, 4)
		Me.Label17.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label17.Name = TextTransformer.TransformAndIntern("")
		Me.Label17.Size = New System.Drawing.Size(85, 25)
		Me.Label17.TabIndex = 1
		Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label17.TextInit = TextTransformer.TransformAndIntern("凿簉尰圊踉")
		Me.Label17.UseExBorder = True
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.Label14.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label14.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label14.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label14.Location = New System.Drawing.Point(564, 28)
		Me.Label14.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label14.Name = TextTransformer.TransformAndIntern("")
		Me.Label14.Size = New System.Drawing.Size(229, 21)
		Me.Label14.TabIndex = 5
		Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label14.TextInit = TextTransformer.TransformAndIntern("宽侁澁辳㓼䮍潨檌蒸飓鉌")
		Me.Label14.UseExBorder = True
		'
		'MyLabel5
		'
		Me.MyLabel5.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.MyLabel5.ForeColor = System.Drawing.Color.Red
		Me.MyLabel5.FormatD = TextTransformer.TransformAndIntern("")
		Me.MyLabel5.FormatN = TextTransformer.TransformAndIntern("")
		Me.MyLabel5.Location = New System.Drawing.Point(444, 476)
		Me.MyLabel5.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.MyLabel5.Name = TextTransformer.TransformAndIntern("")
		Me.MyLabel5.Size = New System.Drawing.Size(504, 20)
		Me.MyLabel5.TabIndex = 166
		Me.MyLabel5.TextAlign = System.Drawing.ContentAlignment.BottomRight
		Me.MyLabel5.TextInit = TextTransformer.TransformAndIntern("")
		'
		'TabPage2
		'
		Me.TabPage2.AutoScroll = True
		Me.TabPage2.Controls.Add(Me.btnSel3)
		Me.TabPage2.Controls.Add(Me.btnSel5)
		Me.TabPage2.Controls.Add(Me.btnSel2)
		Me.TabPage2.Controls.Add(Me.MyLabel6)
		Me.TabPage2.Controls.Add(Me.MyLabel4)
		Me.TabPage2.Controls.Add(Me.txtNinbun)
		Me.TabPage2.Controls.Add(Me.MyLabel2)
		Me.TabPage2.Controls.Add(Me.MyLabel1)
		Me.TabPage2.Controls.Add(Me.Label8)
		Me.TabPage2.Controls.Add(Me.TotalLabel02)
		Me.TabPage2.Controls.Add(Me.Label10)
		Me.TabPage2.Controls.Add(Me.Label12)
		Me.TabPage2.Controls.Add(Me.Label147)
		Me.TabPage2.Controls.Add(Me.TotalLabel01)
		Me.TabPage2.Controls.Add(Me.Label9)
		Me.TabPage2.Controls.Add(Me.Label29)
		Me.TabPage2.Controls.Add(Me.TotalLabel03)
		Me.TabPage2.Controls.Add(Me.Label15)
		Me.TabPage2.Controls.Add(Me.Label16)
		Me.TabPage2.Controls.Add(Me.Label2)
		Me.TabPage2.Controls.Add(Me.DetailGrid)
		Me.TabPage2.Controls.Add(Me.DetailGrid5)
		Me.TabPage2.Controls.Add(Me.SecondaryGrid)
		Me.TabPage2.Controls.Add(Me.Label35)
		Me.TabPage2.Controls.Add(Me.Label36)
		Me.TabPage2.Controls.Add(Me.Label13)
		Me.TabPage2.Controls.Add(Me.Label5)
		Me.TabPage2.Controls.Add(Me.Label6)
		Me.TabPage2.Controls.Add(Me.Label27)
		Me.TabPage2.Controls.Add(Me.Label28)
		Me.TabPage2.Controls.Add(Me.Label32)
		Me.TabPage2.Controls.Add(Me.Label33)
		Me.TabPage2.Controls.Add(Me.Label11)
		Me.TabPage2.Controls.Add(Me.Label37)
		Me.TabPage2.Controls.Add(Me.Label34)
		Me.TabPage2.Controls.Add(Me.DetailGrid4)
		Me.TabPage2.Controls.Add(Me.MyLabel3)
		Me.TabPage2.Location = New System.Drawing.Point(4, 31)
		Me.TabPage2.Name = TextTransformer.TransformAndIntern("")
		Me.TabPage2.Size = New System.Drawing.Size(974, 500)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = TextTransformer.TransformAndIntern("")
		'
		'btnSel3
		'
		Me.btnSel3.CatchEnter = False
		Me.btnSel3.ColorType = UserControl.myButton.GEnm_btnColorType.Delete
		Me.btnSel3.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnSel3.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.btnSel3.Location = New System.Drawing.Point(600, 4)
		Me.btnSel3.Name = TextTransformer.TransformAndIntern("")
		Me.btnSel3.Size = New System.Drawing.Size(72, 24)
		Me.btnSel3.TabIndex = 18
		Me.btnSel3.Text = TextTransformer.TransformAndIntern("冁謰鉺憟")
		'
		'btnSel5
		'
		Me.btnSel5.CatchEnter = False
		Me.btnSel5.ColorType = UserControl.myButton.GEnm_btnColorType.Delete
		Me.btnSel5.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnSel5.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.btnSel5.Location = New System.Drawing.Point(664, 324)
		Me.btnSel5.Name = TextTransformer.TransformAndIntern("")
		Me.btnSel5.Size = New System.Drawing.Size(72, 24)
		Me.btnSel5.TabIndex = 32
		Me.btnSel5.Text = TextTransformer.TransformAndIntern("冁謰鉺憟")
		'
		'btnSel2
		'
		Me.btnSel2.CatchEnter = False
		Me.btnSel2.ColorType = UserControl.myButton.GEnm_btnColorType.Delete
		Me.btnSel2.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnSel2.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.btnSel2.Location = New System.Drawing.Point(588, 144)
		Me.btnSel2.Name = TextTransformer.TransformAndIntern("")
		Me.btnSel2.Size = New System.Drawing.Size(72, 24)
		Me.btnSel2.TabIndex = 23
		Me.btnSel2.Text = TextTransformer.TransformAndIntern("冁謰鉺憟")
		'
		'MyLabel6
		'
		Me.MyLabel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.MyLabel6.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.MyLabel6.ForeColor = System.Drawing.Color.White
		Me.MyLabel6.FormatD = TextTransformer.TransformAndIntern("")
		Me.MyLabel6.FormatN = TextTransformer.TransformAndIntern("")
		Me.MyLabel6.Location = New System.Drawing.Point(28, 228)
		Me.MyLabel6.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.MyLabel6.Name = TextTransformer.TransformAndIntern("")
		Me.MyLabel6.Size = New System.Drawing.Size(16, 104)
		Me.MyLabel6.TabIndex = 12
		Me.MyLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.MyLabel6.TextInit = TextTransformer.TransformAndIntern("辴蒩㋿觻捒悘")
		'
		'MyLabel4
		'
		Me.MyLabel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.MyLabel4.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.MyLabel4.ForeColor = System.Drawing.Color.White
		Me.MyLabel4.FormatD = TextTransformer.TransformAndIntern("")
		Me.MyLabel4.FormatN = TextTransformer.TransformAndIntern("")
		Me.MyLabel4.Location = New System.Drawing.Point(12, 220)
		Me.MyLabel4.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.MyLabel4.Name = TextTransformer.TransformAndIntern("")
		Me.MyLabel4.Size = New System.Drawing.Size(16, 104)
		Me.MyLabel4.TabIndex = 11
		Me.MyLabel4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.MyLabel4.TextInit = TextTransformer.TransformAndIntern("稩菑㋾鯸蒦悛㛺")
		'
		'txtNinbun
		'
		Me.txtNinbun.AutoSize = False
		Me.txtNinbun.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtNinbun.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtNinbun.FormatD = TextTransformer.TransformAndIntern("")
		Me.txtNinbun.FormatN = TextTransformer.TransformAndIntern("1")
		Me.txtNinbun.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtNinbun.Location = New System.Drawing.Point(488, 274)
		Me.txtNinbun.MoveFocus = False
		Me.txtNinbun.Name = TextTransformer.TransformAndIntern("")
		Me.txtNinbun.Size = New System.Drawing.Size(41, 23)
		Me.txtNinbun.TabIndex = 29
		Me.txtNinbun.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.txtNinbun.TextInit = TextTransformer.TransformAndIntern("")
		Me.txtNinbun.Visible = False
		'
		'MyLabel2
		'
		Me.MyLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.MyLabel2.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.MyLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.MyLabel2.FormatD = TextTransformer.TransformAndIntern("")
		Me.MyLabel2.FormatN = TextTransformer.TransformAndIntern("")
		Me.MyLabel2.Location = New System.Drawing.Point(528, 274)
		Me.MyLabel2.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.MyLabel2.Name = TextTransformer.TransformAndIntern("")
		Me.MyLabel2.Size = New System.Drawing.Size(41, 23)
		Me.MyLabel2.TabIndex = 30
		Me.MyLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.MyLabel2.TextInit = TextTransformer.TransformAndIntern("亸匇")
		Me.MyLabel2.UseExBorder = True
		'
		'MyLabel1
		'
		Me.MyLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
		Me.MyLabel1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.MyLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.MyLabel1.FormatD = TextTransformer.TransformAndIntern("")
		Me.MyLabel1.FormatN = TextTransformer.TransformAndIntern("")
		Me.MyLabel1.Location = New System.Drawing.Point(448, 274)
		Me.MyLabel1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.MyLabel1.Name = TextTransformer.TransformAndIntern("")
		Me.MyLabel1.Size = New System.Drawing.Size(41, 23)
		Me.MyLabel1.TabIndex = 28
		Me.MyLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.MyLabel1.TextInit = TextTransformer.TransformAndIntern("ぞㅬ䳗")
		Me.MyLabel1.UseExBorder = True
		'
		'MyLabel3
		'
		Me.MyLabel3.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.MyLabel3.ForeColor = System.Drawing.Color.Red
		Me.MyLabel3.FormatD = TextTransformer.TransformAndIntern("")
		Me.MyLabel3.FormatN = TextTransformer.TransformAndIntern("")
		Me.MyLabel3.Location = New System.Drawing.Point(116, 428)
		Me.MyLabel3.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.MyLabel3.Name = TextTransformer.TransformAndIntern("")
		Me.MyLabel3.Size = New System.Drawing.Size(332, 20)
		Me.MyLabel3.TabIndex = 16
		Me.MyLabel3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		Me.MyLabel3.TextInit = TextTransformer.TransformAndIntern("")
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label7.ForeColor = System.Drawing.Color.Blue
		Me.Label7.FormatD = TextTransformer.TransformAndIntern("")
		Me.Label7.FormatN = TextTransformer.TransformAndIntern("")
		Me.Label7.Location = New System.Drawing.Point(280, 16)
		Me.Label7.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label7.Name = TextTransformer.TransformAndIntern("")
		Me.Label7.Size = New System.Drawing.Size(304, 24)
		Me.Label7.TabIndex = 1
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		Me.Label7.TextInit = TextTransformer.TransformAndIntern("")
		'
		'GridForm2
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
		Me.ClientSize = New System.Drawing.Size(988, 553)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.tabTab1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = TextTransformer.TransformAndIntern("")
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = TextTransformer.TransformAndIntern("")
		CType(Me.GRD1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.SecondaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DetailGrid4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DetailGrid5, System.ComponentModel.ISupportInitialize).EndInit()
		Me.tabTab1.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.TabPage2.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
