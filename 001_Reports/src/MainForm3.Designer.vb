Partial Class MainForm3
    Inherits System.Windows.Forms.Form

    'メモリ解放
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblTitle As UserControl.myLabel
    Friend WithEvents Label1 As UserControl.myLabel
    Friend WithEvents btnOK As UserControl.myButton
    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents btnPrint As UserControl.myButton
    Friend WithEvents HDR_MSG As UserControl.myLabel
    Friend WithEvents SttsBar2 As System.Windows.Forms.StatusBar
    Friend WithEvents tabTab1 As UserControl.myTabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents btnExport As UserControl.myButton
    Friend WithEvents PrgBar As System.Windows.Forms.ProgressBar
    Friend WithEvents btnETax As UserControl.myButton
    Friend WithEvents blnETaxTest As UserControl.myButton

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblTitle = New UserControl.myLabel()
        Me.Label1 = New UserControl.myLabel()
        Me.btnOK = New UserControl.myButton()
        Me.btnCancel = New UserControl.myButton()
        Me.btnPrint = New UserControl.myButton()
        Me.HDR_MSG = New UserControl.myLabel()
        Me.SttsBar2 = New System.Windows.Forms.StatusBar()
        Me.tabTab1 = New UserControl.myTabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.btnExport = New UserControl.myButton()
        Me.PrgBar = New System.Windows.Forms.ProgressBar()
        Me.btnETax = New UserControl.myButton()
        Me.blnETaxTest = New UserControl.myButton()
        Me.tabTab1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(196, Byte), Integer))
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
        'btnOK
        '
        Me.btnOK.CatchEnter = False
        Me.btnOK.ColorType = UserControl.myButton.GEnm_btnColorType.btnNomal
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Location = New System.Drawing.Point(737, 8)
        Me.btnOK.Name = "gŰɭ͍ъ"
        Me.btnOK.Size = New System.Drawing.Size(128, 32)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = ""
        '
        'btnCancel
        '
        Me.btnCancel.CatchEnter = False
        Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.btnNomal
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(865, 8)
        Me.btnCancel.Name = ""
        Me.btnCancel.Size = New System.Drawing.Size(128, 32)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = ""
        '
        'btnPrint
        '
        Me.btnPrint.CatchEnter = False
        Me.btnPrint.ColorType = UserControl.myButton.GEnm_btnColorType.btnNomal
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(609, 8)
        Me.btnPrint.Name = ""
        Me.btnPrint.Size = New System.Drawing.Size(128, 32)
        Me.btnPrint.TabIndex = 5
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
        Me.HDR_MSG.Size = New System.Drawing.Size(404, 22)
        Me.HDR_MSG.TabIndex = 8
        Me.HDR_MSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.HDR_MSG.TextInit = ""
        '
        'SttsBar2
        '
        Me.SttsBar2.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SttsBar2.Location = New System.Drawing.Point(0, 659)
        Me.SttsBar2.Name = ""
        Me.SttsBar2.ShowPanels = True
        Me.SttsBar2.Size = New System.Drawing.Size(1004, 24)
        Me.SttsBar2.SizingGrip = False
        Me.SttsBar2.TabIndex = 11
        '
        'tabTab1
        '
        Me.tabTab1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabTab1.Controls.Add(Me.TabPage1)
        Me.tabTab1.Controls.Add(Me.TabPage2)
        Me.tabTab1.Controls.Add(Me.TabPage3)
        Me.tabTab1.Controls.Add(Me.TabPage4)
        Me.tabTab1.Controls.Add(Me.TabPage5)
        Me.tabTab1.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tabTab1.Location = New System.Drawing.Point(4, 70)
        Me.tabTab1.Multiline = True
        Me.tabTab1.mySelectNextControl = True
        Me.tabTab1.Name = ""
        Me.tabTab1.SelectedIndex = 0
        Me.tabTab1.Size = New System.Drawing.Size(996, 586)
        Me.tabTab1.TabIndex = 10
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Location = New System.Drawing.Point(4, 28)
        Me.TabPage1.Name = ""
        Me.TabPage1.Size = New System.Drawing.Size(988, 554)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = ""
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Location = New System.Drawing.Point(4, 28)
        Me.TabPage2.Name = ""
        Me.TabPage2.Size = New System.Drawing.Size(988, 569)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "〉ㄈ厂㌆踶㔄惻㜂㠁"
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Location = New System.Drawing.Point(4, 28)
        Me.TabPage3.Name = ""
        Me.TabPage3.Size = New System.Drawing.Size(988, 569)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "《ĩ北偳裁瀦嗴夰ࠢ㤁"
        '
        'TabPage4
        '
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.Location = New System.Drawing.Point(4, 28)
        Me.TabPage4.Name = ""
        Me.TabPage4.Size = New System.Drawing.Size(988, 569)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = ""
        '
        'TabPage5
        '
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.Location = New System.Drawing.Point(4, 28)
        Me.TabPage5.Name = ""
        Me.TabPage5.Size = New System.Drawing.Size(988, 569)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = ""
        '
        'btnExport
        '
        Me.btnExport.CatchEnter = False
        Me.btnExport.ColorType = UserControl.myButton.GEnm_btnColorType.btnNomal
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExport.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnExport.Location = New System.Drawing.Point(493, 8)
        Me.btnExport.Name = ""
        Me.btnExport.Size = New System.Drawing.Size(116, 32)
        Me.btnExport.TabIndex = 4
        Me.btnExport.Text = ""
        '
        'PrgBar
        '
        Me.PrgBar.Location = New System.Drawing.Point(424, 44)
        Me.PrgBar.Name = ""
        Me.PrgBar.Size = New System.Drawing.Size(568, 22)
        Me.PrgBar.TabIndex = 9
        Me.PrgBar.Visible = False
        '
        'btnETax
        '
        Me.btnETax.CatchEnter = False
        Me.btnETax.ColorType = UserControl.myButton.GEnm_btnColorType.btnNomal
        Me.btnETax.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnETax.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnETax.Location = New System.Drawing.Point(377, 8)
        Me.btnETax.Name = ""
        Me.btnETax.Size = New System.Drawing.Size(116, 32)
        Me.btnETax.TabIndex = 3
        Me.btnETax.Text = ""
        '
        'blnETaxTest
        '
        Me.blnETaxTest.CatchEnter = False
        Me.blnETaxTest.ColorType = UserControl.myButton.GEnm_btnColorType.btnNomal
        Me.blnETaxTest.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.blnETaxTest.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.blnETaxTest.Location = New System.Drawing.Point(304, 8)
        Me.blnETaxTest.Name = ""
        Me.blnETaxTest.Size = New System.Drawing.Size(68, 32)
        Me.blnETaxTest.TabIndex = 2
        Me.blnETaxTest.Text = "ヂㆺ㋊瘩"
        Me.blnETaxTest.Visible = False
        '
        'MainForm3
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 450)
        Me.ClientSize = New System.Drawing.Size(1004, 683)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnETax)
        Me.Controls.Add(Me.PrgBar)
        Me.Controls.Add(Me.tabTab1)
        Me.Controls.Add(Me.SttsBar2)
        Me.Controls.Add(Me.HDR_MSG)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.blnETaxTest)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = ""
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        Me.tabTab1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
