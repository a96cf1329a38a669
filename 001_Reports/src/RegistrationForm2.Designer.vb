<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RegistrationForm2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtPostNo As UserControl.myTextBox
    Friend WithEvents Label8 As UserControl.myLabel
    Friend WithEvents Label10 As UserControl.myLabel
    Friend WithEvents txtUserName As UserControl.myTextBox
    Friend WithEvents Label11 As UserControl.myLabel
    Friend WithEvents chkZandakaDisp As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As UserControl.myLabel
    Friend WithEvents btnPassword As UserControl.myButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents btnOK As UserControl.myButton
    Friend WithEvents picTrial As System.Windows.Forms.PictureBox
    Friend WithEvents txtAddr As UserControl.myTextBox
    Friend WithEvents grpUserInfo As System.Windows.Forms.GroupBox
    Friend WithEvents grpYokinConfig As System.Windows.Forms.GroupBox
    Friend WithEvents lblCompanyOEM As UserControl.myLabel
    Friend WithEvents Label3 As UserControl.myLabel
    Friend WithEvents lblCompanyORG As UserControl.myLabel
    Friend WithEvents lblUrlORG As System.Windows.Forms.LinkLabel
    Friend WithEvents lblUrlOEM As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As UserControl.myLabel
    Friend WithEvents btnOnlineRegist As UserControl.myButton
    Friend WithEvents btnFaxRegist As UserControl.myButton
    Friend WithEvents lblTitle As UserControl.myLabel
    Friend WithEvents Label7 As UserControl.myLabel
    Friend WithEvents btnSeihin As UserControl.myButton
    Friend WithEvents btnTaiken As UserControl.myButton
    Friend WithEvents MyLabel1 As UserControl.myLabel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtMail As UserControl.myTextBox
    Friend WithEvents txtFAX As UserControl.myTextBox
    Friend WithEvents txtTEL As UserControl.myTextBox
    Friend WithEvents Label9 As UserControl.myLabel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(RegistrationForm2))
        Me.lblTitle = New UserControl.myLabel
        Me.lblCompanyORG = New UserControl.myLabel
        Me.btnCancel = New UserControl.myButton
        Me.btnOK = New UserControl.myButton
        Me.lblUrlORG = New System.Windows.Forms.LinkLabel
        Me.btnOnlineRegist = New UserControl.myButton
        Me.Label12 = New UserControl.myLabel
        Me.Label11 = New UserControl.myLabel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.MyLabel1 = New UserControl.myLabel
        Me.btnFaxRegist = New UserControl.myButton
        Me.grpUserInfo = New System.Windows.Forms.GroupBox
        Me.txtMail = New UserControl.myTextBox
        Me.txtFAX = New UserControl.myTextBox
        Me.Label4 = New UserControl.myLabel
        Me.Label3 = New UserControl.myLabel
        Me.txtTEL = New UserControl.myTextBox
        Me.Label10 = New UserControl.myLabel
        Me.txtAddr = New UserControl.myTextBox
        Me.Label9 = New UserControl.myLabel
        Me.txtPostNo = New UserControl.myTextBox
        Me.Label8 = New UserControl.myLabel
        Me.txtUserName = New UserControl.myTextBox
        Me.Label7 = New UserControl.myLabel
        Me.btnSeihin = New UserControl.myButton
        Me.btnTaiken = New UserControl.myButton
        Me.grpYokinConfig = New System.Windows.Forms.GroupBox
        Me.chkZandakaDisp = New System.Windows.Forms.CheckBox
        Me.btnPassword = New UserControl.myButton
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.picTrial = New System.Windows.Forms.PictureBox
        Me.lblUrlOEM = New System.Windows.Forms.LinkLabel
        Me.lblCompanyOEM = New UserControl.myLabel
        Me.Panel3.SuspendLayout()
        Me.grpUserInfo.SuspendLayout()
        Me.grpYokinConfig.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.FormatD = ""
        Me.lblTitle.FormatN = ""
        Me.lblTitle.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTitle.Location = New System.Drawing.Point(85, 15)
        Me.lblTitle.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblTitle.Name = ""
        Me.lblTitle.Size = New System.Drawing.Size(359, 20)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.TextInit = ""
        '
        'lblCompanyORG
        '
        Me.lblCompanyORG.BackColor = System.Drawing.Color.Transparent
        Me.lblCompanyORG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCompanyORG.FormatD = ""
        Me.lblCompanyORG.FormatN = ""
        Me.lblCompanyORG.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCompanyORG.Location = New System.Drawing.Point(265, 40)
        Me.lblCompanyORG.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblCompanyORG.Name = ""
        Me.lblCompanyORG.Size = New System.Drawing.Size(192, 16)
        Me.lblCompanyORG.TabIndex = 3
        Me.lblCompanyORG.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblCompanyORG.TextInit = ""
        '
        'btnCancel
        '
        Me.btnCancel.CatchEnter = False
        Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.Trial
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(250, 370)
        Me.btnCancel.Name = ""
        Me.btnCancel.Size = New System.Drawing.Size(145, 30)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = ""
        '
        'btnOK
        '
        Me.btnOK.CatchEnter = False
        Me.btnOK.ColorType = UserControl.myButton.GEnm_btnColorType.Trial
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Location = New System.Drawing.Point(80, 370)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(145, 30)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = ""
        '
        'lblUrlORG
        '
        Me.lblUrlORG.BackColor = System.Drawing.Color.Transparent
        Me.lblUrlORG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUrlORG.Location = New System.Drawing.Point(265, 55)
        Me.lblUrlORG.Name = ""
        Me.lblUrlORG.Size = New System.Drawing.Size(192, 16)
        Me.lblUrlORG.TabIndex = 4
        Me.lblUrlORG.TabStop = True
        Me.lblUrlORG.Text = ""
        Me.lblUrlORG.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnOnlineRegist
        '
        Me.btnOnlineRegist.CatchEnter = False
        Me.btnOnlineRegist.ColorType = UserControl.myButton.GEnm_btnColorType.Trial
        Me.btnOnlineRegist.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOnlineRegist.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOnlineRegist.Location = New System.Drawing.Point(24, 10)
        Me.btnOnlineRegist.Name = ""
        Me.btnOnlineRegist.Size = New System.Drawing.Size(189, 30)
        Me.btnOnlineRegist.TabIndex = 0
        Me.btnOnlineRegist.Text = ""
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.FormatD = ""
        Me.Label12.FormatN = ""
        Me.Label12.Location = New System.Drawing.Point(20, 50)
        Me.Label12.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label12.Name = ""
        Me.Label12.Size = New System.Drawing.Size(342, 19)
        Me.Label12.TabIndex = 2
        Me.Label12.TextInit = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.FormatD = ""
        Me.Label11.FormatN = ""
        Me.Label11.Location = New System.Drawing.Point(20, 100)
        Me.Label11.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label11.Name = ""
        Me.Label11.Size = New System.Drawing.Size(413, 19)
        Me.Label11.TabIndex = 4
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.TextInit = ""
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.MyLabel1)
        Me.Panel3.Controls.Add(Me.btnFaxRegist)
        Me.Panel3.Controls.Add(Me.btnOnlineRegist)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Location = New System.Drawing.Point(15, 410)
        Me.Panel3.Name = ""
        Me.Panel3.Size = New System.Drawing.Size(440, 128)
        Me.Panel3.TabIndex = 10
        '
        'MyLabel1
        '
        Me.MyLabel1.AutoSize = True
        Me.MyLabel1.BackColor = System.Drawing.Color.Transparent
        Me.MyLabel1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyLabel1.FormatD = ""
        Me.MyLabel1.FormatN = ""
        Me.MyLabel1.Location = New System.Drawing.Point(35, 75)
        Me.MyLabel1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.MyLabel1.Name = ""
        Me.MyLabel1.Size = New System.Drawing.Size(347, 19)
        Me.MyLabel1.TabIndex = 3
        Me.MyLabel1.TextInit = ""
        '
        'btnFaxRegist
        '
        Me.btnFaxRegist.CatchEnter = False
        Me.btnFaxRegist.ColorType = UserControl.myButton.GEnm_btnColorType.Trial
        Me.btnFaxRegist.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFaxRegist.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFaxRegist.Location = New System.Drawing.Point(225, 10)
        Me.btnFaxRegist.Name = ""
        Me.btnFaxRegist.Size = New System.Drawing.Size(189, 30)
        Me.btnFaxRegist.TabIndex = 1
        Me.btnFaxRegist.Text = ""
        '
        'grpUserInfo
        '
        Me.grpUserInfo.Controls.Add(Me.txtMail)
        Me.grpUserInfo.Controls.Add(Me.txtFAX)
        Me.grpUserInfo.Controls.Add(Me.Label4)
        Me.grpUserInfo.Controls.Add(Me.Label3)
        Me.grpUserInfo.Controls.Add(Me.txtTEL)
        Me.grpUserInfo.Controls.Add(Me.Label10)
        Me.grpUserInfo.Controls.Add(Me.txtAddr)
        Me.grpUserInfo.Controls.Add(Me.Label9)
        Me.grpUserInfo.Controls.Add(Me.txtPostNo)
        Me.grpUserInfo.Controls.Add(Me.Label8)
        Me.grpUserInfo.Controls.Add(Me.txtUserName)
        Me.grpUserInfo.Controls.Add(Me.Label7)
        Me.grpUserInfo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpUserInfo.ForeColor = System.Drawing.Color.Navy
        Me.grpUserInfo.Location = New System.Drawing.Point(15, 125)
        Me.grpUserInfo.Name = ""
        Me.grpUserInfo.Size = New System.Drawing.Size(440, 176)
        Me.grpUserInfo.TabIndex = 5
        Me.grpUserInfo.TabStop = False
        Me.grpUserInfo.Text = "使用者情報"
        '
        'txtMail
        '
        Me.txtMail.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMail.FormatD = ""
        Me.txtMail.FormatN = ""
        Me.txtMail.Location = New System.Drawing.Point(104, 144)
        Me.txtMail.MoveFocus = True
        Me.txtMail.Name = ""
        Me.txtMail.Size = New System.Drawing.Size(320, 23)
        Me.txtMail.TabIndex = 13
        Me.txtMail.TextInit = ""
        '
        'txtFAX
        '
        Me.txtFAX.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFAX.FormatD = ""
        Me.txtFAX.FormatN = ""
        Me.txtFAX.Location = New System.Drawing.Point(104, 120)
        Me.txtFAX.MoveFocus = True
        Me.txtFAX.Name = ""
        Me.txtFAX.Size = New System.Drawing.Size(320, 23)
        Me.txtFAX.TabIndex = 11
        Me.txtFAX.TextInit = ""
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.FormatD = ""
        Me.Label4.FormatN = ""
        Me.Label4.Location = New System.Drawing.Point(8, 144)
        Me.Label4.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label4.Name = ""
        Me.Label4.Size = New System.Drawing.Size(96, 23)
        Me.Label4.TabIndex = 12
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.TextInit = ""
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.FormatD = ""
        Me.Label3.FormatN = ""
        Me.Label3.Location = New System.Drawing.Point(8, 120)
        Me.Label3.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label3.Name = ""
        Me.Label3.Size = New System.Drawing.Size(96, 23)
        Me.Label3.TabIndex = 10
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.TextInit = "電話"
        '
        'txtTEL
        '
        Me.txtTEL.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTEL.FormatD = ""
        Me.txtTEL.FormatN = ""
        Me.txtTEL.Location = New System.Drawing.Point(104, 96)
        Me.txtTEL.MoveFocus = True
        Me.txtTEL.Name = ""
        Me.txtTEL.Size = New System.Drawing.Size(320, 23)
        Me.txtTEL.TabIndex = 9
        Me.txtTEL.TextInit = ""
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.FormatD = ""
        Me.Label10.FormatN = ""
        Me.Label10.Location = New System.Drawing.Point(8, 96)
        Me.Label10.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label10.Name = ""
        Me.Label10.Size = New System.Drawing.Size(96, 23)
        Me.Label10.TabIndex = 8
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.TextInit = "住所"
        '
        'txtAddr
        '
        Me.txtAddr.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAddr.FormatD = ""
        Me.txtAddr.FormatN = ""
        Me.txtAddr.Location = New System.Drawing.Point(104, 72)
        Me.txtAddr.MoveFocus = True
        Me.txtAddr.Name = ""
        Me.txtAddr.Size = New System.Drawing.Size(320, 23)
        Me.txtAddr.TabIndex = 7
        Me.txtAddr.TextInit = ""
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.FormatD = ""
        Me.Label9.FormatN = ""
        Me.Label9.Location = New System.Drawing.Point(8, 72)
        Me.Label9.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label9.Name = ""
        Me.Label9.Size = New System.Drawing.Size(96, 23)
        Me.Label9.TabIndex = 6
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.TextInit = "会社名"
        '
        'txtPostNo
        '
        Me.txtPostNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPostNo.FormatD = ""
        Me.txtPostNo.FormatN = ""
        Me.txtPostNo.Location = New System.Drawing.Point(104, 48)
        Me.txtPostNo.MoveFocus = True
        Me.txtPostNo.Name = ""
        Me.txtPostNo.Size = New System.Drawing.Size(320, 23)
        Me.txtPostNo.TabIndex = 5
        Me.txtPostNo.TextInit = ""
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.FormatD = ""
        Me.Label8.FormatN = ""
        Me.Label8.Location = New System.Drawing.Point(8, 48)
        Me.Label8.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label8.Name = ""
        Me.Label8.Size = New System.Drawing.Size(96, 23)
        Me.Label8.TabIndex = 4
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.TextInit = ""
        '
        'txtUserName
        '
        Me.txtUserName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUserName.FormatD = ""
        Me.txtUserName.FormatN = ""
        Me.txtUserName.Location = New System.Drawing.Point(104, 24)
        Me.txtUserName.MoveFocus = True
        Me.txtUserName.Name = ""
        Me.txtUserName.Size = New System.Drawing.Size(320, 23)
        Me.txtUserName.TabIndex = 3
        Me.txtUserName.TextInit = ""
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.FormatD = ""
        Me.Label7.FormatN = ""
        Me.Label7.Location = New System.Drawing.Point(8, 24)
        Me.Label7.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.Label7.Name = ""
        Me.Label7.Size = New System.Drawing.Size(96, 23)
        Me.Label7.TabIndex = 2
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.TextInit = ""
        '
        'btnSeihin
        '
        Me.btnSeihin.CatchEnter = False
        Me.btnSeihin.ColorType = UserControl.myButton.GEnm_btnColorType.Trial
        Me.btnSeihin.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSeihin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSeihin.ForeColor = System.Drawing.Color.Navy
        Me.btnSeihin.Location = New System.Drawing.Point(80, 80)
        Me.btnSeihin.Name = ""
        Me.btnSeihin.Size = New System.Drawing.Size(240, 30)
        Me.btnSeihin.TabIndex = 0
        Me.btnSeihin.Text = "登録されている住所以外で使用する"
        '
        'btnTaiken
        '
        Me.btnTaiken.CatchEnter = False
        Me.btnTaiken.ColorType = UserControl.myButton.GEnm_btnColorType.Trial
        Me.btnTaiken.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTaiken.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTaiken.ForeColor = System.Drawing.Color.Navy
        Me.btnTaiken.Location = New System.Drawing.Point(325, 80)
        Me.btnTaiken.Name = ""
        Me.btnTaiken.Size = New System.Drawing.Size(130, 30)
        Me.btnTaiken.TabIndex = 1
        Me.btnTaiken.Text = ""
        '
        'grpYokinConfig
        '
        Me.grpYokinConfig.Controls.Add(Me.chkZandakaDisp)
        Me.grpYokinConfig.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpYokinConfig.ForeColor = System.Drawing.Color.Navy
        Me.grpYokinConfig.Location = New System.Drawing.Point(20, 305)
        Me.grpYokinConfig.Name = ""
        Me.grpYokinConfig.Size = New System.Drawing.Size(240, 56)
        Me.grpYokinConfig.TabIndex = 6
        Me.grpYokinConfig.TabStop = False
        Me.grpYokinConfig.Text = "預金設定オプション"
        '
        'chkZandakaDisp
        '
        Me.chkZandakaDisp.BackColor = System.Drawing.Color.Transparent
        Me.chkZandakaDisp.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkZandakaDisp.Location = New System.Drawing.Point(20, 25)
        Me.chkZandakaDisp.Name = ""
        Me.chkZandakaDisp.Size = New System.Drawing.Size(192, 24)
        Me.chkZandakaDisp.TabIndex = 0
        Me.chkZandakaDisp.Text = "貯蓄残高を月末残より表示する"
        '
        'btnPassword
        '
        Me.btnPassword.CatchEnter = False
        Me.btnPassword.ColorType = UserControl.myButton.GEnm_btnColorType.Trial
        Me.btnPassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPassword.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPassword.ForeColor = System.Drawing.Color.Navy
        Me.btnPassword.Location = New System.Drawing.Point(290, 320)
        Me.btnPassword.Name = ""
        Me.btnPassword.Size = New System.Drawing.Size(144, 30)
        Me.btnPassword.TabIndex = 7
        Me.btnPassword.Text = "パスワード登録"
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.White
        Me.picIcon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picIcon.Location = New System.Drawing.Point(10, 10)
        Me.picIcon.Name = ""
        Me.picIcon.Size = New System.Drawing.Size(66, 66)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picIcon.TabIndex = 102
        Me.picIcon.TabStop = False
        '
        'picTrial
        '
        Me.picTrial.BackColor = System.Drawing.Color.White
        Me.picTrial.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.picTrial.Location = New System.Drawing.Point(5, 5)
        Me.picTrial.Name = ""
        Me.picTrial.Size = New System.Drawing.Size(56, 28)
        Me.picTrial.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTrial.TabIndex = 103
        Me.picTrial.TabStop = False
        '
        'lblUrlOEM
        '
        Me.lblUrlOEM.BackColor = System.Drawing.Color.Transparent
        Me.lblUrlOEM.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUrlOEM.Location = New System.Drawing.Point(100, 55)
        Me.lblUrlOEM.Name = ""
        Me.lblUrlOEM.Size = New System.Drawing.Size(160, 16)
        Me.lblUrlOEM.TabIndex = 2
        Me.lblUrlOEM.TabStop = True
        Me.lblUrlOEM.Text = ""
        '
        'lblCompanyOEM
        '
        Me.lblCompanyOEM.BackColor = System.Drawing.Color.Transparent
        Me.lblCompanyOEM.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCompanyOEM.FormatD = ""
        Me.lblCompanyOEM.FormatN = ""
        Me.lblCompanyOEM.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCompanyOEM.Location = New System.Drawing.Point(100, 40)
        Me.lblCompanyOEM.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
        Me.lblCompanyOEM.Name = ""
        Me.lblCompanyOEM.Size = New System.Drawing.Size(160, 16)
        Me.lblCompanyOEM.TabIndex = 1
        Me.lblCompanyOEM.TextInit = "発売元："
        '
        'RegistrationForm2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(467, 541)
        Me.Controls.Add(Me.lblUrlORG)
        Me.Controls.Add(Me.lblCompanyORG)
        Me.Controls.Add(Me.lblUrlOEM)
        Me.Controls.Add(Me.lblCompanyOEM)
        Me.Controls.Add(Me.picTrial)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.picIcon)
        Me.Controls.Add(Me.grpYokinConfig)
        Me.Controls.Add(Me.grpUserInfo)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnPassword)
        Me.Controls.Add(Me.btnSeihin)
        Me.Controls.Add(Me.btnTaiken)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ""
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        Me.Panel3.ResumeLayout(False)
        Me.grpUserInfo.ResumeLayout(False)
        Me.grpYokinConfig.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
