Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで必要です。"
    Friend WithEvents ValueLabelB As UserControl.myLabel
    Friend WithEvents ValueLabelA As UserControl.myLabel
    Friend WithEvents KeyLabel As UserControl.myLabel
    Friend WithEvents MyLabel1 As UserControl.myLabel
    Friend WithEvents MyLabel2 As UserControl.myLabel
    Friend WithEvents MyLabel4 As UserControl.myLabel
    Friend WithEvents MyLabel5 As UserControl.myLabel
    Friend WithEvents MyLabel7 As UserControl.myLabel
    Friend WithEvents MyLabel8 As UserControl.myLabel
    Friend WithEvents MyLabel9 As UserControl.myLabel
    Friend WithEvents MyLabel10 As UserControl.myLabel
    Friend WithEvents MyLabel11 As UserControl.myLabel
    Friend WithEvents MyLabel12 As UserControl.myLabel
    Friend WithEvents MyLabel13 As UserControl.myLabel
    Friend WithEvents MyLabel35 As UserControl.myLabel
    Friend WithEvents MyLabel36 As UserControl.myLabel
    Friend WithEvents MyLabel37 As UserControl.myLabel
    Friend WithEvents MyLabel38 As UserControl.myLabel
    Friend WithEvents MyLabel39 As UserControl.myLabel
    Friend WithEvents MyLabel40 As UserControl.myLabel
    Friend WithEvents MyLabel42 As UserControl.myLabel
    Friend WithEvents MyLabel60 As UserControl.myLabel
    Friend WithEvents MyLabel61 As UserControl.myLabel
    Friend WithEvents MyLabel63 As UserControl.myLabel
    Friend WithEvents MyLabel64 As UserControl.myLabel
    Friend WithEvents MyLabel65 As UserControl.myLabel
    Friend WithEvents MyLabel66 As UserControl.myLabel
    Friend WithEvents MyLabel67 As UserControl.myLabel
    Friend WithEvents MyLabel70 As UserControl.myLabel
    Friend WithEvents MyLabel71 As UserControl.myLabel
    Friend WithEvents MyLabel92 As UserControl.myLabel
    Friend WithEvents MyLabel93 As UserControl.myLabel
    Friend WithEvents MyLabel94 As UserControl.myLabel
    Friend WithEvents MyLabel95 As UserControl.myLabel
    Friend WithEvents MyLabel96 As UserControl.myLabel
    Friend WithEvents MyLabel98 As UserControl.myLabel
    Friend WithEvents MyLabel99 As UserControl.myLabel
    Friend WithEvents MyLabel100 As UserControl.myLabel
    Friend WithEvents MyLabel116 As UserControl.myLabel
    Friend WithEvents MyLabel117 As UserControl.myLabel
    Friend WithEvents MyLabel119 As UserControl.myLabel
    Friend WithEvents MyLabel126 As UserControl.myLabel
    Friend WithEvents MyLabel127 As UserControl.myLabel
    Friend WithEvents MyLabel128 As UserControl.myLabel
    Friend WithEvents MyLabel129 As UserControl.myLabel
    Friend WithEvents MyLabel130 As UserControl.myLabel
    Friend WithEvents MyLabel134 As UserControl.myLabel
    Friend WithEvents MyLabel135 As UserControl.myLabel
    Friend WithEvents MyLabel136 As UserControl.myLabel
    Friend WithEvents MyLabel137 As UserControl.myLabel
    Friend WithEvents MyLabel142 As UserControl.myLabel
    Friend WithEvents MyLabel161 As UserControl.myLabel


#End Region

End Class
