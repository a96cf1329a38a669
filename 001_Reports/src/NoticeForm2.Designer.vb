Partial Class NoticeForm2
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents Label1 As UserControl.myLabel
    Friend WithEvents Label2 As UserControl.myLabel
    Friend WithEvents lblLink1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblLink2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label11 As UserControl.myLabel
    Friend WithEvents Label5 As UserControl.myLabel
    Friend WithEvents Label6 As UserControl.myLabel
    Friend WithEvents Label7 As UserControl.myLabel
    Friend WithEvents Label8 As UserControl.myLabel
    Friend WithEvents Label9 As UserControl.myLabel
    Friend WithEvents Label10 As UserControl.myLabel
    Friend WithEvents Label12 As UserControl.myLabel
    Friend WithEvents Label13 As UserControl.myLabel

    'Visual Basic Form Designer で必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New UserControl.myButton
        Me.lblLink1 = New System.Windows.Forms.LinkLabel
        Me.Label1 = New UserControl.myLabel
        Me.Label2 = New UserControl.myLabel
        Me.lblLink2 = New System.Windows.Forms.LinkLabel
        Me.Label11 = New UserControl.myLabel
        Me.Label5 = New UserControl.myLabel
        Me.Label6 = New UserControl.myLabel
        Me.Label7 = New UserControl.myLabel
        Me.Label8 = New UserControl.myLabel
        Me.Label9 = New UserControl.myLabel
        Me.Label10 = New UserControl.myLabel
        Me.Label12 = New UserControl.myLabel
        Me.Label13 = New UserControl.myLabel
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.CatchEnter = False
        Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.FromBmp
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("MS P明朝", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(160, 400)
        Me.btnCancel.Name = ""
        Me.btnCancel.Size = New System.Drawing.Size(136, 32)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = ""
        '
        'lblLink1
        '
        Me.lblLink1.AutoSize = True
        Me.lblLink1.BackColor = System.Drawing.Color.White
        Me.lblLink1.Font = New System.Drawing.Font("MS P明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLink1.Location = New System.Drawing.Point(32, 168)
        Me.lblLink1.Name = ""
        Me.lblLink1.Size = New System.Drawing.Size(415, 18)
        Me.lblLink1.TabIndex = 24
        Me.lblLink1.TabStop = True
        Me.lblLink1.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.FormatD = ""
        Me.Label1.Font = New System.Drawing.Font("MS P明朝", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(24, 144)
        Me.Label1.Name = ""
        Me.Label1.FormatN = ""
        Me.Label1.Size = New System.Drawing.Size(327, 20)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.FormatD = ""
        Me.Label2.Font = New System.Drawing.Font("MS P明朝", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(24, 272)
        Me.Label2.Name = ""
        Me.Label2.FormatN = ""
        Me.Label2.Size = New System.Drawing.Size(193, 20)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = ""
        '
        'lblLink2
        '
        Me.lblLink2.AutoSize = True
        Me.lblLink2.BackColor = System.Drawing.Color.White
        Me.lblLink2.Font = New System.Drawing.Font("MS P明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLink2.Location = New System.Drawing.Point(32, 296)
        Me.lblLink2.Name = ""
        Me.lblLink2.Size = New System.Drawing.Size(331, 18)
        Me.lblLink2.TabIndex = 27
        Me.lblLink2.TabStop = True
        Me.lblLink2.Text = ""
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.FormatD = ""
        Me.Label11.Font = New System.Drawing.Font("MS P明朝", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(8, 8)
        Me.Label11.Name = ""
        Me.Label11.FormatN = ""
        Me.Label11.Size = New System.Drawing.Size(448, 384)
        Me.Label11.TabIndex = 29
        Me.Label11.UseExBorder = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.FormatD = ""
        Me.Label5.Font = New System.Drawing.Font("MS P明朝", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(16, 24)
        Me.Label5.Name = ""
        Me.Label5.FormatN = ""
        Me.Label5.Size = New System.Drawing.Size(268, 19)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.FormatD = ""
        Me.Label6.Font = New System.Drawing.Font("MS P明朝", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(16, 48)
        Me.Label6.Name = ""
        Me.Label6.FormatN = ""
        Me.Label6.Size = New System.Drawing.Size(349, 19)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.FormatD = ""
        Me.Label7.Font = New System.Drawing.Font("MS P明朝", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(16, 80)
        Me.Label7.Name = ""
        Me.Label7.FormatN = ""
        Me.Label7.Size = New System.Drawing.Size(287, 19)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.FormatD = ""
        Me.Label8.Font = New System.Drawing.Font("MS P明朝", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(16, 104)
        Me.Label8.Name = ""
        Me.Label8.FormatN = ""
        Me.Label8.Size = New System.Drawing.Size(377, 19)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.FormatD = ""
        Me.Label9.Font = New System.Drawing.Font("MS P明朝", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(16, 240)
        Me.Label9.Name = ""
        Me.Label9.FormatN = ""
        Me.Label9.Size = New System.Drawing.Size(228, 19)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.FormatD = ""
        Me.Label10.Font = New System.Drawing.Font("MS P明朝", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(16, 216)
        Me.Label10.Name = ""
        Me.Label10.FormatN = ""
        Me.Label10.Size = New System.Drawing.Size(352, 19)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = ""
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.FormatD = ""
        Me.Label12.Font = New System.Drawing.Font("MS P明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(24, 336)
        Me.Label12.Name = ""
        Me.Label12.FormatN = ""
        Me.Label12.Size = New System.Drawing.Size(361, 19)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = ""
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.FormatD = ""
        Me.Label13.Font = New System.Drawing.Font("MS P明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(24, 360)
        Me.Label13.Name = ""
        Me.Label13.FormatN = ""
        Me.Label13.Size = New System.Drawing.Size(366, 19)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = ""
        '
        'NoticeForm2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(466, 440)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblLink2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLink1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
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
