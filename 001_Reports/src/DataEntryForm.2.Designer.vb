Partial Class DataEntryForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents drpList1 As UserControl.myC1TrueDBDropdown
    Friend WithEvents drpList2 As UserControl.myC1TrueDBDropdown
    Friend WithEvents drpList3 As UserControl.myC1TrueDBDropdown
    Friend WithEvents drpList4 As UserControl.myC1TrueDBDropdown
    Friend WithEvents drpList5 As UserControl.myC1TrueDBDropdown
    Friend WithEvents drpList6 As UserControl.myC1TrueDBDropdown
    Friend WithEvents drpList7 As UserControl.myC1TrueDBDropdown
    Friend WithEvents drpList8 As UserControl.myC1TrueDBDropdown
    Friend WithEvents btnLineDelete As UserControl.myButton
    Friend WithEvents btnExcel As UserControl.myButton
    Friend WithEvents HDR_MSG As UserControl.myLabel
    Friend WithEvents MyLabel1 As UserControl.myLabel
End Class
