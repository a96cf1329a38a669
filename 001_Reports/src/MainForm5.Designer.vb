Partial Public Class MainForm5
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '必要なコンポーネント
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SttsBar2 As System.Windows.Forms.StatusBar
    Friend WithEvents MyButton1 As UserControl.myButton
    Friend WithEvents picTitle As System.Windows.Forms.PictureBox
    Friend WithEvents picBtn01 As System.Windows.Forms.PictureBox
    Friend WithEvents picBox01 As System.Windows.Forms.PictureBox
    Friend WithEvents picBox02 As System.Windows.Forms.PictureBox
    Friend WithEvents picBox03 As System.Windows.Forms.PictureBox
    Friend WithEvents picBox04 As System.Windows.Forms.PictureBox
    Friend WithEvents lblBtn01 As UserControl.myLabel
    Friend WithEvents picBtn02 As System.Windows.Forms.PictureBox
    Friend WithEvents picBtn03 As System.Windows.Forms.PictureBox
    Friend WithEvents picBtn04 As System.Windows.Forms.PictureBox
    Friend WithEvents lblBtn02 As UserControl.myLabel
    Friend WithEvents lblBtn03 As UserControl.myLabel
    Friend WithEvents lblBtn04 As UserControl.myLabel
    Friend WithEvents lblBtn07 As UserControl.myLabel
    Friend WithEvents picBtn07 As System.Windows.Forms.PictureBox
    Friend WithEvents lblBtn08 As UserControl.myLabel
    Friend WithEvents picBtn08 As System.Windows.Forms.PictureBox
    Friend WithEvents picBtn41 As System.Windows.Forms.PictureBox
    Friend WithEvents picBtn42 As System.Windows.Forms.PictureBox
    Friend WithEvents lblBtn41 As UserControl.myLabel
    Friend WithEvents lblBtn42 As UserControl.myLabel
    Friend WithEvents lblBtn11 As UserControl.myLabel
    Friend WithEvents picBtn11 As System.Windows.Forms.PictureBox
    Friend WithEvents lblBtn12 As UserControl.myLabel
    Friend WithEvents picBtn12 As System.Windows.Forms.PictureBox
    Friend WithEvents lblBtn13 As UserControl.myLabel
    Friend WithEvents picBtn13 As System.Windows.Forms.PictureBox
    Friend WithEvents lblBtn09 As UserControl.myLabel
    Friend WithEvents picBtn09 As System.Windows.Forms.PictureBox
    Friend WithEvents lblBtn21 As UserControl.myLabel
    Friend WithEvents picBtn21 As System.Windows.Forms.PictureBox
    Friend WithEvents lblBtn22 As UserControl.myLabel
    Friend WithEvents picBtn22 As System.Windows.Forms.PictureBox
    Friend WithEvents lblBtn32 As UserControl.myLabel
    Friend WithEvents picBtn32 As System.Windows.Forms.PictureBox
    Friend WithEvents lblBtn31 As UserControl.myLabel
    Friend WithEvents picBtn31 As System.Windows.Forms.PictureBox
    Friend WithEvents picBtn43 As System.Windows.Forms.PictureBox
    Friend WithEvents lblBtn43 As UserControl.myLabel
    Friend WithEvents picBtn05 As System.Windows.Forms.PictureBox
    Friend WithEvents lblBtn05 As UserControl.myLabel
    Friend WithEvents lblBtn06 As UserControl.myLabel
    Friend WithEvents picBtn06 As System.Windows.Forms.PictureBox
    Friend WithEvents lblDebug As UserControl.myLabel
    Friend WithEvents lblFooter As UserControl.myLabel
    Friend WithEvents picBtn51 As System.Windows.Forms.PictureBox
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MainForm5))
		Me.SttsBar2 = New System.Windows.Forms.StatusBar
		Me.picTitle = New System.Windows.Forms.PictureBox
		Me.picBox01 = New System.Windows.Forms.PictureBox
		Me.picBox02 = New System.Windows.Forms.PictureBox
		Me.picBox03 = New System.Windows.Forms.PictureBox
		Me.picBox04 = New System.Windows.Forms.PictureBox
		Me.picBtn01 = New System.Windows.Forms.PictureBox
		Me.lblBtn01 = New UserControl.myLabel
		Me.lblBtn07 = New UserControl.myLabel
		Me.picBtn07 = New System.Windows.Forms.PictureBox
		Me.lblBtn02 = New UserControl.myLabel
		Me.picBtn02 = New System.Windows.Forms.PictureBox
		Me.lblBtn08 = New UserControl.myLabel
		Me.picBtn08 = New System.Windows.Forms.PictureBox
		Me.lblBtn03 = New UserControl.myLabel
		Me.picBtn03 = New System.Windows.Forms.PictureBox
		Me.lblBtn04 = New UserControl.myLabel
		Me.picBtn04 = New System.Windows.Forms.PictureBox
		Me.picBtn41 = New System.Windows.Forms.PictureBox
		Me.picBtn42 = New System.Windows.Forms.PictureBox
		Me.lblBtn41 = New UserControl.myLabel
		Me.lblBtn42 = New UserControl.myLabel
		Me.picBtn51 = New System.Windows.Forms.PictureBox
		Me.lblBtn11 = New UserControl.myLabel
		Me.picBtn11 = New System.Windows.Forms.PictureBox
		Me.lblBtn12 = New UserControl.myLabel
		Me.picBtn12 = New System.Windows.Forms.PictureBox
		Me.lblBtn13 = New UserControl.myLabel
		Me.picBtn13 = New System.Windows.Forms.PictureBox
		Me.lblBtn09 = New UserControl.myLabel
		Me.picBtn09 = New System.Windows.Forms.PictureBox
		Me.lblBtn21 = New UserControl.myLabel
		Me.picBtn21 = New System.Windows.Forms.PictureBox
		Me.lblBtn22 = New UserControl.myLabel
		Me.picBtn22 = New System.Windows.Forms.PictureBox
		Me.lblBtn32 = New UserControl.myLabel
		Me.picBtn32 = New System.Windows.Forms.PictureBox
		Me.lblBtn31 = New UserControl.myLabel
		Me.picBtn31 = New System.Windows.Forms.PictureBox
		Me.picBtn43 = New System.Windows.Forms.PictureBox
		Me.lblBtn43 = New UserControl.myLabel
		Me.picBtn05 = New System.Windows.Forms.PictureBox
		Me.lblBtn05 = New UserControl.myLabel
		Me.lblBtn06 = New UserControl.myLabel
		Me.picBtn06 = New System.Windows.Forms.PictureBox
		Me.lblDebug = New UserControl.myLabel
		Me.lblFooter = New UserControl.myLabel
		Me.SuspendLayout()
		'
		'SttsBar2
		'
		Me.SttsBar2.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.SttsBar2.Location = New System.Drawing.Point(0, 659)
		Me.SttsBar2.Name = ""
		Me.SttsBar2.ShowPanels = True
		Me.SttsBar2.Size = New System.Drawing.Size(965, 24)
		Me.SttsBar2.SizingGrip = False
		Me.SttsBar2.TabIndex = 21
		'
		'picTitle
		'
		Me.picTitle.BackColor = System.Drawing.Color.White
		Me.picTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.picTitle.Location = New System.Drawing.Point(16, 4)
		Me.picTitle.Name = ""
		Me.picTitle.Size = New System.Drawing.Size(615, 70)
		Me.picTitle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picTitle.TabIndex = 100
		Me.picTitle.TabStop = False
		'
		'picBox01
		'
		Me.picBox01.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBox01.Location = New System.Drawing.Point(16, 80)
		Me.picBox01.Name = ""
		Me.picBox01.Size = New System.Drawing.Size(933, 268)
		Me.picBox01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBox01.TabIndex = 100
		Me.picBox01.TabStop = False
		'
		'picBox02
		'
		Me.picBox02.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBox02.Location = New System.Drawing.Point(16, 356)
		Me.picBox02.Name = ""
		Me.picBox02.Size = New System.Drawing.Size(500, 264)
		Me.picBox02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBox02.TabIndex = 100
		Me.picBox02.TabStop = False
		'
		'picBox03
		'
		Me.picBox03.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBox03.Location = New System.Drawing.Point(524, 356)
		Me.picBox03.Name = ""
		Me.picBox03.Size = New System.Drawing.Size(425, 128)
		Me.picBox03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBox03.TabIndex = 100
		Me.picBox03.TabStop = False
		'
		'picBox04
		'
		Me.picBox04.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBox04.Location = New System.Drawing.Point(524, 492)
		Me.picBox04.Name = ""
		Me.picBox04.Size = New System.Drawing.Size(425, 128)
		Me.picBox04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBox04.TabIndex = 100
		Me.picBox04.TabStop = False
		'
		'picBtn01
		'
		Me.picBtn01.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.picBtn01.Cursor = System.Windows.Forms.Cursors.Hand
		Me.picBtn01.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBtn01.Location = New System.Drawing.Point(128, 92)
		Me.picBtn01.Name = ""
		Me.picBtn01.Size = New System.Drawing.Size(62, 62)
		Me.picBtn01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBtn01.TabIndex = 101
		Me.picBtn01.TabStop = False
		'
		'lblBtn01
		'
		Me.lblBtn01.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(187, Byte), Integer))
		Me.lblBtn01.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblBtn01.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblBtn01.FormatD = ""
		Me.lblBtn01.FormatN = ""
		Me.lblBtn01.Location = New System.Drawing.Point(76, 156)
		Me.lblBtn01.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblBtn01.Name = ""
		Me.lblBtn01.Size = New System.Drawing.Size(170, 59)
		Me.lblBtn01.TabIndex = 3
		Me.lblBtn01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblBtn01.TextInit = "珻郕叹縏娲"
		'
		'lblBtn07
		'
		Me.lblBtn07.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(187, Byte), Integer))
		Me.lblBtn07.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblBtn07.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblBtn07.FormatD = ""
		Me.lblBtn07.FormatN = ""
		Me.lblBtn07.Location = New System.Drawing.Point(248, 284)
		Me.lblBtn07.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblBtn07.Name = ""
		Me.lblBtn07.Size = New System.Drawing.Size(170, 59)
		Me.lblBtn07.TabIndex = 9
		Me.lblBtn07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblBtn07.TextInit = "壱抙尲"
		'
		'picBtn07
		'
		Me.picBtn07.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.picBtn07.Cursor = System.Windows.Forms.Cursors.Hand
		Me.picBtn07.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBtn07.Location = New System.Drawing.Point(304, 220)
		Me.picBtn07.Name = ""
		Me.picBtn07.Size = New System.Drawing.Size(62, 62)
		Me.picBtn07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBtn07.TabIndex = 103
		Me.picBtn07.TabStop = False
		'
		'lblBtn02
		'
		Me.lblBtn02.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(187, Byte), Integer))
		Me.lblBtn02.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblBtn02.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblBtn02.FormatD = ""
		Me.lblBtn02.FormatN = ""
		Me.lblBtn02.Location = New System.Drawing.Point(248, 156)
		Me.lblBtn02.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblBtn02.Name = ""
		Me.lblBtn02.Size = New System.Drawing.Size(170, 59)
		Me.lblBtn02.TabIndex = 4
		Me.lblBtn02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblBtn02.TextInit = "頕郕几嶥а"
		'
		'picBtn02
		'
		Me.picBtn02.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.picBtn02.Cursor = System.Windows.Forms.Cursors.Hand
		Me.picBtn02.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBtn02.Location = New System.Drawing.Point(304, 92)
		Me.picBtn02.Name = ""
		Me.picBtn02.Size = New System.Drawing.Size(62, 62)
		Me.picBtn02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBtn02.TabIndex = 105
		Me.picBtn02.TabStop = False
		'
		'lblBtn08
		'
		Me.lblBtn08.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(187, Byte), Integer))
		Me.lblBtn08.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblBtn08.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblBtn08.FormatD = ""
		Me.lblBtn08.FormatN = ""
		Me.lblBtn08.Location = New System.Drawing.Point(420, 284)
		Me.lblBtn08.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblBtn08.Name = ""
		Me.lblBtn08.Size = New System.Drawing.Size(170, 59)
		Me.lblBtn08.TabIndex = 10
		Me.lblBtn08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblBtn08.TextInit = "貴抙尲"
		'
		'picBtn08
		'
		Me.picBtn08.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.picBtn08.Cursor = System.Windows.Forms.Cursors.Hand
		Me.picBtn08.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBtn08.Location = New System.Drawing.Point(476, 220)
		Me.picBtn08.Name = ""
		Me.picBtn08.Size = New System.Drawing.Size(62, 62)
		Me.picBtn08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBtn08.TabIndex = 107
		Me.picBtn08.TabStop = False
		'
		'lblBtn03
		'
		Me.lblBtn03.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(187, Byte), Integer))
		Me.lblBtn03.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblBtn03.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblBtn03.FormatD = ""
		Me.lblBtn03.FormatN = ""
		Me.lblBtn03.Location = New System.Drawing.Point(420, 156)
		Me.lblBtn03.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblBtn03.Name = ""
		Me.lblBtn03.Size = New System.Drawing.Size(170, 59)
		Me.lblBtn03.TabIndex = 5
		Me.lblBtn03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblBtn03.TextInit = "頕郕几嶥г"
		'
		'picBtn03
		'
		Me.picBtn03.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.picBtn03.Cursor = System.Windows.Forms.Cursors.Hand
		Me.picBtn03.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBtn03.Location = New System.Drawing.Point(476, 92)
		Me.picBtn03.Name = ""
		Me.picBtn03.Size = New System.Drawing.Size(62, 62)
		Me.picBtn03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBtn03.TabIndex = 109
		Me.picBtn03.TabStop = False
		'
		'lblBtn04
		'
		Me.lblBtn04.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(187, Byte), Integer))
		Me.lblBtn04.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblBtn04.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblBtn04.FormatD = ""
		Me.lblBtn04.FormatN = ""
		Me.lblBtn04.Location = New System.Drawing.Point(596, 156)
		Me.lblBtn04.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblBtn04.Name = ""
		Me.lblBtn04.Size = New System.Drawing.Size(170, 59)
		Me.lblBtn04.TabIndex = 6
		Me.lblBtn04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblBtn04.TextInit = "頕郕几嶥в"
		'
		'picBtn04
		'
		Me.picBtn04.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.picBtn04.Cursor = System.Windows.Forms.Cursors.Hand
		Me.picBtn04.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBtn04.Location = New System.Drawing.Point(648, 92)
		Me.picBtn04.Name = ""
		Me.picBtn04.Size = New System.Drawing.Size(62, 62)
		Me.picBtn04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBtn04.TabIndex = 111
		Me.picBtn04.TabStop = False
		'
		'picBtn41
		'
		Me.picBtn41.Cursor = System.Windows.Forms.Cursors.Hand
		Me.picBtn41.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBtn41.Location = New System.Drawing.Point(665, 6)
		Me.picBtn41.Name = ""
		Me.picBtn41.Size = New System.Drawing.Size(50, 50)
		Me.picBtn41.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBtn41.TabIndex = 113
		Me.picBtn41.TabStop = False
		'
		'picBtn42
		'
		Me.picBtn42.Cursor = System.Windows.Forms.Cursors.Hand
		Me.picBtn42.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBtn42.Location = New System.Drawing.Point(773, 6)
		Me.picBtn42.Name = ""
		Me.picBtn42.Size = New System.Drawing.Size(50, 50)
		Me.picBtn42.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBtn42.TabIndex = 114
		Me.picBtn42.TabStop = False
		'
		'lblBtn41
		'
		Me.lblBtn41.AutoSize = True
		Me.lblBtn41.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblBtn41.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblBtn41.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblBtn41.FormatD = ""
		Me.lblBtn41.FormatN = ""
		Me.lblBtn41.Location = New System.Drawing.Point(652, 59)
		Me.lblBtn41.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblBtn41.Name = ""
		Me.lblBtn41.Size = New System.Drawing.Size(80, 19)
		Me.lblBtn41.TabIndex = 0
		Me.lblBtn41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblBtn41.TextInit = "ャㇸ㊵揇尰"
		'
		'lblBtn42
		'
		Me.lblBtn42.AutoSize = True
		Me.lblBtn42.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblBtn42.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblBtn42.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblBtn42.FormatD = ""
		Me.lblBtn42.FormatN = ""
		Me.lblBtn42.Location = New System.Drawing.Point(760, 59)
		Me.lblBtn42.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblBtn42.Name = ""
		Me.lblBtn42.Size = New System.Drawing.Size(77, 19)
		Me.lblBtn42.TabIndex = 1
		Me.lblBtn42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblBtn42.TextInit = "ヂㇸ㊼碣瀇"
		'
		'picBtn51
		'
		Me.picBtn51.Cursor = System.Windows.Forms.Cursors.Hand
		Me.picBtn51.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBtn51.Location = New System.Drawing.Point(796, 624)
		Me.picBtn51.Name = ""
		Me.picBtn51.Size = New System.Drawing.Size(152, 32)
		Me.picBtn51.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBtn51.TabIndex = 116
		Me.picBtn51.TabStop = False
		'
		'lblBtn11
		'
		Me.lblBtn11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(170, Byte), Integer))
		Me.lblBtn11.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblBtn11.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblBtn11.FormatD = ""
		Me.lblBtn11.FormatN = ""
		Me.lblBtn11.Location = New System.Drawing.Point(88, 436)
		Me.lblBtn11.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblBtn11.Name = ""
		Me.lblBtn11.Size = New System.Drawing.Size(200, 62)
		Me.lblBtn11.TabIndex = 12
		Me.lblBtn11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblBtn11.TextInit = "勖媗协崸Їԃؠ绖绨嬠潰缅刱ന"
		'
		'picBtn11
		'
		Me.picBtn11.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(160, Byte), Integer))
		Me.picBtn11.Cursor = System.Windows.Forms.Cursors.Hand
		Me.picBtn11.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBtn11.Location = New System.Drawing.Point(156, 372)
		Me.picBtn11.Name = ""
		Me.picBtn11.Size = New System.Drawing.Size(62, 62)
		Me.picBtn11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBtn11.TabIndex = 117
		Me.picBtn11.TabStop = False
		'
		'lblBtn12
		'
		Me.lblBtn12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(170, Byte), Integer))
		Me.lblBtn12.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblBtn12.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblBtn12.FormatD = ""
		Me.lblBtn12.FormatN = ""
		Me.lblBtn12.Location = New System.Drawing.Point(288, 436)
		Me.lblBtn12.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblBtn12.Name = ""
		Me.lblBtn12.Size = New System.Drawing.Size(216, 42)
		Me.lblBtn12.TabIndex = 13
		Me.lblBtn12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblBtn12.TextInit = "秖矨倠杜趂鏄谉"
		'
		'picBtn12
		'
		Me.picBtn12.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(160, Byte), Integer))
		Me.picBtn12.Cursor = System.Windows.Forms.Cursors.Hand
		Me.picBtn12.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBtn12.Location = New System.Drawing.Point(364, 372)
		Me.picBtn12.Name = ""
		Me.picBtn12.Size = New System.Drawing.Size(62, 62)
		Me.picBtn12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBtn12.TabIndex = 119
		Me.picBtn12.TabStop = False
		'
		'lblBtn13
		'
		Me.lblBtn13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(170, Byte), Integer))
		Me.lblBtn13.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblBtn13.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblBtn13.FormatD = ""
		Me.lblBtn13.FormatN = ""
		Me.lblBtn13.Location = New System.Drawing.Point(100, 568)
		Me.lblBtn13.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblBtn13.Name = ""
		Me.lblBtn13.Size = New System.Drawing.Size(174, 42)
		Me.lblBtn13.TabIndex = 14
		Me.lblBtn13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblBtn13.TextInit = "友搫翌懮豩"
		'
		'picBtn13
		'
		Me.picBtn13.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(160, Byte), Integer))
		Me.picBtn13.Cursor = System.Windows.Forms.Cursors.Hand
		Me.picBtn13.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBtn13.Location = New System.Drawing.Point(156, 504)
		Me.picBtn13.Name = ""
		Me.picBtn13.Size = New System.Drawing.Size(62, 62)
		Me.picBtn13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBtn13.TabIndex = 121
		Me.picBtn13.TabStop = False
		'
		'lblBtn09
		'
		Me.lblBtn09.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(187, Byte), Integer))
		Me.lblBtn09.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblBtn09.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblBtn09.FormatD = ""
		Me.lblBtn09.FormatN = ""
		Me.lblBtn09.Location = New System.Drawing.Point(596, 284)
		Me.lblBtn09.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblBtn09.Name = ""
		Me.lblBtn09.Size = New System.Drawing.Size(170, 59)
		Me.lblBtn09.TabIndex = 11
		Me.lblBtn09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblBtn09.TextInit = "挫柼䴟穩"
		'
		'picBtn09
		'
		Me.picBtn09.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.picBtn09.Cursor = System.Windows.Forms.Cursors.Hand
		Me.picBtn09.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBtn09.Location = New System.Drawing.Point(648, 220)
		Me.picBtn09.Name = ""
		Me.picBtn09.Size = New System.Drawing.Size(62, 62)
		Me.picBtn09.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBtn09.TabIndex = 123
		Me.picBtn09.TabStop = False
		'
		'lblBtn21
		'
		Me.lblBtn21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(221, Byte), Integer))
		Me.lblBtn21.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblBtn21.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 19.0!, System.Drawing.FontStyle.Bold)
		Me.lblBtn21.FormatD = ""
		Me.lblBtn21.FormatN = ""
		Me.lblBtn21.Location = New System.Drawing.Point(580, 436)
		Me.lblBtn21.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblBtn21.Name = ""
		Me.lblBtn21.Size = New System.Drawing.Size(184, 35)
		Me.lblBtn21.TabIndex = 15
		Me.lblBtn21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblBtn21.TextInit = "秖矨㋾梏黛獹锳"
		'
		'picBtn21
		'
		Me.picBtn21.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer))
		Me.picBtn21.Cursor = System.Windows.Forms.Cursors.Hand
		Me.picBtn21.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBtn21.Location = New System.Drawing.Point(640, 372)
		Me.picBtn21.Name = ""
		Me.picBtn21.Size = New System.Drawing.Size(62, 62)
		Me.picBtn21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBtn21.TabIndex = 125
		Me.picBtn21.TabStop = False
		'
		'lblBtn22
		'
		Me.lblBtn22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(221, Byte), Integer))
		Me.lblBtn22.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblBtn22.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblBtn22.FormatD = ""
		Me.lblBtn22.FormatN = ""
		Me.lblBtn22.Location = New System.Drawing.Point(776, 436)
		Me.lblBtn22.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblBtn22.Name = ""
		Me.lblBtn22.Size = New System.Drawing.Size(136, 35)
		Me.lblBtn22.TabIndex = 16
		Me.lblBtn22.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.lblBtn22.TextInit = "摜袂瑹逳"
		'
		'picBtn22
		'
		Me.picBtn22.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer))
		Me.picBtn22.Cursor = System.Windows.Forms.Cursors.Hand
		Me.picBtn22.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBtn22.Location = New System.Drawing.Point(812, 372)
		Me.picBtn22.Name = ""
		Me.picBtn22.Size = New System.Drawing.Size(62, 62)
		Me.picBtn22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBtn22.TabIndex = 127
		Me.picBtn22.TabStop = False
		'
		'lblBtn32
		'
		Me.lblBtn32.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(187, Byte), Integer))
		Me.lblBtn32.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblBtn32.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblBtn32.FormatD = ""
		Me.lblBtn32.FormatN = ""
		Me.lblBtn32.Location = New System.Drawing.Point(744, 572)
		Me.lblBtn32.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblBtn32.Name = ""
		Me.lblBtn32.Size = New System.Drawing.Size(196, 35)
		Me.lblBtn32.TabIndex = 18
		Me.lblBtn32.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.lblBtn32.TextInit = "涎趾砊褋羕揹"
		'
		'picBtn32
		'
		Me.picBtn32.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(154, Byte), Integer))
		Me.picBtn32.Cursor = System.Windows.Forms.Cursors.Hand
		Me.picBtn32.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBtn32.Location = New System.Drawing.Point(812, 508)
		Me.picBtn32.Name = ""
		Me.picBtn32.Size = New System.Drawing.Size(62, 62)
		Me.picBtn32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBtn32.TabIndex = 131
		Me.picBtn32.TabStop = False
		'
		'lblBtn31
		'
		Me.lblBtn31.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(187, Byte), Integer))
		Me.lblBtn31.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblBtn31.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblBtn31.FormatD = ""
		Me.lblBtn31.FormatN = ""
		Me.lblBtn31.Location = New System.Drawing.Point(620, 572)
		Me.lblBtn31.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblBtn31.Name = ""
		Me.lblBtn31.Size = New System.Drawing.Size(110, 35)
		Me.lblBtn31.TabIndex = 17
		Me.lblBtn31.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.lblBtn31.TextInit = "汹窕擹"
		'
		'picBtn31
		'
		Me.picBtn31.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(154, Byte), Integer))
		Me.picBtn31.Cursor = System.Windows.Forms.Cursors.Hand
		Me.picBtn31.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBtn31.Location = New System.Drawing.Point(640, 508)
		Me.picBtn31.Name = ""
		Me.picBtn31.Size = New System.Drawing.Size(62, 62)
		Me.picBtn31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBtn31.TabIndex = 129
		Me.picBtn31.TabStop = False
		'
		'picBtn43
		'
		Me.picBtn43.Cursor = System.Windows.Forms.Cursors.Hand
		Me.picBtn43.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBtn43.Location = New System.Drawing.Point(870, 6)
		Me.picBtn43.Name = ""
		Me.picBtn43.Size = New System.Drawing.Size(50, 50)
		Me.picBtn43.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBtn43.TabIndex = 134
		Me.picBtn43.TabStop = False
		'
		'lblBtn43
		'
		Me.lblBtn43.AutoSize = True
		Me.lblBtn43.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblBtn43.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblBtn43.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblBtn43.FormatD = ""
		Me.lblBtn43.FormatN = ""
		Me.lblBtn43.Location = New System.Drawing.Point(872, 59)
		Me.lblBtn43.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblBtn43.Name = ""
		Me.lblBtn43.Size = New System.Drawing.Size(45, 19)
		Me.lblBtn43.TabIndex = 2
		Me.lblBtn43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblBtn43.TextInit = ""
		'
		'picBtn05
		'
		Me.picBtn05.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.picBtn05.Cursor = System.Windows.Forms.Cursors.Hand
		Me.picBtn05.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBtn05.Location = New System.Drawing.Point(820, 92)
		Me.picBtn05.Name = ""
		Me.picBtn05.Size = New System.Drawing.Size(62, 62)
		Me.picBtn05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBtn05.TabIndex = 136
		Me.picBtn05.TabStop = False
		'
		'lblBtn05
		'
		Me.lblBtn05.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(187, Byte), Integer))
		Me.lblBtn05.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblBtn05.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblBtn05.FormatD = ""
		Me.lblBtn05.FormatN = ""
		Me.lblBtn05.Location = New System.Drawing.Point(768, 156)
		Me.lblBtn05.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblBtn05.Name = ""
		Me.lblBtn05.Size = New System.Drawing.Size(170, 59)
		Me.lblBtn05.TabIndex = 7
		Me.lblBtn05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblBtn05.TextInit = "頕郕几嶥е"
		'
		'lblBtn06
		'
		Me.lblBtn06.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(187, Byte), Integer))
		Me.lblBtn06.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblBtn06.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblBtn06.FormatD = ""
		Me.lblBtn06.FormatN = ""
		Me.lblBtn06.Location = New System.Drawing.Point(76, 284)
		Me.lblBtn06.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblBtn06.Name = ""
		Me.lblBtn06.Size = New System.Drawing.Size(170, 59)
		Me.lblBtn06.TabIndex = 8
		Me.lblBtn06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblBtn06.TextInit = "頕郕几嶥д"
		'
		'picBtn06
		'
		Me.picBtn06.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.picBtn06.Cursor = System.Windows.Forms.Cursors.Hand
		Me.picBtn06.Image = CType(resources.GetObject(""), System.Drawing.Image)
		Me.picBtn06.Location = New System.Drawing.Point(128, 220)
		Me.picBtn06.Name = ""
		Me.picBtn06.Size = New System.Drawing.Size(62, 62)
		Me.picBtn06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picBtn06.TabIndex = 138
		Me.picBtn06.TabStop = False
		'
		'lblDebug
		'
		Me.lblDebug.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblDebug.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 18.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblDebug.ForeColor = System.Drawing.Color.Red
		Me.lblDebug.FormatD = ""
		Me.lblDebug.FormatN = ""
		Me.lblDebug.Location = New System.Drawing.Point(264, 524)
		Me.lblDebug.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblDebug.Name = ""
		Me.lblDebug.Size = New System.Drawing.Size(232, 36)
		Me.lblDebug.TabIndex = 20
		Me.lblDebug.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.lblDebug.TextInit = ""
		Me.lblDebug.UseExBorder = True
		Me.lblDebug.Visible = False
		'
		'lblFooter
		'
		Me.lblFooter.AutoSize = True
		Me.lblFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblFooter.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblFooter.ForeColor = System.Drawing.Color.Navy
		Me.lblFooter.FormatD = ""
		Me.lblFooter.FormatN = ""
		Me.lblFooter.ImageAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblFooter.Location = New System.Drawing.Point(24, 632)
		Me.lblFooter.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblFooter.Name = ""
		Me.lblFooter.Size = New System.Drawing.Size(734, 22)
		Me.lblFooter.TabIndex = 19
		Me.lblFooter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblFooter.TextInit = ""
		'
		'MainForm5
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 13)
		Me.AutoScroll = True
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(965, 683)
		Me.Controls.Add(Me.lblFooter)
		Me.Controls.Add(Me.lblBtn43)
		Me.Controls.Add(Me.lblBtn42)
		Me.Controls.Add(Me.lblBtn41)
		Me.Controls.Add(Me.lblDebug)
		Me.Controls.Add(Me.lblBtn06)
		Me.Controls.Add(Me.picBtn06)
		Me.Controls.Add(Me.lblBtn05)
		Me.Controls.Add(Me.picBtn05)
		Me.Controls.Add(Me.picBtn43)
		Me.Controls.Add(Me.lblBtn21)
		Me.Controls.Add(Me.lblBtn32)
		Me.Controls.Add(Me.picBtn32)
		Me.Controls.Add(Me.lblBtn31)
		Me.Controls.Add(Me.picBtn31)
		Me.Controls.Add(Me.lblBtn22)
		Me.Controls.Add(Me.picBtn22)
		Me.Controls.Add(Me.picBtn21)
		Me.Controls.Add(Me.lblBtn11)
		Me.Controls.Add(Me.lblBtn09)
		Me.Controls.Add(Me.picBtn09)
		Me.Controls.Add(Me.lblBtn13)
		Me.Controls.Add(Me.picBtn13)
		Me.Controls.Add(Me.lblBtn12)
		Me.Controls.Add(Me.picBtn12)
		Me.Controls.Add(Me.picBtn11)
		Me.Controls.Add(Me.picBtn51)
		Me.Controls.Add(Me.picBtn42)
		Me.Controls.Add(Me.picBtn41)
		Me.Controls.Add(Me.lblBtn04)
		Me.Controls.Add(Me.picBtn04)
		Me.Controls.Add(Me.lblBtn03)
		Me.Controls.Add(Me.picBtn03)
		Me.Controls.Add(Me.lblBtn08)
		Me.Controls.Add(Me.picBtn08)
		Me.Controls.Add(Me.lblBtn02)
		Me.Controls.Add(Me.picBtn02)
		Me.Controls.Add(Me.lblBtn07)
		Me.Controls.Add(Me.picBtn07)
		Me.Controls.Add(Me.lblBtn01)
		Me.Controls.Add(Me.picBtn01)
		Me.Controls.Add(Me.SttsBar2)
		Me.Controls.Add(Me.picTitle)
		Me.Controls.Add(Me.picBox02)
		Me.Controls.Add(Me.picBox03)
		Me.Controls.Add(Me.picBox04)
		Me.Controls.Add(Me.picBox01)
		Me.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.KeyPreview = True
		Me.Name = ""
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "-Ĭȯ"
		Me.ResumeLayout(False)

	End Sub

#End Region

End Class
