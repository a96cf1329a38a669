Partial Public Class GridForm2
    Inherits System.Windows.Forms.Form

    Friend WithEvents MyLabel10 As UserControl.myLabel
    Friend WithEvents btnSel2 As UserControl.myButton
    Friend WithEvents btnSel5 As UserControl.myButton
    Friend WithEvents btnSel3 As UserControl.myButton
End Class
