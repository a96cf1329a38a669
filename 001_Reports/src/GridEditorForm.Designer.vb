Partial Class GridEditorForm
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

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

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(GridEditorForm))
        Me.Label1 = New UserControl.myLabel()
        Me.GRD1 = New UserControl.myC1TrueDBGrid()
        Me.GRD2 = New UserControl.myC1TrueDBGrid()
        CType(Me.GRD1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GRD2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.FormatD = ""
        Me.Label1.FormatN = ""
        Me.Label1.Location = New System.Drawing.Point(285, 8)
        Me.Label1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label1.Name = ""
        Me.Label1.Size = New System.Drawing.Size(291, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.TextInit = ""
        '
        'GRD1
        '
        Me.GRD1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GRD1.CaptionHeight = 16
        Me.GRD1.CellImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GRD1.CollapseColor = System.Drawing.Color.Black
        Me.GRD1.ExpandColor = System.Drawing.Color.Black
        Me.GRD1.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GRD1.GroupByCaption = ""
        Me.GRD1.Images.Add(CType(resources.GetObject(""), System.Drawing.Image))
        Me.GRD1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GRD1.Location = New System.Drawing.Point(24, 32)
        Me.GRD1.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.GRD1.Name = "CőɆ̰"
        Me.GRD1.PreviewInfo.Caption = ""
        Me.GRD1.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.GRD1.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.GRD1.PreviewInfo.ZoomFactor = 75.0R
        Me.GRD1.RecordSelectorWidth = 17
        Me.GRD1.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.GRD1.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.GRD1.RowHeight = 14
        Me.GRD1.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.GRD1.Size = New System.Drawing.Size(417, 518)
        Me.GRD1.TabIndex = 1
        Me.GRD1.Text = ""
        Me.GRD1.PropBag = ""
        '
        'GRD2
        '
        Me.GRD2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GRD2.CaptionHeight = 16
        Me.GRD2.CellImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GRD2.CollapseColor = System.Drawing.Color.Black
        Me.GRD2.ExpandColor = System.Drawing.Color.Black
        Me.GRD2.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GRD2.GroupByCaption = ""
        Me.GRD2.Images.Add(CType(resources.GetObject(""), System.Drawing.Image))
        Me.GRD2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GRD2.Location = New System.Drawing.Point(442, 32)
        Me.GRD2.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.GRD2.Name = "CőɆ̳"
        Me.GRD2.PreviewInfo.Caption = ""
        Me.GRD2.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.GRD2.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.GRD2.PreviewInfo.ZoomFactor = 75.0R
        Me.GRD2.RecordSelectorWidth = 17
        Me.GRD2.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.GRD2.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.GRD2.RowHeight = 14
        Me.GRD2.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.GRD2.Size = New System.Drawing.Size(417, 518)
        Me.GRD2.TabIndex = 2
        Me.GRD2.Text = ""
        Me.GRD2.PropBag = ""
        '
        'GridEditorForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(860, 550)
        Me.Controls.Add(Me.GRD2)
        Me.Controls.Add(Me.GRD1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ""
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        CType(Me.GRD1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GRD2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents Label1 As UserControl.myLabel
    Friend WithEvents GRD1 As UserControl.myC1TrueDBGrid
    Friend WithEvents GRD2 As UserControl.myC1TrueDBGrid

#End Region

End Class
