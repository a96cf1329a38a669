Partial Class MaintenanceForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents btnBackup As UserControl.myButton
    Friend WithEvents btnRestore As UserControl.myButton
    Friend WithEvents btnDataClear As UserControl.myButton
    Friend WithEvents btnDataCarryover As UserControl.myButton
    Friend WithEvents btnDataCompact As UserControl.myButton

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnBackup = New UserControl.myButton()
        Me.btnCancel = New UserControl.myButton()
        Me.btnRestore = New UserControl.myButton()
        Me.btnDataClear = New UserControl.myButton()
        Me.btnDataCarryover = New UserControl.myButton()
        Me.btnDataCompact = New UserControl.myButton()
        Me.SuspendLayout()
        '
        'btnBackup
        '
        Me.btnBackup.CatchEnter = False
        Me.btnBackup.ColorType = UserControl.myButton.GEnm_btnColorType.Color4
        Me.btnBackup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBackup.Font = New System.Drawing.Font(StringDecoder.Decode("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBackup.Location = New System.Drawing.Point(24, 16)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(208, 32)
        Me.btnBackup.TabIndex = 0
        Me.btnBackup.Text = StringDecoder.Decode("ブ㇆㊫㎡㓁㗖")
        '
        'btnCancel
        '
        Me.btnCancel.CatchEnter = False
        Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.Color4
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font(StringDecoder.Decode("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(24, 264)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(208, 32)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "キャンセル"
        '
        'btnRestore
        '
        Me.btnRestore.CatchEnter = False
        Me.btnRestore.ColorType = UserControl.myButton.GEnm_btnColorType.Color4
        Me.btnRestore.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRestore.Font = New System.Drawing.Font(StringDecoder.Decode("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRestore.Location = New System.Drawing.Point(25, 64)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(207, 32)
        Me.btnRestore.TabIndex = 1
        Me.btnRestore.Text = "最適化したものを使用"
        '
        'btnDataClear
        '
        Me.btnDataClear.CatchEnter = False
        Me.btnDataClear.ColorType = UserControl.myButton.GEnm_btnColorType.Color4
        Me.btnDataClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDataClear.Font = New System.Drawing.Font(StringDecoder.Decode("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDataClear.Location = New System.Drawing.Point(25, 112)
        Me.btnDataClear.Name = "btnDataClear"
        Me.btnDataClear.Size = New System.Drawing.Size(207, 32)
        Me.btnDataClear.TabIndex = 2
        Me.btnDataClear.Text = StringDecoder.Decode("ダㇺ㊺㍪嘞戝唗")
        '
        'btnDataCarryover
        '
        Me.btnDataCarryover.CatchEnter = False
        Me.btnDataCarryover.ColorType = UserControl.myButton.GEnm_btnColorType.Color4
        Me.btnDataCarryover.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDataCarryover.Font = New System.Drawing.Font(StringDecoder.Decode("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDataCarryover.Location = New System.Drawing.Point(24, 208)
        Me.btnDataCarryover.Name = "btnDataCarryover"
        Me.btnDataCarryover.Size = New System.Drawing.Size(208, 32)
        Me.btnDataCarryover.TabIndex = 4
        Me.btnDataCarryover.Text = StringDecoder.Decode("剄彼倁㏁㓹㖻㙭祲薋")
        '
        'btnDataCompact
        '
        Me.btnDataCompact.CatchEnter = False
        Me.btnDataCompact.ColorType = UserControl.myButton.GEnm_btnColorType.Color4
        Me.btnDataCompact.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDataCompact.Font = New System.Drawing.Font(StringDecoder.Decode("AŘȪ͜сԧفݪࡰ५੫ୢ"), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDataCompact.Location = New System.Drawing.Point(24, 160)
        Me.btnDataCompact.Name = "btnDataCompact"
        Me.btnDataCompact.Size = New System.Drawing.Size(208, 32)
        Me.btnDataCompact.TabIndex = 3
        Me.btnDataCompact.Text = StringDecoder.Decode("ダㇺ㊺㍪挃镫唗")
        '
        'MaintenanceForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(258, 312)
        Me.Controls.Add(Me.btnDataCompact)
        Me.Controls.Add(Me.btnDataCarryover)
        Me.Controls.Add(Me.btnDataClear)
        Me.Controls.Add(Me.btnRestore)
        Me.Controls.Add(Me.btnBackup)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MaintenanceForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MaintenanceForm"
        Me.ResumeLayout(False)

    End Sub

End Class
