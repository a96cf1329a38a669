Partial Class AboutForm
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents Label2 As UserControl.myLabel
    Friend WithEvents Label11 As UserControl.myLabel
    Friend WithEvents Label6 As UserControl.myLabel
    Friend WithEvents Label7 As UserControl.myLabel
    Friend WithEvents MyLabel1 As UserControl.myLabel
    Friend WithEvents MyLabel2 As UserControl.myLabel
    Friend WithEvents MyLabel3 As UserControl.myLabel
    Friend WithEvents MyLabel6 As UserControl.myLabel
    Friend WithEvents MyLabel8 As UserControl.myLabel
    Friend WithEvents MyLabel9 As UserControl.myLabel
    Friend WithEvents MyLabel10 As UserControl.myLabel
    Friend WithEvents MyLabel11 As UserControl.myLabel
    Friend WithEvents MyLabel12 As UserControl.myLabel
    Friend WithEvents MyLabel13 As UserControl.myLabel
    Friend WithEvents MyLabel14 As UserControl.myLabel
    Friend WithEvents MyLabel15 As UserControl.myLabel
    Friend WithEvents MyLabel16 As UserControl.myLabel
    Friend WithEvents MyLabel17 As UserControl.myLabel
    Friend WithEvents MyLabel18 As UserControl.myLabel
    Friend WithEvents MyLabel19 As UserControl.myLabel
    Friend WithEvents MyLabel21 As UserControl.myLabel
    Friend WithEvents MyLabel22 As UserControl.myLabel
    Friend WithEvents MyLabel20 As UserControl.myLabel
    Friend WithEvents MyLabel23 As UserControl.myLabel
    Friend WithEvents MyLabel24 As UserControl.myLabel
    Friend WithEvents MyLabel5 As UserControl.myLabel
    Friend WithEvents MyLabel25 As UserControl.myLabel
    Friend WithEvents MyLabel26 As UserControl.myLabel
    Friend WithEvents lblSupportLimit As UserControl.myLabel
    Friend WithEvents MyLabel28 As UserControl.myLabel
    Friend WithEvents MyLabel7 As UserControl.myLabel
    Friend WithEvents MyLabel29 As UserControl.myLabel
    Friend WithEvents MyLabel30 As UserControl.myLabel
    Friend WithEvents MyLabel31 As UserControl.myLabel
    Friend WithEvents MyLabel32 As UserControl.myLabel
    Friend WithEvents MyLabel33 As UserControl.myLabel
    Friend WithEvents MyLabel34 As UserControl.myLabel
    Friend WithEvents MyLabel35 As UserControl.myLabel
    Friend WithEvents lblURL As System.Windows.Forms.LinkLabel
    Friend WithEvents MyLabel36 As UserControl.myLabel
    Friend WithEvents MyLabel37 As UserControl.myLabel
    Friend WithEvents MyLabel38 As UserControl.myLabel
    Friend WithEvents MyLabel39 As UserControl.myLabel
    Friend WithEvents MyLabel40 As UserControl.myLabel
    Friend WithEvents MyLabel41 As UserControl.myLabel
    Friend WithEvents MyLabel42 As UserControl.myLabel
    Friend WithEvents MyLabel43 As UserControl.myLabel
    Friend WithEvents MyLabel44 As UserControl.myLabel
    'メモ:以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnCancel = New UserControl.myButton
        Me.lblURL = New System.Windows.Forms.LinkLabel
        Me.Label2 = New UserControl.myLabel
        Me.Label11 = New UserControl.myLabel
        Me.Label6 = New UserControl.myLabel
        Me.Label7 = New UserControl.myLabel
        Me.MyLabel1 = New UserControl.myLabel
        Me.MyLabel2 = New UserControl.myLabel
        Me.MyLabel3 = New UserControl.myLabel
        Me.MyLabel6 = New UserControl.myLabel
        Me.MyLabel8 = New UserControl.myLabel
        Me.MyLabel9 = New UserControl.myLabel
        Me.MyLabel10 = New UserControl.myLabel
        Me.MyLabel11 = New UserControl.myLabel
        Me.MyLabel12 = New UserControl.myLabel
        Me.MyLabel13 = New UserControl.myLabel
        Me.MyLabel14 = New UserControl.myLabel
        Me.MyLabel15 = New UserControl.myLabel
        Me.MyLabel16 = New UserControl.myLabel
        Me.MyLabel17 = New UserControl.myLabel
        Me.MyLabel18 = New UserControl.myLabel
        Me.MyLabel19 = New UserControl.myLabel
        Me.MyLabel21 = New UserControl.myLabel
        Me.MyLabel22 = New UserControl.myLabel
        Me.MyLabel20 = New UserControl.myLabel
        Me.MyLabel23 = New UserControl.myLabel
        Me.MyLabel24 = New UserControl.myLabel
        Me.MyLabel5 = New UserControl.myLabel
        Me.MyLabel25 = New UserControl.myLabel
        Me.MyLabel26 = New UserControl.myLabel
        Me.lblSupportLimit = New UserControl.myLabel
        Me.MyLabel28 = New UserControl.myLabel
        Me.MyLabel7 = New UserControl.myLabel
        Me.MyLabel29 = New UserControl.myLabel
        Me.MyLabel30 = New UserControl.myLabel
        Me.MyLabel31 = New UserControl.myLabel
        Me.MyLabel32 = New UserControl.myLabel
        Me.MyLabel33 = New UserControl.myLabel
        Me.MyLabel34 = New UserControl.myLabel
        Me.MyLabel35 = New UserControl.myLabel
        Me.MyLabel36 = New UserControl.myLabel
        Me.MyLabel37 = New UserControl.myLabel
        Me.MyLabel38 = New UserControl.myLabel
        Me.MyLabel39 = New UserControl.myLabel
        Me.MyLabel40 = New UserControl.myLabel
        Me.MyLabel41 = New UserControl.myLabel
        Me.MyLabel42 = New UserControl.myLabel
        Me.MyLabel43 = New UserControl.myLabel
        Me.MyLabel44 = New UserControl.myLabel
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.CatchEnter = False
        Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(160, 376)
        Me.btnCancel.Name = ""
        Me.btnCancel.Size = New System.Drawing.Size(136, 32)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = ""
        '
        'lblURL
        '
        Me.lblURL.AutoSize = True
        Me.lblURL.BackColor = System.Drawing.Color.White
        Me.lblURL.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURL.Location = New System.Drawing.Point(576, 88)
        Me.lblURL.Name = ""
        Me.lblURL.Size = New System.Drawing.Size(220, 19)
        Me.lblURL.TabIndex = 24
        Me.lblURL.TabStop = True
        Me.lblURL.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.FormatD = ""
        Me.Label2.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(472, 192)
        Me.Label2.Name = ""
        Me.Label2.FormatN = ""
        Me.Label2.Size = New System.Drawing.Size(123, 20)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = ""
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.FormatD = ""
        Me.Label11.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(464, 8)
        Me.Label11.Name = ""
        Me.Label11.FormatN = ""
        Me.Label11.Size = New System.Drawing.Size(440, 408)
        Me.Label11.TabIndex = 29
        Me.Label11.UseExBorder = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.FormatD = ""
        Me.Label6.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(24, 24)
        Me.Label6.Name = ""
        Me.Label6.FormatN = ""
        Me.Label6.Size = New System.Drawing.Size(380, 19)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.FormatD = ""
        Me.Label7.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(24, 48)
        Me.Label7.Name = ""
        Me.Label7.FormatN = ""
        Me.Label7.Size = New System.Drawing.Size(225, 19)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = ""
        '
        'MyLabel1
        '
        Me.MyLabel1.AutoSize = True
        Me.MyLabel1.BackColor = System.Drawing.Color.White
        Me.MyLabel1.FormatD = ""
        Me.MyLabel1.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel1.ForeColor = System.Drawing.Color.Black
        Me.MyLabel1.Location = New System.Drawing.Point(480, 224)
        Me.MyLabel1.Name = ""
        Me.MyLabel1.FormatN = ""
        Me.MyLabel1.Size = New System.Drawing.Size(88, 19)
        Me.MyLabel1.TabIndex = 30
        Me.MyLabel1.Text = "ヽ韾衵癩埵福"
        '
        'MyLabel2
        '
        Me.MyLabel2.AutoSize = True
        Me.MyLabel2.BackColor = System.Drawing.Color.White
        Me.MyLabel2.FormatD = ""
        Me.MyLabel2.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel2.ForeColor = System.Drawing.Color.Black
        Me.MyLabel2.Location = New System.Drawing.Point(480, 248)
        Me.MyLabel2.Name = ""
        Me.MyLabel2.FormatN = ""
        Me.MyLabel2.Size = New System.Drawing.Size(88, 19)
        Me.MyLabel2.TabIndex = 31
        Me.MyLabel2.Text = "ヽ勒䳜敁醑福"
        '
        'MyLabel3
        '
        Me.MyLabel3.AutoSize = True
        Me.MyLabel3.BackColor = System.Drawing.Color.White
        Me.MyLabel3.FormatD = ""
        Me.MyLabel3.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel3.ForeColor = System.Drawing.Color.Black
        Me.MyLabel3.Location = New System.Drawing.Point(472, 24)
        Me.MyLabel3.Name = ""
        Me.MyLabel3.FormatN = ""
        Me.MyLabel3.Size = New System.Drawing.Size(397, 19)
        Me.MyLabel3.TabIndex = 32
        Me.MyLabel3.Text = ""
        '
        'MyLabel6
        '
        Me.MyLabel6.AutoSize = True
        Me.MyLabel6.BackColor = System.Drawing.Color.White
        Me.MyLabel6.FormatD = ""
        Me.MyLabel6.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel6.ForeColor = System.Drawing.Color.Black
        Me.MyLabel6.Location = New System.Drawing.Point(480, 88)
        Me.MyLabel6.Name = ""
        Me.MyLabel6.FormatN = ""
        Me.MyLabel6.Size = New System.Drawing.Size(96, 19)
        Me.MyLabel6.TabIndex = 40
        Me.MyLabel6.Text = ""
        '
        'MyLabel8
        '
        Me.MyLabel8.AutoSize = True
        Me.MyLabel8.BackColor = System.Drawing.Color.White
        Me.MyLabel8.FormatD = ""
        Me.MyLabel8.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel8.ForeColor = System.Drawing.Color.Black
        Me.MyLabel8.Location = New System.Drawing.Point(504, 384)
        Me.MyLabel8.Name = ""
        Me.MyLabel8.FormatN = ""
        Me.MyLabel8.Size = New System.Drawing.Size(339, 19)
        Me.MyLabel8.TabIndex = 38
        Me.MyLabel8.Text = ""
        '
        'MyLabel9
        '
        Me.MyLabel9.AutoSize = True
        Me.MyLabel9.BackColor = System.Drawing.Color.White
        Me.MyLabel9.FormatD = ""
        Me.MyLabel9.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel9.ForeColor = System.Drawing.Color.Black
        Me.MyLabel9.Location = New System.Drawing.Point(488, 360)
        Me.MyLabel9.Name = ""
        Me.MyLabel9.FormatN = ""
        Me.MyLabel9.Size = New System.Drawing.Size(349, 19)
        Me.MyLabel9.TabIndex = 37
        Me.MyLabel9.Text = ""
        '
        'MyLabel10
        '
        Me.MyLabel10.AutoSize = True
        Me.MyLabel10.BackColor = System.Drawing.Color.White
        Me.MyLabel10.FormatD = ""
        Me.MyLabel10.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel10.ForeColor = System.Drawing.Color.Black
        Me.MyLabel10.Location = New System.Drawing.Point(480, 336)
        Me.MyLabel10.Name = ""
        Me.MyLabel10.FormatN = ""
        Me.MyLabel10.Size = New System.Drawing.Size(88, 19)
        Me.MyLabel10.TabIndex = 36
        Me.MyLabel10.Text = "ヽ勒䳜敁醑福"
        '
        'MyLabel11
        '
        Me.MyLabel11.AutoSize = True
        Me.MyLabel11.BackColor = System.Drawing.Color.White
        Me.MyLabel11.FormatD = ""
        Me.MyLabel11.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel11.ForeColor = System.Drawing.Color.Black
        Me.MyLabel11.Location = New System.Drawing.Point(480, 312)
        Me.MyLabel11.Name = ""
        Me.MyLabel11.FormatN = ""
        Me.MyLabel11.Size = New System.Drawing.Size(85, 19)
        Me.MyLabel11.TabIndex = 35
        Me.MyLabel11.Text = ""
        '
        'MyLabel12
        '
        Me.MyLabel12.AutoSize = True
        Me.MyLabel12.BackColor = System.Drawing.Color.White
        Me.MyLabel12.FormatD = ""
        Me.MyLabel12.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyLabel12.Location = New System.Drawing.Point(144, 168)
        Me.MyLabel12.Name = ""
        Me.MyLabel12.FormatN = ""
        Me.MyLabel12.Size = New System.Drawing.Size(271, 19)
        Me.MyLabel12.TabIndex = 46
        Me.MyLabel12.Text = ""
        '
        'MyLabel13
        '
        Me.MyLabel13.AutoSize = True
        Me.MyLabel13.BackColor = System.Drawing.Color.White
        Me.MyLabel13.FormatD = ""
        Me.MyLabel13.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyLabel13.Location = New System.Drawing.Point(144, 144)
        Me.MyLabel13.Name = ""
        Me.MyLabel13.FormatN = ""
        Me.MyLabel13.Size = New System.Drawing.Size(263, 19)
        Me.MyLabel13.TabIndex = 45
        Me.MyLabel13.Text = ""
        '
        'MyLabel14
        '
        Me.MyLabel14.AutoSize = True
        Me.MyLabel14.BackColor = System.Drawing.Color.White
        Me.MyLabel14.FormatD = ""
        Me.MyLabel14.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel14.ForeColor = System.Drawing.Color.Black
        Me.MyLabel14.Location = New System.Drawing.Point(144, 120)
        Me.MyLabel14.Name = ""
        Me.MyLabel14.FormatN = ""
        Me.MyLabel14.Size = New System.Drawing.Size(156, 19)
        Me.MyLabel14.TabIndex = 44
        Me.MyLabel14.Text = ""
        '
        'MyLabel15
        '
        Me.MyLabel15.AutoSize = True
        Me.MyLabel15.BackColor = System.Drawing.Color.White
        Me.MyLabel15.FormatD = ""
        Me.MyLabel15.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel15.ForeColor = System.Drawing.Color.Black
        Me.MyLabel15.Location = New System.Drawing.Point(504, 160)
        Me.MyLabel15.Name = ""
        Me.MyLabel15.FormatN = ""
        Me.MyLabel15.Size = New System.Drawing.Size(339, 19)
        Me.MyLabel15.TabIndex = 43
        Me.MyLabel15.Text = ""
        '
        'MyLabel16
        '
        Me.MyLabel16.AutoSize = True
        Me.MyLabel16.BackColor = System.Drawing.Color.White
        Me.MyLabel16.FormatD = ""
        Me.MyLabel16.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel16.ForeColor = System.Drawing.Color.Black
        Me.MyLabel16.Location = New System.Drawing.Point(488, 136)
        Me.MyLabel16.Name = ""
        Me.MyLabel16.FormatN = ""
        Me.MyLabel16.Size = New System.Drawing.Size(314, 19)
        Me.MyLabel16.TabIndex = 42
        Me.MyLabel16.Text = ""
        '
        'MyLabel17
        '
        Me.MyLabel17.AutoSize = True
        Me.MyLabel17.BackColor = System.Drawing.Color.White
        Me.MyLabel17.FormatD = ""
        Me.MyLabel17.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel17.ForeColor = System.Drawing.Color.Black
        Me.MyLabel17.Location = New System.Drawing.Point(480, 112)
        Me.MyLabel17.Name = ""
        Me.MyLabel17.FormatN = ""
        Me.MyLabel17.Size = New System.Drawing.Size(88, 19)
        Me.MyLabel17.TabIndex = 41
        Me.MyLabel17.Text = "ヽ勒䳜敁醑福"
        '
        'MyLabel18
        '
        Me.MyLabel18.AutoSize = True
        Me.MyLabel18.BackColor = System.Drawing.Color.White
        Me.MyLabel18.FormatD = ""
        Me.MyLabel18.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyLabel18.Location = New System.Drawing.Point(144, 192)
        Me.MyLabel18.Name = ""
        Me.MyLabel18.FormatN = ""
        Me.MyLabel18.Size = New System.Drawing.Size(180, 19)
        Me.MyLabel18.TabIndex = 47
        Me.MyLabel18.Text = ""
        '
        'MyLabel19
        '
        Me.MyLabel19.AutoSize = True
        Me.MyLabel19.BackColor = System.Drawing.Color.White
        Me.MyLabel19.FormatD = ""
        Me.MyLabel19.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel19.ForeColor = System.Drawing.Color.Navy
        Me.MyLabel19.Location = New System.Drawing.Point(32, 312)
        Me.MyLabel19.Name = ""
        Me.MyLabel19.FormatN = ""
        Me.MyLabel19.Size = New System.Drawing.Size(91, 19)
        Me.MyLabel19.TabIndex = 48
        Me.MyLabel19.Text = "コ㇘㋸㏋挝鍑"
        '
        'MyLabel21
        '
        Me.MyLabel21.AutoSize = True
        Me.MyLabel21.BackColor = System.Drawing.Color.White
        Me.MyLabel21.FormatD = ""
        Me.MyLabel21.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel21.ForeColor = System.Drawing.Color.Black
        Me.MyLabel21.Location = New System.Drawing.Point(144, 280)
        Me.MyLabel21.Name = ""
        Me.MyLabel21.FormatN = ""
        Me.MyLabel21.Size = New System.Drawing.Size(257, 19)
        Me.MyLabel21.TabIndex = 50
        Me.MyLabel21.Text = ""
        '
        'MyLabel22
        '
        Me.MyLabel22.AutoSize = True
        Me.MyLabel22.BackColor = System.Drawing.Color.White
        Me.MyLabel22.FormatD = ""
        Me.MyLabel22.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel22.ForeColor = System.Drawing.Color.Navy
        Me.MyLabel22.Location = New System.Drawing.Point(32, 256)
        Me.MyLabel22.Name = ""
        Me.MyLabel22.FormatN = ""
        Me.MyLabel22.Size = New System.Drawing.Size(91, 19)
        Me.MyLabel22.TabIndex = 49
        Me.MyLabel22.Text = "コ㇘㋸㏋憛铐"
        '
        'MyLabel20
        '
        Me.MyLabel20.BackColor = System.Drawing.Color.White
        Me.MyLabel20.FormatD = ""
        Me.MyLabel20.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel20.ForeColor = System.Drawing.Color.Black
        Me.MyLabel20.Location = New System.Drawing.Point(24, 112)
        Me.MyLabel20.Name = ""
        Me.MyLabel20.FormatN = ""
        Me.MyLabel20.Size = New System.Drawing.Size(113, 105)
        Me.MyLabel20.TabIndex = 51
        Me.MyLabel20.UseExBorder = True
        '
        'MyLabel23
        '
        Me.MyLabel23.AutoSize = True
        Me.MyLabel23.BackColor = System.Drawing.Color.White
        Me.MyLabel23.FormatD = ""
        Me.MyLabel23.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel23.ForeColor = System.Drawing.Color.Navy
        Me.MyLabel23.Location = New System.Drawing.Point(472, 280)
        Me.MyLabel23.Name = ""
        Me.MyLabel23.FormatN = ""
        Me.MyLabel23.Size = New System.Drawing.Size(120, 20)
        Me.MyLabel23.TabIndex = 52
        Me.MyLabel23.Text = ""
        '
        'MyLabel24
        '
        Me.MyLabel24.AutoSize = True
        Me.MyLabel24.BackColor = System.Drawing.Color.White
        Me.MyLabel24.FormatD = ""
        Me.MyLabel24.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel24.ForeColor = System.Drawing.Color.Navy
        Me.MyLabel24.Location = New System.Drawing.Point(472, 56)
        Me.MyLabel24.Name = ""
        Me.MyLabel24.FormatN = ""
        Me.MyLabel24.Size = New System.Drawing.Size(259, 20)
        Me.MyLabel24.TabIndex = 53
        Me.MyLabel24.Text = ""
        '
        'MyLabel5
        '
        Me.MyLabel5.AutoSize = True
        Me.MyLabel5.BackColor = System.Drawing.Color.White
        Me.MyLabel5.FormatD = ""
        Me.MyLabel5.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel5.ForeColor = System.Drawing.Color.Navy
        Me.MyLabel5.Location = New System.Drawing.Point(32, 224)
        Me.MyLabel5.Name = ""
        Me.MyLabel5.FormatN = ""
        Me.MyLabel5.Size = New System.Drawing.Size(99, 19)
        Me.MyLabel5.TabIndex = 44
        Me.MyLabel5.Text = "が告嘌㍘憻槔"
        '
        'MyLabel25
        '
        Me.MyLabel25.AutoSize = True
        Me.MyLabel25.BackColor = System.Drawing.Color.White
        Me.MyLabel25.FormatD = ""
        Me.MyLabel25.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel25.ForeColor = System.Drawing.Color.Navy
        Me.MyLabel25.Location = New System.Drawing.Point(32, 120)
        Me.MyLabel25.Name = ""
        Me.MyLabel25.FormatN = ""
        Me.MyLabel25.Size = New System.Drawing.Size(91, 19)
        Me.MyLabel25.TabIndex = 55
        Me.MyLabel25.Text = "コ㇘㋸㏋翆右"
        '
        'MyLabel26
        '
        Me.MyLabel26.AutoSize = True
        Me.MyLabel26.BackColor = System.Drawing.Color.White
        Me.MyLabel26.FormatD = ""
        Me.MyLabel26.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel26.ForeColor = System.Drawing.Color.Black
        Me.MyLabel26.Location = New System.Drawing.Point(144, 256)
        Me.MyLabel26.Name = ""
        Me.MyLabel26.FormatN = ""
        Me.MyLabel26.Size = New System.Drawing.Size(151, 19)
        Me.MyLabel26.TabIndex = 58
        Me.MyLabel26.Text = ""
        '
        'lblSupportLimit
        '
        Me.lblSupportLimit.AutoSize = True
        Me.lblSupportLimit.BackColor = System.Drawing.Color.White
        Me.lblSupportLimit.FormatD = ""
        Me.lblSupportLimit.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSupportLimit.ForeColor = System.Drawing.Color.Black
        Me.lblSupportLimit.Location = New System.Drawing.Point(144, 312)
        Me.lblSupportLimit.Name = ""
        Me.lblSupportLimit.FormatN = ""
        Me.lblSupportLimit.Size = New System.Drawing.Size(261, 19)
        Me.lblSupportLimit.TabIndex = 57
        Me.lblSupportLimit.Text = ""
        '
        'MyLabel28
        '
        Me.MyLabel28.AutoSize = True
        Me.MyLabel28.BackColor = System.Drawing.Color.White
        Me.MyLabel28.FormatD = ""
        Me.MyLabel28.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel28.ForeColor = System.Drawing.Color.Black
        Me.MyLabel28.Location = New System.Drawing.Point(144, 224)
        Me.MyLabel28.Name = ""
        Me.MyLabel28.FormatN = ""
        Me.MyLabel28.Size = New System.Drawing.Size(83, 19)
        Me.MyLabel28.TabIndex = 56
        Me.MyLabel28.Text = "叶謜凁牥㐃"
        '
        'MyLabel7
        '
        Me.MyLabel7.BackColor = System.Drawing.Color.White
        Me.MyLabel7.FormatD = ""
        Me.MyLabel7.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel7.ForeColor = System.Drawing.Color.Black
        Me.MyLabel7.Location = New System.Drawing.Point(24, 216)
        Me.MyLabel7.Name = ""
        Me.MyLabel7.FormatN = ""
        Me.MyLabel7.Size = New System.Drawing.Size(113, 33)
        Me.MyLabel7.TabIndex = 59
        Me.MyLabel7.UseExBorder = True
        '
        'MyLabel29
        '
        Me.MyLabel29.BackColor = System.Drawing.Color.White
        Me.MyLabel29.FormatD = ""
        Me.MyLabel29.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel29.ForeColor = System.Drawing.Color.Black
        Me.MyLabel29.Location = New System.Drawing.Point(24, 248)
        Me.MyLabel29.Name = ""
        Me.MyLabel29.FormatN = ""
        Me.MyLabel29.Size = New System.Drawing.Size(113, 57)
        Me.MyLabel29.TabIndex = 60
        Me.MyLabel29.UseExBorder = True
        '
        'MyLabel30
        '
        Me.MyLabel30.BackColor = System.Drawing.Color.White
        Me.MyLabel30.FormatD = ""
        Me.MyLabel30.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel30.ForeColor = System.Drawing.Color.Black
        Me.MyLabel30.Location = New System.Drawing.Point(24, 304)
        Me.MyLabel30.Name = ""
        Me.MyLabel30.FormatN = ""
        Me.MyLabel30.Size = New System.Drawing.Size(113, 33)
        Me.MyLabel30.TabIndex = 61
        Me.MyLabel30.UseExBorder = True
        '
        'MyLabel31
        '
        Me.MyLabel31.BackColor = System.Drawing.Color.White
        Me.MyLabel31.FormatD = ""
        Me.MyLabel31.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel31.ForeColor = System.Drawing.Color.Black
        Me.MyLabel31.Location = New System.Drawing.Point(136, 304)
        Me.MyLabel31.Name = ""
        Me.MyLabel31.FormatN = ""
        Me.MyLabel31.Size = New System.Drawing.Size(304, 33)
        Me.MyLabel31.TabIndex = 65
        Me.MyLabel31.UseExBorder = True
        '
        'MyLabel32
        '
        Me.MyLabel32.BackColor = System.Drawing.Color.White
        Me.MyLabel32.FormatD = ""
        Me.MyLabel32.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel32.ForeColor = System.Drawing.Color.Black
        Me.MyLabel32.Location = New System.Drawing.Point(136, 248)
        Me.MyLabel32.Name = ""
        Me.MyLabel32.FormatN = ""
        Me.MyLabel32.Size = New System.Drawing.Size(304, 57)
        Me.MyLabel32.TabIndex = 64
        Me.MyLabel32.UseExBorder = True
        '
        'MyLabel33
        '
        Me.MyLabel33.BackColor = System.Drawing.Color.White
        Me.MyLabel33.FormatD = ""
        Me.MyLabel33.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel33.ForeColor = System.Drawing.Color.Black
        Me.MyLabel33.Location = New System.Drawing.Point(136, 216)
        Me.MyLabel33.Name = ""
        Me.MyLabel33.FormatN = ""
        Me.MyLabel33.Size = New System.Drawing.Size(304, 33)
        Me.MyLabel33.TabIndex = 63
        Me.MyLabel33.UseExBorder = True
        '
        'MyLabel34
        '
        Me.MyLabel34.BackColor = System.Drawing.Color.White
        Me.MyLabel34.FormatD = ""
        Me.MyLabel34.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel34.ForeColor = System.Drawing.Color.Black
        Me.MyLabel34.Location = New System.Drawing.Point(136, 112)
        Me.MyLabel34.Name = ""
        Me.MyLabel34.FormatN = ""
        Me.MyLabel34.Size = New System.Drawing.Size(304, 105)
        Me.MyLabel34.TabIndex = 62
        Me.MyLabel34.UseExBorder = True
        '
        'MyLabel35
        '
        Me.MyLabel35.BackColor = System.Drawing.Color.White
        Me.MyLabel35.FormatD = ""
        Me.MyLabel35.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel35.ForeColor = System.Drawing.Color.Black
        Me.MyLabel35.Location = New System.Drawing.Point(8, 8)
        Me.MyLabel35.Name = ""
        Me.MyLabel35.FormatN = ""
        Me.MyLabel35.Size = New System.Drawing.Size(448, 352)
        Me.MyLabel35.TabIndex = 66
        Me.MyLabel35.UseExBorder = True
        '
        'MyLabel36
        '
        Me.MyLabel36.AutoSize = True
        Me.MyLabel36.BackColor = System.Drawing.Color.White
        Me.MyLabel36.FormatD = ""
        Me.MyLabel36.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel36.ForeColor = System.Drawing.Color.Black
        Me.MyLabel36.Location = New System.Drawing.Point(568, 248)
        Me.MyLabel36.Name = ""
        Me.MyLabel36.FormatN = ""
        Me.MyLabel36.Size = New System.Drawing.Size(173, 19)
        Me.MyLabel36.TabIndex = 68
        Me.MyLabel36.Text = ""
        '
        'MyLabel37
        '
        Me.MyLabel37.AutoSize = True
        Me.MyLabel37.BackColor = System.Drawing.Color.White
        Me.MyLabel37.FormatD = ""
        Me.MyLabel37.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel37.ForeColor = System.Drawing.Color.Black
        Me.MyLabel37.Location = New System.Drawing.Point(568, 224)
        Me.MyLabel37.Name = ""
        Me.MyLabel37.FormatN = ""
        Me.MyLabel37.Size = New System.Drawing.Size(113, 19)
        Me.MyLabel37.TabIndex = 67
        Me.MyLabel37.Text = ""
        '
        'MyLabel38
        '
        Me.MyLabel38.AutoSize = True
        Me.MyLabel38.BackColor = System.Drawing.Color.White
        Me.MyLabel38.FormatD = ""
        Me.MyLabel38.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel38.ForeColor = System.Drawing.Color.Black
        Me.MyLabel38.Location = New System.Drawing.Point(568, 336)
        Me.MyLabel38.Name = ""
        Me.MyLabel38.FormatN = ""
        Me.MyLabel38.Size = New System.Drawing.Size(105, 19)
        Me.MyLabel38.TabIndex = 70
        Me.MyLabel38.Text = ""
        '
        'MyLabel39
        '
        Me.MyLabel39.AutoSize = True
        Me.MyLabel39.BackColor = System.Drawing.Color.White
        Me.MyLabel39.FormatD = ""
        Me.MyLabel39.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel39.ForeColor = System.Drawing.Color.Black
        Me.MyLabel39.Location = New System.Drawing.Point(568, 312)
        Me.MyLabel39.Name = ""
        Me.MyLabel39.FormatN = ""
        Me.MyLabel39.Size = New System.Drawing.Size(113, 19)
        Me.MyLabel39.TabIndex = 69
        Me.MyLabel39.Text = ""
        '
        'MyLabel40
        '
        Me.MyLabel40.AutoSize = True
        Me.MyLabel40.BackColor = System.Drawing.Color.White
        Me.MyLabel40.FormatD = ""
        Me.MyLabel40.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel40.ForeColor = System.Drawing.Color.Black
        Me.MyLabel40.Location = New System.Drawing.Point(576, 112)
        Me.MyLabel40.Name = ""
        Me.MyLabel40.FormatN = ""
        Me.MyLabel40.Size = New System.Drawing.Size(105, 19)
        Me.MyLabel40.TabIndex = 71
        Me.MyLabel40.Text = ""
        '
        'MyLabel41
        '
        Me.MyLabel41.AutoSize = True
        Me.MyLabel41.BackColor = System.Drawing.Color.White
        Me.MyLabel41.FormatD = ""
        Me.MyLabel41.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel41.ForeColor = System.Drawing.Color.Black
        Me.MyLabel41.Location = New System.Drawing.Point(144, 88)
        Me.MyLabel41.Name = ""
        Me.MyLabel41.FormatN = ""
        Me.MyLabel41.Size = New System.Drawing.Size(183, 19)
        Me.MyLabel41.TabIndex = 57
        Me.MyLabel41.Text = ""
        '
        'MyLabel42
        '
        Me.MyLabel42.BackColor = System.Drawing.Color.White
        Me.MyLabel42.FormatD = ""
        Me.MyLabel42.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel42.ForeColor = System.Drawing.Color.Black
        Me.MyLabel42.Location = New System.Drawing.Point(24, 80)
        Me.MyLabel42.Name = ""
        Me.MyLabel42.FormatN = ""
        Me.MyLabel42.Size = New System.Drawing.Size(113, 33)
        Me.MyLabel42.TabIndex = 61
        Me.MyLabel42.UseExBorder = True
        '
        'MyLabel43
        '
        Me.MyLabel43.BackColor = System.Drawing.Color.White
        Me.MyLabel43.FormatD = ""
        Me.MyLabel43.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel43.ForeColor = System.Drawing.Color.Black
        Me.MyLabel43.Location = New System.Drawing.Point(136, 80)
        Me.MyLabel43.Name = ""
        Me.MyLabel43.FormatN = ""
        Me.MyLabel43.Size = New System.Drawing.Size(304, 33)
        Me.MyLabel43.TabIndex = 65
        Me.MyLabel43.UseExBorder = True
        '
        'MyLabel44
        '
        Me.MyLabel44.AutoSize = True
        Me.MyLabel44.BackColor = System.Drawing.Color.White
        Me.MyLabel44.FormatD = ""
        Me.MyLabel44.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel44.ForeColor = System.Drawing.Color.Navy
        Me.MyLabel44.Location = New System.Drawing.Point(32, 88)
        Me.MyLabel44.Name = ""
        Me.MyLabel44.FormatN = ""
        Me.MyLabel44.Size = New System.Drawing.Size(91, 19)
        Me.MyLabel44.TabIndex = 48
        Me.MyLabel44.Text = "コ㇘㋸㏋捣䯷"
        '
        'AboutForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(914, 424)
        Me.Controls.Add(Me.MyLabel40)
        Me.Controls.Add(Me.MyLabel38)
        Me.Controls.Add(Me.MyLabel39)
        Me.Controls.Add(Me.MyLabel36)
        Me.Controls.Add(Me.MyLabel37)
        Me.Controls.Add(Me.MyLabel26)
        Me.Controls.Add(Me.lblSupportLimit)
        Me.Controls.Add(Me.MyLabel28)
        Me.Controls.Add(Me.MyLabel25)
        Me.Controls.Add(Me.MyLabel24)
        Me.Controls.Add(Me.MyLabel23)
        Me.Controls.Add(Me.MyLabel21)
        Me.Controls.Add(Me.MyLabel22)
        Me.Controls.Add(Me.MyLabel19)
        Me.Controls.Add(Me.MyLabel18)
        Me.Controls.Add(Me.MyLabel12)
        Me.Controls.Add(Me.MyLabel13)
        Me.Controls.Add(Me.MyLabel14)
        Me.Controls.Add(Me.MyLabel15)
        Me.Controls.Add(Me.MyLabel16)
        Me.Controls.Add(Me.MyLabel17)
        Me.Controls.Add(Me.MyLabel6)
        Me.Controls.Add(Me.MyLabel8)
        Me.Controls.Add(Me.MyLabel9)
        Me.Controls.Add(Me.MyLabel10)
        Me.Controls.Add(Me.MyLabel11)
        Me.Controls.Add(Me.MyLabel3)
        Me.Controls.Add(Me.MyLabel2)
        Me.Controls.Add(Me.MyLabel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblURL)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.MyLabel5)
        Me.Controls.Add(Me.MyLabel30)
        Me.Controls.Add(Me.MyLabel29)
        Me.Controls.Add(Me.MyLabel7)
        Me.Controls.Add(Me.MyLabel20)
        Me.Controls.Add(Me.MyLabel31)
        Me.Controls.Add(Me.MyLabel32)
        Me.Controls.Add(Me.MyLabel33)
        Me.Controls.Add(Me.MyLabel34)
        Me.Controls.Add(Me.MyLabel41)
        Me.Controls.Add(Me.MyLabel43)
        Me.Controls.Add(Me.MyLabel44)
        Me.Controls.Add(Me.MyLabel42)
        Me.Controls.Add(Me.MyLabel35)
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
