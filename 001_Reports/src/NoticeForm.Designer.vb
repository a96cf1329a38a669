Partial Class NoticeForm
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
    Friend WithEvents lblLink1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label11 As UserControl.myLabel
    Friend WithEvents Label5 As UserControl.myLabel
    Friend WithEvents Label6 As UserControl.myLabel
    Friend WithEvents Label7 As UserControl.myLabel
    Friend WithEvents Label9 As UserControl.myLabel
    Friend WithEvents Label10 As UserControl.myLabel
    Friend WithEvents Label2 As UserControl.myLabel
    Friend WithEvents lblCaption1 As UserControl.myLabel
    Friend WithEvents lblCaption2 As UserControl.myLabel
    Friend WithEvents lblLinkTitle As UserControl.myLabel
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New UserControl.myButton
        Me.lblLink1 = New System.Windows.Forms.LinkLabel
        Me.lblLinkTitle = New UserControl.myLabel
        Me.Label11 = New UserControl.myLabel
        Me.Label5 = New UserControl.myLabel
        Me.Label6 = New UserControl.myLabel
        Me.Label7 = New UserControl.myLabel
        Me.lblCaption1 = New UserControl.myLabel
        Me.Label9 = New UserControl.myLabel
        Me.Label10 = New UserControl.myLabel
        Me.Label2 = New UserControl.myLabel
        Me.lblCaption2 = New UserControl.myLabel
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.CatchEnter = False
        Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.pnkC2
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(121, 328)
        Me.btnCancel.Name = ""
        Me.btnCancel.Size = New System.Drawing.Size(136, 32)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = ""
        '
        'lblLink1
        '
        Me.lblLink1.AutoSize = True
        Me.lblLink1.BackColor = System.Drawing.Color.White
        Me.lblLink1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLink1.Location = New System.Drawing.Point(32, 288)
        Me.lblLink1.Name = ""
        Me.lblLink1.Size = New System.Drawing.Size(332, 18)
        Me.lblLink1.TabIndex = 24
        Me.lblLink1.TabStop = True
        Me.lblLink1.Text = ""
        '
        'lblLinkTitle
        '
        Me.lblLinkTitle.AutoSize = True
        Me.lblLinkTitle.BackColor = System.Drawing.Color.White
        Me.lblLinkTitle.FormatD = ""
        Me.lblLinkTitle.Font = New System.Drawing.Font("Segoe UI", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLinkTitle.ForeColor = System.Drawing.Color.Navy
        Me.lblLinkTitle.Location = New System.Drawing.Point(24, 264)
        Me.lblLinkTitle.Name = ""
        Me.lblLinkTitle.FormatN = ""
        Me.lblLinkTitle.Size = New System.Drawing.Size(287, 20)
        Me.lblLinkTitle.TabIndex = 25
        Me.lblLinkTitle.Text = "メーカーサイト（更新情報）"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.FormatD = ""
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(8, 8)
        Me.Label11.Name = ""
        Me.Label11.FormatN = ""
        Me.Label11.Size = New System.Drawing.Size(368, 312)
        Me.Label11.TabIndex = 29
        Me.Label11.UseExBorder = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.FormatD = ""
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(16, 24)
        Me.Label5.Name = ""
        Me.Label5.FormatN = ""
        Me.Label5.Size = New System.Drawing.Size(281, 19)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.FormatD = ""
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(16, 48)
        Me.Label6.Name = ""
        Me.Label6.FormatN = ""
        Me.Label6.Size = New System.Drawing.Size(342, 19)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.FormatD = ""
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(16, 112)
        Me.Label7.Name = ""
        Me.Label7.FormatN = ""
        Me.Label7.Size = New System.Drawing.Size(183, 19)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = ""
        '
        'lblCaption1
        '
        Me.lblCaption1.AutoSize = True
        Me.lblCaption1.BackColor = System.Drawing.Color.White
        Me.lblCaption1.FormatD = ""
        Me.lblCaption1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCaption1.ForeColor = System.Drawing.Color.Black
        Me.lblCaption1.Location = New System.Drawing.Point(16, 136)
        Me.lblCaption1.Name = ""
        Me.lblCaption1.FormatN = ""
        Me.lblCaption1.Size = New System.Drawing.Size(362, 19)
        Me.lblCaption1.TabIndex = 23
        Me.lblCaption1.Text = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.FormatD = ""
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(16, 224)
        Me.Label9.Name = ""
        Me.Label9.FormatN = ""
        Me.Label9.Size = New System.Drawing.Size(314, 19)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.FormatD = ""
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(16, 200)
        Me.Label10.Name = ""
        Me.Label10.FormatN = ""
        Me.Label10.Size = New System.Drawing.Size(215, 19)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.FormatD = ""
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(16, 72)
        Me.Label2.Name = ""
        Me.Label2.FormatN = ""
        Me.Label2.Size = New System.Drawing.Size(314, 19)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = ""
        '
        'lblCaption2
        '
        Me.lblCaption2.AutoSize = True
        Me.lblCaption2.BackColor = System.Drawing.Color.White
        Me.lblCaption2.FormatD = ""
        Me.lblCaption2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCaption2.ForeColor = System.Drawing.Color.Black
        Me.lblCaption2.Location = New System.Drawing.Point(16, 160)
        Me.lblCaption2.Name = ""
        Me.lblCaption2.FormatN = ""
        Me.lblCaption2.Size = New System.Drawing.Size(243, 19)
        Me.lblCaption2.TabIndex = 23
        Me.lblCaption2.Text = ""
        '
        'NoticeForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(386, 368)
        Me.Controls.Add(Me.lblLinkTitle)
        Me.Controls.Add(Me.lblLink1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblCaption1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblCaption2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label11)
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
