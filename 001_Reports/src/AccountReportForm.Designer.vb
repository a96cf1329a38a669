Partial Class AccountReportForm
    Inherits System.Windows.Forms.Form

    Private _hasLoaded As Boolean = False
    Private _pageIndex As Integer = 0

    Public Sub New()
        MyBase.New()
        BuildLayout()
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Windows フォーム デザイナで必要です。"
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents lblFilterKamokuY1 As UserControl.myLabel
    Friend WithEvents btnPrint As UserControl.myButton
    Friend WithEvents Label6 As UserControl.myLabel
    Friend WithEvents cmdRelSisan As UserControl.myButton
    Friend WithEvents EndMonthCombo As UserControl.myComboBox
    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents StartMonthCombo As UserControl.myComboBox
    Friend WithEvents cmdSelSisan As UserControl.myButton
    Friend WithEvents Label1 As UserControl.myLabel
    Friend WithEvents cmdRelHusai As UserControl.myButton
    Friend WithEvents MyLabel5 As UserControl.myLabel
    Friend WithEvents cmdSelHusai As UserControl.myButton
    Friend WithEvents lblGridHelp As UserControl.myLabel
    Friend WithEvents cmdRelAll As UserControl.myButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSelAll As UserControl.myButton
    Friend WithEvents cmdSelSyunyu As UserControl.myButton
    Friend WithEvents chkKaipage As System.Windows.Forms.CheckBox
    Friend WithEvents MyLabel4 As UserControl.myLabel
    Friend WithEvents btnExport As UserControl.myButton
    Friend WithEvents cmdRelSyunyu As UserControl.myButton
    Friend WithEvents cmdRelSisyutu As UserControl.myButton
    Friend WithEvents HDR_MSG As UserControl.myLabel
    Friend WithEvents SttsBar2 As System.Windows.Forms.StatusBar
    Friend WithEvents lblTitle As UserControl.myLabel
    Friend WithEvents MyLabel3 As UserControl.myLabel
    Friend WithEvents cmdSelSisyutu As UserControl.myButton
    Friend WithEvents btnPreview As UserControl.myButton
    Friend WithEvents MyLabel2 As UserControl.myLabel
    Friend WithEvents lblFilterKamokuY2 As UserControl.myLabel
    Friend WithEvents MyLabel1 As UserControl.myLabel
    Friend WithEvents rdoFilterKamokuY As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFilterKamokuN As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LB_001 As UserControl.myLabel
    Friend WithEvents lblFilterKamokuN As UserControl.myLabel
    Friend WithEvents DataGrid As UserControl.myC1TrueDBGrid
#End Region

End Class
