Partial Class GridForm
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(GridForm))
        Me.Label1 = New UserControl.myLabel
        Me.Grid = New UserControl.myC1TrueDBGrid
        Me.btnLineUp = New UserControl.myButton
        Me.btnLineDelete = New UserControl.myButton
        Me.btnLineDown = New UserControl.myButton
        Me.DetailGrid = New UserControl.myC1TrueDBGrid
        Me.Label4 = New UserControl.myLabel
        Me.Label5 = New UserControl.myLabel
        Me.btnLineInsert = New UserControl.myButton
        Me.lblColumn1 = New UserControl.myLabel
        Me.Label3 = New UserControl.myLabel
        Me.drpList1 = New UserControl.myC1TrueDBDropdown
        Me.MyLabel18 = New UserControl.myLabel
        Me.lblHelp = New UserControl.myLabel
        Me.MyLabel19 = New UserControl.myLabel
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.drpList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.FormatD = ""
        Me.Label1.FormatN = ""
        Me.Label1.Location = New System.Drawing.Point(0, 12)
        Me.Label1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label1.Name = ""
        Me.Label1.Size = New System.Drawing.Size(143, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.TextInit = TextTransformer.TransformAndIntern("渓亦匙偱袿㕭谊粖")
        '
        'Grid
        '
        Me.Grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Grid.CaptionHeight = 16
        Me.Grid.CellImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Grid.CollapseColor = System.Drawing.Color.Black
        Me.Grid.ExpandColor = System.Drawing.Color.Black
        Me.Grid.GroupByCaption = ""
        Me.Grid.Images.Add(CType(resources.GetObject(""), System.Drawing.Image))
        Me.Grid.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Grid.Location = New System.Drawing.Point(4, 36)
        Me.Grid.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.Grid.Name = TextTransformer.TransformAndIntern("CőɆ̰")
        Me.Grid.PreviewInfo.Caption = ""
        Me.Grid.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.Grid.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.Grid.PreviewInfo.ZoomFactor = 75
        Me.Grid.RecordSelectorWidth = 17
        Me.Grid.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.Grid.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.Grid.RowHeight = 14
        Me.Grid.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.Grid.Size = New System.Drawing.Size(978, 332)
        Me.Grid.TabIndex = 6
        Me.Grid.Text = ""
        Me.Grid.PropBag = ""
        '
        'btnLineUp
        '
        Me.btnLineUp.CatchEnter = False
        Me.btnLineUp.ColorType = UserControl.myButton.GEnm_btnColorType.tColor
        Me.btnLineUp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLineUp.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLineUp.Location = New System.Drawing.Point(180, 8)
        Me.btnLineUp.Name = ""
        Me.btnLineUp.Size = New System.Drawing.Size(100, 24)
        Me.btnLineUp.TabIndex = 1
        Me.btnLineUp.Text = TextTransformer.TransformAndIntern("与ㅻ篹凔")
        '
        'btnLineDelete
        '
        Me.btnLineDelete.CatchEnter = False
        Me.btnLineDelete.ColorType = UserControl.myButton.GEnm_btnColorType.tColor
        Me.btnLineDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLineDelete.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLineDelete.Location = New System.Drawing.Point(500, 8)
        Me.btnLineDelete.Name = ""
        Me.btnLineDelete.Size = New System.Drawing.Size(100, 24)
        Me.btnLineDelete.TabIndex = 4
        Me.btnLineDelete.Text = TextTransformer.TransformAndIntern("5襏偈镥")
        '
        'btnLineDown
        '
        Me.btnLineDown.CatchEnter = False
        Me.btnLineDown.ColorType = UserControl.myButton.GEnm_btnColorType.tColor
        Me.btnLineDown.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLineDown.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLineDown.Location = New System.Drawing.Point(280, 8)
        Me.btnLineDown.Name = ""
        Me.btnLineDown.Size = New System.Drawing.Size(100, 24)
        Me.btnLineDown.TabIndex = 2
        Me.btnLineDown.Text = TextTransformer.TransformAndIntern("丏ㅻ篹凔")
        '
        'DetailGrid
        '
        Me.DetailGrid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DetailGrid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailGrid.CaptionHeight = 16
        Me.DetailGrid.CellImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DetailGrid.CollapseColor = System.Drawing.Color.Black
        Me.DetailGrid.ExpandColor = System.Drawing.Color.Black
        Me.DetailGrid.GroupByCaption = ""
        Me.DetailGrid.Images.Add(CType(resources.GetObject(""), System.Drawing.Image))
        Me.DetailGrid.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DetailGrid.Location = New System.Drawing.Point(24, 428)
        Me.DetailGrid.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.DetailGrid.Name = TextTransformer.TransformAndIntern("CőɆ̳")
        Me.DetailGrid.PreviewInfo.Caption = ""
        Me.DetailGrid.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DetailGrid.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DetailGrid.PreviewInfo.ZoomFactor = 75
        Me.DetailGrid.RecordSelectorWidth = 17
        Me.DetailGrid.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.DetailGrid.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.DetailGrid.RowHeight = 14
        Me.DetailGrid.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.DetailGrid.Size = New System.Drawing.Size(925, 100)
        Me.DetailGrid.TabIndex = 11
        Me.DetailGrid.Text = ""
        Me.DetailGrid.PropBag = ""
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.FormatD = ""
        Me.Label4.FormatN = ""
        Me.Label4.Location = New System.Drawing.Point(8, 399)
        Me.Label4.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label4.Name = ""
        Me.Label4.Size = New System.Drawing.Size(94, 20)
        Me.Label4.TabIndex = 7
        Me.Label4.TextInit = TextTransformer.TransformAndIntern("匿匂倦闄踉")
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.FormatD = ""
        Me.Label5.FormatN = ""
        Me.Label5.Location = New System.Drawing.Point(196, 532)
        Me.Label5.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label5.Name = ""
        Me.Label5.Size = New System.Drawing.Size(756, 18)
        Me.Label5.TabIndex = 8
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.TextInit = ""
        '
        'btnLineInsert
        '
        Me.btnLineInsert.CatchEnter = False
        Me.btnLineInsert.ColorType = UserControl.myButton.GEnm_btnColorType.tColor
        Me.btnLineInsert.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLineInsert.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLineInsert.Location = New System.Drawing.Point(400, 8)
        Me.btnLineInsert.Name = ""
        Me.btnLineInsert.Size = New System.Drawing.Size(100, 24)
        Me.btnLineInsert.TabIndex = 3
        Me.btnLineInsert.Text = TextTransformer.TransformAndIntern("5襏愽剤")
        '
        'lblColumn1
        '
        Me.lblColumn1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblColumn1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.lblColumn1.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblColumn1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblColumn1.FormatD = ""
        Me.lblColumn1.FormatN = ""
        Me.lblColumn1.Location = New System.Drawing.Point(108, 408)
        Me.lblColumn1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblColumn1.Name = ""
        Me.lblColumn1.Size = New System.Drawing.Size(589, 21)
        Me.lblColumn1.TabIndex = 9
        Me.lblColumn1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblColumn1.TextInit = ""
        Me.lblColumn1.UseExBorder = True
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.FormatD = ""
        Me.Label3.FormatN = ""
        Me.Label3.Location = New System.Drawing.Point(696, 408)
        Me.Label3.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label3.Name = ""
        Me.Label3.Size = New System.Drawing.Size(253, 21)
        Me.Label3.TabIndex = 10
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.TextInit = ""
        Me.Label3.UseExBorder = True
        '
        'drpList1
        '
        Me.drpList1.AllowColMove = True
        Me.drpList1.AllowColSelect = True
        Me.drpList1.AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.IndividualRows
        Me.drpList1.AlternatingRows = False
        Me.drpList1.CaptionHeight = 16
        Me.drpList1.ColumnCaptionHeight = 16
        Me.drpList1.ColumnFooterHeight = 16
        Me.drpList1.FetchRowStyles = False
        Me.drpList1.Images.Add(CType(resources.GetObject(""), System.Drawing.Image))
        Me.drpList1.LayoutFileName = ""
        Me.drpList1.LayoutName = ""
        Me.drpList1.LayoutURL = ""
        Me.drpList1.Location = New System.Drawing.Point(24, 80)
        Me.drpList1.Name = ""
        Me.drpList1.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.drpList1.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.drpList1.RowHeight = 14
        Me.drpList1.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.drpList1.ScrollTips = False
        Me.drpList1.Size = New System.Drawing.Size(768, 192)
        Me.drpList1.TabIndex = 15
        Me.drpList1.Text = ""
        Me.drpList1.Visible = False
        Me.drpList1.PropBag = ""
        '
        'MyLabel18
        '
        Me.MyLabel18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MyLabel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyLabel18.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel18.ForeColor = System.Drawing.Color.White
        Me.MyLabel18.FormatD = ""
        Me.MyLabel18.FormatN = ""
        Me.MyLabel18.Location = New System.Drawing.Point(576, 379)
        Me.MyLabel18.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel18.Name = ""
        Me.MyLabel18.Size = New System.Drawing.Size(48, 20)
        Me.MyLabel18.TabIndex = 22
        Me.MyLabel18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel18.TextInit = ""
        '
        'lblHelp
        '
        Me.lblHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblHelp.BackColor = System.Drawing.Color.White
        Me.lblHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHelp.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblHelp.FormatD = ""
        Me.lblHelp.FormatN = ""
        Me.lblHelp.Location = New System.Drawing.Point(628, 379)
        Me.lblHelp.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblHelp.Name = ""
        Me.lblHelp.Size = New System.Drawing.Size(316, 20)
        Me.lblHelp.TabIndex = 20
        Me.lblHelp.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblHelp.TextInit = TextTransformer.TransformAndIntern("〙昸屧儔埇媇㘂㜂漡坸堍攑鑄㴅㹩幣䊞璽绖⍭" & ChrW(&HEB1E))
        '
        'MyLabel19
        '
        Me.MyLabel19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MyLabel19.BackColor = System.Drawing.Color.White
        Me.MyLabel19.ExBorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyLabel19.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel19.FormatD = ""
        Me.MyLabel19.FormatN = ""
        Me.MyLabel19.Location = New System.Drawing.Point(572, 375)
        Me.MyLabel19.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel19.Name = ""
        Me.MyLabel19.Size = New System.Drawing.Size(376, 28)
        Me.MyLabel19.TabIndex = 21
        Me.MyLabel19.TextInit = ""
        Me.MyLabel19.UseExBorder = True
        '
        'GridForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(988, 550)
        Me.Controls.Add(Me.MyLabel18)
        Me.Controls.Add(Me.lblHelp)
        Me.Controls.Add(Me.MyLabel19)
        Me.Controls.Add(Me.drpList1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblColumn1)
        Me.Controls.Add(Me.btnLineInsert)
        Me.Controls.Add(Me.DetailGrid)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.btnLineDown)
        Me.Controls.Add(Me.btnLineUp)
        Me.Controls.Add(Me.btnLineDelete)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ""
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.drpList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
