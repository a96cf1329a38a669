Partial Class ReportChoiceForm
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
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnNotRequired As UserControl.myButton
    Friend WithEvents btnRequired As UserControl.myButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblReportN3 As UserControl.myLabel
    Friend WithEvents lblReportN2 As UserControl.myLabel
    Friend WithEvents lblReportN1 As UserControl.myLabel
    Friend WithEvents lblReportR3 As UserControl.myLabel
    Friend WithEvents lblReportR2 As UserControl.myLabel
    Friend WithEvents lblReportR1 As UserControl.myLabel

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnCancel = New UserControl.myButton()
        Me.btnNotRequired = New UserControl.myButton()
        Me.btnRequired = New UserControl.myButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblReportR3 = New UserControl.myLabel()
        Me.lblReportR2 = New UserControl.myLabel()
        Me.lblReportR1 = New UserControl.myLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblReportN3 = New UserControl.myLabel()
        Me.lblReportN2 = New UserControl.myLabel()
        Me.lblReportN1 = New UserControl.myLabel()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.CatchEnter = False
        Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.ColorType1
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(168, 256)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(176, 32)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "戻　る(F9)"
        '
        'btnNotRequired
        '
        Me.btnNotRequired.CatchEnter = False
        Me.btnNotRequired.ColorType = UserControl.myButton.GEnm_btnColorType.ColorType1
        Me.btnNotRequired.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNotRequired.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNotRequired.Location = New System.Drawing.Point(32, 136)
        Me.btnNotRequired.Name = "btnNotRequired"
        Me.btnNotRequired.Size = New System.Drawing.Size(160, 32)
        Me.btnNotRequired.TabIndex = 3
        Me.btnNotRequired.Text = "変更不可(F9)"
        '
        'btnRequired
        '
        Me.btnRequired.CatchEnter = False
        Me.btnRequired.ColorType = UserControl.myButton.GEnm_btnColorType.ColorType1
        Me.btnRequired.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRequired.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRequired.Location = New System.Drawing.Point(32, 136)
        Me.btnRequired.Name = "btnRequired"
        Me.btnRequired.Size = New System.Drawing.Size(160, 32)
        Me.btnRequired.TabIndex = 3
        Me.btnRequired.Text = "変更可(F6)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox2.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(496, 232)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "勘定項目"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblReportR3)
        Me.GroupBox3.Controls.Add(Me.lblReportR2)
        Me.GroupBox3.Controls.Add(Me.lblReportR1)
        Me.GroupBox3.Controls.Add(Me.btnRequired)
        Me.GroupBox3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(16, 32)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(224, 184)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "勘定項目追加Read"
        '
        'lblReportR3
        '
        Me.lblReportR3.AutoSize = True
        Me.lblReportR3.BackColor = System.Drawing.Color.Transparent
        Me.lblReportR3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!)
        Me.lblReportR3.ForeColor = System.Drawing.Color.Navy
        Me.lblReportR3.FormatD = ""
        Me.lblReportR3.FormatN = ""
        Me.lblReportR3.Location = New System.Drawing.Point(16, 96)
        Me.lblReportR3.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblReportR3.Name = "lblReportR3"
        Me.lblReportR3.Size = New System.Drawing.Size(193, 22)
        Me.lblReportR3.TabIndex = 2
        Me.lblReportR3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblReportR3.TextInit = ""
        '
        'lblReportR2
        '
        Me.lblReportR2.AutoSize = True
        Me.lblReportR2.BackColor = System.Drawing.Color.Transparent
        Me.lblReportR2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!)
        Me.lblReportR2.ForeColor = System.Drawing.Color.Navy
        Me.lblReportR2.FormatD = ""
        Me.lblReportR2.FormatN = ""
        Me.lblReportR2.Location = New System.Drawing.Point(16, 64)
        Me.lblReportR2.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblReportR2.Name = "lblReportR2"
        Me.lblReportR2.Size = New System.Drawing.Size(193, 22)
        Me.lblReportR2.TabIndex = 1
        Me.lblReportR2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblReportR2.TextInit = ""
        '
        'lblReportR1
        '
        Me.lblReportR1.AutoSize = True
        Me.lblReportR1.BackColor = System.Drawing.Color.Transparent
        Me.lblReportR1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!)
        Me.lblReportR1.ForeColor = System.Drawing.Color.Navy
        Me.lblReportR1.FormatD = ""
        Me.lblReportR1.FormatN = ""
        Me.lblReportR1.Location = New System.Drawing.Point(16, 32)
        Me.lblReportR1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblReportR1.Name = "lblReportR1"
        Me.lblReportR1.Size = New System.Drawing.Size(193, 22)
        Me.lblReportR1.TabIndex = 0
        Me.lblReportR1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblReportR1.TextInit = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblReportN3)
        Me.GroupBox1.Controls.Add(Me.lblReportN2)
        Me.GroupBox1.Controls.Add(Me.lblReportN1)
        Me.GroupBox1.Controls.Add(Me.btnNotRequired)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(256, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(224, 184)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ""
        '
        'lblReportN3
        '
        Me.lblReportN3.AutoSize = True
        Me.lblReportN3.BackColor = System.Drawing.Color.Transparent
        Me.lblReportN3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!)
        Me.lblReportN3.ForeColor = System.Drawing.Color.Navy
        Me.lblReportN3.FormatD = ""
        Me.lblReportN3.FormatN = ""
        Me.lblReportN3.Location = New System.Drawing.Point(16, 96)
        Me.lblReportN3.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblReportN3.Name = "lblReportN3"
        Me.lblReportN3.Size = New System.Drawing.Size(193, 22)
        Me.lblReportN3.TabIndex = 2
        Me.lblReportN3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblReportN3.TextInit = ""
        '
        'lblReportN2
        '
        Me.lblReportN2.AutoSize = True
        Me.lblReportN2.BackColor = System.Drawing.Color.Transparent
        Me.lblReportN2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!)
        Me.lblReportN2.ForeColor = System.Drawing.Color.Navy
        Me.lblReportN2.FormatD = ""
        Me.lblReportN2.FormatN = ""
        Me.lblReportN2.Location = New System.Drawing.Point(16, 64)
        Me.lblReportN2.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblReportN2.Name = "lblReportN2"
        Me.lblReportN2.Size = New System.Drawing.Size(193, 22)
        Me.lblReportN2.TabIndex = 1
        Me.lblReportN2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblReportN2.TextInit = ""
        '
        'lblReportN1
        '
        Me.lblReportN1.AutoSize = True
        Me.lblReportN1.BackColor = System.Drawing.Color.Transparent
        Me.lblReportN1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!)
        Me.lblReportN1.ForeColor = System.Drawing.Color.Navy
        Me.lblReportN1.FormatD = ""
        Me.lblReportN1.FormatN = ""
        Me.lblReportN1.Location = New System.Drawing.Point(16, 32)
        Me.lblReportN1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblReportN1.Name = "lblReportN1"
        Me.lblReportN1.Size = New System.Drawing.Size(193, 22)
        Me.lblReportN1.TabIndex = 0
        Me.lblReportN1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblReportN1.TextInit = ""
        '
        'ReportChoiceForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(514, 298)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReportChoiceForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ReportChoiceForm"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
