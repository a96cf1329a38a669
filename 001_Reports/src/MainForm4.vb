' Builds the whole layout of a dialog-style form in one pass: a title label with a black label
' offset behind it, a row of three buttons, a four-page tab control whose pages each hold a data
' grid, a red header message label and a status bar. Three of the pages also have a narrow column
' of caption labels left of the grid. BuildLayout first creates every control, then suspends
' layout on the tab control, its pages and the form and puts each grid into initialization mode.
' It then sets properties, nests the controls into their containers, and finally resumes
' everything in a matching order. Nothing in this method wires events or loads data, so the grids
' and empty labels are filled by other code of the class through these member names.
Partial Public Class MainForm4
	Inherits System.Windows.Forms.Form
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub BuildLayout()
        ' The ResourceManager is bound to the MainForm4 type, so lookups read the resources
        ' embedded for this form; in this method it is used only to fetch the images added to the
        ' four grids.
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MainForm4))
        ' Every control is created before any property is set, so the nesting steps further down
        ' can add controls to one another in any order without meeting a Nothing reference.
        Me.PanelFooter = New System.Windows.Forms.Panel
        Me.lblTitle = New UserControl.myLabel
        Me.Label1 = New UserControl.myLabel
        Me.btnOK = New UserControl.myButton
        Me.btnCancel = New UserControl.myButton
        Me.btnPrint = New UserControl.myButton
        Me.tabTab1 = New UserControl.myTabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.MyLabel2 = New UserControl.myLabel
        Me.MyLabel1 = New UserControl.myLabel
        Me.GRD1 = New UserControl.myC1TrueDBGrid
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GRD2 = New UserControl.myC1TrueDBGrid
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label3 = New UserControl.myLabel
        Me.Label2 = New UserControl.myLabel
        Me.LB_002 = New UserControl.myLabel
        Me.LB_001 = New UserControl.myLabel
        Me.LB_003 = New UserControl.myLabel
        Me.GRD3 = New UserControl.myC1TrueDBGrid
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label7 = New UserControl.myLabel
        Me.Label6 = New UserControl.myLabel
        Me.Label5 = New UserControl.myLabel
        Me.Label4 = New UserControl.myLabel
        Me.GRD4 = New UserControl.myC1TrueDBGrid
        Me.HDR_MSG = New UserControl.myLabel
        Me.SttsBar2 = New System.Windows.Forms.StatusBar
        ' Layout is suspended on the tab control, each page and the form so that the many Size,
        ' Location and Anchor assignments below do not each trigger a layout pass; every
        ' SuspendLayout here has a matching ResumeLayout at the end of the method.
        Me.tabTab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        ' Each grid enters ISupportInitialize mode before its properties are set, so it can defer
        ' work that depends on several properties until EndInit; the four BeginInit calls are
        ' paired with four EndInit calls near the end and must stay paired.
        CType(Me.GRD1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.GRD2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.GRD3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.GRD4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelFooter
        '
        Me.PanelFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelFooter.BackColor = System.Drawing.SystemColors.Control
        ' The panel sits at y 683, which equals the client height set on the form later, with zero
        ' height; its bottom, left and right anchors keep it stretched along the bottom edge as
        ' the form resizes.
        Me.PanelFooter.Location = New System.Drawing.Point(0, 683)
        Me.PanelFooter.Name = "PanelFooter"
        Me.PanelFooter.Size = New System.Drawing.Size(687, 0)
        Me.PanelFooter.TabIndex = 8
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(119, Byte), Integer))
        ' Every font family in this method comes from a TextTransformer.TransformAndIntern call at
        ' run time rather than a literal, so the family name is not visible here; this label uses
        ' it at 15.75 points in white on a colored background.
        Me.lblTitle.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.FormatD = ""
        Me.lblTitle.FormatN = ""
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblTitle.Name = "lblTitle"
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
        ' Label1 has the same 283 by 28 size as lblTitle but sits at (12, 12), 4 pixels right and
        ' down, on black. lblTitle is added to the form's Controls before Label1, so it is higher
        ' in the z-order and drawn in front, leaving only a 4-pixel black band of Label1 visible
        ' along the right and bottom edges. Changing either location or the Add order changes this
        ' effect.
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(283, 28)
        Me.Label1.TabIndex = 1
        Me.Label1.TextInit = ""
        '
        'btnOK
        '
        Me.btnOK.CatchEnter = False
        Me.btnOK.ColorType = UserControl.myButton.GEnm_btnColorType.DARK
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ' btnPrint, btnOK and btnCancel are each 128 wide at x 304, 432 and 560, so they form a
        ' gapless row from 304 to 688 at y 8. Their TabIndex values 2, 3 and 4 follow the same
        ' left-to-right order, so moving one button means shifting the others and their tab order
        ' with it.
        Me.btnOK.Location = New System.Drawing.Point(432, 8)
        ' Unlike the other two buttons, btnOK's Name comes from
        ' TextTransformer.TransformAndIntern, so any code that finds this control by name must
        ' compare against the value that call returns.
        Me.btnOK.Name = TextTransformer.TransformAndIntern("gŰɭ͍ъ")
        Me.btnOK.Size = New System.Drawing.Size(128, 32)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.CatchEnter = False
        Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.DARK
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(560, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(128, 32)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "キャンセル"
        '
        'btnPrint
        '
        Me.btnPrint.CatchEnter = False
        Me.btnPrint.ColorType = UserControl.myButton.GEnm_btnColorType.DARK
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(304, 8)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(128, 32)
        Me.btnPrint.TabIndex = 2
        Me.btnPrint.Text = "印刷"
        '
        'tabTab1
        '
        Me.tabTab1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ' The pages are added in this order, which fixes their order in the tab strip, so
        ' SelectedIndex 0 below opens on TabPage1.
        Me.tabTab1.Controls.Add(Me.TabPage1)
        Me.tabTab1.Controls.Add(Me.TabPage2)
        Me.tabTab1.Controls.Add(Me.TabPage3)
        Me.tabTab1.Controls.Add(Me.TabPage4)
        ' TabPage1 sets its own 9.75-point font, while the other three pages set none and so
        ' inherit this 12-point font through the ambient Font property.
        Me.tabTab1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ' At (16, 48) with size 675 by 610, the tab control reaches x 691 and y 658. The 658
        ' matches the AutoScrollMinSize height set on the form, so the form scrolls vertically
        ' once its client area is shorter than the tab control's bottom edge. Anchored on all four
        ' sides, the tab control grows and shrinks with the form.
        Me.tabTab1.Location = New System.Drawing.Point(16, 48)
        Me.tabTab1.mySelectNextControl = True
        Me.tabTab1.Name = "tabTab1"
        Me.tabTab1.SelectedIndex = 0
        Me.tabTab1.Size = New System.Drawing.Size(675, 610)
        Me.tabTab1.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.MyLabel2)
        Me.TabPage1.Controls.Add(Me.MyLabel1)
        Me.TabPage1.Controls.Add(Me.GRD1)
        Me.TabPage1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ' The tab control sets each page's bounds to its own display area when it lays out, so the
        ' Location and Size given to the pages here act only as starting values.
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(667, 581)
        Me.TabPage1.TabIndex = 0
        ' The page caption is produced by TextTransformer.TransformAndIntern, as are the captions
        ' of the other three pages.
        Me.TabPage1.Text = TextTransformer.TransformAndIntern("〆跂㈄㌃無㔁")
        '
        'MyLabel2
        '
        Me.MyLabel2.BackColor = System.Drawing.Color.White
        Me.MyLabel2.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!)
        Me.MyLabel2.ForeColor = System.Drawing.Color.Black
        Me.MyLabel2.FormatD = ""
        Me.MyLabel2.FormatN = ""
        ' MyLabel2 (y 44 to 138) and MyLabel1 (y 348 to 404) are both 20 wide at x 3, ending at x
        ' 23, just left of GRD1 at x 24, so they form a caption column beside the grid.
        Me.MyLabel2.Location = New System.Drawing.Point(3, 44)
        ' A third Margins argument of 2 appears only on labels aligned TopCenter (MyLabel2,
        ' LB_001, Label5, Label4); every MiddleCenter label in this method uses all zeros.
        Me.MyLabel2.Margins = New UserControl.myLabel.clsMargins(0, 0, 2, 0)
        Me.MyLabel2.Name = "MyLabel2"
        Me.MyLabel2.Size = New System.Drawing.Size(20, 94)
        Me.MyLabel2.TabIndex = 28
        Me.MyLabel2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyLabel2.TextInit = TextTransformer.TransformAndIntern("晪鄙騒鋐")
        Me.MyLabel2.UseExBorder = True
        '
        'MyLabel1
        '
        Me.MyLabel1.BackColor = System.Drawing.Color.White
        Me.MyLabel1.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 9.75!)
        Me.MyLabel1.ForeColor = System.Drawing.Color.Black
        Me.MyLabel1.FormatD = ""
        Me.MyLabel1.FormatN = ""
        Me.MyLabel1.Location = New System.Drawing.Point(3, 348)
        Me.MyLabel1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel1.Name = "MyLabel1"
        Me.MyLabel1.Size = New System.Drawing.Size(20, 56)
        Me.MyLabel1.TabIndex = 27
        Me.MyLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel1.TextInit = TextTransformer.TransformAndIntern("儛剷軅瘢")
        Me.MyLabel1.UseExBorder = True
        '
        'GRD1
        '
        Me.GRD1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ' GRD1 uses a caption height of 17 while GRD2 to GRD4 use 16. Otherwise the four grids
        ' share row height 14, record selector width 17, dark gray single-line row dividers and a
        ' dotted cell border as the marquee for the current cell.
        Me.GRD1.CaptionHeight = 17
        ' NoControl on both the grid and its cells means neither changes the IME state on focus,
        ' leaving it as the user last set it.
        Me.GRD1.CellImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GRD1.CollapseColor = System.Drawing.Color.Black
        Me.GRD1.ExpandColor = System.Drawing.Color.Black
        Me.GRD1.GroupByCaption = ""
        Me.GRD1.Images.Add(CType(resources.GetObject(""), System.Drawing.Image))
        Me.GRD1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        ' At (24, 3) with size 624 by 578, GRD1 ends at x 648 and y 581, the bottom of the
        ' 581-tall page; anchored on all sides, it keeps those margins as the page resizes.
        Me.GRD1.Location = New System.Drawing.Point(24, 3)
        Me.GRD1.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        ' All four grid names come from TextTransformer.TransformAndIntern, so lookups by name
        ' must use the values that call returns.
        Me.GRD1.Name = TextTransformer.TransformAndIntern("CőɆ̰")
        Me.GRD1.PreviewInfo.Caption = ""
        Me.GRD1.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.GRD1.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        ' Each grid's print preview opens at a zoom of 75 percent.
        Me.GRD1.PreviewInfo.ZoomFactor = 75
        Me.GRD1.RecordSelectorWidth = 17
        Me.GRD1.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.GRD1.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.GRD1.RowHeight = 14
        Me.GRD1.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.GRD1.Size = New System.Drawing.Size(624, 578)
        Me.GRD1.TabIndex = 0
        Me.GRD1.Text = "C1TrueDBGrid1"
        Me.GRD1.PropBag = ""
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GRD2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(647, 581)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = TextTransformer.TransformAndIntern("〆趥㈄㌃咷㔁")
        ' Only TabPage2 sets Visible to False; the tab control shows only the selected page, and
        ' SelectedIndex is 0, so this matches its starting state.
        Me.TabPage2.Visible = False
        '
        'GRD2
        '
        Me.GRD2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GRD2.CaptionHeight = 16
        Me.GRD2.CellImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GRD2.CollapseColor = System.Drawing.Color.Black
        Me.GRD2.ExpandColor = System.Drawing.Color.Black
        Me.GRD2.GroupByCaption = ""
        Me.GRD2.Images.Add(CType(resources.GetObject(""), System.Drawing.Image))
        Me.GRD2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        ' TabPage2 holds no caption labels, so the 24-pixel strip left of GRD2 stays empty; GRD2
        ' is 604 wide and ends at x 628.
        Me.GRD2.Location = New System.Drawing.Point(24, 3)
        Me.GRD2.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.GRD2.Name = TextTransformer.TransformAndIntern("CőɆ̳")
        Me.GRD2.PreviewInfo.Caption = ""
        Me.GRD2.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.GRD2.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.GRD2.PreviewInfo.ZoomFactor = 75
        Me.GRD2.RecordSelectorWidth = 17
        Me.GRD2.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.GRD2.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.GRD2.RowHeight = 14
        Me.GRD2.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.GRD2.Size = New System.Drawing.Size(604, 578)
        Me.GRD2.TabIndex = 23
        Me.GRD2.Text = "C1TrueDBGrid1"
        Me.GRD2.PropBag = ""
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.LB_002)
        Me.TabPage3.Controls.Add(Me.LB_001)
        Me.TabPage3.Controls.Add(Me.LB_003)
        Me.TabPage3.Controls.Add(Me.GRD3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(647, 581)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = TextTransformer.TransformAndIntern("〆勋㈄㌃啧㔁")
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.FormatD = ""
        Me.Label3.FormatN = ""
        ' On TabPage3 the labels stack without overlap in the left column: Label3 y 44 to 100,
        ' LB_001 101 to 271, LB_002 272 to 328 and LB_003 329 to 385, each starting one pixel
        ' below the previous one's bottom.
        Me.Label3.Location = New System.Drawing.Point(3, 44)
        Me.Label3.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 56)
        Me.Label3.TabIndex = 29
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.TextInit = TextTransformer.TransformAndIntern("繳Ģ怺")
        Me.Label3.UseExBorder = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.FormatD = ""
        Me.Label2.FormatN = ""
        ' Label2 covers x 6 to 23 and y 214 to 271, which lies inside LB_001's area (x 3 to 23, y
        ' 101 to 271). Label2 is added to TabPage3 before LB_001, so it is drawn on top of
        ' LB_001's lower part, and the two share a bottom edge at 271.
        Me.Label2.Location = New System.Drawing.Point(6, 214)
        Me.Label2.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 57)
        Me.Label2.TabIndex = 28
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.TextInit = "摘　要"
        Me.Label2.UseExBorder = True
        '
        'LB_002
        '
        Me.LB_002.BackColor = System.Drawing.Color.White
        Me.LB_002.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 9.75!)
        Me.LB_002.ForeColor = System.Drawing.Color.Black
        Me.LB_002.FormatD = ""
        Me.LB_002.FormatN = ""
        Me.LB_002.Location = New System.Drawing.Point(3, 272)
        Me.LB_002.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.LB_002.Name = "LB_002"
        Me.LB_002.Size = New System.Drawing.Size(20, 56)
        Me.LB_002.TabIndex = 26
        Me.LB_002.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LB_002.TextInit = TextTransformer.TransformAndIntern("牽檉枿褬")
        Me.LB_002.UseExBorder = True
        '
        'LB_001
        '
        Me.LB_001.BackColor = System.Drawing.Color.White
        Me.LB_001.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!)
        Me.LB_001.ForeColor = System.Drawing.Color.Black
        Me.LB_001.FormatD = ""
        Me.LB_001.FormatN = ""
        Me.LB_001.Location = New System.Drawing.Point(3, 101)
        Me.LB_001.Margins = New UserControl.myLabel.clsMargins(0, 0, 2, 0)
        Me.LB_001.Name = "LB_001"
        Me.LB_001.Size = New System.Drawing.Size(20, 170)
        Me.LB_001.TabIndex = 25
        Me.LB_001.TextAlign = System.Drawing.ContentAlignment.TopCenter
        ' LB_001, Label5, Label7 and HDR_MSG all get an empty TextInit here, so they show nothing
        ' until text is assigned after this method.
        Me.LB_001.TextInit = ""
        Me.LB_001.UseExBorder = True
        '
        'LB_003
        '
        Me.LB_003.BackColor = System.Drawing.Color.White
        Me.LB_003.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!)
        Me.LB_003.ForeColor = System.Drawing.Color.Black
        Me.LB_003.FormatD = ""
        Me.LB_003.FormatN = ""
        Me.LB_003.Location = New System.Drawing.Point(3, 329)
        Me.LB_003.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.LB_003.Name = "LB_003"
        Me.LB_003.Size = New System.Drawing.Size(20, 56)
        Me.LB_003.TabIndex = 27
        Me.LB_003.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LB_003.TextInit = TextTransformer.TransformAndIntern("畟琡灨")
        Me.LB_003.UseExBorder = True
        '
        'GRD3
        '
        Me.GRD3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GRD3.CaptionHeight = 16
        Me.GRD3.CellImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GRD3.CollapseColor = System.Drawing.Color.Black
        Me.GRD3.ExpandColor = System.Drawing.Color.Black
        Me.GRD3.GroupByCaption = ""
        Me.GRD3.Images.Add(CType(resources.GetObject(""), System.Drawing.Image))
        Me.GRD3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GRD3.Location = New System.Drawing.Point(24, 3)
        Me.GRD3.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.GRD3.Name = TextTransformer.TransformAndIntern("CőɆ̲")
        Me.GRD3.PreviewInfo.Caption = ""
        Me.GRD3.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.GRD3.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.GRD3.PreviewInfo.ZoomFactor = 75
        Me.GRD3.RecordSelectorWidth = 17
        Me.GRD3.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.GRD3.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.GRD3.RowHeight = 14
        Me.GRD3.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.GRD3.Size = New System.Drawing.Size(604, 578)
        ' GRD3 and GRD4 both have TabIndex 24, but they sit on different pages, and tab order is
        ' decided only among controls of the same container, so the two never compete.
        Me.GRD3.TabIndex = 24
        Me.GRD3.Text = "C1TrueDBGrid1"
        Me.GRD3.PropBag = ""
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.GRD4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(667, 581)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = TextTransformer.TransformAndIntern("〆搪㈄㌃嗸㔁")
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ' Label7's text and Label6's background share the same dark red (192, 0, 0), so the
        ' panel's heading band matches its body text.
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.FormatD = ""
        Me.Label7.FormatN = ""
        ' Label6 (y 24 to 48) and Label7 (y 52 to 488) are both 176 wide at x 483, forming a panel
        ' from x 483 to 659 on TabPage4. GRD4 is 456 wide from x 24, so it ends at 480, leaving a
        ' 3-pixel gap before the panel. Both labels are anchored top and right, so they follow the
        ' page's right edge and keep their size.
        Me.Label7.Location = New System.Drawing.Point(483, 52)
        Me.Label7.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(176, 436)
        Me.Label7.TabIndex = 33
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.TextInit = ""
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ' Label6 shows its heading in bold 14.25-point white text on the dark red background.
        Me.Label6.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.FormatD = ""
        Me.Label6.FormatN = ""
        Me.Label6.Location = New System.Drawing.Point(483, 24)
        Me.Label6.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(176, 24)
        Me.Label6.TabIndex = 32
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label6.TextInit = TextTransformer.TransformAndIntern("‿淫挍⌺")
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.FormatD = ""
        Me.Label5.FormatN = ""
        ' Label5 (y 24 to 461) and Label4 (y 462 to 537) form TabPage4's left caption column, one
        ' pixel apart; Label4 uses the same pink background (255, 221, 221) as Label3 on TabPage3.
        Me.Label5.Location = New System.Drawing.Point(3, 24)
        Me.Label5.Margins = New UserControl.myLabel.clsMargins(0, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 437)
        Me.Label5.TabIndex = 31
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label5.TextInit = ""
        Me.Label5.UseExBorder = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.FormatD = ""
        Me.Label4.FormatN = ""
        Me.Label4.Location = New System.Drawing.Point(3, 462)
        Me.Label4.Margins = New UserControl.myLabel.clsMargins(0, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 75)
        Me.Label4.TabIndex = 30
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label4.TextInit = TextTransformer.TransformAndIntern("繳Ģ卤")
        Me.Label4.UseExBorder = True
        '
        'GRD4
        '
        Me.GRD4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GRD4.CaptionHeight = 16
        Me.GRD4.CellImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GRD4.CollapseColor = System.Drawing.Color.Black
        Me.GRD4.ExpandColor = System.Drawing.Color.Black
        Me.GRD4.GroupByCaption = ""
        Me.GRD4.Images.Add(CType(resources.GetObject(""), System.Drawing.Image))
        Me.GRD4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GRD4.Location = New System.Drawing.Point(24, 3)
        Me.GRD4.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.GRD4.Name = TextTransformer.TransformAndIntern("CőɆ̵")
        Me.GRD4.PreviewInfo.Caption = ""
        Me.GRD4.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.GRD4.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.GRD4.PreviewInfo.ZoomFactor = 75
        Me.GRD4.RecordSelectorWidth = 17
        Me.GRD4.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.GRD4.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.GRD4.RowHeight = 14
        Me.GRD4.RowSubDividerColor = System.Drawing.Color.DarkGray
        ' GRD4 is anchored on all sides while Label6 and Label7 anchor only top and right. When
        ' the page widens, the grid's right edge and the labels move by the same amount, so the
        ' 3-pixel gap is kept. When the page grows taller, only the grid gets taller; Label7 stays
        ' 436 high.
        Me.GRD4.Size = New System.Drawing.Size(456, 578)
        Me.GRD4.TabIndex = 24
        Me.GRD4.Text = "C1TrueDBGrid1"
        Me.GRD4.PropBag = ""
        '
        'HDR_MSG
        '
        Me.HDR_MSG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.HDR_MSG.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HDR_MSG.ForeColor = System.Drawing.Color.Red
        Me.HDR_MSG.FormatD = ""
        Me.HDR_MSG.FormatN = ""
        ' HDR_MSG covers x 380 to 680 and y 44 to 66, overlapping the top of tabTab1, which starts
        ' at y 48, including its header strip. It is added to the form before tabTab1, so it is
        ' drawn in front. It sets no Anchor, so it keeps the default top-left position while
        ' tabTab1 stretches around it.
        Me.HDR_MSG.Location = New System.Drawing.Point(380, 44)
        Me.HDR_MSG.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.HDR_MSG.Name = "HDR_MSG"
        Me.HDR_MSG.Size = New System.Drawing.Size(300, 22)
        Me.HDR_MSG.TabIndex = 6
        Me.HDR_MSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.HDR_MSG.TextInit = ""
        '
        'SttsBar2
        '
        Me.SttsBar2.Font = New System.Drawing.Font(TextTransformer.TransformAndIntern("AŘȪ͜сԧفݪࡰ५੫ୢ"), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ' The bar runs from y 659 to 683, the client height. A StatusBar docks to the bottom by
        ' default, so docking recomputes its location and width, and the 704 width here matches
        ' the client width. ShowPanels True makes it draw its Panels collection instead of a
        ' single text, and no panels are added in this method.
        Me.SttsBar2.Location = New System.Drawing.Point(0, 659)
        Me.SttsBar2.Name = "SttsBar2"
        Me.SttsBar2.ShowPanels = True
        Me.SttsBar2.Size = New System.Drawing.Size(704, 24)
        Me.SttsBar2.SizingGrip = False
        Me.SttsBar2.TabIndex = 7
        '
        'MainForm4
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.AutoScroll = True
        ' A width of 0 sets no horizontal minimum, so with AutoScroll only a vertical scrollbar
        ' can appear, once the client height drops below 658, the bottom of tabTab1.
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 658)
        Me.ClientSize = New System.Drawing.Size(704, 683)
        ' Controls added earlier sit higher in the z-order. This is what puts HDR_MSG in front of
        ' tabTab1 and lblTitle in front of Label1, so reordering these Add calls changes which
        ' control covers which.
        Me.Controls.Add(Me.SttsBar2)
        Me.Controls.Add(Me.HDR_MSG)
        Me.Controls.Add(Me.tabTab1)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.PanelFooter)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Label1)
        ' With KeyPreview on, the form's key events fire before those of the focused control, so
        ' form-level key handling sees keystrokes even while a grid or button has focus.
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = ""
        Me.ShowInTaskbar = False
        ' CenterParent centers the form over its owner when it is shown as a dialog; with
        ' MinimizeBox False and ShowInTaskbar False, the form behaves as a child window of that
        ' owner rather than a separate application window.
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        ' Resumption runs from the inside out: the tab control, then each page followed by its
        ' grid's EndInit, then the form. ResumeLayout(False) lifts the suspension without forcing
        ' an immediate layout pass, so the pending layout runs on the next layout event, such as
        ' when the form is first shown.
        Me.tabTab1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.GRD1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.GRD2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.GRD3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.GRD4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
