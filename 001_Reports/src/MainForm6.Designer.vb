Partial Class MainForm6
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents Label31 As UserControl.myLabel
    Friend WithEvents Label32 As UserControl.myLabel
    Friend WithEvents Label34 As UserControl.myLabel
    Friend WithEvents Label35 As UserControl.myLabel
    Friend WithEvents BOX30 As UserControl.myLabel
    Friend WithEvents BOX33 As UserControl.myLabel
    Friend WithEvents btnAddnew As System.Windows.Forms.Button
    Private WithEvents btnDataCarryover As System.Windows.Forms.Button
    Friend WithEvents MyLabel1 As UserControl.myLabel
    Friend WithEvents MyLabel2 As UserControl.myLabel
    Friend WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents MyLabel3 As UserControl.myLabel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New UserControl.myButton
        Me.btnAddnew = New System.Windows.Forms.Button
        Me.btnDataCarryover = New System.Windows.Forms.Button
        Me.Label31 = New UserControl.myLabel
        Me.Label32 = New UserControl.myLabel
        Me.Label34 = New UserControl.myLabel
        Me.Label35 = New UserControl.myLabel
        Me.BOX30 = New UserControl.myLabel
        Me.BOX33 = New UserControl.myLabel
        Me.MyLabel1 = New UserControl.myLabel
        Me.MyLabel2 = New UserControl.myLabel
        Me.btnRestore = New System.Windows.Forms.Button
        Me.MyLabel3 = New UserControl.myLabel
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.CatchEnter = False
        Me.btnCancel.ColorType = 1
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(616, 552)
        Me.btnCancel.Name = ""
        Me.btnCancel.Size = New System.Drawing.Size(208, 32)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = ""
        '
        'btnAddnew
        '
        Me.btnAddnew.BackColor = System.Drawing.SystemColors.Control
        Me.btnAddnew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddnew.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAddnew.Location = New System.Drawing.Point(40, 112)
        Me.btnAddnew.Name = ""
        Me.btnAddnew.Size = New System.Drawing.Size(755, 45)
        Me.btnAddnew.TabIndex = 3
        Me.btnAddnew.Text = ""
        '
        'btnDataCarryover
        '
        Me.btnDataCarryover.BackColor = System.Drawing.SystemColors.Control
        Me.btnDataCarryover.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDataCarryover.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDataCarryover.Location = New System.Drawing.Point(40, 296)
        Me.btnDataCarryover.Name = ""
        Me.btnDataCarryover.Size = New System.Drawing.Size(755, 45)
        Me.btnDataCarryover.TabIndex = 7
        Me.btnDataCarryover.Text = ""
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.FormatD = ""
        Me.Label31.FormatN = ""
        Me.Label31.Location = New System.Drawing.Point(30, 24)
        Me.Label31.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label31.Name = ""
        Me.Label31.Size = New System.Drawing.Size(162, 24)
        Me.Label31.TabIndex = 0
        Me.Label31.TextInit = "２ヶ月ごとのデータ作成"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.FormatD = ""
        Me.Label32.FormatN = ""
        Me.Label32.Location = New System.Drawing.Point(34, 64)
        Me.Label32.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label32.Name = ""
        Me.Label32.Size = New System.Drawing.Size(767, 18)
        Me.Label32.TabIndex = 2
        Me.Label32.TextInit = ""
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.FormatD = ""
        Me.Label34.FormatN = ""
        Me.Label34.Location = New System.Drawing.Point(32, 208)
        Me.Label34.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label34.Name = ""
        Me.Label34.Size = New System.Drawing.Size(184, 24)
        Me.Label34.TabIndex = 4
        Me.Label34.TextInit = "年間累積データ作成"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.FormatD = ""
        Me.Label35.FormatN = ""
        Me.Label35.Location = New System.Drawing.Point(40, 248)
        Me.Label35.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label35.Name = ""
        Me.Label35.Size = New System.Drawing.Size(767, 18)
        Me.Label35.TabIndex = 6
        Me.Label35.TextInit = ""
        '
        'BOX30
        '
        Me.BOX30.BackColor = System.Drawing.Color.Transparent
        Me.BOX30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.BOX30.FormatD = ""
        Me.BOX30.FormatN = ""
        Me.BOX30.Location = New System.Drawing.Point(22, 40)
        Me.BOX30.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.BOX30.Name = "Gŋɛ̱б"
        Me.BOX30.Size = New System.Drawing.Size(790, 140)
        Me.BOX30.TabIndex = 1
        Me.BOX30.TextInit = ""
        '
        'BOX33
        '
        Me.BOX33.BackColor = System.Drawing.Color.Transparent
        Me.BOX33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.BOX33.FormatD = ""
        Me.BOX33.FormatN = ""
        Me.BOX33.Location = New System.Drawing.Point(24, 224)
        Me.BOX33.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.BOX33.Name = "Gŋɛ̱в"
        Me.BOX33.Size = New System.Drawing.Size(790, 140)
        Me.BOX33.TabIndex = 5
        Me.BOX33.TextInit = ""
        '
        'MyLabel1
        '
        Me.MyLabel1.AutoSize = True
        Me.MyLabel1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel1.FormatD = ""
        Me.MyLabel1.FormatN = ""
        Me.MyLabel1.Location = New System.Drawing.Point(32, 392)
        Me.MyLabel1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel1.Name = ""
        Me.MyLabel1.Size = New System.Drawing.Size(220, 24)
        Me.MyLabel1.TabIndex = 8
        Me.MyLabel1.TextInit = ""
        '
        'MyLabel2
        '
        Me.MyLabel2.BackColor = System.Drawing.Color.Transparent
        Me.MyLabel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MyLabel2.FormatD = ""
        Me.MyLabel2.FormatN = ""
        Me.MyLabel2.Location = New System.Drawing.Point(24, 400)
        Me.MyLabel2.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel2.Name = ""
        Me.MyLabel2.Size = New System.Drawing.Size(790, 140)
        Me.MyLabel2.TabIndex = 9
        Me.MyLabel2.TextInit = ""
        '
        'btnRestore
        '
        Me.btnRestore.BackColor = System.Drawing.SystemColors.Control
        Me.btnRestore.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRestore.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRestore.Location = New System.Drawing.Point(40, 472)
        Me.btnRestore.Name = ""
        Me.btnRestore.Size = New System.Drawing.Size(755, 45)
        Me.btnRestore.TabIndex = 11
        Me.btnRestore.Text = ""
        '
        'MyLabel3
        '
        Me.MyLabel3.BackColor = System.Drawing.Color.Transparent
        Me.MyLabel3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel3.FormatD = ""
        Me.MyLabel3.FormatN = ""
        Me.MyLabel3.Location = New System.Drawing.Point(40, 432)
        Me.MyLabel3.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel3.Name = ""
        Me.MyLabel3.Size = New System.Drawing.Size(767, 18)
        Me.MyLabel3.TabIndex = 10
        Me.MyLabel3.TextInit = ""
        '
        'MainForm6
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(834, 592)
        Me.Controls.Add(Me.MyLabel3)
        Me.Controls.Add(Me.btnRestore)
        Me.Controls.Add(Me.MyLabel1)
        Me.Controls.Add(Me.btnAddnew)
        Me.Controls.Add(Me.btnDataCarryover)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.BOX30)
        Me.Controls.Add(Me.BOX33)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.MyLabel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ""
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        Me.ResumeLayout(False)

    End Sub

End Class
