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
End Class
