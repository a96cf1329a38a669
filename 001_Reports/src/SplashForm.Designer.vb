Partial Class SplashForm
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents FooterLabel As Global.UserControl.myLabel
    Friend WithEvents Label1 As Global.UserControl.myLabel
    Friend WithEvents lblTitle As Global.UserControl.myLabel
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SplashForm))
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.FooterLabel = New Global.UserControl.myLabel()
        Me.lblTitle = New Global.UserControl.myLabel()
        Me.Label1 = New Global.UserControl.myLabel()
        Me.SuspendLayout()
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.White
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(24, 64)
        Me.picLogo.Name = ""
        Me.picLogo.Size = New System.Drawing.Size(650, 200)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picLogo.TabIndex = 0
        Me.picLogo.TabStop = False
        '
        'FooterLabel
        '
        Me.FooterLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FooterLabel.FormatD = ""
        Me.FooterLabel.Font = New System.Drawing.Font("MS UI Gothic", 18.5!)
        Me.FooterLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FooterLabel.Location = New System.Drawing.Point(16, 280)
        Me.FooterLabel.Name = "P"
        Me.FooterLabel.FormatN = ""
        Me.FooterLabel.Size = New System.Drawing.Size(670, 25)
        Me.FooterLabel.TabIndex = 2
        Me.FooterLabel.Text = ""
        Me.FooterLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTitle.FormatD = ""
        Me.lblTitle.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTitle.Location = New System.Drawing.Point(8, 88)
        Me.lblTitle.Name = ""
        Me.lblTitle.FormatN = ""
        Me.lblTitle.Size = New System.Drawing.Size(680, 40)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "鋳造工程管理システム"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.FormatD = ""
        Me.Label1.Location = New System.Drawing.Point(2, 2)
        Me.Label1.Name = ""
        Me.Label1.FormatN = ""
        Me.Label1.Size = New System.Drawing.Size(696, 396)
        Me.Label1.TabIndex = 0
        '
        'SplashForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(700, 400)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.FooterLabel)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = ""
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
