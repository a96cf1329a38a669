<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AccountSelectForm
	Inherits System.Windows.Forms.Form

	Friend WithEvents btnOK As UserControl.myButton
	Friend WithEvents btnCancel As UserControl.myButton
	Friend WithEvents HDR_MSG As UserControl.myLabel
	Friend WithEvents GRD1 As UserControl.myC1TrueDBGrid
    Friend WithEvents lblSetumei As UserControl.myLabel
    Friend WithEvents MyLabel1 As UserControl.myLabel

	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' デザイナ サポートに必要なメソッドです。
    ''' このメソッドの内容をコード エディタで変更しないでください。
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AccountSelectForm))
        Me.btnOK = New UserControl.myButton
        Me.btnCancel = New UserControl.myButton
        Me.HDR_MSG = New UserControl.myLabel
        Me.GRD1 = New UserControl.myC1TrueDBGrid
        Me.lblSetumei = New UserControl.myLabel
        Me.MyLabel1 = New UserControl.myLabel
        CType(Me.GRD1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.CatchEnter = False
        Me.btnOK.ColorType = UserControl.myButton.GEnm_btnColorType.OrangeColor
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Location = New System.Drawing.Point(748, 600)
        Me.btnOK.Name = "gŰɭ͍ъ"
        Me.btnOK.Size = New System.Drawing.Size(116, 32)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = ""
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.CatchEnter = False
        Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.OrangeColor
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(880, 600)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(116, 32)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = ""
        '
        'HDR_MSG
        '
        Me.HDR_MSG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HDR_MSG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.HDR_MSG.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HDR_MSG.ForeColor = System.Drawing.Color.Red
        Me.HDR_MSG.FormatD = ""
        Me.HDR_MSG.FormatN = ""
        Me.HDR_MSG.Location = New System.Drawing.Point(8, 8)
        Me.HDR_MSG.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.HDR_MSG.Name = ""
        Me.HDR_MSG.Size = New System.Drawing.Size(988, 22)
        Me.HDR_MSG.TabIndex = 8
        Me.HDR_MSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.HDR_MSG.TextInit = ""
        '
        'GRD1
        '
        Me.GRD1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GRD1.CaptionHeight = 16
        Me.GRD1.CellImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GRD1.CollapseColor = System.Drawing.Color.Black
        Me.GRD1.ExpandColor = System.Drawing.Color.Black
        Me.GRD1.GroupByCaption = ""
        Me.GRD1.Images.Add(CType(resources.GetObject(""), System.Drawing.Image))
        Me.GRD1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GRD1.Location = New System.Drawing.Point(8, 88)
        Me.GRD1.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.GRD1.Name = "CőɆ̰"
        Me.GRD1.PreviewInfo.Caption = ""
        Me.GRD1.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.GRD1.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.GRD1.PreviewInfo.ZoomFactor = 75
        Me.GRD1.RecordSelectorWidth = 17
        Me.GRD1.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.GRD1.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.GRD1.RowHeight = 14
        Me.GRD1.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.GRD1.Size = New System.Drawing.Size(988, 500)
        Me.GRD1.TabIndex = 25
        Me.GRD1.Text = ""
        Me.GRD1.PropBag = ""
        '
        'lblSetumei
        '
        Me.lblSetumei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSetumei.BackColor = System.Drawing.Color.Transparent
        Me.lblSetumei.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSetumei.ForeColor = System.Drawing.Color.Blue
        Me.lblSetumei.FormatD = ""
        Me.lblSetumei.FormatN = ""
        Me.lblSetumei.Location = New System.Drawing.Point(8, 40)
        Me.lblSetumei.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblSetumei.Name = ""
        Me.lblSetumei.Size = New System.Drawing.Size(988, 18)
        Me.lblSetumei.TabIndex = 26
        Me.lblSetumei.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblSetumei.TextInit = ""
        '
        'MyLabel1
        '
        Me.MyLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyLabel1.BackColor = System.Drawing.Color.Transparent
        Me.MyLabel1.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel1.ForeColor = System.Drawing.Color.Blue
        Me.MyLabel1.FormatD = ""
        Me.MyLabel1.FormatN = ""
        Me.MyLabel1.Location = New System.Drawing.Point(8, 64)
        Me.MyLabel1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel1.Name = ""
        Me.MyLabel1.Size = New System.Drawing.Size(988, 18)
        Me.MyLabel1.TabIndex = 27
        Me.MyLabel1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.MyLabel1.TextInit = ""
        '
        'AccountSelectForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1004, 640)
        Me.Controls.Add(Me.MyLabel1)
        Me.Controls.Add(Me.lblSetumei)
        Me.Controls.Add(Me.GRD1)
        Me.Controls.Add(Me.HDR_MSG)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = ""
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        CType(Me.GRD1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
