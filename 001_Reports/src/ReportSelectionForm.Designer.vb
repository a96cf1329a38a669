Partial Class ReportSelectionForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTitle As UserControl.myLabel
    Friend WithEvents Label1 As UserControl.myLabel
    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents btnPrint As UserControl.myButton
    Friend WithEvents HDR_MSG As UserControl.myLabel
    Friend WithEvents SttsBar2 As System.Windows.Forms.StatusBar
    Friend WithEvents btnPreview As UserControl.myButton
    Friend WithEvents EndMonthCombo As UserControl.myComboBox
    Friend WithEvents Label6 As UserControl.myLabel
    Friend WithEvents StartMonthLabel As UserControl.myLabel
    Friend WithEvents StartMonthCombo As UserControl.myComboBox
    Friend WithEvents btnExport As UserControl.myButton
    Friend WithEvents MyLabel1 As UserControl.myLabel
    Friend WithEvents rdoAnbunT As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAnbunK As System.Windows.Forms.RadioButton
    Friend WithEvents lblAnbunT As UserControl.myLabel
    Friend WithEvents lblAnbunK As UserControl.myLabel
    Friend WithEvents MyLabel2 As UserControl.myLabel
    Friend WithEvents MyLabel3 As UserControl.myLabel
    Friend WithEvents MyLabel4 As UserControl.myLabel
    Private components As System.ComponentModel.IContainer
