Partial Public Class IncomeSummaryForm
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnOK As UserControl.myButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents btnIgnore As UserControl.myButton
    Friend WithEvents MyLabel1 As UserControl.myLabel
    Friend WithEvents MyLabel2 As UserControl.myLabel
    Friend WithEvents MyLabel3 As UserControl.myLabel
    Friend WithEvents MyLabel4 As UserControl.myLabel
    Friend WithEvents MyLabel6 As UserControl.myLabel
    Friend WithEvents pnl雇人費 As System.Windows.Forms.Panel
    Friend WithEvents pic雇人費 As System.Windows.Forms.PictureBox
    Friend WithEvents pnl雑収入 As System.Windows.Forms.Panel
    Friend WithEvents pic雑収入 As System.Windows.Forms.PictureBox
    Friend WithEvents pnl専従者給与 As System.Windows.Forms.Panel
    Friend WithEvents pic専従者給与 As System.Windows.Forms.PictureBox
    Friend WithEvents pnl本年度取得 As System.Windows.Forms.Panel
    Friend WithEvents pic本年度取得 As System.Windows.Forms.PictureBox
    Friend WithEvents pnl利子割引料 As System.Windows.Forms.Panel
    Friend WithEvents MyLabel7 As UserControl.myLabel
    Friend WithEvents pic利子割引料 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlBase As System.Windows.Forms.Panel
    Friend WithEvents MyLabel8 As UserControl.myLabel
    Friend WithEvents pnl事業消費 As System.Windows.Forms.Panel
    Friend WithEvents MyLabel5 As UserControl.myLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MyLabel9 As UserControl.myLabel
    Friend WithEvents MyLabel10 As UserControl.myLabel
    Friend WithEvents MyLabel11 As UserControl.myLabel
    Friend WithEvents MyLabel12 As UserControl.myLabel
    Friend WithEvents MyLabel13 As UserControl.myLabel
    Friend WithEvents MyLabel14 As UserControl.myLabel
    Friend WithEvents MyLabel15 As UserControl.myLabel
    Friend WithEvents MyLabel16 As UserControl.myLabel
    Friend WithEvents MyLabel17 As UserControl.myLabel
    Friend WithEvents pnl育成中果樹収入 As System.Windows.Forms.Panel
    Friend WithEvents pic育成中果樹収入 As System.Windows.Forms.PictureBox
    Friend WithEvents MyLabel18 As UserControl.myLabel
    Friend WithEvents lblHelp As UserControl.myLabel
    Friend WithEvents MyLabel19 As UserControl.myLabel
    Friend WithEvents MyLabel20 As UserControl.myLabel
    Friend WithEvents MyLabel21 As UserControl.myLabel
    Friend WithEvents MyLabel22 As UserControl.myLabel
    Friend WithEvents MyLabel23 As UserControl.myLabel
    Friend WithEvents pnl地代賃借料 As System.Windows.Forms.Panel
    Friend WithEvents pic地代賃借料 As System.Windows.Forms.PictureBox

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(IncomeSummaryForm))
        Me.pnlBase = New System.Windows.Forms.Panel()
        Me.pnl育成中果樹収入 = New System.Windows.Forms.Panel()
        Me.MyLabel16 = New UserControl.myLabel()
        Me.MyLabel17 = New UserControl.myLabel()
        Me.pic育成中果樹収入 = New System.Windows.Forms.PictureBox()
        Me.pnl利子割引料 = New System.Windows.Forms.Panel()
        Me.MyLabel15 = New UserControl.myLabel()
        Me.MyLabel7 = New UserControl.myLabel()
        Me.pic利子割引料 = New System.Windows.Forms.PictureBox()
        Me.pnl地代賃借料 = New System.Windows.Forms.Panel()
        Me.MyLabel14 = New UserControl.myLabel()
        Me.MyLabel6 = New UserControl.myLabel()
        Me.pic地代賃借料 = New System.Windows.Forms.PictureBox()
        Me.pnl本年度取得 = New System.Windows.Forms.Panel()
        Me.MyLabel18 = New UserControl.myLabel()
        Me.lblHelp = New UserControl.myLabel()
        Me.MyLabel19 = New UserControl.myLabel()
        Me.MyLabel13 = New UserControl.myLabel()
        Me.MyLabel4 = New UserControl.myLabel()
        Me.pic本年度取得 = New System.Windows.Forms.PictureBox()
        Me.pnl専従者給与 = New System.Windows.Forms.Panel()
        Me.MyLabel12 = New UserControl.myLabel()
        Me.MyLabel3 = New UserControl.myLabel()
        Me.pic専従者給与 = New System.Windows.Forms.PictureBox()
        Me.pnl雑収入 = New System.Windows.Forms.Panel()
        Me.MyLabel10 = New UserControl.myLabel()
        Me.MyLabel2 = New UserControl.myLabel()
        Me.pic雑収入 = New System.Windows.Forms.PictureBox()
        Me.pnl雇人費 = New System.Windows.Forms.Panel()
        Me.MyLabel11 = New UserControl.myLabel()
        Me.MyLabel1 = New UserControl.myLabel()
        Me.pic雇人費 = New System.Windows.Forms.PictureBox()
        Me.pnl事業消費 = New System.Windows.Forms.Panel()
        Me.MyLabel9 = New UserControl.myLabel()
        Me.MyLabel5 = New UserControl.myLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnOK = New UserControl.myButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.btnIgnore = New UserControl.myButton()
        Me.MyLabel8 = New UserControl.myLabel()
        Me.MyLabel20 = New UserControl.myLabel()
        Me.MyLabel21 = New UserControl.myLabel()
        Me.MyLabel22 = New UserControl.myLabel()
        Me.MyLabel23 = New UserControl.myLabel()
        Me.pnlBase.SuspendLayout()
        Me.pnl育成中果樹収入.SuspendLayout()
        Me.pnl利子割引料.SuspendLayout()
        Me.pnl地代賃借料.SuspendLayout()
        Me.pnl本年度取得.SuspendLayout()
        Me.pnl専従者給与.SuspendLayout()
        Me.pnl雑収入.SuspendLayout()
        Me.pnl雇人費.SuspendLayout()
        Me.pnl事業消費.SuspendLayout()
        Me.SuspendLayout()
        'pnlBase
        Me.pnlBase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlBase.AutoScroll = True
        Me.pnlBase.AutoScrollMargin = New System.Drawing.Size(10, 10)
        Me.pnlBase.BackColor = System.Drawing.Color.White
        Me.pnlBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBase.Controls.Add(Me.pnl育成中果樹収入)
        Me.pnlBase.Controls.Add(Me.pnl利子割引料)
        Me.pnlBase.Controls.Add(Me.pnl地代賃借料)
        Me.pnlBase.Controls.Add(Me.pnl本年度取得)
        Me.pnlBase.Controls.Add(Me.pnl専従者給与)
        Me.pnlBase.Controls.Add(Me.pnl雑収入)
        Me.pnlBase.Controls.Add(Me.pnl雇人費)
        Me.pnlBase.Controls.Add(Me.pnl事業消費)
        Me.pnlBase.Location = New System.Drawing.Point(8, 176)
        Me.pnlBase.Name = "pnlBase"
        Me.pnlBase.Size = New System.Drawing.Size(776, 496)
        Me.pnlBase.TabIndex = 7
        'pnl育成中果樹収入
        Me.pnl育成中果樹収入.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl育成中果樹収入.Controls.Add(Me.MyLabel16)
        Me.pnl育成中果樹収入.Controls.Add(Me.MyLabel17)
        Me.pnl育成中果樹収入.Controls.Add(Me.pic育成中果樹収入)
        Me.pnl育成中果樹収入.Location = New System.Drawing.Point(8, 1232)
        Me.pnl育成中果樹収入.Name = TextTransformer.TransformAndIntern("zŧɤ莵昖䬨憘洺富塤")
        Me.pnl育成中果樹収入.Size = New System.Drawing.Size(688, 248)
        Me.pnl育成中果樹収入.TabIndex = 7
        'MyLabel16
        Me.MyLabel16.AutoSize = True
        Me.MyLabel16.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel16.ForeColor = System.Drawing.Color.Blue
        Me.MyLabel16.FormatD = ""
        Me.MyLabel16.FormatN = ""
        Me.MyLabel16.Location = New System.Drawing.Point(296, 16)
        Me.MyLabel16.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel16.Name = ""
        Me.MyLabel16.Size = New System.Drawing.Size(220, 19)
        Me.MyLabel16.TabIndex = 1
        Me.MyLabel16.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.MyLabel16.TextInit = ""
        'MyLabel17
        Me.MyLabel17.AutoSize = True
        Me.MyLabel17.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel17.ForeColor = System.Drawing.Color.Black
        Me.MyLabel17.FormatD = ""
        Me.MyLabel17.FormatN = ""
        Me.MyLabel17.Location = New System.Drawing.Point(8, 8)
        Me.MyLabel17.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel17.Name = ""
        Me.MyLabel17.Size = New System.Drawing.Size(221, 19)
        Me.MyLabel17.TabIndex = 0
        Me.MyLabel17.TextInit = TextTransformer.TransformAndIntern("肼挝䰡撗渳㕂㚁爘㡞㥚姊婦鷓镌")
        'pic育成中果樹収入
        Me.pic育成中果樹収入.Image = CType(resources.GetObject("pic育成中果樹収入.Image"), System.Drawing.Image)
        Me.pic育成中果樹収入.Location = New System.Drawing.Point(24, 40)
        Me.pic育成中果樹収入.Name = TextTransformer.TransformAndIntern("zŠɫ莵昖䬨憘洺富塤")
        Me.pic育成中果樹収入.Size = New System.Drawing.Size(649, 192)
        Me.pic育成中果樹収入.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic育成中果樹収入.TabIndex = 0
        Me.pic育成中果樹収入.TabStop = False
        'pnl利子割引料
        Me.pnl利子割引料.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl利子割引料.Controls.Add(Me.MyLabel15)
        Me.pnl利子割引料.Controls.Add(Me.MyLabel7)
        Me.pnl利子割引料.Controls.Add(Me.pic利子割引料)
        Me.pnl利子割引料.Location = New System.Drawing.Point(8, 1696)
        Me.pnl利子割引料.Name = TextTransformer.TransformAndIntern("xũɪ儬彔坱夗折")
        Me.pnl利子割引料.Size = New System.Drawing.Size(448, 200)
        Me.pnl利子割引料.TabIndex = 6
        'MyLabel15
        Me.MyLabel15.AutoSize = True
        Me.MyLabel15.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel15.ForeColor = System.Drawing.Color.Blue
        Me.MyLabel15.FormatD = ""
        Me.MyLabel15.FormatN = ""
        Me.MyLabel15.Location = New System.Drawing.Point(208, 16)
        Me.MyLabel15.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel15.Name = ""
        Me.MyLabel15.Size = New System.Drawing.Size(220, 19)
        Me.MyLabel15.TabIndex = 1
        Me.MyLabel15.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.MyLabel15.TextInit = ""
        'MyLabel7
        Me.MyLabel7.AutoSize = True
        Me.MyLabel7.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel7.ForeColor = System.Drawing.Color.Black
        Me.MyLabel7.FormatD = ""
        Me.MyLabel7.FormatN = ""
        Me.MyLabel7.Location = New System.Drawing.Point(8, 8)
        Me.MyLabel7.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel7.Name = ""
        Me.MyLabel7.Size = New System.Drawing.Size(135, 19)
        Me.MyLabel7.TabIndex = 0
        Me.MyLabel7.TextInit = TextTransformer.TransformAndIntern("刡婗側尐憝㕭垇贲")
        'pic利子割引料
        Me.pic利子割引料.Image = CType(resources.GetObject("pic利子割引料.Image"), System.Drawing.Image)
        Me.pic利子割引料.Location = New System.Drawing.Point(24, 40)
        Me.pic利子割引料.Name = TextTransformer.TransformAndIntern("xŮɥ儬彔坱夗折")
        Me.pic利子割引料.Size = New System.Drawing.Size(408, 151)
        Me.pic利子割引料.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic利子割引料.TabIndex = 0
        Me.pic利子割引料.TabStop = False
        'pnl地代賃借料
        Me.pnl地代賃借料.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl地代賃借料.Controls.Add(Me.MyLabel14)
        Me.pnl地代賃借料.Controls.Add(Me.MyLabel6)
        Me.pnl地代賃借料.Controls.Add(Me.pic地代賃借料)
        Me.pnl地代賃借料.Location = New System.Drawing.Point(8, 1488)
        Me.pnl地代賃借料.Name = "pnl地代賃借料"
        Me.pnl地代賃借料.Size = New System.Drawing.Size(480, 200)
        Me.pnl地代賃借料.TabIndex = 5
        'MyLabel14
        Me.MyLabel14.AutoSize = True
        Me.MyLabel14.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel14.ForeColor = System.Drawing.Color.Blue
        Me.MyLabel14.FormatD = ""
        Me.MyLabel14.FormatN = ""
        Me.MyLabel14.Location = New System.Drawing.Point(248, 16)
        Me.MyLabel14.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel14.Name = ""
        Me.MyLabel14.Size = New System.Drawing.Size(220, 19)
        Me.MyLabel14.TabIndex = 1
        Me.MyLabel14.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.MyLabel14.TextInit = ""
        'MyLabel6
        Me.MyLabel6.AutoSize = True
        Me.MyLabel6.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel6.ForeColor = System.Drawing.Color.Black
        Me.MyLabel6.FormatD = ""
        Me.MyLabel6.FormatN = ""
        Me.MyLabel6.Location = New System.Drawing.Point(8, 8)
        Me.MyLabel6.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel6.Name = ""
        Me.MyLabel6.Size = New System.Drawing.Size(143, 19)
        Me.MyLabel6.TabIndex = 0
        Me.MyLabel6.TextInit = TextTransformer.TransformAndIntern("圹俫㋼迅吚悝㙭嚇舲")
        'pic地代賃借料
        Me.pic地代賃借料.Image = CType(resources.GetObject("pic地代賃借料.Image"), System.Drawing.Image)
        Me.pic地代賃借料.Location = New System.Drawing.Point(24, 40)
        Me.pic地代賃借料.Name = ""
        Me.pic地代賃借料.Size = New System.Drawing.Size(444, 151)
        Me.pic地代賃借料.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic地代賃借料.TabIndex = 0
        Me.pic地代賃借料.TabStop = False
        'pnl本年度取得
        Me.pnl本年度取得.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl本年度取得.Controls.Add(Me.MyLabel18)
        Me.pnl本年度取得.Controls.Add(Me.lblHelp)
        Me.pnl本年度取得.Controls.Add(Me.MyLabel19)
        Me.pnl本年度取得.Controls.Add(Me.MyLabel13)
        Me.pnl本年度取得.Controls.Add(Me.MyLabel4)
        Me.pnl本年度取得.Controls.Add(Me.pic本年度取得)
        Me.pnl本年度取得.Location = New System.Drawing.Point(8, 976)
        Me.pnl本年度取得.Name = TextTransformer.TransformAndIntern("xũɪ搩婰宥嗔墖")
        Me.pnl本年度取得.Size = New System.Drawing.Size(640, 248)
        Me.pnl本年度取得.TabIndex = 4
        'MyLabel18
        Me.MyLabel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyLabel18.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel18.ForeColor = System.Drawing.Color.White
        Me.MyLabel18.FormatD = ""
        Me.MyLabel18.FormatN = ""
        Me.MyLabel18.Location = New System.Drawing.Point(252, 216)
        Me.MyLabel18.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel18.Name = ""
        Me.MyLabel18.Size = New System.Drawing.Size(48, 20)
        Me.MyLabel18.TabIndex = 19
        Me.MyLabel18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel18.TextInit = ""
        'lblHelp
        Me.lblHelp.BackColor = System.Drawing.Color.White
        Me.lblHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHelp.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblHelp.FormatD = ""
        Me.lblHelp.FormatN = ""
        Me.lblHelp.Location = New System.Drawing.Point(304, 216)
        Me.lblHelp.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblHelp.Name = ""
        Me.lblHelp.Size = New System.Drawing.Size(316, 20)
        Me.lblHelp.TabIndex = 17
        Me.lblHelp.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblHelp.TextInit = TextTransformer.TransformAndIntern("〙昸屧儔埇媇㘂㜂漡坸堍攑鑄㴅㹩幣䊞璽绖⍭" & ChrW(&HEB1E))
        'MyLabel19
        Me.MyLabel19.BackColor = System.Drawing.Color.White
        Me.MyLabel19.ExBorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyLabel19.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel19.FormatD = ""
        Me.MyLabel19.FormatN = ""
        Me.MyLabel19.Location = New System.Drawing.Point(248, 212)
        Me.MyLabel19.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel19.Name = ""
        Me.MyLabel19.Size = New System.Drawing.Size(376, 28)
        Me.MyLabel19.TabIndex = 18
        Me.MyLabel19.TextInit = ""
        Me.MyLabel19.UseExBorder = True
        'MyLabel13
        Me.MyLabel13.AutoSize = True
        Me.MyLabel13.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel13.ForeColor = System.Drawing.Color.Blue
        Me.MyLabel13.FormatD = ""
        Me.MyLabel13.FormatN = ""
        Me.MyLabel13.Location = New System.Drawing.Point(416, 16)
        Me.MyLabel13.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel13.Name = ""
        Me.MyLabel13.Size = New System.Drawing.Size(206, 19)
        Me.MyLabel13.TabIndex = 1
        Me.MyLabel13.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.MyLabel13.TextInit = ""
        'MyLabel4
        Me.MyLabel4.AutoSize = True
        Me.MyLabel4.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel4.ForeColor = System.Drawing.Color.Black
        Me.MyLabel4.FormatD = ""
        Me.MyLabel4.FormatN = ""
        Me.MyLabel4.Location = New System.Drawing.Point(8, 8)
        Me.MyLabel4.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel4.Name = ""
        Me.MyLabel4.Size = New System.Drawing.Size(201, 19)
        Me.MyLabel4.TabIndex = 0
        Me.MyLabel4.TextInit = TextTransformer.TransformAndIntern("儓剿軍瘪埸嬴㙨哓垓" & ChrW(&HF60E) & "搙鍌")
        'pic本年度取得
        Me.pic本年度取得.Image = CType(resources.GetObject("pic本年度取得.Image"), System.Drawing.Image)
        Me.pic本年度取得.Location = New System.Drawing.Point(24, 40)
        Me.pic本年度取得.Name = TextTransformer.TransformAndIntern("xŮɥ搩婰宥嗔墖")
        Me.pic本年度取得.Size = New System.Drawing.Size(602, 152)
        Me.pic本年度取得.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic本年度取得.TabIndex = 0
        Me.pic本年度取得.TabStop = False
        'pnl専従者給与
        Me.pnl専従者給与.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl専従者給与.Controls.Add(Me.MyLabel12)
        Me.pnl専従者給与.Controls.Add(Me.MyLabel3)
        Me.pnl専従者給与.Controls.Add(Me.pic専従者給与)
        Me.pnl専従者給与.Location = New System.Drawing.Point(8, 728)
        Me.pnl専従者給与.Name = TextTransformer.TransformAndIntern("xũɪ弇宗蔆筤䤏")
        Me.pnl専従者給与.Size = New System.Drawing.Size(576, 240)
        Me.pnl専従者給与.TabIndex = 3
        'MyLabel12
        Me.MyLabel12.AutoSize = True
        Me.MyLabel12.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel12.ForeColor = System.Drawing.Color.Blue
        Me.MyLabel12.FormatD = ""
        Me.MyLabel12.FormatN = ""
        Me.MyLabel12.Location = New System.Drawing.Point(360, 16)
        Me.MyLabel12.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel12.Name = ""
        Me.MyLabel12.Size = New System.Drawing.Size(194, 19)
        Me.MyLabel12.TabIndex = 1
        Me.MyLabel12.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.MyLabel12.TextInit = ""
        'MyLabel3
        Me.MyLabel3.AutoSize = True
        Me.MyLabel3.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel3.ForeColor = System.Drawing.Color.Black
        Me.MyLabel3.FormatD = ""
        Me.MyLabel3.FormatN = ""
        Me.MyLabel3.Location = New System.Drawing.Point(8, 8)
        Me.MyLabel3.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel3.Name = ""
        Me.MyLabel3.Size = New System.Drawing.Size(135, 19)
        Me.MyLabel3.TabIndex = 0
        Me.MyLabel3.TextInit = TextTransformer.TransformAndIntern("尊应舃繣䨊㕭垇贲")
        'pic専従者給与
        Me.pic専従者給与.Image = CType(resources.GetObject("pic専従者給与.Image"), System.Drawing.Image)
        Me.pic専従者給与.Location = New System.Drawing.Point(24, 40)
        Me.pic専従者給与.Name = TextTransformer.TransformAndIntern("xŮɥ弇宗蔆筤䤏")
        Me.pic専従者給与.Size = New System.Drawing.Size(536, 190)
        Me.pic専従者給与.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic専従者給与.TabIndex = 0
        Me.pic専従者給与.TabStop = False
        'pnl雑収入
        Me.pnl雑収入.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl雑収入.Controls.Add(Me.MyLabel10)
        Me.pnl雑収入.Controls.Add(Me.MyLabel2)
        Me.pnl雑収入.Controls.Add(Me.pic雑収入)
        Me.pnl雑収入.Location = New System.Drawing.Point(8, 272)
        Me.pnl雑収入.Name = TextTransformer.TransformAndIntern("vūɨ闒埌呤")
        Me.pnl雑収入.Size = New System.Drawing.Size(440, 200)
        Me.pnl雑収入.TabIndex = 1
        'MyLabel10
        Me.MyLabel10.AutoSize = True
        Me.MyLabel10.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel10.ForeColor = System.Drawing.Color.Blue
        Me.MyLabel10.FormatD = ""
        Me.MyLabel10.FormatN = ""
        Me.MyLabel10.Location = New System.Drawing.Point(232, 16)
        Me.MyLabel10.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel10.Name = ""
        Me.MyLabel10.Size = New System.Drawing.Size(194, 19)
        Me.MyLabel10.TabIndex = 1
        Me.MyLabel10.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.MyLabel10.TextInit = ""
        'MyLabel2
        Me.MyLabel2.AutoSize = True
        Me.MyLabel2.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel2.ForeColor = System.Drawing.Color.Black
        Me.MyLabel2.FormatD = ""
        Me.MyLabel2.FormatN = ""
        Me.MyLabel2.Location = New System.Drawing.Point(8, 8)
        Me.MyLabel2.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel2.Name = ""
        Me.MyLabel2.Size = New System.Drawing.Size(102, 19)
        Me.MyLabel2.TabIndex = 0
        Me.MyLabel2.TextInit = TextTransformer.TransformAndIntern("雗勋卡㍭喇輲")
        'pic雑収入
        Me.pic雑収入.Image = CType(resources.GetObject("pic雑収入.Image"), System.Drawing.Image)
        Me.pic雑収入.Location = New System.Drawing.Point(24, 40)
        Me.pic雑収入.Name = TextTransformer.TransformAndIntern("vŬɧ闒埌呤")
        Me.pic雑収入.Size = New System.Drawing.Size(405, 148)
        Me.pic雑収入.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic雑収入.TabIndex = 0
        Me.pic雑収入.TabStop = False
        'pnl雇人費
        Me.pnl雇人費.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl雇人費.Controls.Add(Me.MyLabel11)
        Me.pnl雇人費.Controls.Add(Me.MyLabel1)
        Me.pnl雇人費.Controls.Add(Me.pic雇人費)
        Me.pnl雇人費.Location = New System.Drawing.Point(8, 480)
        Me.pnl雇人費.Name = ""
        Me.pnl雇人費.Size = New System.Drawing.Size(488, 240)
        Me.pnl雇人費.TabIndex = 2
        'MyLabel11
        Me.MyLabel11.AutoSize = True
        Me.MyLabel11.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel11.ForeColor = System.Drawing.Color.Blue
        Me.MyLabel11.FormatD = ""
        Me.MyLabel11.FormatN = ""
        Me.MyLabel11.Location = New System.Drawing.Point(280, 16)
        Me.MyLabel11.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel11.Name = ""
        Me.MyLabel11.Size = New System.Drawing.Size(194, 19)
        Me.MyLabel11.TabIndex = 1
        Me.MyLabel11.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.MyLabel11.TextInit = ""
        'MyLabel1
        Me.MyLabel1.AutoSize = True
        Me.MyLabel1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel1.ForeColor = System.Drawing.Color.Black
        Me.MyLabel1.FormatD = ""
        Me.MyLabel1.FormatN = ""
        Me.MyLabel1.Location = New System.Drawing.Point(8, 8)
        Me.MyLabel1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel1.Name = ""
        Me.MyLabel1.Size = New System.Drawing.Size(102, 19)
        Me.MyLabel1.TabIndex = 0
        Me.MyLabel1.TextInit = TextTransformer.TransformAndIntern("雁便躿㍭喇輲")
        'pic雇人費
        Me.pic雇人費.Image = CType(resources.GetObject("pic雇人費.Image"), System.Drawing.Image)
        Me.pic雇人費.Location = New System.Drawing.Point(24, 40)
        Me.pic雇人費.Name = ""
        Me.pic雇人費.Size = New System.Drawing.Size(452, 190)
        Me.pic雇人費.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic雇人費.TabIndex = 0
        Me.pic雇人費.TabStop = False
        'pnl事業消費
        Me.pnl事業消費.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl事業消費.Controls.Add(Me.MyLabel9)
        Me.pnl事業消費.Controls.Add(Me.MyLabel5)
        Me.pnl事業消費.Controls.Add(Me.PictureBox1)
        Me.pnl事業消費.Location = New System.Drawing.Point(8, 8)
        Me.pnl事業消費.Name = TextTransformer.TransformAndIntern("wŨɩ䶏浮梊誺")
        Me.pnl事業消費.Size = New System.Drawing.Size(736, 256)
        Me.pnl事業消費.TabIndex = 0
        'MyLabel9
        Me.MyLabel9.AutoSize = True
        Me.MyLabel9.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel9.ForeColor = System.Drawing.Color.Blue
        Me.MyLabel9.FormatD = ""
        Me.MyLabel9.FormatN = ""
        Me.MyLabel9.Location = New System.Drawing.Point(520, 16)
        Me.MyLabel9.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel9.Name = ""
        Me.MyLabel9.Size = New System.Drawing.Size(194, 19)
        Me.MyLabel9.TabIndex = 1
        Me.MyLabel9.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.MyLabel9.TextInit = ""
        'MyLabel5
        Me.MyLabel5.AutoSize = True
        Me.MyLabel5.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel5.ForeColor = System.Drawing.Color.Black
        Me.MyLabel5.FormatD = ""
        Me.MyLabel5.FormatN = ""
        Me.MyLabel5.Location = New System.Drawing.Point(8, 8)
        Me.MyLabel5.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel5.Name = ""
        Me.MyLabel5.Size = New System.Drawing.Size(72, 19)
        Me.MyLabel5.TabIndex = 0
        Me.MyLabel5.TextInit = TextTransformer.TransformAndIntern("亏桮澊辺")
        'PictureBox1
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(24, 40)
        Me.PictureBox1.Name = ""
        Me.PictureBox1.Size = New System.Drawing.Size(698, 205)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        'btnOK
        Me.btnOK.CatchEnter = False
        Me.btnOK.ColorType = UserControl.myButton.GEnm_btnColorType.BackColor
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Location = New System.Drawing.Point(448, 80)
        Me.btnOK.Name = TextTransformer.TransformAndIntern("gŰɭ͍ъ")
        Me.btnOK.Size = New System.Drawing.Size(112, 28)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = TextTransformer.TransformAndIntern("戾ㅧ㉥箸躌")
        'picIcon
        Me.picIcon.Location = New System.Drawing.Point(8, 8)
        Me.picIcon.Name = ""
        Me.picIcon.Size = New System.Drawing.Size(48, 48)
        Me.picIcon.TabIndex = 5
        Me.picIcon.TabStop = False
        'btnIgnore
        Me.btnIgnore.CatchEnter = False
        Me.btnIgnore.ColorType = UserControl.myButton.GEnm_btnColorType.BackColor
        Me.btnIgnore.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnIgnore.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnIgnore.Location = New System.Drawing.Point(448, 120)
        Me.btnIgnore.Name = ""
        Me.btnIgnore.Size = New System.Drawing.Size(112, 28)
        Me.btnIgnore.TabIndex = 2
        Me.btnIgnore.Text = TextTransformer.TransformAndIntern("焣袗")
        'MyLabel8
        Me.MyLabel8.AutoSize = True
        Me.MyLabel8.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel8.ForeColor = System.Drawing.Color.Red
        Me.MyLabel8.FormatD = ""
        Me.MyLabel8.FormatN = ""
        Me.MyLabel8.Location = New System.Drawing.Point(64, 8)
        Me.MyLabel8.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel8.Name = ""
        Me.MyLabel8.Size = New System.Drawing.Size(115, 51)
        Me.MyLabel8.TabIndex = 0
        Me.MyLabel8.TextInit = TextTransformer.TransformAndIntern("泪怎")
        'MyLabel20
        Me.MyLabel20.BackColor = System.Drawing.Color.White
        Me.MyLabel20.ExBorderColor = System.Drawing.Color.Blue
        Me.MyLabel20.ExBorderWidth = 2
        Me.MyLabel20.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel20.ForeColor = System.Drawing.Color.White
        Me.MyLabel20.FormatD = ""
        Me.MyLabel20.FormatN = ""
        Me.MyLabel20.Location = New System.Drawing.Point(32, 64)
        Me.MyLabel20.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel20.Name = ""
        Me.MyLabel20.Size = New System.Drawing.Size(392, 104)
        Me.MyLabel20.TabIndex = 3
        Me.MyLabel20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel20.TextInit = ""
        Me.MyLabel20.UseExBorder = True
        'MyLabel21
        Me.MyLabel21.BackColor = System.Drawing.Color.White
        Me.MyLabel21.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel21.ForeColor = System.Drawing.Color.Blue
        Me.MyLabel21.FormatD = ""
        Me.MyLabel21.FormatN = ""
        Me.MyLabel21.Location = New System.Drawing.Point(40, 72)
        Me.MyLabel21.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel21.Name = ""
        Me.MyLabel21.Size = New System.Drawing.Size(368, 24)
        Me.MyLabel21.TabIndex = 4
        Me.MyLabel21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel21.TextInit = ""
        'MyLabel22
        Me.MyLabel22.BackColor = System.Drawing.Color.White
        Me.MyLabel22.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel22.ForeColor = System.Drawing.Color.Red
        Me.MyLabel22.FormatD = ""
        Me.MyLabel22.FormatN = ""
        Me.MyLabel22.Location = New System.Drawing.Point(40, 96)
        Me.MyLabel22.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel22.Name = ""
        Me.MyLabel22.Size = New System.Drawing.Size(368, 24)
        Me.MyLabel22.TabIndex = 5
        Me.MyLabel22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel22.TextInit = ""
        'MyLabel23
        Me.MyLabel23.BackColor = System.Drawing.Color.White
        Me.MyLabel23.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel23.ForeColor = System.Drawing.Color.Blue
        Me.MyLabel23.FormatD = ""
        Me.MyLabel23.FormatN = ""
        Me.MyLabel23.Location = New System.Drawing.Point(40, 136)
        Me.MyLabel23.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel23.Name = ""
        Me.MyLabel23.Size = New System.Drawing.Size(368, 24)
        Me.MyLabel23.TabIndex = 6
        Me.MyLabel23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel23.TextInit = TextTransformer.TransformAndIntern("B瀹讁͋㒇镬撍㝋㢚㥸㨎磰嬥㵢粽湁" & ChrW(&H2067) & "ⅶ≹敽蜷╓♽❛⠃")
        'IncomeSummaryForm
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(792, 678)
        Me.Controls.Add(Me.MyLabel21)
        Me.Controls.Add(Me.MyLabel22)
        Me.Controls.Add(Me.MyLabel23)
        Me.Controls.Add(Me.MyLabel20)
        Me.Controls.Add(Me.MyLabel8)
        Me.Controls.Add(Me.picIcon)
        Me.Controls.Add(Me.pnlBase)
        Me.Controls.Add(Me.btnIgnore)
        Me.Controls.Add(Me.btnOK)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(590, 205)
        Me.Name = ""
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        Me.pnlBase.ResumeLayout(False)
        Me.pnl育成中果樹収入.ResumeLayout(False)
        Me.pnl利子割引料.ResumeLayout(False)
        Me.pnl地代賃借料.ResumeLayout(False)
        Me.pnl本年度取得.ResumeLayout(False)
        Me.pnl専従者給与.ResumeLayout(False)
        Me.pnl雑収入.ResumeLayout(False)
        Me.pnl雇人費.ResumeLayout(False)
        Me.pnl事業消費.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
