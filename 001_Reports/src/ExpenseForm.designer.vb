Partial Public Class ExpenseForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents name03Label As UserControl.myLabel
    Friend WithEvents name04Label As UserControl.myLabel
    Friend WithEvents name05Label As UserControl.myLabel
    Friend WithEvents name06Label As UserControl.myLabel
    Friend WithEvents name07Label As UserControl.myLabel
    Friend WithEvents no01Label As UserControl.myLabel
    Friend WithEvents no02Label As UserControl.myLabel
    Friend WithEvents no03Label As UserControl.myLabel
    Friend WithEvents no04Label As UserControl.myLabel
    Friend WithEvents no05Label As UserControl.myLabel
    Friend WithEvents no06Label As UserControl.myLabel
    Friend WithEvents no07Label As UserControl.myLabel
    Friend WithEvents no08Label As UserControl.myLabel
    Friend WithEvents no09Label As UserControl.myLabel
    Friend WithEvents column1Label As UserControl.myLabel
    Friend WithEvents column2Label As UserControl.myLabel
    Friend WithEvents column3Label As UserControl.myLabel
    Friend WithEvents column4Label As UserControl.myLabel
    Friend WithEvents column5Label As UserControl.myLabel
    Friend WithEvents column6Label As UserControl.myLabel
    Friend WithEvents captionLabel8 As UserControl.myLabel
    Friend WithEvents captionLabel2 As UserControl.myLabel
    Friend WithEvents captionLabel3 As UserControl.myLabel
    Friend WithEvents captionLabel4 As UserControl.myLabel
    Friend WithEvents captionLabel9 As UserControl.myLabel
    Friend WithEvents captionLabel5 As UserControl.myLabel
    Friend WithEvents captionLabel6 As UserControl.myLabel
    Friend WithEvents captionLabel7 As UserControl.myLabel
    Friend WithEvents HighlightLabel As UserControl.myLabel
    Friend WithEvents extraLabel1 As UserControl.myLabel
    Friend WithEvents expenseLabel19 As UserControl.myLabel
    Friend WithEvents expenseLabel20 As UserControl.myLabel
    Friend WithEvents expenseLabel21 As UserControl.myLabel
    Friend WithEvents expenseLabel22 As UserControl.myLabel
    Friend WithEvents expenseLabel14 As UserControl.myLabel
    Friend WithEvents expenseLabel15 As UserControl.myLabel
    Friend WithEvents expenseLabel16 As UserControl.myLabel
    Friend WithEvents expenseLabel17 As UserControl.myLabel
    Friend WithEvents expenseLabel18 As UserControl.myLabel
    Friend WithEvents expenseLabel23 As UserControl.myLabel
    Friend WithEvents expenseLabel13 As UserControl.myLabel

End Class
