Partial Public Class DataEntryForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents GRD3 As UserControl.myC1TrueDBGrid
    Friend WithEvents GRD4 As UserControl.myC1TrueDBGrid
    Friend WithEvents tabTab4 As UserControl.myTabControl
    Friend WithEvents GRD5 As UserControl.myC1TrueDBGrid
    Friend WithEvents GRD6 As UserControl.myC1TrueDBGrid
    Friend WithEvents tabTab5 As UserControl.myTabControl
    Friend WithEvents GRD7 As UserControl.myC1TrueDBGrid
    Friend WithEvents GRD8 As UserControl.myC1TrueDBGrid
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage

End Class
