Option Explicit On 

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    'コードが使うコントロールを作り、各ページにそのまま並べる（テキストボックスはタブページ直下）
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        '1ページ
        Me.Page1TabPage = New TabPage("1ページ") With {.Name = "Page1TabPage"}
        Me.Page1CaptionK = New UserControl.myLabel() With {.Name = "Page1CaptionK"}
        Me.Section1Row01UpperLabelA = New UserControl.myLabel() With {.Name = "Section1Row01UpperLabelA"}
        Me.FifthLabel = New UserControl.myLabel() With {.Name = "FifthLabel"}
        Me.FourthLabel = New UserControl.myLabel() With {.Name = "FourthLabel"}
        Me.ThirdLabel = New UserControl.myLabel() With {.Name = "ThirdLabel"}
        Me.Page1Line01A = New UserControl.myTextBox() With {.Name = "Page1Line01A"}
        Me.Page1Line01B = New UserControl.myTextBox() With {.Name = "Page1Line01B"}
        Me.NoteLabel01C = New UserControl.myLabel() With {.Name = "NoteLabel01C"}
        Me.SecondLabel = New UserControl.myLabel() With {.Name = "SecondLabel"}
        Me.SyncLabelSlot52 = New UserControl.myLabel() With {.Name = "SyncLabelSlot52"}
        Me.SyncLabelSlot46 = New UserControl.myLabel() With {.Name = "SyncLabelSlot46"}
        Me.Group1Label01N = New UserControl.myLabel() With {.Name = "Group1Label01N"}
        Me.NinthLabel = New UserControl.myLabel() With {.Name = "NinthLabel"}
        Me.FirstLabel2 = New UserControl.myLabel() With {.Name = "FirstLabel2"}
        Me.Page1UpperLabelB = New UserControl.myLabel() With {.Name = "Page1UpperLabelB"}
        Me.Page1UpperLabelC = New UserControl.myLabel() With {.Name = "Page1UpperLabelC"}
        Me.Page1UpperLabelD = New UserControl.myLabel() With {.Name = "Page1UpperLabelD"}
        Me.FirstTextBox = New UserControl.myTextBox() With {.Name = "FirstTextBox"}
        Me.Page1Line021B = New UserControl.myTextBox() With {.Name = "Page1Line021B"}
        Me.NoteLabel021C = New UserControl.myLabel() With {.Name = "NoteLabel021C"}
        Me.Page1LabelLowerD = New UserControl.myLabel() With {.Name = "Page1LabelLowerD"}
        Me.SyncLabelSlot51 = New UserControl.myLabel() With {.Name = "SyncLabelSlot51"}
        Me.SyncLabelSlot45 = New UserControl.myLabel() With {.Name = "SyncLabelSlot45"}
        Me.Group1Label02N = New UserControl.myLabel() With {.Name = "Group1Label02N"}
        Me.EighthLabel = New UserControl.myLabel() With {.Name = "EighthLabel"}
        Me.Page2UpperLabelA = New UserControl.myLabel() With {.Name = "Page2UpperLabelA"}
        Me.Page2UpperLabelB = New UserControl.myLabel() With {.Name = "Page2UpperLabelB"}
        Me.Page2UpperLabelC = New UserControl.myLabel() With {.Name = "Page2UpperLabelC"}
        Me.Page2UpperLabelD = New UserControl.myLabel() With {.Name = "Page2UpperLabelD"}
        Me.Page1Line022A = New UserControl.myTextBox() With {.Name = "Page1Line022A"}
        Me.Page1Line022B = New UserControl.myTextBox() With {.Name = "Page1Line022B"}
        Me.NoteLabel022C = New UserControl.myLabel() With {.Name = "NoteLabel022C"}
        Me.Page2LabelLowerD = New UserControl.myLabel() With {.Name = "Page2LabelLowerD"}
        Me.SyncLabelSlot50 = New UserControl.myLabel() With {.Name = "SyncLabelSlot50"}
        Me.SyncLabelSlot44 = New UserControl.myLabel() With {.Name = "SyncLabelSlot44"}
        Me.ThirteenthLabel = New UserControl.myLabel() With {.Name = "ThirteenthLabel"}
        Me.SeventhLabel = New UserControl.myLabel() With {.Name = "SeventhLabel"}
        Me.Page3UpperLabelA = New UserControl.myLabel() With {.Name = "Page3UpperLabelA"}
        Me.Page3UpperLabelB = New UserControl.myLabel() With {.Name = "Page3UpperLabelB"}
        Me.Page3UpperLabelC = New UserControl.myLabel() With {.Name = "Page3UpperLabelC"}
        Me.Page3UpperLabelD = New UserControl.myLabel() With {.Name = "Page3UpperLabelD"}
        Me.Page1Line03A = New UserControl.myTextBox() With {.Name = "Page1Line03A"}
        Me.Page1Line03B = New UserControl.myTextBox() With {.Name = "Page1Line03B"}
        Me.NoteLabel03C = New UserControl.myLabel() With {.Name = "NoteLabel03C"}
        Me.Page3LabelLowerD = New UserControl.myLabel() With {.Name = "Page3LabelLowerD"}
        Me.SyncLabelSlot49 = New UserControl.myLabel() With {.Name = "SyncLabelSlot49"}
        Me.SyncLabelSlot43 = New UserControl.myLabel() With {.Name = "SyncLabelSlot43"}
        Me.Group1Label03N = New UserControl.myLabel() With {.Name = "Group1Label03N"}
        Me.Page0LabelK = New UserControl.myLabel() With {.Name = "Page0LabelK"}
        Me.Page0UpperLabelA = New UserControl.myLabel() With {.Name = "Page0UpperLabelA"}
        Me.Page0UpperLabelB = New UserControl.myLabel() With {.Name = "Page0UpperLabelB"}
        Me.Page0UpperLabelC = New UserControl.myLabel() With {.Name = "Page0UpperLabelC"}
        Me.Page0UpperLabelD = New UserControl.myLabel() With {.Name = "Page0UpperLabelD"}
        Me.Page0LowerTextA = New UserControl.myTextBox() With {.Name = "Page0LowerTextA"}
        Me.Page0LowerTextB = New UserControl.myTextBox() With {.Name = "Page0LowerTextB"}
        Me.NoteLabel00C = New UserControl.myLabel() With {.Name = "NoteLabel00C"}
        Me.Page0LabelLowerD = New UserControl.myLabel() With {.Name = "Page0LabelLowerD"}
        Me.SyncLabelSlot48 = New UserControl.myLabel() With {.Name = "SyncLabelSlot48"}
        Me.Group1Label00N = New UserControl.myLabel() With {.Name = "Group1Label00N"}
        Me.Page4LabelK = New UserControl.myLabel() With {.Name = "Page4LabelK"}
        Me.TwelfthLabel = New UserControl.myLabel() With {.Name = "TwelfthLabel"}
        Me.EleventhLabel = New UserControl.myLabel() With {.Name = "EleventhLabel"}
        Me.TenthLabel = New UserControl.myLabel() With {.Name = "TenthLabel"}
        Me.SyncLabelSlot47 = New UserControl.myLabel() With {.Name = "SyncLabelSlot47"}
        Me.SyncLabelSlot41 = New UserControl.myLabel() With {.Name = "SyncLabelSlot41"}
        Me.SyncLabelSlot25 = New UserControl.myLabel() With {.Name = "SyncLabelSlot25"}
        Me.Section1Row05UpperLabelK = New UserControl.myLabel() With {.Name = "Section1Row05UpperLabelK"}
        Me.SyncLabelSlot19 = New UserControl.myLabel() With {.Name = "SyncLabelSlot19"}
        Me.Section1Row06UpperLabelK = New UserControl.myLabel() With {.Name = "Section1Row06UpperLabelK"}
        Me.SyncLabelSlot05 = New UserControl.myLabel() With {.Name = "SyncLabelSlot05"}
        Me.SyncLabelSlot35 = New UserControl.myLabel() With {.Name = "SyncLabelSlot35"}
        PlaceRows(Me.Page1TabPage, New Control()() {
            New Control() {Me.Page1CaptionK, Me.Section1Row01UpperLabelA, Me.FifthLabel, Me.FourthLabel, Me.ThirdLabel, Me.Page1Line01A, Me.Page1Line01B, Me.NoteLabel01C, Me.SecondLabel, Me.SyncLabelSlot52, Me.SyncLabelSlot46, Me.Group1Label01N},
            New Control() {Me.NinthLabel, Me.FirstLabel2, Me.Page1UpperLabelB, Me.Page1UpperLabelC, Me.Page1UpperLabelD, Me.FirstTextBox, Me.Page1Line021B, Me.NoteLabel021C, Me.Page1LabelLowerD, Me.SyncLabelSlot51, Me.SyncLabelSlot45, Me.Group1Label02N},
            New Control() {Me.EighthLabel, Me.Page2UpperLabelA, Me.Page2UpperLabelB, Me.Page2UpperLabelC, Me.Page2UpperLabelD, Me.Page1Line022A, Me.Page1Line022B, Me.NoteLabel022C, Me.Page2LabelLowerD, Me.SyncLabelSlot50, Me.SyncLabelSlot44, Me.ThirteenthLabel},
            New Control() {Me.SeventhLabel, Me.Page3UpperLabelA, Me.Page3UpperLabelB, Me.Page3UpperLabelC, Me.Page3UpperLabelD, Me.Page1Line03A, Me.Page1Line03B, Me.NoteLabel03C, Me.Page3LabelLowerD, Me.SyncLabelSlot49, Me.SyncLabelSlot43, Me.Group1Label03N},
            New Control() {Me.Page0LabelK, Me.Page0UpperLabelA, Me.Page0UpperLabelB, Me.Page0UpperLabelC, Me.Page0UpperLabelD, Me.Page0LowerTextA, Me.Page0LowerTextB, Me.NoteLabel00C, Me.Page0LabelLowerD, Me.SyncLabelSlot48, Nothing, Me.Group1Label00N},
            New Control() {Me.Page4LabelK, Nothing, Nothing, Nothing, Nothing, Me.TwelfthLabel, Me.EleventhLabel, Me.TenthLabel, Nothing, Me.SyncLabelSlot47, Me.SyncLabelSlot41},
            New Control() {Me.SyncLabelSlot25, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Me.Section1Row05UpperLabelK},
            New Control() {Me.SyncLabelSlot19, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Me.Section1Row06UpperLabelK},
            New Control() {Me.SyncLabelSlot05, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Me.SyncLabelSlot35}})
        '3ページ
        Me.TabPage3 = New TabPage("3ページ") With {.Name = "TabPage3"}
        Me.ThirdLabel2 = New UserControl.myLabel() With {.Name = "ThirdLabel2"}
        Me.FourthLabel2 = New UserControl.myLabel() With {.Name = "FourthLabel2"}
        Me.Row03TitleLabel = New UserControl.myLabel() With {.Name = "Row03TitleLabel"}
        Me.LabelBThree = New UserControl.myLabel() With {.Name = "LabelBThree"}
        Me.LabelCThree = New UserControl.myLabel() With {.Name = "LabelCThree"}
        Me.SecondLabel2 = New UserControl.myLabel() With {.Name = "SecondLabel2"}
        Me.FirstTextBox2 = New UserControl.myTextBox() With {.Name = "FirstTextBox2"}
        Me.LabelTwelveA = New UserControl.myLabel() With {.Name = "LabelTwelveA"}
        Me.Page3Row12B = New UserControl.myTextBox() With {.Name = "Page3Row12B"}
        Me.Page3Row12C = New UserControl.myTextBox() With {.Name = "Page3Row12C"}
        Me.LabelThirteenA = New UserControl.myLabel() With {.Name = "LabelThirteenA"}
        Me.LabelBThirteen = New UserControl.myLabel() With {.Name = "LabelBThirteen"}
        Me.LabelCThirteen = New UserControl.myLabel() With {.Name = "LabelCThirteen"}
        Me.LabelFourteen = New UserControl.myLabel() With {.Name = "LabelFourteen"}
        Me.LabelFifteen = New UserControl.myLabel() With {.Name = "LabelFifteen"}
        Me.LabelSixteen = New UserControl.myLabel() With {.Name = "LabelSixteen"}
        PlaceRows(Me.TabPage3, New Control()() {
            New Control() {Me.ThirdLabel2},
            New Control() {Me.FourthLabel2},
            New Control() {Me.Row03TitleLabel, Me.LabelBThree, Me.LabelCThree},
            New Control() {Me.SecondLabel2},
            New Control() {Me.FirstTextBox2},
            New Control() {Me.LabelTwelveA, Me.Page3Row12B, Me.Page3Row12C},
            New Control() {Me.LabelThirteenA, Me.LabelBThirteen, Me.LabelCThirteen},
            New Control() {Me.LabelFourteen},
            New Control() {Me.LabelFifteen},
            New Control() {Me.LabelSixteen}})
        '4ページ
        Me.TabPage4 = New TabPage("4ページ") With {.Name = "TabPage4"}
        Me.Section4Row01ColumnB = New UserControl.myLabel() With {.Name = "Section4Row01ColumnB"}
        Me.Section4Row01ColumnC = New UserControl.myLabel() With {.Name = "Section4Row01ColumnC"}
        Me.Section4Row02ColumnB = New UserControl.myLabel() With {.Name = "Section4Row02ColumnB"}
        Me.Section4Row02ColumnC = New UserControl.myLabel() With {.Name = "Section4Row02ColumnC"}
        Me.Slot4Label03B = New UserControl.myLabel() With {.Name = "Slot4Label03B"}
        Me.Slot4Label03C = New UserControl.myLabel() With {.Name = "Slot4Label03C"}
        Me.Page4Row04B = New UserControl.myTextBox() With {.Name = "Page4Row04B"}
        Me.Page4Row04C = New UserControl.myTextBox() With {.Name = "Page4Row04C"}
        Me.Page4Row05B = New UserControl.myTextBox() With {.Name = "Page4Row05B"}
        Me.Page4Row05C = New UserControl.myTextBox() With {.Name = "Page4Row05C"}
        Me.Page4Row06B = New UserControl.myTextBox() With {.Name = "Page4Row06B"}
        Me.Page4Row06C = New UserControl.myTextBox() With {.Name = "Page4Row06C"}
        Me.Page4Row07B = New UserControl.myTextBox() With {.Name = "Page4Row07B"}
        Me.Page4Row07C = New UserControl.myTextBox() With {.Name = "Page4Row07C"}
        Me.Page4Row08B = New UserControl.myTextBox() With {.Name = "Page4Row08B"}
        Me.Page4Row08C = New UserControl.myTextBox() With {.Name = "Page4Row08C"}
        Me.Page4Row09B = New UserControl.myTextBox() With {.Name = "Page4Row09B"}
        Me.Page4Row09C = New UserControl.myTextBox() With {.Name = "Page4Row09C"}
        Me.Slot4Label10B = New UserControl.myLabel() With {.Name = "Slot4Label10B"}
        Me.Slot4Label10C = New UserControl.myLabel() With {.Name = "Slot4Label10C"}
        Me.OptionRadio = New RadioButton() With {.Name = "OptionRadio"}
        Me.ModeRadio = New RadioButton() With {.Name = "ModeRadio"}
        Me.Section4Option13 = New RadioButton() With {.Name = "Section4Option13"}
        PlaceRows(Me.TabPage4, New Control()() {
            New Control() {Me.Section4Row01ColumnB, Me.Section4Row01ColumnC},
            New Control() {Me.Section4Row02ColumnB, Me.Section4Row02ColumnC},
            New Control() {Me.Slot4Label03B, Me.Slot4Label03C},
            New Control() {Me.Page4Row04B, Me.Page4Row04C},
            New Control() {Me.Page4Row05B, Me.Page4Row05C},
            New Control() {Me.Page4Row06B, Me.Page4Row06C},
            New Control() {Me.Page4Row07B, Me.Page4Row07C},
            New Control() {Me.Page4Row08B, Me.Page4Row08C},
            New Control() {Me.Page4Row09B, Me.Page4Row09C},
            New Control() {Me.Slot4Label10B, Me.Slot4Label10C},
            New Control() {Me.OptionRadio, Me.ModeRadio, Me.Section4Option13}})
        '5ページ
        Me.TabPage5 = New TabPage("5ページ") With {.Name = "TabPage5"}
        Me.Slot5Label01B = New UserControl.myLabel() With {.Name = "Slot5Label01B"}
        Me.Slot5Label01C = New UserControl.myLabel() With {.Name = "Slot5Label01C"}
        Me.Slot5Label01D = New UserControl.myLabel() With {.Name = "Slot5Label01D"}
        Me.Group5Item04Badge = New UserControl.myLabel() With {.Name = "Group5Item04Badge"}
        Me.Group5Item04Caption = New UserControl.myLabel() With {.Name = "Group5Item04Caption"}
        Me.Group5Item04Display = New UserControl.myLabel() With {.Name = "Group5Item04Display"}
        Me.Group5Item05Badge = New UserControl.myLabel() With {.Name = "Group5Item05Badge"}
        Me.Group5Item05Caption = New UserControl.myLabel() With {.Name = "Group5Item05Caption"}
        Me.Group5Item05Display = New UserControl.myLabel() With {.Name = "Group5Item05Display"}
        Me.Group5Item06Badge = New UserControl.myLabel() With {.Name = "Group5Item06Badge"}
        Me.Group5Item06Caption = New UserControl.myLabel() With {.Name = "Group5Item06Caption"}
        Me.Group5Item06Display = New UserControl.myLabel() With {.Name = "Group5Item06Display"}
        Me.Group5Item07Badge = New UserControl.myLabel() With {.Name = "Group5Item07Badge"}
        Me.Group5Item07Caption = New UserControl.myLabel() With {.Name = "Group5Item07Caption"}
        Me.Group5Item07Display = New UserControl.myLabel() With {.Name = "Group5Item07Display"}
        Me.Group5Item07Primary = New UserControl.myLabel() With {.Name = "Group5Item07Primary"}
        Me.Group5Item08Badge = New UserControl.myLabel() With {.Name = "Group5Item08Badge"}
        Me.Group5Item08Caption = New UserControl.myLabel() With {.Name = "Group5Item08Caption"}
        Me.Group5Item08Display = New UserControl.myLabel() With {.Name = "Group5Item08Display"}
        Me.Group5Item08Primary = New UserControl.myLabel() With {.Name = "Group5Item08Primary"}
        Me.Group5Item09Badge = New UserControl.myLabel() With {.Name = "Group5Item09Badge"}
        Me.Group5Item09Caption = New UserControl.myLabel() With {.Name = "Group5Item09Caption"}
        Me.Group5Item09Display = New UserControl.myLabel() With {.Name = "Group5Item09Display"}
        Me.Group5Item09Primary = New UserControl.myLabel() With {.Name = "Group5Item09Primary"}
        Me.Group5Item10Badge = New UserControl.myLabel() With {.Name = "Group5Item10Badge"}
        Me.Group5Item10Caption = New UserControl.myLabel() With {.Name = "Group5Item10Caption"}
        Me.Group5Item10Display = New UserControl.myLabel() With {.Name = "Group5Item10Display"}
        Me.Group5Item10Primary = New UserControl.myLabel() With {.Name = "Group5Item10Primary"}
        Me.Group5Item11Badge = New UserControl.myLabel() With {.Name = "Group5Item11Badge"}
        Me.Group5Item11Caption = New UserControl.myLabel() With {.Name = "Group5Item11Caption"}
        Me.Group5Item11Display = New UserControl.myLabel() With {.Name = "Group5Item11Display"}
        Me.Group5Item11Primary = New UserControl.myLabel() With {.Name = "Group5Item11Primary"}
        Me.Row12NameLabel = New UserControl.myLabel() With {.Name = "Row12NameLabel"}
        Me.Row12CodeLabel = New UserControl.myLabel() With {.Name = "Row12CodeLabel"}
        Me.Row12DescLabel = New UserControl.myLabel() With {.Name = "Row12DescLabel"}
        Me.Row12PriceLabel = New UserControl.myLabel() With {.Name = "Row12PriceLabel"}
        Me.Row13NameLabel = New UserControl.myLabel() With {.Name = "Row13NameLabel"}
        Me.Row13CodeLabel = New UserControl.myLabel() With {.Name = "Row13CodeLabel"}
        Me.Row13DescLabel = New UserControl.myLabel() With {.Name = "Row13DescLabel"}
        Me.Row14NameLabel = New UserControl.myLabel() With {.Name = "Row14NameLabel"}
        Me.Row14CodeLabel = New UserControl.myLabel() With {.Name = "Row14CodeLabel"}
        Me.Row14DescLabel = New UserControl.myLabel() With {.Name = "Row14DescLabel"}
        Me.Row15NameLabel = New UserControl.myLabel() With {.Name = "Row15NameLabel"}
        Me.Row15CodeLabel = New UserControl.myLabel() With {.Name = "Row15CodeLabel"}
        Me.Row15DescLabel = New UserControl.myLabel() With {.Name = "Row15DescLabel"}
        Me.Row16NameLabel = New UserControl.myLabel() With {.Name = "Row16NameLabel"}
        Me.Row16CodeLabel = New UserControl.myLabel() With {.Name = "Row16CodeLabel"}
        Me.Row16DescLabel = New UserControl.myLabel() With {.Name = "Row16DescLabel"}
        Me.Row17NameLabel = New UserControl.myLabel() With {.Name = "Row17NameLabel"}
        Me.Row17CodeLabel = New UserControl.myLabel() With {.Name = "Row17CodeLabel"}
        Me.Row17DescLabel = New UserControl.myLabel() With {.Name = "Row17DescLabel"}
        Me.Row18NameLabel = New UserControl.myLabel() With {.Name = "Row18NameLabel"}
        Me.Row18CodeLabel = New UserControl.myLabel() With {.Name = "Row18CodeLabel"}
        Me.Row18DescLabel = New UserControl.myLabel() With {.Name = "Row18DescLabel"}
        Me.Row19NameLabel = New UserControl.myLabel() With {.Name = "Row19NameLabel"}
        Me.Row19CodeLabel = New UserControl.myLabel() With {.Name = "Row19CodeLabel"}
        Me.Row19DescLabel = New UserControl.myLabel() With {.Name = "Row19DescLabel"}
        Me.Group5Item20Badge = New UserControl.myLabel() With {.Name = "Group5Item20Badge"}
        Me.Group5Item20Caption = New UserControl.myLabel() With {.Name = "Group5Item20Caption"}
        Me.Group5Item20Display = New UserControl.myLabel() With {.Name = "Group5Item20Display"}
        Me.StatusLabelB = New UserControl.myLabel() With {.Name = "StatusLabelB"}
        Me.StatusLabelC = New UserControl.myLabel() With {.Name = "StatusLabelC"}
        Me.Group5Item21Display = New UserControl.myLabel() With {.Name = "Group5Item21Display"}
        Me.DetailLabelB = New UserControl.myLabel() With {.Name = "DetailLabelB"}
        Me.DetailLabelC = New UserControl.myLabel() With {.Name = "DetailLabelC"}
        Me.DetailLabelD = New UserControl.myLabel() With {.Name = "DetailLabelD"}
        PlaceRows(Me.TabPage5, New Control()() {
            New Control() {Me.Slot5Label01B, Me.Slot5Label01C, Me.Slot5Label01D},
            New Control() {Me.Group5Item04Badge, Me.Group5Item04Caption, Me.Group5Item04Display},
            New Control() {Me.Group5Item05Badge, Me.Group5Item05Caption, Me.Group5Item05Display},
            New Control() {Me.Group5Item06Badge, Me.Group5Item06Caption, Me.Group5Item06Display},
            New Control() {Me.Group5Item07Badge, Me.Group5Item07Caption, Me.Group5Item07Display, Me.Group5Item07Primary},
            New Control() {Me.Group5Item08Badge, Me.Group5Item08Caption, Me.Group5Item08Display, Me.Group5Item08Primary},
            New Control() {Me.Group5Item09Badge, Me.Group5Item09Caption, Me.Group5Item09Display, Me.Group5Item09Primary},
            New Control() {Me.Group5Item10Badge, Me.Group5Item10Caption, Me.Group5Item10Display, Me.Group5Item10Primary},
            New Control() {Me.Group5Item11Badge, Me.Group5Item11Caption, Me.Group5Item11Display, Me.Group5Item11Primary},
            New Control() {Me.Row12NameLabel, Me.Row12CodeLabel, Me.Row12DescLabel, Me.Row12PriceLabel},
            New Control() {Me.Row13NameLabel, Me.Row13CodeLabel, Me.Row13DescLabel},
            New Control() {Me.Row14NameLabel, Me.Row14CodeLabel, Me.Row14DescLabel},
            New Control() {Me.Row15NameLabel, Me.Row15CodeLabel, Me.Row15DescLabel},
            New Control() {Me.Row16NameLabel, Me.Row16CodeLabel, Me.Row16DescLabel},
            New Control() {Me.Row17NameLabel, Me.Row17CodeLabel, Me.Row17DescLabel},
            New Control() {Me.Row18NameLabel, Me.Row18CodeLabel, Me.Row18DescLabel},
            New Control() {Me.Row19NameLabel, Me.Row19CodeLabel, Me.Row19DescLabel},
            New Control() {Me.Group5Item20Badge, Me.Group5Item20Caption, Me.Group5Item20Display},
            New Control() {Me.StatusLabelB, Me.StatusLabelC, Me.Group5Item21Display},
            New Control() {Me.DetailLabelB, Me.DetailLabelC, Me.DetailLabelD}})
        '6ページ
        Me.TabPage6 = New TabPage("6ページ") With {.Name = "TabPage6"}
        Me.Group6Label01B = New UserControl.myLabel() With {.Name = "Group6Label01B"}
        Me.Group6Label01C = New UserControl.myLabel() With {.Name = "Group6Label01C"}
        Me.Group6Label01D = New UserControl.myLabel() With {.Name = "Group6Label01D"}
        Me.Group6Label02B = New UserControl.myLabel() With {.Name = "Group6Label02B"}
        Me.Group6Label02C = New UserControl.myLabel() With {.Name = "Group6Label02C"}
        Me.Group6Label02D = New UserControl.myLabel() With {.Name = "Group6Label02D"}
        Me.Group6Label04B = New UserControl.myLabel() With {.Name = "Group6Label04B"}
        Me.Group6Label04C = New UserControl.myLabel() With {.Name = "Group6Label04C"}
        Me.Group6Label04D = New UserControl.myLabel() With {.Name = "Group6Label04D"}
        Me.Group6Label07B = New UserControl.myLabel() With {.Name = "Group6Label07B"}
        Me.Group6Label07C = New UserControl.myLabel() With {.Name = "Group6Label07C"}
        Me.Group6Label07D = New UserControl.myLabel() With {.Name = "Group6Label07D"}
        Me.Group6Label09B = New UserControl.myLabel() With {.Name = "Group6Label09B"}
        Me.Group6Label09C = New UserControl.myLabel() With {.Name = "Group6Label09C"}
        Me.Group6Label09D = New UserControl.myLabel() With {.Name = "Group6Label09D"}
        Me.Group6Label10D = New UserControl.myLabel() With {.Name = "Group6Label10D"}
        Me.Group6Label12B = New UserControl.myLabel() With {.Name = "Group6Label12B"}
        Me.Group6Label12C = New UserControl.myLabel() With {.Name = "Group6Label12C"}
        Me.Group6Label12D = New UserControl.myLabel() With {.Name = "Group6Label12D"}
        Me.Group6Label13D = New UserControl.myLabel() With {.Name = "Group6Label13D"}
        Me.Group6Label15B = New UserControl.myLabel() With {.Name = "Group6Label15B"}
        Me.Group6Label15C = New UserControl.myLabel() With {.Name = "Group6Label15C"}
        Me.Group6Label15D = New UserControl.myLabel() With {.Name = "Group6Label15D"}
        Me.SyncedLabelMain = New UserControl.myLabel() With {.Name = "SyncedLabelMain"}
        PlaceRows(Me.TabPage6, New Control()() {
            New Control() {Me.Group6Label01B, Me.Group6Label01C, Me.Group6Label01D},
            New Control() {Me.Group6Label02B, Me.Group6Label02C, Me.Group6Label02D},
            New Control() {Me.Group6Label04B, Me.Group6Label04C, Me.Group6Label04D},
            New Control() {Me.Group6Label07B, Me.Group6Label07C, Me.Group6Label07D},
            New Control() {Me.Group6Label09B, Me.Group6Label09C, Me.Group6Label09D},
            New Control() {Nothing, Nothing, Me.Group6Label10D},
            New Control() {Me.Group6Label12B, Me.Group6Label12C, Me.Group6Label12D},
            New Control() {Nothing, Nothing, Me.Group6Label13D},
            New Control() {Me.Group6Label15B, Me.Group6Label15C, Me.Group6Label15D},
            New Control() {Nothing, Nothing, Me.SyncedLabelMain}})
        '7ページ
        Me.TabPage7 = New TabPage("7ページ") With {.Name = "TabPage7"}
        Me.Group7Label01 = New UserControl.myLabel() With {.Name = "Group7Label01"}
        Me.ExampleLabel201K = New UserControl.myLabel() With {.Name = "ExampleLabel201K"}
        Me.ExampleLabel201P = New UserControl.myLabel() With {.Name = "ExampleLabel201P"}
        Me.Group7Label02 = New UserControl.myLabel() With {.Name = "Group7Label02"}
        Me.ExampleLabel202K = New UserControl.myLabel() With {.Name = "ExampleLabel202K"}
        Me.ExampleLabel202P = New UserControl.myLabel() With {.Name = "ExampleLabel202P"}
        Me.Group7Label04 = New UserControl.myLabel() With {.Name = "Group7Label04"}
        Me.ExampleLabel203K = New UserControl.myLabel() With {.Name = "ExampleLabel203K"}
        Me.ExampleLabel203P = New UserControl.myLabel() With {.Name = "ExampleLabel203P"}
        Me.Group7Label07 = New UserControl.myLabel() With {.Name = "Group7Label07"}
        Me.ExampleLabel204K = New UserControl.myLabel() With {.Name = "ExampleLabel204K"}
        Me.ExampleLabel204P = New UserControl.myLabel() With {.Name = "ExampleLabel204P"}
        Me.Group7Label09 = New UserControl.myLabel() With {.Name = "Group7Label09"}
        Me.ExampleLabel205K = New UserControl.myLabel() With {.Name = "ExampleLabel205K"}
        Me.ExampleLabel205P = New UserControl.myLabel() With {.Name = "ExampleLabel205P"}
        Me.Group7TextBox10 = New UserControl.myTextBox() With {.Name = "Group7TextBox10"}
        Me.ExampleLabel206K = New UserControl.myLabel() With {.Name = "ExampleLabel206K"}
        Me.Ex2Row06PriceLabel = New UserControl.myLabel() With {.Name = "Ex2Row06PriceLabel"}
        Me.Group7Label11 = New UserControl.myLabel() With {.Name = "Group7Label11"}
        Me.ExampleLabel301E = New UserControl.myLabel() With {.Name = "ExampleLabel301E"}
        Me.ExampleLabel301D = New UserControl.myLabel() With {.Name = "ExampleLabel301D"}
        Me.Group7Label12 = New UserControl.myLabel() With {.Name = "Group7Label12"}
        Me.Group7Label15 = New UserControl.myLabel() With {.Name = "Group7Label15"}
        Me.ExampleLabel440K = New UserControl.myLabel() With {.Name = "ExampleLabel440K"}
        Me.ExampleLabel440S = New UserControl.myLabel() With {.Name = "ExampleLabel440S"}
        Me.ExampleTextBox100 = New UserControl.myTextBox() With {.Name = "ExampleTextBox100"}
        Me.ExampleLabel463K = New UserControl.myLabel() With {.Name = "ExampleLabel463K"}
        Me.ExampleLabel463S = New UserControl.myLabel() With {.Name = "ExampleLabel463S"}
        Me.Group7Label18 = New UserControl.myLabel() With {.Name = "Group7Label18"}
        Me.Group7Label20 = New UserControl.myLabel() With {.Name = "Group7Label20"}
        Me.ExampleLabel540S = New UserControl.myLabel() With {.Name = "ExampleLabel540S"}
        Me.Group7TextBox21 = New UserControl.myTextBox() With {.Name = "Group7TextBox21"}
        Me.ExampleLabel563S = New UserControl.myLabel() With {.Name = "ExampleLabel563S"}
        Me.Group7Label22 = New UserControl.myLabel() With {.Name = "Group7Label22"}
        Me.Group7Label23 = New UserControl.myLabel() With {.Name = "Group7Label23"}
        Me.Group7Label26 = New UserControl.myLabel() With {.Name = "Group7Label26"}
        PlaceRows(Me.TabPage7, New Control()() {
            New Control() {Me.Group7Label01, Me.ExampleLabel201K, Me.ExampleLabel201P},
            New Control() {Me.Group7Label02, Me.ExampleLabel202K, Me.ExampleLabel202P},
            New Control() {Me.Group7Label04, Me.ExampleLabel203K, Me.ExampleLabel203P},
            New Control() {Me.Group7Label07, Me.ExampleLabel204K, Me.ExampleLabel204P},
            New Control() {Me.Group7Label09, Me.ExampleLabel205K, Me.ExampleLabel205P},
            New Control() {Me.Group7TextBox10, Me.ExampleLabel206K, Me.Ex2Row06PriceLabel},
            New Control() {Me.Group7Label11, Me.ExampleLabel301E, Me.ExampleLabel301D},
            New Control() {Me.Group7Label12},
            New Control() {Me.Group7Label15, Me.ExampleLabel440K, Me.ExampleLabel440S},
            New Control() {Me.ExampleTextBox100, Me.ExampleLabel463K, Me.ExampleLabel463S},
            New Control() {Me.Group7Label18},
            New Control() {Me.Group7Label20, Me.ExampleLabel540S},
            New Control() {Me.Group7TextBox21, Me.ExampleLabel563S},
            New Control() {Me.Group7Label22},
            New Control() {Me.Group7Label23},
            New Control() {Me.Group7Label26}})
        Me.tabTab1 = New UserControl.myTabControl() With {.Name = "tabTab1"}
        Me.tabTab1.TabPages.AddRange(New TabPage() {Me.Page1TabPage, Me.TabPage3, Me.TabPage4, Me.TabPage5, Me.TabPage6, Me.TabPage7})
        Me.lblTitle = New UserControl.myLabel() With {.Name = "lblTitle"}
        Me.HDR_MSG = New UserControl.myLabel() With {.Name = "HDR_MSG"}
        Me.lblLink1 = New LinkLabel() With {.Name = "lblLink1"}
        Me.btnExport = New UserControl.myButton() With {.Name = "btnExport", .Text = "出力(F6)"}
        Me.btnPreview = New UserControl.myButton() With {.Name = "btnPreview", .Text = "プレビュー(F7)"}
        Me.btnPrint = New UserControl.myButton() With {.Name = "btnPrint", .Text = "印刷(F8)"}
        Me.btnOK = New UserControl.myButton() With {.Name = "btnOK", .Text = "実行(F10)"}
        Me.btnCancel = New UserControl.myButton() With {.Name = "btnCancel", .Text = "閉じる(F12)"}
        PlaceFrame(Me, Me.lblTitle, Me.HDR_MSG, Me.tabTab1, Me.lblLink1, New Control() {Me.btnExport, Me.btnPreview, Me.btnPrint, Me.btnOK, Me.btnCancel})
        Me.Name = "MainForm"
    End Sub

    '画面の枠：見出し・メッセージ・タブ・リンクとファンクションボタンを置く
    Friend Shared Sub PlaceFrame(ByVal frm As Form, ByVal title As Control, ByVal msg As Control, ByVal tab As Control, ByVal link As Control, ByVal buttons As Control())
        ' The tab's right edge (8+1124=1132) lines up with the message box's right edge
        ' (716+416=1132).
        title.SetBounds(8, 8, 700, 24)
        msg.SetBounds(716, 8, 416, 24)
        tab.SetBounds(8, 40, 1124, 600)
        link.SetBounds(8, 652, 300, 24)
        ' Buttons sit 148 apart, so the fifth (i=4) starts at 992 and ends at 1132, on that same
        ' right edge.
        For i As Integer = 0 To buttons.Length - 1 : buttons(i).SetBounds(400 + i * 148, 648, 140, 30) : Next
        frm.Controls.AddRange(buttons)
        frm.Controls.AddRange(New Control() {title, msg, tab, link})
        frm.ClientSize = New Size(1140, 684)
        ' Lets the form receive key presses before the focused control.
        frm.KeyPreview = True
    End Sub

    '行ごとに左から並べる
    Friend Shared Sub PlaceRows(ByVal page As Control, ByVal rows As Control()())
        For r As Integer = 0 To rows.Length - 1
            For c As Integer = 0 To rows(r).Length - 1
                ' Nothing leaves its cell empty, so later controls in the row keep their column.
                If rows(r)(c) IsNot Nothing Then
                    ' Fixed 92×24 grid of 88×20 cells, e.g. row 2, column 10 lands at (924, 52).
                    rows(r)(c).SetBounds(4 + c * 92, 4 + r * 24, 88, 20)
                    If TypeOf rows(r)(c) Is Label Then DirectCast(rows(r)(c), Label).BorderStyle = BorderStyle.FixedSingle
                    page.Controls.Add(rows(r)(c))
                End If
            Next
        Next
    End Sub

#End Region

End Class
