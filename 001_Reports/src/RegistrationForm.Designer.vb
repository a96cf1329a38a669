Partial Class RegistrationForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents MyLabel6 As UserControl.myLabel
    Friend WithEvents MyLabel7 As UserControl.myLabel
    Friend WithEvents MyLabel8 As UserControl.myLabel
    Friend WithEvents txtAddrKana As UserControl.myTextBox
    Friend WithEvents txtSimeiKana As UserControl.myTextBox
    Friend WithEvents txtBirthday As UserControl.myTextBox
    Friend WithEvents txtSyokugyo As UserControl.myTextBox
    Friend WithEvents txtYago As UserControl.myTextBox
    Friend WithEvents txtYagoKana As UserControl.myTextBox
    Friend WithEvents txtSetainusi As UserControl.myTextBox
    Friend WithEvents txtSekininsya As UserControl.myTextBox
    Friend WithEvents txtZokugara As UserControl.myTextBox
    Friend WithEvents Sex As UserControl.myComboBox
    Friend WithEvents tabTab1 As UserControl.myTabControl
    Friend WithEvents MyLabel11 As UserControl.myLabel
    Friend WithEvents MyLabel14 As UserControl.myLabel
    Friend WithEvents MyLabel15 As UserControl.myLabel
    Friend WithEvents MyLabel16 As UserControl.myLabel
    Friend WithEvents txtNouen As UserControl.myTextBox
    Friend WithEvents Label3 As UserControl.myLabel
    Friend WithEvents MyLabel10 As UserControl.myLabel
    Friend WithEvents txtSubmitDate As UserControl.myTextBox
    Friend WithEvents tpgP2 As System.Windows.Forms.TabPage
    Friend WithEvents tpgP3 As System.Windows.Forms.TabPage
    Friend WithEvents tpgP1 As System.Windows.Forms.TabPage
    Friend WithEvents PersonalNumber As UserControl.myTextBox
    Friend WithEvents MyLabel17 As UserControl.myLabel
    Friend WithEvents MyLabel9 As UserControl.myLabel
    Friend WithEvents MyLabel18 As UserControl.myLabel
    Friend WithEvents MyLabel19 As UserControl.myLabel
    Friend WithEvents MyLabel20 As UserControl.myLabel
    Friend WithEvents MyLabel21 As UserControl.myLabel
    Friend WithEvents MyLabel22 As UserControl.myLabel
    Friend WithEvents MyLabel23 As UserControl.myLabel
    ' 3 つのタブに「見出しラベル | 入力欄…」の行を並べ、残りのラベルは各タブの下に注記として置く。
    Private Sub InitializeComponent()
        Me.tabTab1 = Make(Of UserControl.myTabControl)("tabTab1")
        Me.tpgP1 = Make(Of TabPage)("tpgP1")
        Me.tpgP2 = Make(Of TabPage)("tpgP2")
        Me.tpgP3 = Make(Of TabPage)("tpgP3")
        Me.GroupBox1 = Make(Of GroupBox)("GroupBox1")
        Me.HDR_MSG = Make(Of UserControl.myLabel)("HDR_MSG")
        Me.Label1 = Make(Of UserControl.myLabel)("Label1")
        Me.Label3 = Make(Of UserControl.myLabel)("Label3")
        Me.Label4 = Make(Of UserControl.myLabel)("Label4")
        Me.Label5 = Make(Of UserControl.myLabel)("Label5")
        Me.Label6 = Make(Of UserControl.myLabel)("Label6")
        Me.Label7 = Make(Of UserControl.myLabel)("Label7")
        Me.Label8 = Make(Of UserControl.myLabel)("Label8")
        Me.Label9 = Make(Of UserControl.myLabel)("Label9")
        Me.Label10 = Make(Of UserControl.myLabel)("Label10")
        Me.Label11 = Make(Of UserControl.myLabel)("Label11")
        Me.Label12 = Make(Of UserControl.myLabel)("Label12")
        Me.Label13 = Make(Of UserControl.myLabel)("Label13")
        Me.Label14 = Make(Of UserControl.myLabel)("Label14")
        Me.MyLabel1 = Make(Of UserControl.myLabel)("MyLabel1")
        Me.MyLabel2 = Make(Of UserControl.myLabel)("MyLabel2")
        Me.MyLabel3 = Make(Of UserControl.myLabel)("MyLabel3")
        Me.MyLabel4 = Make(Of UserControl.myLabel)("MyLabel4")
        Me.MyLabel5 = Make(Of UserControl.myLabel)("MyLabel5")
        Me.MyLabel6 = Make(Of UserControl.myLabel)("MyLabel6")
        Me.MyLabel7 = Make(Of UserControl.myLabel)("MyLabel7")
        Me.MyLabel8 = Make(Of UserControl.myLabel)("MyLabel8")
        Me.MyLabel9 = Make(Of UserControl.myLabel)("MyLabel9")
        Me.MyLabel10 = Make(Of UserControl.myLabel)("MyLabel10")
        Me.MyLabel11 = Make(Of UserControl.myLabel)("MyLabel11")
        Me.MyLabel12 = Make(Of UserControl.myLabel)("MyLabel12")
        Me.MyLabel13 = Make(Of UserControl.myLabel)("MyLabel13")
        Me.MyLabel14 = Make(Of UserControl.myLabel)("MyLabel14")
        Me.MyLabel15 = Make(Of UserControl.myLabel)("MyLabel15")
        Me.MyLabel16 = Make(Of UserControl.myLabel)("MyLabel16")
        Me.MyLabel17 = Make(Of UserControl.myLabel)("MyLabel17")
        Me.MyLabel18 = Make(Of UserControl.myLabel)("MyLabel18")
        Me.MyLabel19 = Make(Of UserControl.myLabel)("MyLabel19")
        Me.MyLabel20 = Make(Of UserControl.myLabel)("MyLabel20")
        Me.MyLabel21 = Make(Of UserControl.myLabel)("MyLabel21")
        Me.MyLabel22 = Make(Of UserControl.myLabel)("MyLabel22")
        Me.MyLabel23 = Make(Of UserControl.myLabel)("MyLabel23")
        Me.lblHelp1 = Make(Of UserControl.myLabel)("lblHelp1")
        Me.lblHelp2 = Make(Of UserControl.myLabel)("lblHelp2")
        Me.lblHelp3 = Make(Of UserControl.myLabel)("lblHelp3")
        Me.txtRiyosyaNo = Make(Of UserControl.myTextBox)("txtRiyosyaNo")
        Me.PersonalNumber = Make(Of UserControl.myTextBox)("PersonalNumber")
        Me.txtSubmitDate = Make(Of UserControl.myTextBox)("txtSubmitDate")
        Me.txtSimeiKana = Make(Of UserControl.myTextBox)("txtSimeiKana")
        Me.txtSimei = Make(Of UserControl.myTextBox)("txtSimei")
        Me.txtPost1 = Make(Of UserControl.myTextBox)("txtPost1")
        Me.txtPost2 = Make(Of UserControl.myTextBox)("txtPost2")
        Me.txtAddr = Make(Of UserControl.myTextBox)("txtAddr")
        Me.txtAddrKana = Make(Of UserControl.myTextBox)("txtAddrKana")
        Me.txtTel1 = Make(Of UserControl.myTextBox)("txtTel1")
        Me.txtTel2 = Make(Of UserControl.myTextBox)("txtTel2")
        Me.txtTel3 = Make(Of UserControl.myTextBox)("txtTel3")
        Me.txtBirthday = Make(Of UserControl.myTextBox)("txtBirthday")
        Me.txtSyokugyo = Make(Of UserControl.myTextBox)("txtSyokugyo")
        Me.txtYagoKana = Make(Of UserControl.myTextBox)("txtYagoKana")
        Me.txtYago = Make(Of UserControl.myTextBox)("txtYago")
        Me.txtSetainusi = Make(Of UserControl.myTextBox)("txtSetainusi")
        Me.txtZokugara = Make(Of UserControl.myTextBox)("txtZokugara")
        Me.txtSekininsya = Make(Of UserControl.myTextBox)("txtSekininsya")
        Me.txtNouen = Make(Of UserControl.myTextBox)("txtNouen")
        Me.TaxOfficePrefecture = Make(Of UserControl.myComboBox)("TaxOfficePrefecture")
        Me.TaxOffice = Make(Of UserControl.myComboBox)("TaxOffice")
        Me.cmbAddrKen = Make(Of UserControl.myComboBox)("cmbAddrKen")
        Me.cmbAddr = Make(Of UserControl.myComboBox)("cmbAddr")
        Me.Sex = Make(Of UserControl.myComboBox)("Sex")
        Me.btnSetZeimusyo = Make(Of UserControl.myButton)("btnSetZeimusyo")
        Me.btnSetAddr = Make(Of UserControl.myButton)("btnSetAddr")
        Me.btnAboutETax = Make(Of UserControl.myButton)("btnAboutETax")
        Me.btnPrint = Make(Of UserControl.myButton)("btnPrint")
        Me.btnCancel = Make(Of UserControl.myButton)("btnCancel")
        Me.SuspendLayout()
        Me.HDR_MSG.SetBounds(8, 8, 300, 28)
        Me.Label3.SetBounds(316, 8, 170, 28)
        Me.btnAboutETax.SetBounds(500, 8, 110, 32)
        Me.btnPrint.SetBounds(620, 8, 110, 32)
        Me.btnCancel.SetBounds(740, 8, 110, 32)
        Me.tabTab1.SetBounds(8, 48, 844, 424)
        Me.tabTab1.TabPages.AddRange(New TabPage() {Me.tpgP1, Me.tpgP2, Me.tpgP3})
        Me.Controls.AddRange(New Control() {Me.HDR_MSG, Me.Label3, Me.btnAboutETax, Me.btnPrint, Me.btnCancel, Me.tabTab1})
        '利用者情報・税務署
        Row(Me.tpgP1, 0, Me.Label1, Me.txtRiyosyaNo, Me.lblHelp1)
        Row(Me.tpgP1, 1, Me.Label4, Me.PersonalNumber)
        Me.GroupBox1.SetBounds(4, 64, 820, 72)
        Me.tpgP1.Controls.Add(Me.GroupBox1)
        Row(Me.GroupBox1, 0, Me.Label5, Me.TaxOfficePrefecture, Me.TaxOffice)
        Row(Me.GroupBox1, 1, Me.Label6, Me.btnSetZeimusyo)
        Row(Me.tpgP1, 5, Me.Label7, Me.txtSubmitDate)
        Row(Me.tpgP1, 6, Me.MyLabel10)
        Row(Me.tpgP1, 7, Me.MyLabel11)
        Row(Me.tpgP1, 8, Me.MyLabel12)
        Row(Me.tpgP1, 9, Me.MyLabel13)
        Row(Me.tpgP1, 10, Me.MyLabel14)
        Row(Me.tpgP1, 11, Me.MyLabel15)
        Row(Me.tpgP1, 12, Me.MyLabel16)
        '氏名・住所・電話番号
        Row(Me.tpgP2, 0, Me.Label8, Me.txtSimeiKana)
        Row(Me.tpgP2, 1, Me.Label9, Me.txtSimei)
        Row(Me.tpgP2, 2, Me.Label10, Me.txtPost1, Me.txtPost2, Me.btnSetAddr)
        Row(Me.tpgP2, 3, Me.Label11, Me.cmbAddrKen, Me.cmbAddr)
        Row(Me.tpgP2, 4, Me.Label12, Me.txtAddr, Me.lblHelp2)
        Row(Me.tpgP2, 5, Me.Label13, Me.txtAddrKana)
        Row(Me.tpgP2, 6, Me.Label14, Me.txtTel1, Me.txtTel2, Me.txtTel3, Me.lblHelp3)
        Row(Me.tpgP2, 7, Me.MyLabel17)
        Row(Me.tpgP2, 8, Me.MyLabel18)
        Row(Me.tpgP2, 9, Me.MyLabel19)
        '生年月日・屋号など
        Row(Me.tpgP3, 0, Me.MyLabel1, Me.txtBirthday)
        Row(Me.tpgP3, 1, Me.MyLabel2, Me.Sex)
        Row(Me.tpgP3, 2, Me.MyLabel3, Me.txtSyokugyo)
        Row(Me.tpgP3, 3, Me.MyLabel4, Me.txtYagoKana)
        Row(Me.tpgP3, 4, Me.MyLabel5, Me.txtYago)
        Row(Me.tpgP3, 5, Me.MyLabel6, Me.txtSetainusi)
        Row(Me.tpgP3, 6, Me.MyLabel7, Me.txtZokugara)
        Row(Me.tpgP3, 7, Me.MyLabel8, Me.txtSekininsya)
        Row(Me.tpgP3, 8, Me.MyLabel9, Me.txtNouen)
        Row(Me.tpgP3, 9, Me.MyLabel20)
        Row(Me.tpgP3, 10, Me.MyLabel21)
        Row(Me.tpgP3, 11, Me.MyLabel22)
        Row(Me.tpgP3, 12, Me.MyLabel23)
        Me.ClientSize = New System.Drawing.Size(860, 480)
        Me.KeyPreview = True
        Me.ResumeLayout(False)
    End Sub

    Private Function Make(Of T As {Control, New})(ByVal name As String) As T
        Dim ctl As New T()
        ctl.Name = name
        Return ctl
    End Function

    ' 行 row に見出しラベルと入力欄を左から並べる(見出しだけの行は注記として全幅)
    Private Sub Row(ByVal parent As Control, ByVal row As Integer, ByVal caption As Control, ByVal ParamArray inputs() As Control)
        Dim x As Integer = 170
        Dim y As Integer = If(TypeOf parent Is GroupBox, 16, 8) + row * 28
        caption.SetBounds(8, y, If(inputs.Length = 0, 800, 160), 24)
        parent.Controls.Add(caption)
        For Each ctl As Control In inputs
            Dim w As Integer = If(TypeOf ctl Is UserControl.myLabel, 24, If(TypeOf ctl Is UserControl.myButton, 100, 160))
            ctl.SetBounds(x, y, w, 24)
            parent.Controls.Add(ctl)
            x += w + 6
        Next
    End Sub
End Class
