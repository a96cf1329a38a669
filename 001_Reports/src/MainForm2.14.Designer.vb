Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form


    Friend WithEvents SecondUpperLabel11 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel16 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel15 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel14 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel13 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel17 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel27 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel26 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel25 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel24 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel23 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel22 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel21 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel20 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel19 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel18 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel36 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel35 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel34 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel33 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel32 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel31 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel30 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel29 As UserControl.myLabel
    Friend WithEvents SecondUpperLabel28 As UserControl.myLabel
    Friend WithEvents FirstLowerLabel04 As UserControl.myLabel
    Friend WithEvents FirstLowerLabel00 As UserControl.myLabel
    Friend WithEvents FirstLowerLabel03 As UserControl.myLabel
    Friend WithEvents FirstLowerLabel22 As UserControl.myLabel
    Friend WithEvents FirstLowerLabel21 As UserControl.myLabel
    Friend WithEvents FirstLowerLabel01 As UserControl.myLabel
    Friend WithEvents SecondLowerLabel16 As UserControl.myLabel
    Friend WithEvents SecondLowerLabel15 As UserControl.myLabel
    Friend WithEvents SecondLowerLabel14 As UserControl.myLabel
    Friend WithEvents SecondLowerLabel13 As UserControl.myLabel
    Friend WithEvents SecondLowerLabel12 As UserControl.myLabel
    Friend WithEvents SecondLowerLabel11 As UserControl.myLabel
    Friend WithEvents SecondLowerLabel10 As UserControl.myLabel
    Friend WithEvents SecondLowerLabel09 As UserControl.myLabel
    Friend WithEvents SecondLowerLabel08 As UserControl.myLabel
    Friend WithEvents SecondLowerLabel17 As UserControl.myLabel
    Friend WithEvents SecondLowerLabel27 As UserControl.myLabel
    Friend WithEvents SecondLowerLabel26 As UserControl.myLabel
    Friend WithEvents SecondLowerLabel25 As UserControl.myLabel
    Friend WithEvents SecondLowerLabel24 As UserControl.myLabel
    Friend WithEvents SecondLowerLabel23 As UserControl.myLabel
    Friend WithEvents SecondLowerLabel22 As UserControl.myLabel
    Friend WithEvents SecondLowerLabel21 As UserControl.myLabel
    Friend WithEvents SecondLowerLabel20 As UserControl.myLabel
    Friend WithEvents SecondLowerLabel19 As UserControl.myLabel
    Friend WithEvents SecondLowerLabel18 As UserControl.myLabel
    Friend WithEvents SecondLowerLabel31 As UserControl.myLabel
End Class
