Partial Class MainForm2
    Inherits System.Windows.Forms.Form

    Friend WithEvents Row08UpperLabelA As UserControl.myLabel
    Friend WithEvents Row08LowerTextBoxA As UserControl.myTextBox
    Friend WithEvents Row08Label As UserControl.myLabel
    Friend WithEvents Row16LowerLabelD As UserControl.myLabel
    Friend WithEvents Row16UpperLabelD As UserControl.myLabel
    Friend WithEvents Row16UpperLabelC As UserControl.myLabel
    Friend WithEvents Row16UpperLabelB As UserControl.myLabel
    Friend WithEvents Row16LowerTextBoxB As UserControl.myTextBox
    Friend WithEvents Row16UpperLabelA As UserControl.myLabel
    Friend WithEvents Row16LowerTextBoxA As UserControl.myTextBox
    Friend WithEvents Row15LowerLabelD As UserControl.myLabel
    Friend WithEvents Row15UpperLabelD As UserControl.myLabel
    Friend WithEvents Row15UpperLabelC As UserControl.myLabel
    Friend WithEvents Row15UpperLabelB As UserControl.myLabel
    Friend WithEvents Row15LowerTextBoxB As UserControl.myTextBox
    Friend WithEvents Row15UpperLabelA As UserControl.myLabel
    Friend WithEvents Row15LowerTextBoxA As UserControl.myTextBox
    Friend WithEvents Row14LowerLabelD As UserControl.myLabel
    Friend WithEvents Row14UpperLabelD As UserControl.myLabel
    Friend WithEvents Row14UpperLabelC As UserControl.myLabel
    Friend WithEvents Row14UpperLabelB As UserControl.myLabel
    Friend WithEvents Row14LowerTextBoxB As UserControl.myTextBox
    Friend WithEvents Row14UpperLabelA As UserControl.myLabel
    Friend WithEvents Row14LowerTextBoxA As UserControl.myTextBox
    Friend WithEvents Row13LowerLabelD As UserControl.myLabel
    Friend WithEvents Row13UpperLabelD As UserControl.myLabel
    Friend WithEvents Row13UpperLabelC As UserControl.myLabel
    Friend WithEvents Row13UpperLabelB As UserControl.myLabel
    Friend WithEvents Row13LowerTextBoxB As UserControl.myTextBox
    Friend WithEvents Row13UpperLabelA As UserControl.myLabel
    Friend WithEvents Row13LowerTextBoxA As UserControl.myTextBox
    Friend WithEvents Row12LowerLabelD As UserControl.myLabel
    Friend WithEvents Row12UpperLabelD As UserControl.myLabel
    Friend WithEvents Row12UpperLabelC As UserControl.myLabel
    Friend WithEvents Row12UpperLabelB As UserControl.myLabel
    Friend WithEvents Row12LowerTextBoxB As UserControl.myTextBox
    Friend WithEvents Row12UpperLabelA As UserControl.myLabel
    Friend WithEvents Row12LowerTextBoxA As UserControl.myTextBox
    Friend WithEvents Row11LowerLabelD As UserControl.myLabel
    Friend WithEvents Row11UpperLabelD As UserControl.myLabel
    Friend WithEvents Row11UpperLabelC As UserControl.myLabel
    Friend WithEvents Row11UpperLabelB As UserControl.myLabel
    Friend WithEvents Row11LowerTextBoxB As UserControl.myTextBox
    Friend WithEvents Row11UpperLabelA As UserControl.myLabel
    Friend WithEvents Row11LowerTextBoxA As UserControl.myTextBox
    Friend WithEvents Row10LowerLabelD As UserControl.myLabel
    Friend WithEvents Row10UpperLabelD As UserControl.myLabel
    Friend WithEvents Row10UpperLabelC As UserControl.myLabel
    Friend WithEvents Row10UpperLabelB As UserControl.myLabel
    Friend WithEvents Row10LowerTextBoxB As UserControl.myTextBox
    Friend WithEvents Row10UpperLabelA As UserControl.myLabel
    Friend WithEvents Row10LowerTextBoxA As UserControl.myTextBox

End Class
