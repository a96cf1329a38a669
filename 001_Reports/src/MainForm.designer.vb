Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        _isDirty = False
        InitializeComponent()
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblTitle As UserControl.myLabel
    Friend WithEvents Label1 As UserControl.myLabel
    Friend WithEvents btnOK As UserControl.myButton
    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents btnPrint As UserControl.myButton
    Friend WithEvents HDR_MSG As UserControl.myLabel
    Friend WithEvents SttsBar2 As System.Windows.Forms.StatusBar
    Friend WithEvents btnPreview As UserControl.myButton
    Friend WithEvents Label75 As UserControl.myLabel
    Friend WithEvents btnExport As UserControl.myButton
    Friend WithEvents tabTab1 As UserControl.myTabControl
    Friend WithEvents MyLabel102 As UserControl.myLabel
    Friend WithEvents MyLabel103 As UserControl.myLabel
    Friend WithEvents MyLabel105 As UserControl.myLabel
    Friend WithEvents MyLabel106 As UserControl.myLabel
    Friend WithEvents MyLabel107 As UserControl.myLabel
    Friend WithEvents MyLabel108 As UserControl.myLabel
    Friend WithEvents MyLabel109 As UserControl.myLabel
    Friend WithEvents MyLabel110 As UserControl.myLabel
    Friend WithEvents MyLabel112 As UserControl.myLabel
    Friend WithEvents MyLabel113 As UserControl.myLabel
    Friend WithEvents Page1CaptionK As UserControl.myLabel
    Friend WithEvents Page4LabelLowerD As UserControl.myLabel
    Friend WithEvents Page4UpperLabelD As UserControl.myLabel
    Friend WithEvents Page4UpperLabelC As UserControl.myLabel
    Friend WithEvents Page4UpperLabelB As UserControl.myLabel
    Friend WithEvents Page4UpperLabelA As UserControl.myLabel
    Friend WithEvents Page4LabelK As UserControl.myLabel
    Friend WithEvents Page0LabelLowerD As UserControl.myLabel
    Friend WithEvents Page0UpperLabelD As UserControl.myLabel
    Friend WithEvents Page0UpperLabelC As UserControl.myLabel
    Friend WithEvents Page0UpperLabelB As UserControl.myLabel
    Friend WithEvents Page0LowerTextB As UserControl.myTextBox
    Friend WithEvents Page0UpperLabelA As UserControl.myLabel
    Friend WithEvents Page0LowerTextA As UserControl.myTextBox
    Friend WithEvents Page0LabelK As UserControl.myLabel
    Friend WithEvents Page3LabelLowerD As UserControl.myLabel
    Friend WithEvents Page3UpperLabelD As UserControl.myLabel
    Friend WithEvents Page3UpperLabelC As UserControl.myLabel
    Friend WithEvents Page3UpperLabelB As UserControl.myLabel
    Friend WithEvents Page1Line03B As UserControl.myTextBox
    Friend WithEvents Page3UpperLabelA As UserControl.myLabel
    Friend WithEvents Page1Line03A As UserControl.myTextBox
    Friend WithEvents Page2LabelLowerD As UserControl.myLabel
    Friend WithEvents Page2UpperLabelD As UserControl.myLabel
    Friend WithEvents Page2UpperLabelC As UserControl.myLabel
    Friend WithEvents Page2UpperLabelB As UserControl.myLabel
    Friend WithEvents Page1Line022B As UserControl.myTextBox
    Friend WithEvents Page2UpperLabelA As UserControl.myLabel
    Friend WithEvents Page1Line022A As UserControl.myTextBox
    Friend WithEvents Page1LabelLowerD As UserControl.myLabel
    Friend WithEvents Page1UpperLabelD As UserControl.myLabel
    Friend WithEvents Page1UpperLabelC As UserControl.myLabel
    Friend WithEvents Page1UpperLabelB As UserControl.myLabel
    Friend WithEvents Page1Line021B As UserControl.myTextBox
End Class
