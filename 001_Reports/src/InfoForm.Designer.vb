Partial Class InfoForm
    Inherits System.Windows.Forms.Form

    'Form は dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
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

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(InfoForm))
        Me.btnCancel = New UserControl.myButton
        Me.MyLabel1 = New UserControl.myLabel
        Me.MyLabel2 = New UserControl.myLabel
        Me.MyLabel3 = New UserControl.myLabel
        Me.MyLabel5 = New UserControl.myLabel
        Me.MyLabel9 = New UserControl.myLabel
        Me.MyLabel10 = New UserControl.myLabel
        Me.MyLabel13 = New UserControl.myLabel
        Me.MyLabel4 = New UserControl.myLabel
        Me.MyLabel12 = New UserControl.myLabel
        Me.MyLabel16 = New UserControl.myLabel
        Me.MyLabel18 = New UserControl.myLabel
        Me.MyLabel21 = New UserControl.myLabel
        Me.MyLabel22 = New UserControl.myLabel
        Me.MyLabel23 = New UserControl.myLabel
        Me.MyLabel24 = New UserControl.myLabel
        Me.MyLabel25 = New UserControl.myLabel
        Me.MyLabel26 = New UserControl.myLabel
        Me.MyLabel27 = New UserControl.myLabel
        Me.MyLabel28 = New UserControl.myLabel
        Me.MyLabel29 = New UserControl.myLabel
        Me.MyLabel30 = New UserControl.myLabel
        Me.MyLabel31 = New UserControl.myLabel
        Me.MyLabel32 = New UserControl.myLabel
        Me.MyLabel33 = New UserControl.myLabel
        Me.MyLabel34 = New UserControl.myLabel
        Me.MyLabel35 = New UserControl.myLabel
        Me.MyLabel36 = New UserControl.myLabel
        Me.MyLabel37 = New UserControl.myLabel
        Me.MyLabel40 = New UserControl.myLabel
        Me.Label5 = New UserControl.myLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.MyLabel38 = New UserControl.myLabel
        Me.MyLabel39 = New UserControl.myLabel
        Me.MyLabel41 = New UserControl.myLabel
        Me.MyLabel42 = New UserControl.myLabel
        Me.MyLabel43 = New UserControl.myLabel
        Me.MyLabel44 = New UserControl.myLabel
        Me.MyLabel45 = New UserControl.myLabel
        Me.MyLabel46 = New UserControl.myLabel
        Me.MyLabel47 = New UserControl.myLabel
        Me.MyLabel17 = New UserControl.myLabel
        Me.MyLabel19 = New UserControl.myLabel
        Me.MyLabel20 = New UserControl.myLabel
        Me.MyLabel48 = New UserControl.myLabel
        Me.MyLabel49 = New UserControl.myLabel
        Me.MyLabel50 = New UserControl.myLabel
        Me.MyLabel51 = New UserControl.myLabel
        Me.MyLabel52 = New UserControl.myLabel
        Me.MyLabel53 = New UserControl.myLabel
        Me.MyLabel54 = New UserControl.myLabel
        Me.MyLabel55 = New UserControl.myLabel
        Me.MyLabel56 = New UserControl.myLabel
        Me.MyLabel57 = New UserControl.myLabel
        Me.MyLabel58 = New UserControl.myLabel
        Me.MyLabel59 = New UserControl.myLabel
        Me.MyLabel60 = New UserControl.myLabel
        Me.MyLabel61 = New UserControl.myLabel
        Me.MyLabel62 = New UserControl.myLabel
        Me.MyLabel63 = New UserControl.myLabel
        Me.MyLabel64 = New UserControl.myLabel
        Me.MyLabel65 = New UserControl.myLabel
        Me.MyLabel66 = New UserControl.myLabel
        Me.MyLabel67 = New UserControl.myLabel
        Me.MyLabel68 = New UserControl.myLabel
        Me.MyLabel6 = New UserControl.myLabel
        Me.MyLabel7 = New UserControl.myLabel
        Me.MyLabel8 = New UserControl.myLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.CatchEnter = False
        Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.DoEvents基準
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(420, 555)
        Me.btnCancel.Name = ""
        Me.btnCancel.Size = New System.Drawing.Size(125, 35)
        Me.btnCancel.TabIndex = 66
        Me.btnCancel.Text = ""
        '
        'MyLabel1
        '
        Me.MyLabel1.BackColor = System.Drawing.Color.Red
        Me.MyLabel1.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel1.ForeColor = System.Drawing.Color.White
        Me.MyLabel1.FormatD = ""
        Me.MyLabel1.FormatN = ""
        Me.MyLabel1.Location = New System.Drawing.Point(130, 190)
        Me.MyLabel1.Margins = New UserControl.myLabel.clsMargins(0, 0, 5, 0)
        Me.MyLabel1.Name = ""
        Me.MyLabel1.Size = New System.Drawing.Size(193, 25)
        Me.MyLabel1.TabIndex = 2
        Me.MyLabel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyLabel1.TextInit = ""
        '
        'MyLabel2
        '
        Me.MyLabel2.BackColor = System.Drawing.Color.White
        Me.MyLabel2.ExBorderColor = System.Drawing.Color.Red
        Me.MyLabel2.ExBorderWidth = 2
        Me.MyLabel2.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel2.ForeColor = System.Drawing.Color.White
        Me.MyLabel2.FormatD = ""
        Me.MyLabel2.FormatN = ""
        Me.MyLabel2.Location = New System.Drawing.Point(130, 205)
        Me.MyLabel2.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel2.Name = ""
        Me.MyLabel2.Size = New System.Drawing.Size(193, 113)
        Me.MyLabel2.TabIndex = 3
        Me.MyLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel2.TextInit = ""
        Me.MyLabel2.UseExBorder = True
        '
        'MyLabel3
        '
        Me.MyLabel3.BackColor = System.Drawing.Color.White
        Me.MyLabel3.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel3.ForeColor = System.Drawing.Color.Red
        Me.MyLabel3.FormatD = ""
        Me.MyLabel3.FormatN = ""
        Me.MyLabel3.Location = New System.Drawing.Point(535, 270)
        Me.MyLabel3.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel3.Name = ""
        Me.MyLabel3.Size = New System.Drawing.Size(80, 20)
        Me.MyLabel3.TabIndex = 24
        Me.MyLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.MyLabel3.TextInit = "〈價鏓㌌"
        '
        'MyLabel5
        '
        Me.MyLabel5.BackColor = System.Drawing.Color.White
        Me.MyLabel5.ExBorderColor = System.Drawing.Color.Red
        Me.MyLabel5.ExBorderWidth = 2
        Me.MyLabel5.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel5.ForeColor = System.Drawing.Color.White
        Me.MyLabel5.FormatD = ""
        Me.MyLabel5.FormatN = ""
        Me.MyLabel5.Location = New System.Drawing.Point(525, 210)
        Me.MyLabel5.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel5.Name = ""
        Me.MyLabel5.Size = New System.Drawing.Size(193, 213)
        Me.MyLabel5.TabIndex = 19
        Me.MyLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel5.TextInit = ""
        Me.MyLabel5.UseExBorder = True
        '
        'MyLabel9
        '
        Me.MyLabel9.BackColor = System.Drawing.Color.White
        Me.MyLabel9.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel9.ForeColor = System.Drawing.Color.Black
        Me.MyLabel9.FormatD = ""
        Me.MyLabel9.FormatN = ""
        Me.MyLabel9.Location = New System.Drawing.Point(535, 225)
        Me.MyLabel9.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel9.Name = ""
        Me.MyLabel9.Size = New System.Drawing.Size(175, 25)
        Me.MyLabel9.TabIndex = 20
        Me.MyLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel9.TextInit = "〖唁叾縎娱㔐"
        '
        'MyLabel10
        '
        Me.MyLabel10.BackColor = System.Drawing.Color.White
        Me.MyLabel10.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel10.ForeColor = System.Drawing.Color.Black
        Me.MyLabel10.FormatD = ""
        Me.MyLabel10.FormatN = ""
        Me.MyLabel10.Location = New System.Drawing.Point(615, 250)
        Me.MyLabel10.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel10.Name = ""
        Me.MyLabel10.Size = New System.Drawing.Size(95, 20)
        Me.MyLabel10.TabIndex = 21
        Me.MyLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel10.TextInit = "の伏蠛竓狯"
        '
        'MyLabel13
        '
        Me.MyLabel13.BackColor = System.Drawing.Color.White
        Me.MyLabel13.ExBorderColor = System.Drawing.Color.Blue
        Me.MyLabel13.ExBorderWidth = 2
        Me.MyLabel13.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel13.ForeColor = System.Drawing.Color.White
        Me.MyLabel13.FormatD = ""
        Me.MyLabel13.FormatN = ""
        Me.MyLabel13.Location = New System.Drawing.Point(325, 205)
        Me.MyLabel13.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel13.Name = ""
        Me.MyLabel13.Size = New System.Drawing.Size(193, 113)
        Me.MyLabel13.TabIndex = 11
        Me.MyLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel13.TextInit = ""
        Me.MyLabel13.UseExBorder = True
        '
        'MyLabel4
        '
        Me.MyLabel4.BackColor = System.Drawing.Color.Blue
        Me.MyLabel4.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel4.ForeColor = System.Drawing.Color.White
        Me.MyLabel4.FormatD = ""
        Me.MyLabel4.FormatN = ""
        Me.MyLabel4.Location = New System.Drawing.Point(325, 190)
        Me.MyLabel4.Margins = New UserControl.myLabel.clsMargins(0, 0, 5, 0)
        Me.MyLabel4.Name = ""
        Me.MyLabel4.Size = New System.Drawing.Size(193, 25)
        Me.MyLabel4.TabIndex = 10
        Me.MyLabel4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyLabel4.TextInit = ""
        '
        'MyLabel12
        '
        Me.MyLabel12.BackColor = System.Drawing.Color.Red
        Me.MyLabel12.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel12.ForeColor = System.Drawing.Color.White
        Me.MyLabel12.FormatD = ""
        Me.MyLabel12.FormatN = ""
        Me.MyLabel12.Location = New System.Drawing.Point(525, 190)
        Me.MyLabel12.Margins = New UserControl.myLabel.clsMargins(0, 0, 5, 0)
        Me.MyLabel12.Name = ""
        Me.MyLabel12.Size = New System.Drawing.Size(193, 25)
        Me.MyLabel12.TabIndex = 18
        Me.MyLabel12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyLabel12.TextInit = ""
        '
        'MyLabel16
        '
        Me.MyLabel16.BackColor = System.Drawing.Color.Blue
        Me.MyLabel16.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel16.ForeColor = System.Drawing.Color.White
        Me.MyLabel16.FormatD = ""
        Me.MyLabel16.FormatN = ""
        Me.MyLabel16.Location = New System.Drawing.Point(720, 190)
        Me.MyLabel16.Margins = New UserControl.myLabel.clsMargins(0, 0, 5, 0)
        Me.MyLabel16.Name = ""
        Me.MyLabel16.Size = New System.Drawing.Size(193, 25)
        Me.MyLabel16.TabIndex = 35
        Me.MyLabel16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyLabel16.TextInit = ""
        '
        'MyLabel18
        '
        Me.MyLabel18.BackColor = System.Drawing.Color.White
        Me.MyLabel18.ExBorderColor = System.Drawing.Color.Blue
        Me.MyLabel18.ExBorderWidth = 2
        Me.MyLabel18.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel18.ForeColor = System.Drawing.Color.White
        Me.MyLabel18.FormatD = ""
        Me.MyLabel18.FormatN = ""
        Me.MyLabel18.Location = New System.Drawing.Point(720, 210)
        Me.MyLabel18.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel18.Name = ""
        Me.MyLabel18.Size = New System.Drawing.Size(193, 213)
        Me.MyLabel18.TabIndex = 36
        Me.MyLabel18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel18.TextInit = ""
        Me.MyLabel18.UseExBorder = True
        '
        'MyLabel21
        '
        Me.MyLabel21.BackColor = System.Drawing.Color.Green
        Me.MyLabel21.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel21.ForeColor = System.Drawing.Color.White
        Me.MyLabel21.FormatD = ""
        Me.MyLabel21.FormatN = ""
        Me.MyLabel21.Location = New System.Drawing.Point(525, 425)
        Me.MyLabel21.Margins = New UserControl.myLabel.clsMargins(0, 0, 5, 0)
        Me.MyLabel21.Name = ""
        Me.MyLabel21.Size = New System.Drawing.Size(388, 25)
        Me.MyLabel21.TabIndex = 49
        Me.MyLabel21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyLabel21.TextInit = ""
        '
        'MyLabel22
        '
        Me.MyLabel22.BackColor = System.Drawing.Color.White
        Me.MyLabel22.ExBorderColor = System.Drawing.Color.Green
        Me.MyLabel22.ExBorderWidth = 2
        Me.MyLabel22.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel22.ForeColor = System.Drawing.Color.White
        Me.MyLabel22.FormatD = ""
        Me.MyLabel22.FormatN = ""
        Me.MyLabel22.Location = New System.Drawing.Point(525, 445)
        Me.MyLabel22.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel22.Name = ""
        Me.MyLabel22.Size = New System.Drawing.Size(388, 88)
        Me.MyLabel22.TabIndex = 50
        Me.MyLabel22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel22.TextInit = ""
        Me.MyLabel22.UseExBorder = True
        '
        'MyLabel23
        '
        Me.MyLabel23.BackColor = System.Drawing.Color.White
        Me.MyLabel23.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel23.ForeColor = System.Drawing.Color.Black
        Me.MyLabel23.FormatD = ""
        Me.MyLabel23.FormatN = ""
        Me.MyLabel23.Location = New System.Drawing.Point(530, 455)
        Me.MyLabel23.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel23.Name = ""
        Me.MyLabel23.Size = New System.Drawing.Size(60, 25)
        Me.MyLabel23.TabIndex = 51
        Me.MyLabel23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel23.TextInit = "廸獨"
        '
        'MyLabel24
        '
        Me.MyLabel24.BackColor = System.Drawing.Color.White
        Me.MyLabel24.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel24.ForeColor = System.Drawing.Color.Black
        Me.MyLabel24.FormatD = ""
        Me.MyLabel24.FormatN = ""
        Me.MyLabel24.Location = New System.Drawing.Point(530, 480)
        Me.MyLabel24.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel24.Name = ""
        Me.MyLabel24.Size = New System.Drawing.Size(60, 25)
        Me.MyLabel24.TabIndex = 56
        Me.MyLabel24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel24.TextInit = "辱歝卶"
        '
        'MyLabel25
        '
        Me.MyLabel25.BackColor = System.Drawing.Color.White
        Me.MyLabel25.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel25.ForeColor = System.Drawing.Color.Black
        Me.MyLabel25.FormatD = ""
        Me.MyLabel25.FormatN = ""
        Me.MyLabel25.Location = New System.Drawing.Point(530, 505)
        Me.MyLabel25.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel25.Name = ""
        Me.MyLabel25.Size = New System.Drawing.Size(60, 25)
        Me.MyLabel25.TabIndex = 61
        Me.MyLabel25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel25.TextInit = "枟欻灚"
        '
        'MyLabel26
        '
        Me.MyLabel26.BackColor = System.Drawing.Color.White
        Me.MyLabel26.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel26.ForeColor = System.Drawing.Color.Black
        Me.MyLabel26.FormatD = ""
        Me.MyLabel26.FormatN = ""
        Me.MyLabel26.Location = New System.Drawing.Point(585, 455)
        Me.MyLabel26.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel26.Name = ""
        Me.MyLabel26.Size = New System.Drawing.Size(35, 25)
        Me.MyLabel26.TabIndex = 52
        Me.MyLabel26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel26.TextInit = "ヸㇹ㋺"
        '
        'MyLabel27
        '
        Me.MyLabel27.BackColor = System.Drawing.Color.White
        Me.MyLabel27.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel27.ForeColor = System.Drawing.Color.Black
        Me.MyLabel27.FormatD = ""
        Me.MyLabel27.FormatN = ""
        Me.MyLabel27.Location = New System.Drawing.Point(585, 480)
        Me.MyLabel27.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel27.Name = ""
        Me.MyLabel27.Size = New System.Drawing.Size(35, 25)
        Me.MyLabel27.TabIndex = 57
        Me.MyLabel27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel27.TextInit = "ヸㇹ㋺"
        '
        'MyLabel28
        '
        Me.MyLabel28.BackColor = System.Drawing.Color.White
        Me.MyLabel28.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel28.ForeColor = System.Drawing.Color.Black
        Me.MyLabel28.FormatD = ""
        Me.MyLabel28.FormatN = ""
        Me.MyLabel28.Location = New System.Drawing.Point(585, 505)
        Me.MyLabel28.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel28.Name = ""
        Me.MyLabel28.Size = New System.Drawing.Size(35, 25)
        Me.MyLabel28.TabIndex = 62
        Me.MyLabel28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel28.TextInit = "ヸㇹ㋺"
        '
        'MyLabel29
        '
        Me.MyLabel29.BackColor = System.Drawing.Color.White
        Me.MyLabel29.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel29.ForeColor = System.Drawing.Color.Black
        Me.MyLabel29.FormatD = ""
        Me.MyLabel29.FormatN = ""
        Me.MyLabel29.Location = New System.Drawing.Point(620, 455)
        Me.MyLabel29.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel29.Name = ""
        Me.MyLabel29.Size = New System.Drawing.Size(55, 25)
        Me.MyLabel29.TabIndex = 53
        Me.MyLabel29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel29.TextInit = "秒矬㉮"
        '
        'MyLabel30
        '
        Me.MyLabel30.BackColor = System.Drawing.Color.White
        Me.MyLabel30.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel30.ForeColor = System.Drawing.Color.Black
        Me.MyLabel30.FormatD = ""
        Me.MyLabel30.FormatN = ""
        Me.MyLabel30.Location = New System.Drawing.Point(620, 480)
        Me.MyLabel30.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel30.Name = ""
        Me.MyLabel30.Size = New System.Drawing.Size(55, 25)
        Me.MyLabel30.TabIndex = 58
        Me.MyLabel30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel30.TextInit = "秒矬㉮"
        '
        'MyLabel31
        '
        Me.MyLabel31.BackColor = System.Drawing.Color.White
        Me.MyLabel31.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel31.ForeColor = System.Drawing.Color.Black
        Me.MyLabel31.FormatD = ""
        Me.MyLabel31.FormatN = ""
        Me.MyLabel31.Location = New System.Drawing.Point(620, 505)
        Me.MyLabel31.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel31.Name = ""
        Me.MyLabel31.Size = New System.Drawing.Size(55, 25)
        Me.MyLabel31.TabIndex = 63
        Me.MyLabel31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel31.TextInit = "秒矬㉮"
        '
        'MyLabel32
        '
        Me.MyLabel32.BackColor = System.Drawing.Color.White
        Me.MyLabel32.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel32.ForeColor = System.Drawing.Color.Black
        Me.MyLabel32.FormatD = ""
        Me.MyLabel32.FormatN = ""
        Me.MyLabel32.Location = New System.Drawing.Point(675, 455)
        Me.MyLabel32.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel32.Name = ""
        Me.MyLabel32.Size = New System.Drawing.Size(175, 25)
        Me.MyLabel32.TabIndex = 54
        Me.MyLabel32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel32.TextInit = ""
        '
        'MyLabel33
        '
        Me.MyLabel33.BackColor = System.Drawing.Color.White
        Me.MyLabel33.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel33.ForeColor = System.Drawing.Color.Black
        Me.MyLabel33.FormatD = ""
        Me.MyLabel33.FormatN = ""
        Me.MyLabel33.Location = New System.Drawing.Point(675, 480)
        Me.MyLabel33.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel33.Name = ""
        Me.MyLabel33.Size = New System.Drawing.Size(150, 25)
        Me.MyLabel33.TabIndex = 59
        Me.MyLabel33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel33.TextInit = ""
        '
        'MyLabel34
        '
        Me.MyLabel34.BackColor = System.Drawing.Color.White
        Me.MyLabel34.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel34.ForeColor = System.Drawing.Color.Black
        Me.MyLabel34.FormatD = ""
        Me.MyLabel34.FormatN = ""
        Me.MyLabel34.Location = New System.Drawing.Point(675, 505)
        Me.MyLabel34.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel34.Name = ""
        Me.MyLabel34.Size = New System.Drawing.Size(175, 25)
        Me.MyLabel34.TabIndex = 64
        Me.MyLabel34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel34.TextInit = ""
        '
        'MyLabel35
        '
        Me.MyLabel35.BackColor = System.Drawing.Color.White
        Me.MyLabel35.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel35.ForeColor = System.Drawing.Color.Black
        Me.MyLabel35.FormatD = ""
        Me.MyLabel35.FormatN = ""
        Me.MyLabel35.Location = New System.Drawing.Point(850, 455)
        Me.MyLabel35.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel35.Name = ""
        Me.MyLabel35.Size = New System.Drawing.Size(55, 25)
        Me.MyLabel35.TabIndex = 55
        Me.MyLabel35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel35.TextInit = "ゑ乽眩"
        '
        'MyLabel36
        '
        Me.MyLabel36.BackColor = System.Drawing.Color.White
        Me.MyLabel36.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel36.ForeColor = System.Drawing.Color.Black
        Me.MyLabel36.FormatD = ""
        Me.MyLabel36.FormatN = ""
        Me.MyLabel36.Location = New System.Drawing.Point(825, 480)
        Me.MyLabel36.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel36.Name = ""
        Me.MyLabel36.Size = New System.Drawing.Size(55, 25)
        Me.MyLabel36.TabIndex = 60
        Me.MyLabel36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel36.TextInit = "ゑ乽眩"
        '
        'MyLabel37
        '
        Me.MyLabel37.BackColor = System.Drawing.Color.White
        Me.MyLabel37.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel37.ForeColor = System.Drawing.Color.Black
        Me.MyLabel37.FormatD = ""
        Me.MyLabel37.FormatN = ""
        Me.MyLabel37.Location = New System.Drawing.Point(850, 505)
        Me.MyLabel37.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel37.Name = ""
        Me.MyLabel37.Size = New System.Drawing.Size(55, 25)
        Me.MyLabel37.TabIndex = 65
        Me.MyLabel37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel37.TextInit = "ゑ乽眩"
        '
        'MyLabel40
        '
        Me.MyLabel40.AutoSize = True
        Me.MyLabel40.BackColor = System.Drawing.Color.White
        Me.MyLabel40.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel40.ForeColor = System.Drawing.Color.Black
        Me.MyLabel40.FormatD = ""
        Me.MyLabel40.FormatN = ""
        Me.MyLabel40.Location = New System.Drawing.Point(5, 10)
        Me.MyLabel40.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel40.Name = ""
        Me.MyLabel40.Size = New System.Drawing.Size(88, 19)
        Me.MyLabel40.TabIndex = 1
        Me.MyLabel40.TextInit = "匿匂倦闄踉"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.FormatD = ""
        Me.Label5.FormatN = ""
        Me.Label5.Location = New System.Drawing.Point(555, 565)
        Me.Label5.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label5.Name = ""
        Me.Label5.Size = New System.Drawing.Size(330, 19)
        Me.Label5.TabIndex = 67
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.TextInit = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 15)
        Me.PictureBox1.Name = ""
        Me.PictureBox1.Size = New System.Drawing.Size(936, 488)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 30
        Me.PictureBox1.TabStop = False
        '
        'MyLabel38
        '
        Me.MyLabel38.BackColor = System.Drawing.Color.White
        Me.MyLabel38.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel38.ForeColor = System.Drawing.Color.Black
        Me.MyLabel38.FormatD = ""
        Me.MyLabel38.FormatN = ""
        Me.MyLabel38.Location = New System.Drawing.Point(535, 290)
        Me.MyLabel38.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel38.Name = ""
        Me.MyLabel38.Size = New System.Drawing.Size(175, 25)
        Me.MyLabel38.TabIndex = 25
        Me.MyLabel38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel38.TextInit = "ゑ偧傚"
        '
        'MyLabel39
        '
        Me.MyLabel39.BackColor = System.Drawing.Color.White
        Me.MyLabel39.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel39.ForeColor = System.Drawing.Color.Black
        Me.MyLabel39.FormatD = ""
        Me.MyLabel39.FormatN = ""
        Me.MyLabel39.Location = New System.Drawing.Point(615, 270)
        Me.MyLabel39.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel39.Name = ""
        Me.MyLabel39.Size = New System.Drawing.Size(95, 20)
        Me.MyLabel39.TabIndex = 23
        Me.MyLabel39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel39.TextInit = "と郓驌"
        '
        'MyLabel41
        '
        Me.MyLabel41.BackColor = System.Drawing.Color.White
        Me.MyLabel41.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel41.ForeColor = System.Drawing.Color.Black
        Me.MyLabel41.FormatD = ""
        Me.MyLabel41.FormatN = ""
        Me.MyLabel41.Location = New System.Drawing.Point(535, 250)
        Me.MyLabel41.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel41.Name = ""
        Me.MyLabel41.Size = New System.Drawing.Size(80, 20)
        Me.MyLabel41.TabIndex = 22
        Me.MyLabel41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.MyLabel41.TextInit = "〉磕瓭圏㐌"
        '
        'MyLabel42
        '
        Me.MyLabel42.BackColor = System.Drawing.Color.White
        Me.MyLabel42.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel42.ForeColor = System.Drawing.Color.Black
        Me.MyLabel42.FormatD = ""
        Me.MyLabel42.FormatN = ""
        Me.MyLabel42.Location = New System.Drawing.Point(535, 370)
        Me.MyLabel42.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel42.Name = ""
        Me.MyLabel42.Size = New System.Drawing.Size(90, 20)
        Me.MyLabel42.TabIndex = 30
        Me.MyLabel42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.MyLabel42.TextInit = "〈郒驏㌌"
        '
        'MyLabel43
        '
        Me.MyLabel43.BackColor = System.Drawing.Color.White
        Me.MyLabel43.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel43.ForeColor = System.Drawing.Color.Black
        Me.MyLabel43.FormatD = ""
        Me.MyLabel43.FormatN = ""
        Me.MyLabel43.Location = New System.Drawing.Point(535, 325)
        Me.MyLabel43.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel43.Name = ""
        Me.MyLabel43.Size = New System.Drawing.Size(175, 25)
        Me.MyLabel43.TabIndex = 26
        Me.MyLabel43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel43.TextInit = "〖截擻䰞絪㔐"
        '
        'MyLabel44
        '
        Me.MyLabel44.BackColor = System.Drawing.Color.White
        Me.MyLabel44.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel44.ForeColor = System.Drawing.Color.Black
        Me.MyLabel44.FormatD = ""
        Me.MyLabel44.FormatN = ""
        Me.MyLabel44.Location = New System.Drawing.Point(625, 350)
        Me.MyLabel44.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel44.Name = ""
        Me.MyLabel44.Size = New System.Drawing.Size(85, 20)
        Me.MyLabel44.TabIndex = 27
        Me.MyLabel44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel44.TextInit = "の伏蠛竓狯"
        '
        'MyLabel45
        '
        Me.MyLabel45.BackColor = System.Drawing.Color.White
        Me.MyLabel45.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel45.ForeColor = System.Drawing.Color.Red
        Me.MyLabel45.FormatD = ""
        Me.MyLabel45.FormatN = ""
        Me.MyLabel45.Location = New System.Drawing.Point(535, 350)
        Me.MyLabel45.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel45.Name = ""
        Me.MyLabel45.Size = New System.Drawing.Size(90, 20)
        Me.MyLabel45.TabIndex = 28
        Me.MyLabel45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.MyLabel45.TextInit = "《儚枽竒独㔌"
        '
        'MyLabel46
        '
        Me.MyLabel46.BackColor = System.Drawing.Color.White
        Me.MyLabel46.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel46.ForeColor = System.Drawing.Color.Black
        Me.MyLabel46.FormatD = ""
        Me.MyLabel46.FormatN = ""
        Me.MyLabel46.Location = New System.Drawing.Point(535, 390)
        Me.MyLabel46.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel46.Name = ""
        Me.MyLabel46.Size = New System.Drawing.Size(175, 25)
        Me.MyLabel46.TabIndex = 31
        Me.MyLabel46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel46.TextInit = "ゑ偧傚"
        '
        'MyLabel47
        '
        Me.MyLabel47.BackColor = System.Drawing.Color.White
        Me.MyLabel47.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel47.ForeColor = System.Drawing.Color.Black
        Me.MyLabel47.FormatD = ""
        Me.MyLabel47.FormatN = ""
        Me.MyLabel47.Location = New System.Drawing.Point(625, 370)
        Me.MyLabel47.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel47.Name = ""
        Me.MyLabel47.Size = New System.Drawing.Size(85, 20)
        Me.MyLabel47.TabIndex = 29
        Me.MyLabel47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel47.TextInit = "と郓驌"
        '
        'MyLabel17
        '
        Me.MyLabel17.BackColor = System.Drawing.Color.White
        Me.MyLabel17.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel17.ForeColor = System.Drawing.Color.Black
        Me.MyLabel17.FormatD = ""
        Me.MyLabel17.FormatN = ""
        Me.MyLabel17.Location = New System.Drawing.Point(730, 290)
        Me.MyLabel17.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel17.Name = ""
        Me.MyLabel17.Size = New System.Drawing.Size(175, 25)
        Me.MyLabel17.TabIndex = 42
        Me.MyLabel17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel17.TextInit = "ゑ偧傚"
        '
        'MyLabel19
        '
        Me.MyLabel19.BackColor = System.Drawing.Color.White
        Me.MyLabel19.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel19.ForeColor = System.Drawing.Color.Black
        Me.MyLabel19.FormatD = ""
        Me.MyLabel19.FormatN = ""
        Me.MyLabel19.Location = New System.Drawing.Point(810, 270)
        Me.MyLabel19.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel19.Name = ""
        Me.MyLabel19.Size = New System.Drawing.Size(95, 20)
        Me.MyLabel19.TabIndex = 40
        Me.MyLabel19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel19.TextInit = "と郓驌"
        '
        'MyLabel20
        '
        Me.MyLabel20.BackColor = System.Drawing.Color.White
        Me.MyLabel20.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel20.ForeColor = System.Drawing.Color.Black
        Me.MyLabel20.FormatD = ""
        Me.MyLabel20.FormatN = ""
        Me.MyLabel20.Location = New System.Drawing.Point(730, 250)
        Me.MyLabel20.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel20.Name = ""
        Me.MyLabel20.Size = New System.Drawing.Size(80, 20)
        Me.MyLabel20.TabIndex = 39
        Me.MyLabel20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.MyLabel20.TextInit = "〉磕瓭圏㐌"
        '
        'MyLabel48
        '
        Me.MyLabel48.BackColor = System.Drawing.Color.White
        Me.MyLabel48.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel48.ForeColor = System.Drawing.Color.Blue
        Me.MyLabel48.FormatD = ""
        Me.MyLabel48.FormatN = ""
        Me.MyLabel48.Location = New System.Drawing.Point(730, 270)
        Me.MyLabel48.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel48.Name = ""
        Me.MyLabel48.Size = New System.Drawing.Size(80, 20)
        Me.MyLabel48.TabIndex = 41
        Me.MyLabel48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.MyLabel48.TextInit = "〈偦鏓㌌"
        '
        'MyLabel49
        '
        Me.MyLabel49.BackColor = System.Drawing.Color.White
        Me.MyLabel49.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel49.ForeColor = System.Drawing.Color.Black
        Me.MyLabel49.FormatD = ""
        Me.MyLabel49.FormatN = ""
        Me.MyLabel49.Location = New System.Drawing.Point(730, 225)
        Me.MyLabel49.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel49.Name = ""
        Me.MyLabel49.Size = New System.Drawing.Size(175, 25)
        Me.MyLabel49.TabIndex = 37
        Me.MyLabel49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel49.TextInit = "〖唁叾縎娱㔐"
        '
        'MyLabel50
        '
        Me.MyLabel50.BackColor = System.Drawing.Color.White
        Me.MyLabel50.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel50.ForeColor = System.Drawing.Color.Black
        Me.MyLabel50.FormatD = ""
        Me.MyLabel50.FormatN = ""
        Me.MyLabel50.Location = New System.Drawing.Point(810, 250)
        Me.MyLabel50.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel50.Name = ""
        Me.MyLabel50.Size = New System.Drawing.Size(95, 20)
        Me.MyLabel50.TabIndex = 38
        Me.MyLabel50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel50.TextInit = "の伏蠛竓狯"
        '
        'MyLabel51
        '
        Me.MyLabel51.BackColor = System.Drawing.Color.White
        Me.MyLabel51.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel51.ForeColor = System.Drawing.Color.Black
        Me.MyLabel51.FormatD = ""
        Me.MyLabel51.FormatN = ""
        Me.MyLabel51.Location = New System.Drawing.Point(820, 370)
        Me.MyLabel51.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel51.Name = ""
        Me.MyLabel51.Size = New System.Drawing.Size(85, 20)
        Me.MyLabel51.TabIndex = 46
        Me.MyLabel51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel51.TextInit = "と郓驌"
        '
        'MyLabel52
        '
        Me.MyLabel52.BackColor = System.Drawing.Color.White
        Me.MyLabel52.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel52.ForeColor = System.Drawing.Color.Blue
        Me.MyLabel52.FormatD = ""
        Me.MyLabel52.FormatN = ""
        Me.MyLabel52.Location = New System.Drawing.Point(730, 350)
        Me.MyLabel52.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel52.Name = ""
        Me.MyLabel52.Size = New System.Drawing.Size(90, 20)
        Me.MyLabel52.TabIndex = 45
        Me.MyLabel52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.MyLabel52.TextInit = "《趽枽竒独㔌"
        '
        'MyLabel53
        '
        Me.MyLabel53.BackColor = System.Drawing.Color.White
        Me.MyLabel53.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel53.ForeColor = System.Drawing.Color.Black
        Me.MyLabel53.FormatD = ""
        Me.MyLabel53.FormatN = ""
        Me.MyLabel53.Location = New System.Drawing.Point(730, 370)
        Me.MyLabel53.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel53.Name = ""
        Me.MyLabel53.Size = New System.Drawing.Size(90, 20)
        Me.MyLabel53.TabIndex = 47
        Me.MyLabel53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.MyLabel53.TextInit = "〈郒驏㌌"
        '
        'MyLabel54
        '
        Me.MyLabel54.BackColor = System.Drawing.Color.White
        Me.MyLabel54.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel54.ForeColor = System.Drawing.Color.Black
        Me.MyLabel54.FormatD = ""
        Me.MyLabel54.FormatN = ""
        Me.MyLabel54.Location = New System.Drawing.Point(730, 325)
        Me.MyLabel54.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel54.Name = ""
        Me.MyLabel54.Size = New System.Drawing.Size(175, 25)
        Me.MyLabel54.TabIndex = 43
        Me.MyLabel54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel54.TextInit = "〖截擻䰞絪㔐"
        '
        'MyLabel55
        '
        Me.MyLabel55.BackColor = System.Drawing.Color.White
        Me.MyLabel55.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel55.ForeColor = System.Drawing.Color.Black
        Me.MyLabel55.FormatD = ""
        Me.MyLabel55.FormatN = ""
        Me.MyLabel55.Location = New System.Drawing.Point(820, 350)
        Me.MyLabel55.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel55.Name = ""
        Me.MyLabel55.Size = New System.Drawing.Size(85, 20)
        Me.MyLabel55.TabIndex = 44
        Me.MyLabel55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel55.TextInit = "の伏蠛竓狯"
        '
        'MyLabel56
        '
        Me.MyLabel56.BackColor = System.Drawing.Color.White
        Me.MyLabel56.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel56.ForeColor = System.Drawing.Color.Black
        Me.MyLabel56.FormatD = ""
        Me.MyLabel56.FormatN = ""
        Me.MyLabel56.Location = New System.Drawing.Point(730, 390)
        Me.MyLabel56.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel56.Name = ""
        Me.MyLabel56.Size = New System.Drawing.Size(175, 25)
        Me.MyLabel56.TabIndex = 48
        Me.MyLabel56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel56.TextInit = "ゑ偧傚"
        '
        'MyLabel57
        '
        Me.MyLabel57.BackColor = System.Drawing.Color.White
        Me.MyLabel57.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel57.ForeColor = System.Drawing.Color.Black
        Me.MyLabel57.FormatD = ""
        Me.MyLabel57.FormatN = ""
        Me.MyLabel57.Location = New System.Drawing.Point(140, 290)
        Me.MyLabel57.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel57.Name = ""
        Me.MyLabel57.Size = New System.Drawing.Size(175, 25)
        Me.MyLabel57.TabIndex = 9
        Me.MyLabel57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel57.TextInit = "ゑ偧傚"
        '
        'MyLabel58
        '
        Me.MyLabel58.BackColor = System.Drawing.Color.White
        Me.MyLabel58.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel58.ForeColor = System.Drawing.Color.Black
        Me.MyLabel58.FormatD = ""
        Me.MyLabel58.FormatN = ""
        Me.MyLabel58.Location = New System.Drawing.Point(250, 270)
        Me.MyLabel58.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel58.Name = ""
        Me.MyLabel58.Size = New System.Drawing.Size(65, 20)
        Me.MyLabel58.TabIndex = 7
        Me.MyLabel58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel58.TextInit = "と郓驌"
        '
        'MyLabel59
        '
        Me.MyLabel59.BackColor = System.Drawing.Color.White
        Me.MyLabel59.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel59.ForeColor = System.Drawing.Color.Black
        Me.MyLabel59.FormatD = ""
        Me.MyLabel59.FormatN = ""
        Me.MyLabel59.Location = New System.Drawing.Point(140, 250)
        Me.MyLabel59.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel59.Name = ""
        Me.MyLabel59.Size = New System.Drawing.Size(110, 20)
        Me.MyLabel59.TabIndex = 6
        Me.MyLabel59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.MyLabel59.TextInit = "〈刹倄㌌"
        '
        'MyLabel60
        '
        Me.MyLabel60.BackColor = System.Drawing.Color.White
        Me.MyLabel60.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel60.ForeColor = System.Drawing.Color.Red
        Me.MyLabel60.FormatD = ""
        Me.MyLabel60.FormatN = ""
        Me.MyLabel60.Location = New System.Drawing.Point(140, 270)
        Me.MyLabel60.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel60.Name = ""
        Me.MyLabel60.Size = New System.Drawing.Size(110, 20)
        Me.MyLabel60.TabIndex = 8
        Me.MyLabel60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.MyLabel60.TextInit = "》昪山儂埕媕㘌"
        '
        'MyLabel61
        '
        Me.MyLabel61.BackColor = System.Drawing.Color.White
        Me.MyLabel61.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel61.ForeColor = System.Drawing.Color.Black
        Me.MyLabel61.FormatD = ""
        Me.MyLabel61.FormatN = ""
        Me.MyLabel61.Location = New System.Drawing.Point(140, 225)
        Me.MyLabel61.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel61.Name = ""
        Me.MyLabel61.Size = New System.Drawing.Size(175, 25)
        Me.MyLabel61.TabIndex = 4
        Me.MyLabel61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel61.TextInit = "〘倘兲迂焧図報㜐"
        '
        'MyLabel62
        '
        Me.MyLabel62.BackColor = System.Drawing.Color.White
        Me.MyLabel62.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel62.ForeColor = System.Drawing.Color.Black
        Me.MyLabel62.FormatD = ""
        Me.MyLabel62.FormatN = ""
        Me.MyLabel62.Location = New System.Drawing.Point(250, 250)
        Me.MyLabel62.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel62.Name = ""
        Me.MyLabel62.Size = New System.Drawing.Size(65, 20)
        Me.MyLabel62.TabIndex = 5
        Me.MyLabel62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel62.TextInit = "ゑ酺悟"
        '
        'MyLabel63
        '
        Me.MyLabel63.BackColor = System.Drawing.Color.White
        Me.MyLabel63.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel63.ForeColor = System.Drawing.Color.Black
        Me.MyLabel63.FormatD = ""
        Me.MyLabel63.FormatN = ""
        Me.MyLabel63.Location = New System.Drawing.Point(445, 250)
        Me.MyLabel63.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel63.Name = ""
        Me.MyLabel63.Size = New System.Drawing.Size(70, 20)
        Me.MyLabel63.TabIndex = 13
        Me.MyLabel63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel63.TextInit = "ゑ酺悟"
        '
        'MyLabel64
        '
        Me.MyLabel64.BackColor = System.Drawing.Color.White
        Me.MyLabel64.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel64.ForeColor = System.Drawing.Color.Black
        Me.MyLabel64.FormatD = ""
        Me.MyLabel64.FormatN = ""
        Me.MyLabel64.Location = New System.Drawing.Point(335, 225)
        Me.MyLabel64.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel64.Name = ""
        Me.MyLabel64.Size = New System.Drawing.Size(175, 25)
        Me.MyLabel64.TabIndex = 12
        Me.MyLabel64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel64.TextInit = "〘倘兲迂焧図報㜐"
        '
        'MyLabel65
        '
        Me.MyLabel65.BackColor = System.Drawing.Color.White
        Me.MyLabel65.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel65.ForeColor = System.Drawing.Color.Blue
        Me.MyLabel65.FormatD = ""
        Me.MyLabel65.FormatN = ""
        Me.MyLabel65.Location = New System.Drawing.Point(335, 270)
        Me.MyLabel65.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel65.Name = ""
        Me.MyLabel65.Size = New System.Drawing.Size(110, 20)
        Me.MyLabel65.TabIndex = 16
        Me.MyLabel65.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.MyLabel65.TextInit = "》昪山儂樘鵏㘌"
        '
        'MyLabel66
        '
        Me.MyLabel66.BackColor = System.Drawing.Color.White
        Me.MyLabel66.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel66.ForeColor = System.Drawing.Color.Black
        Me.MyLabel66.FormatD = ""
        Me.MyLabel66.FormatN = ""
        Me.MyLabel66.Location = New System.Drawing.Point(335, 250)
        Me.MyLabel66.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel66.Name = ""
        Me.MyLabel66.Size = New System.Drawing.Size(110, 20)
        Me.MyLabel66.TabIndex = 14
        Me.MyLabel66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.MyLabel66.TextInit = "〈刹倄㌌"
        '
        'MyLabel67
        '
        Me.MyLabel67.BackColor = System.Drawing.Color.White
        Me.MyLabel67.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel67.ForeColor = System.Drawing.Color.Black
        Me.MyLabel67.FormatD = ""
        Me.MyLabel67.FormatN = ""
        Me.MyLabel67.Location = New System.Drawing.Point(445, 270)
        Me.MyLabel67.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel67.Name = ""
        Me.MyLabel67.Size = New System.Drawing.Size(70, 20)
        Me.MyLabel67.TabIndex = 15
        Me.MyLabel67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel67.TextInit = "と郓驌"
        '
        'MyLabel68
        '
        Me.MyLabel68.BackColor = System.Drawing.Color.White
        Me.MyLabel68.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel68.ForeColor = System.Drawing.Color.Black
        Me.MyLabel68.FormatD = ""
        Me.MyLabel68.FormatN = ""
        Me.MyLabel68.Location = New System.Drawing.Point(335, 290)
        Me.MyLabel68.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel68.Name = ""
        Me.MyLabel68.Size = New System.Drawing.Size(175, 25)
        Me.MyLabel68.TabIndex = 17
        Me.MyLabel68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyLabel68.TextInit = "ゑ偧傚"
        '
        'MyLabel6
        '
        Me.MyLabel6.AutoSize = True
        Me.MyLabel6.BackColor = System.Drawing.Color.White
        Me.MyLabel6.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel6.ForeColor = System.Drawing.Color.Black
        Me.MyLabel6.FormatD = ""
        Me.MyLabel6.FormatN = ""
        Me.MyLabel6.Location = New System.Drawing.Point(225, 365)
        Me.MyLabel6.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel6.Name = ""
        Me.MyLabel6.Size = New System.Drawing.Size(290, 18)
        Me.MyLabel6.TabIndex = 32
        Me.MyLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel6.TextInit = ChrW(&H202C) & "Ķ可縙娠㕼愽奤娉嫘喚ୗసൗ㹧㼄瞛笿恞⌉⑨╭☀"
        '
        'MyLabel7
        '
        Me.MyLabel7.AutoSize = True
        Me.MyLabel7.BackColor = System.Drawing.Color.White
        Me.MyLabel7.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel7.ForeColor = System.Drawing.Color.Black
        Me.MyLabel7.FormatD = ""
        Me.MyLabel7.FormatN = ""
        Me.MyLabel7.Location = New System.Drawing.Point(245, 385)
        Me.MyLabel7.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel7.Name = ""
        Me.MyLabel7.Size = New System.Drawing.Size(236, 18)
        Me.MyLabel7.TabIndex = 33
        Me.MyLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel7.TextInit = "〝暌栶㏵癖鲠終㝤袻欘蚼縮㱫蜌疔㼏" & ChrW(&H206F)
        '
        'MyLabel8
        '
        Me.MyLabel8.AutoSize = True
        Me.MyLabel8.BackColor = System.Drawing.Color.White
        Me.MyLabel8.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel8.ForeColor = System.Drawing.Color.Black
        Me.MyLabel8.FormatD = ""
        Me.MyLabel8.FormatN = ""
        Me.MyLabel8.Location = New System.Drawing.Point(245, 405)
        Me.MyLabel8.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel8.Name = ""
        Me.MyLabel8.Size = New System.Drawing.Size(276, 18)
        Me.MyLabel8.TabIndex = 34
        Me.MyLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyLabel8.TextInit = ""
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.MyLabel4)
        Me.Panel1.Controls.Add(Me.MyLabel12)
        Me.Panel1.Controls.Add(Me.MyLabel41)
        Me.Panel1.Controls.Add(Me.MyLabel42)
        Me.Panel1.Controls.Add(Me.MyLabel43)
        Me.Panel1.Controls.Add(Me.MyLabel44)
        Me.Panel1.Controls.Add(Me.MyLabel45)
        Me.Panel1.Controls.Add(Me.MyLabel46)
        Me.Panel1.Controls.Add(Me.MyLabel16)
        Me.Panel1.Controls.Add(Me.MyLabel17)
        Me.Panel1.Controls.Add(Me.MyLabel21)
        Me.Panel1.Controls.Add(Me.MyLabel23)
        Me.Panel1.Controls.Add(Me.MyLabel24)
        Me.Panel1.Controls.Add(Me.MyLabel25)
        Me.Panel1.Controls.Add(Me.MyLabel26)
        Me.Panel1.Controls.Add(Me.MyLabel27)
        Me.Panel1.Controls.Add(Me.MyLabel28)
        Me.Panel1.Controls.Add(Me.MyLabel29)
        Me.Panel1.Controls.Add(Me.MyLabel30)
        Me.Panel1.Controls.Add(Me.MyLabel31)
        Me.Panel1.Controls.Add(Me.MyLabel32)
        Me.Panel1.Controls.Add(Me.MyLabel33)
        Me.Panel1.Controls.Add(Me.MyLabel34)
        Me.Panel1.Controls.Add(Me.MyLabel35)
        Me.Panel1.Controls.Add(Me.MyLabel36)
        Me.Panel1.Controls.Add(Me.MyLabel37)
        Me.Panel1.Controls.Add(Me.MyLabel40)
        Me.Panel1.Controls.Add(Me.MyLabel64)
        Me.Panel1.Controls.Add(Me.MyLabel65)
        Me.Panel1.Controls.Add(Me.MyLabel66)
        Me.Panel1.Controls.Add(Me.MyLabel67)
        Me.Panel1.Controls.Add(Me.MyLabel68)
        Me.Panel1.Controls.Add(Me.MyLabel38)
        Me.Panel1.Controls.Add(Me.MyLabel39)
        Me.Panel1.Controls.Add(Me.MyLabel58)
        Me.Panel1.Controls.Add(Me.MyLabel47)
        Me.Panel1.Controls.Add(Me.MyLabel19)
        Me.Panel1.Controls.Add(Me.MyLabel20)
        Me.Panel1.Controls.Add(Me.MyLabel48)
        Me.Panel1.Controls.Add(Me.MyLabel49)
        Me.Panel1.Controls.Add(Me.MyLabel50)
        Me.Panel1.Controls.Add(Me.MyLabel51)
        Me.Panel1.Controls.Add(Me.MyLabel52)
        Me.Panel1.Controls.Add(Me.MyLabel53)
        Me.Panel1.Controls.Add(Me.MyLabel54)
        Me.Panel1.Controls.Add(Me.MyLabel55)
        Me.Panel1.Controls.Add(Me.MyLabel56)
        Me.Panel1.Controls.Add(Me.MyLabel57)
        Me.Panel1.Controls.Add(Me.MyLabel59)
        Me.Panel1.Controls.Add(Me.MyLabel60)
        Me.Panel1.Controls.Add(Me.MyLabel61)
        Me.Panel1.Controls.Add(Me.MyLabel62)
        Me.Panel1.Controls.Add(Me.MyLabel63)
        Me.Panel1.Controls.Add(Me.MyLabel1)
        Me.Panel1.Controls.Add(Me.MyLabel3)
        Me.Panel1.Controls.Add(Me.MyLabel9)
        Me.Panel1.Controls.Add(Me.MyLabel10)
        Me.Panel1.Controls.Add(Me.MyLabel13)
        Me.Panel1.Controls.Add(Me.MyLabel22)
        Me.Panel1.Controls.Add(Me.MyLabel5)
        Me.Panel1.Controls.Add(Me.MyLabel18)
        Me.Panel1.Controls.Add(Me.MyLabel2)
        Me.Panel1.Controls.Add(Me.MyLabel7)
        Me.Panel1.Controls.Add(Me.MyLabel6)
        Me.Panel1.Controls.Add(Me.MyLabel8)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = ""
        Me.Panel1.Size = New System.Drawing.Size(955, 540)
        Me.Panel1.TabIndex = 68
        '
        'InfoForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(965, 596)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnCancel)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(560, 150)
        Me.Name = ""
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents MyLabel1 As UserControl.myLabel
    Friend WithEvents MyLabel2 As UserControl.myLabel
    Friend WithEvents MyLabel3 As UserControl.myLabel
    Friend WithEvents MyLabel5 As UserControl.myLabel
    Friend WithEvents MyLabel9 As UserControl.myLabel
    Friend WithEvents MyLabel10 As UserControl.myLabel
    Friend WithEvents MyLabel13 As UserControl.myLabel
    Friend WithEvents MyLabel4 As UserControl.myLabel
    Friend WithEvents MyLabel12 As UserControl.myLabel
    Friend WithEvents MyLabel16 As UserControl.myLabel
    Friend WithEvents MyLabel18 As UserControl.myLabel
    Friend WithEvents MyLabel21 As UserControl.myLabel
    Friend WithEvents MyLabel22 As UserControl.myLabel
    Friend WithEvents MyLabel23 As UserControl.myLabel
    Friend WithEvents MyLabel24 As UserControl.myLabel
    Friend WithEvents MyLabel25 As UserControl.myLabel
    Friend WithEvents MyLabel26 As UserControl.myLabel
    Friend WithEvents MyLabel27 As UserControl.myLabel
    Friend WithEvents MyLabel28 As UserControl.myLabel
    Friend WithEvents MyLabel29 As UserControl.myLabel
    Friend WithEvents MyLabel30 As UserControl.myLabel
    Friend WithEvents MyLabel31 As UserControl.myLabel
    Friend WithEvents MyLabel32 As UserControl.myLabel
    Friend WithEvents MyLabel33 As UserControl.myLabel
    Friend WithEvents MyLabel34 As UserControl.myLabel
    Friend WithEvents MyLabel35 As UserControl.myLabel
    Friend WithEvents MyLabel36 As UserControl.myLabel
    Friend WithEvents MyLabel37 As UserControl.myLabel
    Friend WithEvents MyLabel40 As UserControl.myLabel
    Friend WithEvents Label5 As UserControl.myLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MyLabel38 As UserControl.myLabel
    Friend WithEvents MyLabel39 As UserControl.myLabel
    Friend WithEvents MyLabel41 As UserControl.myLabel
    Friend WithEvents MyLabel42 As UserControl.myLabel
    Friend WithEvents MyLabel43 As UserControl.myLabel
    Friend WithEvents MyLabel44 As UserControl.myLabel
    Friend WithEvents MyLabel45 As UserControl.myLabel
    Friend WithEvents MyLabel46 As UserControl.myLabel
    Friend WithEvents MyLabel47 As UserControl.myLabel
    Friend WithEvents MyLabel17 As UserControl.myLabel
    Friend WithEvents MyLabel19 As UserControl.myLabel
    Friend WithEvents MyLabel20 As UserControl.myLabel
    Friend WithEvents MyLabel48 As UserControl.myLabel
    Friend WithEvents MyLabel49 As UserControl.myLabel
    Friend WithEvents MyLabel50 As UserControl.myLabel
    Friend WithEvents MyLabel51 As UserControl.myLabel
    Friend WithEvents MyLabel52 As UserControl.myLabel
    Friend WithEvents MyLabel53 As UserControl.myLabel
    Friend WithEvents MyLabel54 As UserControl.myLabel
    Friend WithEvents MyLabel55 As UserControl.myLabel
    Friend WithEvents MyLabel56 As UserControl.myLabel
    Friend WithEvents MyLabel57 As UserControl.myLabel
    Friend WithEvents MyLabel58 As UserControl.myLabel
    Friend WithEvents MyLabel59 As UserControl.myLabel
    Friend WithEvents MyLabel60 As UserControl.myLabel
    Friend WithEvents MyLabel61 As UserControl.myLabel
    Friend WithEvents MyLabel62 As UserControl.myLabel
    Friend WithEvents MyLabel63 As UserControl.myLabel
    Friend WithEvents MyLabel64 As UserControl.myLabel
    Friend WithEvents MyLabel65 As UserControl.myLabel
    Friend WithEvents MyLabel66 As UserControl.myLabel
    Friend WithEvents MyLabel67 As UserControl.myLabel
    Friend WithEvents MyLabel68 As UserControl.myLabel
    Friend WithEvents MyLabel6 As UserControl.myLabel
    Friend WithEvents MyLabel7 As UserControl.myLabel
    Friend WithEvents MyLabel8 As UserControl.myLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