#Region " Windows フォーム デザイナで生成されたコード "

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblTitle = New UserControl.myLabel()
        Me.Label1 = New UserControl.myLabel()
        Me.btnCancel = New UserControl.myButton()
        Me.btnPrint = New UserControl.myButton()
        Me.HDR_MSG = New UserControl.myLabel()
        Me.SttsBar2 = New System.Windows.Forms.StatusBar()
        Me.btnExport = New UserControl.myButton()
        Me.btnPreview = New UserControl.myButton()
        Me.EndMonthCombo = New UserControl.myComboBox()
        Me.Label6 = New UserControl.myLabel()
        Me.StartMonthLabel = New UserControl.myLabel()
        Me.StartMonthCombo = New UserControl.myComboBox()
        Me.rdoAnbunT = New System.Windows.Forms.RadioButton()
        Me.rdoAnbunK = New System.Windows.Forms.RadioButton()
        Me.MyLabel1 = New UserControl.myLabel()
        Me.lblAnbunT = New UserControl.myLabel()
        Me.lblAnbunK = New UserControl.myLabel()
        Me.MyLabel2 = New UserControl.myLabel()
        Me.MyLabel3 = New UserControl.myLabel()
        Me.MyLabel4 = New UserControl.myLabel()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.lblTitle.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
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
        Me.Label1.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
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
        Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.red
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(864, 8)
        Me.btnCancel.Name = ""
        Me.btnCancel.Size = New System.Drawing.Size(128, 32)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = ""
        '
        'btnPrint
        '
        Me.btnPrint.CatchEnter = False
        Me.btnPrint.ColorType = UserControl.myButton.GEnm_btnColorType.red
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(736, 8)
        Me.btnPrint.Name = ""
        Me.btnPrint.Size = New System.Drawing.Size(128, 32)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = ""
        '
        'HDR_MSG
        '
        Me.HDR_MSG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.HDR_MSG.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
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
        Me.SttsBar2.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SttsBar2.Location = New System.Drawing.Point(0, 616)
        Me.SttsBar2.Name = ""
        Me.SttsBar2.ShowPanels = True
        Me.SttsBar2.Size = New System.Drawing.Size(1004, 24)
        Me.SttsBar2.SizingGrip = False
        Me.SttsBar2.TabIndex = 19
        '
        'btnExport
        '
        Me.btnExport.CatchEnter = False
        Me.btnExport.ColorType = UserControl.myButton.GEnm_btnColorType.red
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExport.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnExport.Location = New System.Drawing.Point(480, 8)
        Me.btnExport.Name = ""
        Me.btnExport.Size = New System.Drawing.Size(128, 32)
        Me.btnExport.TabIndex = 2
        Me.btnExport.Text = ""
        '
        'btnPreview
        '
        Me.btnPreview.CatchEnter = False
        Me.btnPreview.ColorType = UserControl.myButton.GEnm_btnColorType.red
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPreview.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPreview.Location = New System.Drawing.Point(608, 8)
        Me.btnPreview.Name = ""
        Me.btnPreview.Size = New System.Drawing.Size(128, 32)
        Me.btnPreview.TabIndex = 3
        Me.btnPreview.Text = ""
        '
        'EndMonthCombo
        '
        Me.EndMonthCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EndMonthCombo.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.EndMonthCombo.Location = New System.Drawing.Point(208, 80)
        Me.EndMonthCombo.MaxDropDownItems = 30
        Me.EndMonthCombo.myAutoComplete = False
        Me.EndMonthCombo.myAutoDropDown = False
        Me.EndMonthCombo.myValue = Nothing
        Me.EndMonthCombo.Name = ""
        Me.EndMonthCombo.Size = New System.Drawing.Size(104, 24)
        Me.EndMonthCombo.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label6.FormatD = ""
        Me.Label6.FormatN = ""
        Me.Label6.Location = New System.Drawing.Point(180, 84)
        Me.Label6.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label6.Name = ""
        Me.Label6.Size = New System.Drawing.Size(28, 20)
        Me.Label6.TabIndex = 9
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label6.TextInit = "｟"
        '
        'StartMonthLabel
        '
        Me.StartMonthLabel.BackColor = System.Drawing.Color.Transparent
        Me.StartMonthLabel.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StartMonthLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.StartMonthLabel.FormatD = ""
        Me.StartMonthLabel.FormatN = ""
        Me.StartMonthLabel.Location = New System.Drawing.Point(24, 82)
        Me.StartMonthLabel.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.StartMonthLabel.Name = ""
        Me.StartMonthLabel.Size = New System.Drawing.Size(48, 20)
        Me.StartMonthLabel.TabIndex = 7
        Me.StartMonthLabel.TextInit = "朝钒"
        '
        'StartMonthCombo
        '
        Me.StartMonthCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StartMonthCombo.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StartMonthCombo.Location = New System.Drawing.Point(76, 80)
        Me.StartMonthCombo.MaxDropDownItems = 30
        Me.StartMonthCombo.myAutoComplete = False
        Me.StartMonthCombo.myAutoDropDown = False
        Me.StartMonthCombo.myValue = Nothing
        Me.StartMonthCombo.Name = ""
        Me.StartMonthCombo.Size = New System.Drawing.Size(104, 24)
        Me.StartMonthCombo.TabIndex = 8
        '
        'rdoAnbunT
        '
        Me.rdoAnbunT.BackColor = System.Drawing.Color.Transparent
        Me.rdoAnbunT.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoAnbunT.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoAnbunT.Location = New System.Drawing.Point(152, 124)
        Me.rdoAnbunT.Name = ""
        Me.rdoAnbunT.Size = New System.Drawing.Size(24, 19)
        Me.rdoAnbunT.TabIndex = 12
        '
        'rdoAnbunK
        '
        Me.rdoAnbunK.BackColor = System.Drawing.Color.Transparent
        Me.rdoAnbunK.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoAnbunK.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoAnbunK.Location = New System.Drawing.Point(152, 156)
        Me.rdoAnbunK.Name = ""
        Me.rdoAnbunK.Size = New System.Drawing.Size(24, 19)
        Me.rdoAnbunK.TabIndex = 14
        '
        'MyLabel1
        '
        Me.MyLabel1.BackColor = System.Drawing.Color.Transparent
        Me.MyLabel1.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MyLabel1.FormatD = ""
        Me.MyLabel1.FormatN = ""
        Me.MyLabel1.Location = New System.Drawing.Point(24, 124)
        Me.MyLabel1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel1.Name = ""
        Me.MyLabel1.Size = New System.Drawing.Size(124, 20)
        Me.MyLabel1.TabIndex = 11
        Me.MyLabel1.TextInit = "亍桨愍儅踊纖"
        '
        'lblAnbunT
        '
        Me.lblAnbunT.BackColor = System.Drawing.Color.Transparent
        Me.lblAnbunT.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAnbunT.ForeColor = System.Drawing.Color.Black
        Me.lblAnbunT.FormatD = ""
        Me.lblAnbunT.FormatN = ""
        Me.lblAnbunT.Location = New System.Drawing.Point(176, 124)
        Me.lblAnbunT.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblAnbunT.Name = ""
        Me.lblAnbunT.Size = New System.Drawing.Size(260, 19)
        Me.lblAnbunT.TabIndex = 13
        Me.lblAnbunT.TextInit = ""
        '
        'lblAnbunK
        '
        Me.lblAnbunK.BackColor = System.Drawing.Color.Transparent
        Me.lblAnbunK.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAnbunK.ForeColor = System.Drawing.Color.Black
        Me.lblAnbunK.FormatD = ""
        Me.lblAnbunK.FormatN = ""
        Me.lblAnbunK.Location = New System.Drawing.Point(176, 156)
        Me.lblAnbunK.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblAnbunK.Name = ""
        Me.lblAnbunK.Size = New System.Drawing.Size(260, 19)
        Me.lblAnbunK.TabIndex = 15
        Me.lblAnbunK.TextInit = ""
        '
        'MyLabel2
        '
        Me.MyLabel2.AutoSize = True
        Me.MyLabel2.BackColor = System.Drawing.Color.Transparent
        Me.MyLabel2.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel2.ForeColor = System.Drawing.Color.Red
        Me.MyLabel2.FormatD = ""
        Me.MyLabel2.FormatN = ""
        Me.MyLabel2.Location = New System.Drawing.Point(28, 204)
        Me.MyLabel2.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel2.Name = ""
        Me.MyLabel2.Size = New System.Drawing.Size(22, 19)
        Me.MyLabel2.TabIndex = 16
        Me.MyLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel2.TextInit = "›"
        '
        'MyLabel3
        '
        Me.MyLabel3.AutoSize = True
        Me.MyLabel3.BackColor = System.Drawing.Color.Transparent
        Me.MyLabel3.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel3.ForeColor = System.Drawing.Color.Red
        Me.MyLabel3.FormatD = ""
        Me.MyLabel3.FormatN = ""
        Me.MyLabel3.Location = New System.Drawing.Point(48, 204)
        Me.MyLabel3.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel3.Name = ""
        Me.MyLabel3.Size = New System.Drawing.Size(430, 19)
        Me.MyLabel3.TabIndex = 17
        Me.MyLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel3.TextInit = ""
        '
        'MyLabel4
        '
        Me.MyLabel4.AutoSize = True
        Me.MyLabel4.BackColor = System.Drawing.Color.Transparent
        Me.MyLabel4.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel4.ForeColor = System.Drawing.Color.Red
        Me.MyLabel4.FormatD = ""
        Me.MyLabel4.FormatN = ""
        Me.MyLabel4.Location = New System.Drawing.Point(48, 232)
        Me.MyLabel4.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel4.Name = ""
        Me.MyLabel4.Size = New System.Drawing.Size(355, 19)
        Me.MyLabel4.TabIndex = 18
        Me.MyLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel4.TextInit = "丘茻璒㍿埚呶㚖戾姪㥡訍㭅榵㵣㹥㼈师臯杶⍯⒎╽♛✃"
        '
        'ReportSelectionForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1004, 640)
        Me.Controls.Add(Me.MyLabel4)
        Me.Controls.Add(Me.MyLabel3)
        Me.Controls.Add(Me.MyLabel2)
        Me.Controls.Add(Me.lblAnbunK)
        Me.Controls.Add(Me.lblAnbunT)
        Me.Controls.Add(Me.MyLabel1)
        Me.Controls.Add(Me.rdoAnbunT)
        Me.Controls.Add(Me.rdoAnbunK)
        Me.Controls.Add(Me.EndMonthCombo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.StartMonthLabel)
        Me.Controls.Add(Me.StartMonthCombo)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnExport)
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
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
