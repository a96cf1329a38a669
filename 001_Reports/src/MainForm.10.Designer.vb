Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents MyLabel167 As UserControl.myLabel
    Friend WithEvents MyLabel171 As UserControl.myLabel
    Friend WithEvents MyLabel172 As UserControl.myLabel
    Friend WithEvents MyLabel75 As UserControl.myLabel
    Friend WithEvents MyLabel76 As UserControl.myLabel
    Friend WithEvents MyLabel82 As UserControl.myLabel
    Friend WithEvents MyLabel83 As UserControl.myLabel
    Friend WithEvents MyLabel84 As UserControl.myLabel
    Friend WithEvents MyLabel85 As UserControl.myLabel
    Friend WithEvents MyLabel86 As UserControl.myLabel
    Friend WithEvents MyLabel87 As UserControl.myLabel
    Friend WithEvents MyLabel88 As UserControl.myLabel
    Friend WithEvents MyLabel89 As UserControl.myLabel
    Friend WithEvents MyLabel90 As UserControl.myLabel
    Friend WithEvents MyLabel91 As UserControl.myLabel
    Friend WithEvents MyLabel92 As UserControl.myLabel
    Friend WithEvents MyLabel94 As UserControl.myLabel
    Friend WithEvents MyLabel122 As UserControl.myLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MyLabel220 As UserControl.myLabel
    Friend WithEvents MyLabel242 As UserControl.myLabel
    Friend WithEvents MyLabel293 As UserControl.myLabel
    Friend WithEvents MyLabel294 As UserControl.myLabel
    Friend WithEvents MyLabel296 As UserControl.myLabel
    Friend WithEvents MyLabel298 As UserControl.myLabel
    Friend WithEvents MyLabel299 As UserControl.myLabel
    Friend WithEvents MyLabel300 As UserControl.myLabel
    Friend WithEvents MyLabel309 As UserControl.myLabel
    Friend WithEvents MyLabel343 As UserControl.myLabel
    Friend WithEvents MyLabel346 As UserControl.myLabel
    Friend WithEvents MyLabel349 As UserControl.myLabel
    Friend WithEvents MyLabel350 As UserControl.myLabel
    Friend WithEvents MyLabel351 As UserControl.myLabel
    Friend WithEvents MyLabel352 As UserControl.myLabel
    Friend WithEvents MyLabel353 As UserControl.myLabel
    Friend WithEvents MyLabel354 As UserControl.myLabel
    Friend WithEvents MyLabel355 As UserControl.myLabel
    Friend WithEvents MyLabel356 As UserControl.myLabel
    Friend WithEvents MyLabel385 As UserControl.myLabel
End Class
