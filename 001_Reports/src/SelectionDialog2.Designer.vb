Partial Class SelectionDialog2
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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents btnSeihin As UserControl.myButton
    Friend WithEvents btnTaiken As UserControl.myButton

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New UserControl.myButton
        Me.btnSeihin = New UserControl.myButton
        Me.btnTaiken = New UserControl.myButton
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.CatchEnter = False
        Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.Color2
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(152, 96)
        Me.btnCancel.Name = ""
        Me.btnCancel.Size = New System.Drawing.Size(144, 32)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = ""
        '
        'btnSeihin
        '
        Me.btnSeihin.CatchEnter = False
        Me.btnSeihin.ColorType = UserControl.myButton.GEnm_btnColorType.Color2
        Me.btnSeihin.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSeihin.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSeihin.Location = New System.Drawing.Point(16, 24)
        Me.btnSeihin.Name = ""
        Me.btnSeihin.Size = New System.Drawing.Size(200, 48)
        Me.btnSeihin.TabIndex = 0
        Me.btnSeihin.Text = "明 細 表"
        '
        'btnTaiken
        '
        Me.btnTaiken.CatchEnter = False
        Me.btnTaiken.ColorType = UserControl.myButton.GEnm_btnColorType.Color2
        Me.btnTaiken.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTaiken.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTaiken.Location = New System.Drawing.Point(232, 24)
        Me.btnTaiken.Name = ""
        Me.btnTaiken.Size = New System.Drawing.Size(200, 48)
        Me.btnTaiken.TabIndex = 1
        Me.btnTaiken.Text = "集 計 表"
        '
        'SelectionDialog2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(450, 144)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnTaiken)
        Me.Controls.Add(Me.btnSeihin)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ""
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        Me.ResumeLayout(False)

    End Sub

End Class
