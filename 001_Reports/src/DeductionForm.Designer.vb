Partial Class DeductionForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label335 As UserControl.myLabel
    Friend WithEvents Label336 As UserControl.myLabel
    Friend WithEvents txtTokusyu As UserControl.myTextBox
    Friend WithEvents Label71 As UserControl.myLabel
    Friend WithEvents Label72 As UserControl.myLabel
    Friend WithEvents Label73 As UserControl.myLabel
    Friend WithEvents Label37 As UserControl.myLabel
    Friend WithEvents AmountTextBox1 As UserControl.myTextBox
    Friend WithEvents AmountTextBox2 As UserControl.myTextBox
    Friend WithEvents BasisLabel As UserControl.myLabel
    Friend WithEvents AllowanceText As UserControl.myTextBox
    Friend WithEvents TotalLabel As UserControl.myLabel
    Friend WithEvents BaseAmountBox As UserControl.myTextBox
    Friend WithEvents AvailableAmountLabel As UserControl.myLabel
    Friend WithEvents Label6 As UserControl.myLabel
    Friend WithEvents Label8 As UserControl.myLabel
    Friend WithEvents DeductionOption1Radio As System.Windows.Forms.RadioButton
    Friend WithEvents DeductionNoRadio As System.Windows.Forms.RadioButton
    Friend WithEvents FirstBracketLabel As UserControl.myLabel
    Friend WithEvents FirstBracketRemainderLabel As UserControl.myLabel
    Friend WithEvents FeeLabel As UserControl.myLabel
    Friend WithEvents NoteLabel3 As UserControl.myLabel
    Friend WithEvents Label9 As UserControl.myLabel
    Friend WithEvents Label11 As UserControl.myLabel
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label12 As UserControl.myLabel
    Friend WithEvents tabTab1 As UserControl.myTabControl
    Friend WithEvents Label13 As UserControl.myLabel
    Friend WithEvents MyLabel1 As UserControl.myLabel
    Friend WithEvents MyLabel3 As UserControl.myLabel
    Friend WithEvents MyLabel9 As UserControl.myLabel
    Friend WithEvents MyLabel2 As UserControl.myLabel
    Friend WithEvents AdjustmentBox As UserControl.myTextBox
    Friend WithEvents MyLabel4 As UserControl.myLabel
    Friend WithEvents btnSel3 As UserControl.myButton
    Friend WithEvents btnSel2 As UserControl.myButton
    Friend WithEvents MyLabel6 As UserControl.myLabel
    Friend WithEvents btnSel1 As UserControl.myButton
    Friend WithEvents TotalLabelSecond As UserControl.myLabel
    Friend WithEvents TotalLabelThird As UserControl.myLabel
    Friend WithEvents TotalLabelFirst As UserControl.myLabel
End Class
