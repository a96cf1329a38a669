' Declares the controls held by MainForm, a Windows Forms window, as fields, along with two pieces
' of private form state: a Boolean flag and a component container. Every control field is Friend
' and WithEvents. Code anywhere in the assembly can reach the controls, and any method with a
' Handles clause for one of them binds to whichever instance the field holds at that moment. Every
' field starts as Nothing, and the flag as False, until it is assigned, so code that touches a
' control must not run before its field is set. Most fields are UserControl.myLabel, mixed with
' UserControl.myTextBox inputs, UserControl.myButton actions, two UserControl.myTabControl hosts,
' two framework TabPage fields, a StatusBar and a LinkLabel.
Imports System.Math
Imports Microsoft.VisualBasic
Imports System.Windows.Forms

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Assigning a new control to a WithEvents field such as this one moves its Handles-bound
    ''' handlers from the old instance to the new one, and assigning Nothing leaves them attached to
    ''' none, so swapping a control at run time keeps its handlers working.
    ''' </summary>
    Friend WithEvents MyLabel258 As UserControl.myLabel
    Friend WithEvents MyLabel291 As UserControl.myLabel
    Friend WithEvents MyLabel301 As UserControl.myLabel
    Friend WithEvents MyLabel8 As UserControl.myLabel
    Friend WithEvents MyLabel305 As UserControl.myLabel
    Friend WithEvents MyLabel9 As UserControl.myLabel
    Friend WithEvents MyLabel10 As UserControl.myLabel
    Friend WithEvents MyLabel240 As UserControl.myLabel
    Friend WithEvents MyLabel11 As UserControl.myLabel
    Friend WithEvents MyLabel12 As UserControl.myLabel
    Friend WithEvents MyLabel13 As UserControl.myLabel
    Friend WithEvents MyLabel239 As UserControl.myLabel
    Friend WithEvents MyLabel274 As UserControl.myLabel
    Friend WithEvents MyLabel5 As UserControl.myLabel
    Friend WithEvents MyLabel7 As UserControl.myLabel
    Friend WithEvents MyLabel29 As UserControl.myLabel
    Friend WithEvents MyLabel263 As UserControl.myLabel
    Friend WithEvents MyLabel31 As UserControl.myLabel
    Friend WithEvents MyLabel32 As UserControl.myLabel
    Friend WithEvents MyLabel33 As UserControl.myLabel
    Friend WithEvents MyLabel34 As UserControl.myLabel
    Friend WithEvents MyLabel35 As UserControl.myLabel
    Friend WithEvents MyLabel36 As UserControl.myLabel
    Friend WithEvents MyLabel37 As UserControl.myLabel
    Friend WithEvents MyLabel38 As UserControl.myLabel
    Friend WithEvents MyLabel39 As UserControl.myLabel
    Friend WithEvents MyLabel40 As UserControl.myLabel
    Friend WithEvents MyLabel272 As UserControl.myLabel
    Friend WithEvents MyLabel42 As UserControl.myLabel
    Friend WithEvents MyLabel2 As UserControl.myLabel
    Friend WithEvents MyLabel1 As UserControl.myLabel
    Friend WithEvents MyLabel270 As UserControl.myLabel
    ''' <summary>
    ''' Page3Row12C is the first field typed UserControl.myTextBox rather than myLabel, and code
    ''' that loops over these fields expecting labels must allow for it.
    ''' </summary>
    Friend WithEvents Page3Row12C As UserControl.myTextBox
    ''' <summary>
    ''' LabelCThree, LabelCThirteen, LabelBThree and LabelBThirteen use column letters B and C like
    ''' the Page and Slot fields, yet they are plain labels whose names carry no page number.
    ''' </summary>
    Friend WithEvents LabelCThree As UserControl.myLabel
    Friend WithEvents LabelCThirteen As UserControl.myLabel
    Friend WithEvents LabelBThirteen As UserControl.myLabel
    Friend WithEvents LabelBThree As UserControl.myLabel
    Friend WithEvents LabelSixteen As UserControl.myLabel
    Friend WithEvents LabelFifteen As UserControl.myLabel
    Friend WithEvents LabelFourteen As UserControl.myLabel
    Friend WithEvents LabelThirteenA As UserControl.myLabel
    Friend WithEvents LabelTwelveA As UserControl.myLabel
    ''' <summary>
    ''' Slot4Label03C and Slot4Label03B, together with Section4Row01ColumnB/C and
    ''' Section4Row02ColumnB/C further down, give rows 01 to 03 of slot 4 label-only B and C cells,
    ''' while rows 04 to 08 use Page4Row text boxes there.
    ''' </summary>
    Friend WithEvents Slot4Label03C As UserControl.myLabel
    Friend WithEvents Slot4Label03B As UserControl.myLabel
    Friend WithEvents titleLabel As UserControl.myLabel
    Friend WithEvents MyLabel268 As UserControl.myLabel
    ''' <summary>
    ''' statusBar2 is the framework StatusBar, not a UserControl type; it shows its Text only while
    ''' ShowPanels is False and its Panels collection when ShowPanels is True.
    ''' </summary>
    Friend WithEvents statusBar2 As System.Windows.Forms.StatusBar
    Friend WithEvents MyLabel267 As UserControl.myLabel
    Friend WithEvents Slot5Label01D As UserControl.myLabel
    Friend WithEvents Slot5Label01C As UserControl.myLabel
    Friend WithEvents Slot5Label01B As UserControl.myLabel
    Friend WithEvents MyLabel265 As UserControl.myLabel
    Friend WithEvents MyLabel264 As UserControl.myLabel
    Friend WithEvents MyLabel250 As UserControl.myLabel
    Friend WithEvents MyLabel261 As UserControl.myLabel
    Friend WithEvents MyLabel257 As UserControl.myLabel
    ''' <summary>
    ''' okButton, cancelButton, exportButton, previewButton and printButton share the
    ''' UserControl.myButton type, so their Click handlers attach through Handles clauses on these
    ''' fields.
    ''' </summary>
    Friend WithEvents okButton As UserControl.myButton
    Friend WithEvents MyLabel256 As UserControl.myLabel
    Friend WithEvents MyLabel255 As UserControl.myLabel
    Friend WithEvents Label75Caption As UserControl.myLabel
    Friend WithEvents MyLabel254 As UserControl.myLabel
    Friend WithEvents MyLabel253 As UserControl.myLabel
    Friend WithEvents MyLabel249 As UserControl.myLabel
    Friend WithEvents MyLabel248 As UserControl.myLabel
    Friend WithEvents MyLabel247 As UserControl.myLabel
    Friend WithEvents MyLabel246 As UserControl.myLabel
    Friend WithEvents MyLabel245 As UserControl.myLabel
    Friend WithEvents MyLabel241 As UserControl.myLabel
    Friend WithEvents MyLabel65 As UserControl.myLabel
    Friend WithEvents MyLabel238 As UserControl.myLabel
    Friend WithEvents MyLabel64 As UserControl.myLabel
    ''' <summary>
    ''' The label prefix here and the MyLabel prefix elsewhere both declare UserControl.myLabel, so
    ''' a field's prefix gives no hint of a different type or behaviour.
    ''' </summary>
    Friend WithEvents label171 As UserControl.myLabel
    Friend WithEvents MyLabel63 As UserControl.myLabel
    Friend WithEvents MyLabel276 As UserControl.myLabel
    Friend WithEvents label82 As UserControl.myLabel
    Friend WithEvents label84 As UserControl.myLabel
    Friend WithEvents label86 As UserControl.myLabel
    Friend WithEvents label88 As UserControl.myLabel
    Friend WithEvents label87 As UserControl.myLabel
    Friend WithEvents label89 As UserControl.myLabel
    Friend WithEvents MyLabel61 As UserControl.myLabel
    Friend WithEvents label90 As UserControl.myLabel
    Friend WithEvents MyLabel60 As UserControl.myLabel
    Friend WithEvents label83 As UserControl.myLabel
    Friend WithEvents label91 As UserControl.myLabel
    Friend WithEvents MyLabel219 As UserControl.myLabel
    Friend WithEvents MyLabel221 As UserControl.myLabel
    Friend WithEvents MyLabel223 As UserControl.myLabel
    Friend WithEvents MyLabel225 As UserControl.myLabel
    Friend WithEvents MyLabel227 As UserControl.myLabel
    ''' <summary>
    ''' tabControl2 and tabControl1 are both UserControl.myTabControl, and their declaration order
    ''' is the reverse of their numbers.
    ''' </summary>
    Friend WithEvents tabControl2 As UserControl.myTabControl
    Friend WithEvents cancelButton As UserControl.myButton
    Friend WithEvents FirstLabel As UserControl.myLabel
    Friend WithEvents label76 As UserControl.myLabel
    Friend WithEvents label85 As UserControl.myLabel
    ''' <summary>
    ''' A LinkLabel raises LinkClicked when a link area is clicked but does not mark itself visited,
    ''' so a handler must set LinkVisited if the link should change colour afterwards.
    ''' </summary>
    Friend WithEvents link1LinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents label167 As UserControl.myLabel
    Friend WithEvents label220 As UserControl.myLabel
    Friend WithEvents MyLabel222 As UserControl.myLabel
    Friend WithEvents MyLabel224 As UserControl.myLabel
    Friend WithEvents MyLabel226 As UserControl.myLabel
    Friend WithEvents MyLabel228 As UserControl.myLabel
    ''' <summary>
    ''' FourthLabel2, ThirdLabel2, SecondLabel2, FirstLabel2 and FirstTextBox2 are separate fields
    ''' from FourthLabel, ThirdLabel, SecondLabel, FirstLabel and FirstTextBox, and nothing in these
    ''' declarations ties a numbered field to its unnumbered namesake.
    ''' </summary>
    Friend WithEvents FourthLabel2 As UserControl.myLabel
    Friend WithEvents MyLabel176 As UserControl.myLabel
    Friend WithEvents ThirdLabel2 As UserControl.myLabel
    Friend WithEvents SecondLabel2 As UserControl.myLabel
    Friend WithEvents exportButton As UserControl.myButton
    Friend WithEvents FirstTextBox2 As UserControl.myTextBox
    Friend WithEvents MyLabel286 As UserControl.myLabel
    Friend WithEvents label242 As UserControl.myLabel
    Friend WithEvents label172 As UserControl.myLabel
    Friend WithEvents MyLabel277 As UserControl.myLabel
    Friend WithEvents previewButton As UserControl.myButton
    ''' <summary>
    ''' Slot4Label11K and the 10B, 10C and 10D labels carry on the slot 4 row pattern past row 08,
    ''' but only as labels, with no matching Page4Row text boxes.
    ''' </summary>
    Friend WithEvents Slot4Label11K As UserControl.myLabel
    Friend WithEvents Slot4Label10D As UserControl.myLabel
    Friend WithEvents Slot4Label10C As UserControl.myLabel
    Friend WithEvents MyLabel207 As UserControl.myLabel
    Friend WithEvents MyLabel279 As UserControl.myLabel
    Friend WithEvents Slot4Label10B As UserControl.myLabel
    Friend WithEvents MyLabel211 As UserControl.myLabel
    ''' <summary>
    ''' Rows 04 to 08 of page 4 each have a B and a C text box, declared out of order, with a P and
    ''' a D label for the same row in slot 4.
    ''' </summary>
    Friend WithEvents Page4Row08C As UserControl.myTextBox
    Friend WithEvents MyLabel209 As UserControl.myLabel
    Friend WithEvents Slot4Label08P As UserControl.myLabel
    Friend WithEvents MyLabel206 As UserControl.myLabel
    Friend WithEvents Page4Row08B As UserControl.myTextBox
    Friend WithEvents MyLabel210 As UserControl.myLabel
    Friend WithEvents MyLabel4 As UserControl.myLabel
    Friend WithEvents Slot4Label08D As UserControl.myLabel
    Friend WithEvents MyLabel208 As UserControl.myLabel
    Friend WithEvents Slot4Label07D As UserControl.myLabel
    Friend WithEvents MyLabel280 As UserControl.myLabel
    Friend WithEvents Slot4Label07P As UserControl.myLabel
    Friend WithEvents Page4Row07B As UserControl.myTextBox
    Friend WithEvents MyLabel282 As UserControl.myLabel
    Friend WithEvents Page4Row07C As UserControl.myTextBox
    Friend WithEvents Slot4Label06D As UserControl.myLabel
    Friend WithEvents Page4Row06C As UserControl.myTextBox
    Friend WithEvents Page4Row06B As UserControl.myTextBox
    Friend WithEvents MyLabel283 As UserControl.myLabel
    Friend WithEvents Slot4Label06P As UserControl.myLabel
    Friend WithEvents Slot4Label05D As UserControl.myLabel
    Friend WithEvents Slot4Label05P As UserControl.myLabel
    Friend WithEvents Page4Row05C As UserControl.myTextBox
    Friend WithEvents Page4Row05B As UserControl.myTextBox
    Friend WithEvents Slot4Label04D As UserControl.myLabel
    Friend WithEvents Page4Row04C As UserControl.myTextBox
    Friend WithEvents Page4Row04B As UserControl.myTextBox
    Friend WithEvents Slot4Label04P As UserControl.myLabel
    Friend WithEvents Slot4Label03D As UserControl.myLabel
    Friend WithEvents Slot4Label02D As UserControl.myLabel
    Friend WithEvents Section4Row02ColumnC As UserControl.myLabel
    Friend WithEvents Section4Row02ColumnB As UserControl.myLabel
    Friend WithEvents Slot4Label01D As UserControl.myLabel
    Friend WithEvents Section4Row01ColumnC As UserControl.myLabel
    Friend WithEvents Section4Row01ColumnB As UserControl.myLabel
    Friend WithEvents MyLabel131 As UserControl.myLabel
    Friend WithEvents MyLabel285 As UserControl.myLabel
    Friend WithEvents MyLabel173 As UserControl.myLabel
    Friend WithEvents MyLabel170 As UserControl.myLabel
    Friend WithEvents MyLabel169 As UserControl.myLabel
    Friend WithEvents MyLabel168 As UserControl.myLabel
    Friend WithEvents hdrMsgLabel As UserControl.myLabel
    ''' <summary>
    ''' PageZero and Page1TabPage are framework TabPage fields, and a TabPage shows its child
    ''' controls only while it belongs to some tab control's TabPages collection.
    ''' </summary>
    Friend WithEvents PageZero As System.Windows.Forms.TabPage
    Friend WithEvents MyLabel136 As UserControl.myLabel
    Friend WithEvents MyLabel135 As UserControl.myLabel
    Friend WithEvents MyLabel134 As UserControl.myLabel
    Friend WithEvents tabControl1 As UserControl.myTabControl
    Friend WithEvents printButton As UserControl.myButton
    Friend WithEvents label385 As UserControl.myLabel
    Friend WithEvents label356 As UserControl.myLabel
    Friend WithEvents label355 As UserControl.myLabel
    Friend WithEvents label94 As UserControl.myLabel
    Friend WithEvents label354 As UserControl.myLabel
    Friend WithEvents label353 As UserControl.myLabel
    Friend WithEvents label92 As UserControl.myLabel
    Friend WithEvents label352 As UserControl.myLabel
    Friend WithEvents label351 As UserControl.myLabel
    Friend WithEvents label350 As UserControl.myLabel
    ''' <summary>
    ''' The ordinal labels from TenthLabel to ThirteenthLabel alternate with numbered label3xx
    ''' fields, so an ordinal name does not match the number of the label next to it.
    ''' </summary>
    Friend WithEvents ThirteenthLabel As UserControl.myLabel
    Friend WithEvents label349 As UserControl.myLabel
    Friend WithEvents TwelfthLabel As UserControl.myLabel
    Friend WithEvents label346 As UserControl.myLabel
    Friend WithEvents EleventhLabel As UserControl.myLabel
    Friend WithEvents label343 As UserControl.myLabel
    Friend WithEvents TenthLabel As UserControl.myLabel
    Friend WithEvents label309 As UserControl.myLabel
    Friend WithEvents Page1TabPage As System.Windows.Forms.TabPage
    Friend WithEvents NinthLabel As UserControl.myLabel
    Friend WithEvents label300 As UserControl.myLabel
    Friend WithEvents EighthLabel As UserControl.myLabel
    Friend WithEvents label299 As UserControl.myLabel
    Friend WithEvents SeventhLabel As UserControl.myLabel
    Friend WithEvents label298 As UserControl.myLabel
    ''' <summary>
    ''' Page1Line01A and Page1Line01B are the two page 1 text boxes, and Section1Row01UpperLabelA
    ''' sits between their declarations with the same row number.
    ''' </summary>
    Friend WithEvents Page1Line01A As UserControl.myTextBox
    Friend WithEvents label296 As UserControl.myLabel
    Friend WithEvents Section1Row01UpperLabelA As UserControl.myLabel
    Friend WithEvents label294 As UserControl.myLabel
    Friend WithEvents Page1Line01B As UserControl.myTextBox
    Friend WithEvents label293 As UserControl.myLabel
    Friend WithEvents FifthLabel As UserControl.myLabel
    Friend WithEvents FourthLabel As UserControl.myLabel
    Friend WithEvents label122 As UserControl.myLabel
    Friend WithEvents ThirdLabel As UserControl.myLabel
    Friend WithEvents SecondLabel As UserControl.myLabel
    Friend WithEvents FirstTextBox As UserControl.myTextBox
    Friend WithEvents FirstLabel2 As UserControl.myLabel

    ''' <summary>
    ''' As a Private Boolean it starts False when MainForm is created, and only members of MainForm
    ''' can read or change it.
    ''' </summary>
    Private _isDirty As Boolean
    ''' <summary>
    ''' It starts as Nothing, so calling Dispose on it without a check throws a
    ''' NullReferenceException. Once it is assigned, disposing the IContainer disposes every
    ''' component added to it, so a component is freed this way only if it was added before that
    ''' call.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer
End Class
