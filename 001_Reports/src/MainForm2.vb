Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This is a plain Panel, not one of the UserControl types. Members that only myLabel or
    ''' myTextBox offer cannot be used through this field.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Each field in this run is a Friend WithEvents myLabel. Friend lets any code in the same
    ''' assembly read or replace the control. Because the field is WithEvents, assigning a new
    ''' myLabel detaches Handles-bound handlers from the old instance and attaches them to the new
    ''' one. Declaring the field creates no control: until an instance is assigned, the field holds
    ''' Nothing, and any member access through it throws a NullReferenceException.
    ''' </summary>
    Friend WithEvents MyLabel68 As UserControl.myLabel
    Friend WithEvents MyLabel53 As UserControl.myLabel
    Friend WithEvents MyLabel52 As UserControl.myLabel
    Friend WithEvents MyLabel51 As UserControl.myLabel
    Friend WithEvents MyLabel3 As UserControl.myLabel
    Friend WithEvents MyLabel50 As UserControl.myLabel
    Friend WithEvents MyLabel49 As UserControl.myLabel
    Friend WithEvents MyLabel48 As UserControl.myLabel
    Friend WithEvents MyLabel47 As UserControl.myLabel
    Friend WithEvents MyLabel46 As UserControl.myLabel
    Friend WithEvents MyLabel45 As UserControl.myLabel
    Friend WithEvents MyLabel27 As UserControl.myLabel
    ''' <summary>
    ''' The ListLabel suffixes here descend from 230. Declaration order has no effect on what
    ''' appears on screen. WinForms takes tab order from TabIndex and stacking order from the order
    ''' controls sit in a Controls collection, so reordering these lines changes neither.
    ''' </summary>
    Friend WithEvents ListLabel230 As UserControl.myLabel
    Friend WithEvents ListLabel229 As UserControl.myLabel
    Friend WithEvents ListLabel228 As UserControl.myLabel
    Friend WithEvents ListLabel227 As UserControl.myLabel
    Friend WithEvents ListLabel226 As UserControl.myLabel
    Friend WithEvents ListLabel225 As UserControl.myLabel
    Friend WithEvents ListLabel224 As UserControl.myLabel
    Friend WithEvents ListLabel222 As UserControl.myLabel
    Friend WithEvents ListLabel221 As UserControl.myLabel
    Friend WithEvents ListLabel219 As UserControl.myLabel
    Friend WithEvents ListLabel218 As UserControl.myLabel
    Friend WithEvents ListLabel217 As UserControl.myLabel
    Friend WithEvents ListLabel216 As UserControl.myLabel
    Friend WithEvents ListLabel215 As UserControl.myLabel
    Friend WithEvents ListLabel214 As UserControl.myLabel
    Friend WithEvents ListLabel213 As UserControl.myLabel
    Friend WithEvents ListLabel212 As UserControl.myLabel
    Friend WithEvents ListLabel211 As UserControl.myLabel
    Friend WithEvents ListLabel210 As UserControl.myLabel
    Friend WithEvents ListLabel209 As UserControl.myLabel
    ''' <summary>
    ''' btnOK, btnCancel, btnPreview, btnPrint and btnExport are reached by Handles clauses through
    ''' their field names. Renaming a button field means renaming every Handles clause that refers
    ''' to it.
    ''' </summary>
    Friend WithEvents btnOK As UserControl.myButton
    Friend WithEvents ListLabel208 As UserControl.myLabel
    ''' <summary>
    ''' ListLabel00, ListLabel01 and ListLabel03 use two-digit suffixes, while ListLabel021 and
    ''' ListLabel022 use three digits. A lookup that builds a name from a number must spell the
    ''' suffix exactly. For example, n = 1 formatted with "00" gives "ListLabel01", but n = 21 with
    ''' the same pattern gives "ListLabel21", which is neither ListLabel021 nor any other field
    ''' declared here.
    ''' </summary>
    Friend WithEvents ListLabel00 As UserControl.myLabel
    Friend WithEvents ListLabel03 As UserControl.myLabel
    Friend WithEvents ListLabel022 As UserControl.myLabel
    Friend WithEvents ListLabel021 As UserControl.myLabel
    Friend WithEvents ListLabel01 As UserControl.myLabel
    ''' <summary>
    ''' ExtraTextBox, Section3Row11A, Section4Row11A and F2TextBox08L are the only fields typed
    ''' myTextBox. Every other value or caption field in this class is a myLabel, so text-box
    ''' members are reachable only through these four.
    ''' </summary>
    Friend WithEvents ExtraTextBox As UserControl.myTextBox
    Friend WithEvents ExtraLabel2Key40 As UserControl.myLabel
    Friend WithEvents ExtraLabel2Start40 As UserControl.myLabel
    Friend WithEvents ExtraLabel2Key63 As UserControl.myLabel
    Friend WithEvents ExtraLabel2Start63 As UserControl.myLabel
    Friend WithEvents ExtraLabel3Start40 As UserControl.myLabel
    Friend WithEvents ExtraLabel3Start63 As UserControl.myLabel
    ''' <summary>
    ''' The section pages use the standard TabPage type. Only tabF2 and tabTab1 use the custom
    ''' myTabControl.
    ''' </summary>
    Friend WithEvents SectionTab7 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The SectionTab pages are declared from 7 down to 0. The page between SectionTab2 and
    ''' SectionTab0 is named Section1Page, so a search on the SectionTab prefix, or a loop that
    ''' builds "SectionTab" &amp; n, does not reach it.
    ''' </summary>
    Friend WithEvents SectionTab6 As System.Windows.Forms.TabPage
    Friend WithEvents SectionTab5 As System.Windows.Forms.TabPage
    Friend WithEvents SectionTab4 As System.Windows.Forms.TabPage
    Friend WithEvents SectionTab3 As System.Windows.Forms.TabPage
    Friend WithEvents SectionTab2 As System.Windows.Forms.TabPage
    Friend WithEvents Section1Page As System.Windows.Forms.TabPage
    Friend WithEvents SectionTab0 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' ValueLabelC, ValueLabelB2 and ValueLabelA2 are ordinary myLabel fields. Nothing in their
    ''' declarations links them, so any pairing between them lives in the code that sets them.
    ''' </summary>
    Friend WithEvents ValueLabelC As UserControl.myLabel
    Friend WithEvents ValueLabelB2 As UserControl.myLabel
    Friend WithEvents ValueLabelA2 As UserControl.myLabel
    ''' <summary>
    ''' This is the Windows Forms StatusBar, not StatusStrip. Its content is set through its Text or
    ''' its Panels collection, not through ToolStrip items.
    ''' </summary>
    Friend WithEvents SttsBar2 As System.Windows.Forms.StatusBar
    Friend WithEvents lblTitle As UserControl.myLabel
    ''' <summary>
    ''' Label11, Label1 and Label2 carry a Label prefix but are declared as UserControl.myLabel. The
    ''' field type, not the name, decides which members are available, so these share the same
    ''' members as the MyLabel fields.
    ''' </summary>
    Friend WithEvents Label11 As UserControl.myLabel
    ''' <summary>
    ''' btnCancel is one of the five myButton fields, along with btnOK, btnPreview, btnPrint and
    ''' btnExport. If one of these fields is assigned a new myButton at run time, handlers bound
    ''' through Handles follow the new instance. Handlers attached with AddHandler stay on the old
    ''' instance and must be removed and re-added by hand.
    ''' </summary>
    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents Label1 As UserControl.myLabel
    Friend WithEvents Label2 As UserControl.myLabel
    ''' <summary>
    ''' Label2_30, Label2_29 and Label2_28 descend, like the Label2_ fields with four-digit suffixes
    ''' below them. Each is a separate myLabel that must be assigned on its own, since there is no
    ''' array or collection field that groups them.
    ''' </summary>
    Friend WithEvents Label2_30 As UserControl.myLabel
    Friend WithEvents Label2_29 As UserControl.myLabel
    Friend WithEvents Label2_28 As UserControl.myLabel
    Friend WithEvents Label1_0107 As UserControl.myLabel
    Friend WithEvents Label2_0817 As UserControl.myLabel
    Friend WithEvents Label2_1827 As UserControl.myLabel
    Friend WithEvents Label2_2836 As UserControl.myLabel
    ''' <summary>
    ''' From here the MyLabel suffixes do not follow numeric order; for example, 150 comes before
    ''' 114 and 153 comes after 174. Locate a field by its exact name, not by its position in this
    ''' list.
    ''' </summary>
    Friend WithEvents MyLabel72 As UserControl.myLabel
    Friend WithEvents MyLabel74 As UserControl.myLabel
    Friend WithEvents MyLabel76 As UserControl.myLabel
    Friend WithEvents MyLabel79 As UserControl.myLabel
    Friend WithEvents MyLabel81 As UserControl.myLabel
    Friend WithEvents MyLabel85 As UserControl.myLabel
    Friend WithEvents MyLabel101 As UserControl.myLabel
    Friend WithEvents MyLabel111 As UserControl.myLabel
    Friend WithEvents MyLabel120 As UserControl.myLabel
    Friend WithEvents MyLabel125 As UserControl.myLabel
    Friend WithEvents MyLabel133 As UserControl.myLabel
    Friend WithEvents MyLabel138 As UserControl.myLabel
    Friend WithEvents MyLabel139 As UserControl.myLabel
    Friend WithEvents MyLabel146 As UserControl.myLabel
    Friend WithEvents MyLabel150 As UserControl.myLabel
    Friend WithEvents MyLabel114 As UserControl.myLabel
    Friend WithEvents MyLabel115 As UserControl.myLabel
    Friend WithEvents MyLabel123 As UserControl.myLabel
    Friend WithEvents MyLabel124 As UserControl.myLabel
    Friend WithEvents MyLabel151 As UserControl.myLabel
    Friend WithEvents MyLabel152 As UserControl.myLabel
    Friend WithEvents MyLabel154 As UserControl.myLabel
    Friend WithEvents MyLabel160 As UserControl.myLabel
    Friend WithEvents MyLabel167 As UserControl.myLabel
    Friend WithEvents MyLabel174 As UserControl.myLabel
    Friend WithEvents MyLabel153 As UserControl.myLabel
    ''' <summary>
    ''' lblLink1 is a LinkLabel. A click on its link is raised through LinkClicked, which a Handles
    ''' clause can bind to because the field is WithEvents.
    ''' </summary>
    Friend WithEvents lblLink1 As System.Windows.Forms.LinkLabel
    Friend WithEvents MyLabel157 As UserControl.myLabel
    Friend WithEvents MyLabel196 As UserControl.myLabel
    Friend WithEvents MyLabel214 As UserControl.myLabel
    Friend WithEvents MyLabel216 As UserControl.myLabel
    Friend WithEvents MyLabel218 As UserControl.myLabel
    Friend WithEvents MyLabel220 As UserControl.myLabel
    Friend WithEvents MyLabel222 As UserControl.myLabel
    Friend WithEvents MyLabel224 As UserControl.myLabel
    Friend WithEvents MyLabel226 As UserControl.myLabel
    Friend WithEvents MyLabel228 As UserControl.myLabel
    Friend WithEvents MyLabel232 As UserControl.myLabel
    Friend WithEvents MyLabel234 As UserControl.myLabel
    Friend WithEvents MyLabel236 As UserControl.myLabel
    ''' <summary>
    ''' Label3_02, Label3_01 and Label3_10 are declared in that order. As with the other suffixed
    ''' labels, no loop or index in this class ties them together.
    ''' </summary>
    Friend WithEvents Label3_02 As UserControl.myLabel
    Friend WithEvents Label3_01 As UserControl.myLabel
    Friend WithEvents Label3_10 As UserControl.myLabel
    ''' <summary>
    ''' Section3Row11A and Section4Row11A differ only in their section digit. Both are myTextBox, so
    ''' a change meant for one section's row has to be made to the matching field explicitly.
    ''' </summary>
    Friend WithEvents Section3Row11A As UserControl.myTextBox
    Friend WithEvents Section4Row11A As UserControl.myTextBox
    ''' <summary>
    ''' StatusLabelA, StatusLabelB and StatusLabelC are myLabel controls, separate from SttsBar2.
    ''' Setting their text changes nothing in SttsBar2's Text or Panels, and updating SttsBar2
    ''' leaves these labels as they were.
    ''' </summary>
    Friend WithEvents StatusLabelA As UserControl.myLabel
    Friend WithEvents StatusLabelB As UserControl.myLabel
    Friend WithEvents btnPreview As UserControl.myButton
    Friend WithEvents StatusLabelC As UserControl.myLabel
    ''' <summary>
    ''' tabF2 and tabTab1 are the only myTabControl fields. Code that switches pages between
    ''' sections goes through one of these two.
    ''' </summary>
    Friend WithEvents tabF2 As UserControl.myTabControl
    ''' <summary>
    ''' MainTabPageOne, MainTabPageTwo and MainTabPageThree are standard TabPage objects. A page is
    ''' shown only after it is added to a tab control's TabPages. Because a control has at most one
    ''' Parent, adding a page to a second tab control removes it from the first.
    ''' </summary>
    Friend WithEvents MainTabPageOne As System.Windows.Forms.TabPage
    Friend WithEvents MainTabPageTwo As System.Windows.Forms.TabPage
    Friend WithEvents MainTabPageThree As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Panel1 and Panel2 are the only Panel fields. Controls reached through a panel's Controls
    ''' collection come back typed as Control, so using myLabel or myTextBox members on them needs a
    ''' DirectCast or TryCast first.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents MyLabel244 As UserControl.myLabel
    Friend WithEvents MyLabel243 As UserControl.myLabel
    Friend WithEvents MyLabel242 As UserControl.myLabel
    Friend WithEvents MyLabel251 As UserControl.myLabel
    Friend WithEvents MyLabel259 As UserControl.myLabel
    Friend WithEvents MyLabel288 As UserControl.myLabel
    Friend WithEvents MyLabel290 As UserControl.myLabel
    Friend WithEvents MyLabel292 As UserControl.myLabel
    Friend WithEvents MyLabel295 As UserControl.myLabel
    Friend WithEvents MyLabel297 As UserControl.myLabel
    Friend WithEvents MyLabel357 As UserControl.myLabel
    Friend WithEvents MyLabel358 As UserControl.myLabel
    Friend WithEvents MyLabel359 As UserControl.myLabel
    Friend WithEvents MyLabel360 As UserControl.myLabel
    Friend WithEvents MyLabel361 As UserControl.myLabel
    Friend WithEvents MyLabel363 As UserControl.myLabel
    Friend WithEvents MyLabel381 As UserControl.myLabel
    Friend WithEvents MyLabel382 As UserControl.myLabel
    Friend WithEvents MyLabel383 As UserControl.myLabel
    Friend WithEvents MyLabel384 As UserControl.myLabel
    Friend WithEvents MyLabel122 As UserControl.myLabel
    Friend WithEvents MyLabel262 As UserControl.myLabel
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
    ''' <summary>
    ''' F7_EX1_00S and Label75 break the surrounding MyLabel naming pattern. They are still plain
    ''' myLabel fields with the same WithEvents behavior as their neighbors.
    ''' </summary>
    Friend WithEvents F7_EX1_00S As UserControl.myLabel
    Friend WithEvents Label75 As UserControl.myLabel
    ''' <summary>
    ''' The F2 K labels are declared in interleaved pairs: 18K with 30K, 17K with 29K, and so on
    ''' down to 09K with 19K. The gap inside a pair is not constant: 18 and 30 differ by 12, 11 and
    ''' 22 by 11, and 09 and 19 by 10. No fixed offset maps one member of a pair to the other.
    ''' </summary>
    Friend WithEvents F2Label18K As UserControl.myLabel
    Friend WithEvents F2Label30K As UserControl.myLabel
    Friend WithEvents F2Label17K As UserControl.myLabel
    Friend WithEvents F2Label29K As UserControl.myLabel
    Friend WithEvents F2Label16K As UserControl.myLabel
    Friend WithEvents F2Label28K As UserControl.myLabel
    Friend WithEvents F2Label15K As UserControl.myLabel
    Friend WithEvents F2Label27K As UserControl.myLabel
    Friend WithEvents F2Label14K As UserControl.myLabel
    Friend WithEvents F2Label26K As UserControl.myLabel
    Friend WithEvents F2Label13K As UserControl.myLabel
    Friend WithEvents F2Label25K As UserControl.myLabel
    Friend WithEvents F2Label12K As UserControl.myLabel
    Friend WithEvents F2Label24K As UserControl.myLabel
    Friend WithEvents F2Label11K As UserControl.myLabel
    Friend WithEvents F2Label22K As UserControl.myLabel
    Friend WithEvents F2Label10K As UserControl.myLabel
    Friend WithEvents F2Label21K As UserControl.myLabel
    Friend WithEvents F2Label09K As UserControl.myLabel
    Friend WithEvents F2Label19K As UserControl.myLabel
    ''' <summary>
    ''' Row 08 in the F2 group has upper labels B to D, a lower D label and a single lower text box.
    ''' The separate Row08UpperLabelA and Row08LowerTextBoxA fields supply its A column under
    ''' another prefix.
    ''' </summary>
    Friend WithEvents F2Label08LD As UserControl.myLabel
    Friend WithEvents F2Label08UD As UserControl.myLabel
    Friend WithEvents F2Label08UC As UserControl.myLabel
    Friend WithEvents F2Label08UB As UserControl.myLabel
    Friend WithEvents F2TextBox08L As UserControl.myTextBox
    ''' <summary>
    ''' This run mostly descends, but MyLabel20 is declared before MyLabel22 and MyLabel21. Any edit
    ''' that assumes sorted order here will misplace a field.
    ''' </summary>
    Friend WithEvents MyLabel44 As UserControl.myLabel
    Friend WithEvents MyLabel43 As UserControl.myLabel
    Friend WithEvents MyLabel41 As UserControl.myLabel
    Friend WithEvents MyLabel34 As UserControl.myLabel
    Friend WithEvents MyLabel33 As UserControl.myLabel
    Friend WithEvents MyLabel32 As UserControl.myLabel
    Friend WithEvents MyLabel31 As UserControl.myLabel
    Friend WithEvents MyLabel30 As UserControl.myLabel
    Friend WithEvents MyLabel29 As UserControl.myLabel
    Friend WithEvents MyLabel28 As UserControl.myLabel
    Friend WithEvents MyLabel26 As UserControl.myLabel
    Friend WithEvents MyLabel25 As UserControl.myLabel
    Friend WithEvents MyLabel24 As UserControl.myLabel
    Friend WithEvents MyLabel23 As UserControl.myLabel
    Friend WithEvents MyLabel20 As UserControl.myLabel
    Friend WithEvents MyLabel22 As UserControl.myLabel
    Friend WithEvents MyLabel21 As UserControl.myLabel
    Friend WithEvents MyLabel19 As UserControl.myLabel
    Friend WithEvents MyLabel18 As UserControl.myLabel
    Friend WithEvents MyLabel17 As UserControl.myLabel
    Friend WithEvents MyLabel16 As UserControl.myLabel
    Friend WithEvents MyLabel15 As UserControl.myLabel
    Friend WithEvents MyLabel14 As UserControl.myLabel
    Friend WithEvents MyLabel6 As UserControl.myLabel
    ''' <summary>
    ''' MyLabel6 and Label6 are distinct myLabel fields whose names differ only by prefix. Assigning
    ''' or reading one has no effect on the other, so check which one a statement names.
    ''' </summary>
    Friend WithEvents Label6 As UserControl.myLabel
    Friend WithEvents MyLabel247 As UserControl.myLabel
    Friend WithEvents MyLabel246 As UserControl.myLabel
    Friend WithEvents MyLabel245 As UserControl.myLabel
    Friend WithEvents MyLabel241 As UserControl.myLabel
    Friend WithEvents MyLabel238 As UserControl.myLabel
    Friend WithEvents MyLabel171 As UserControl.myLabel
    Friend WithEvents MyLabel162 As UserControl.myLabel
    Friend WithEvents MyLabel156 As UserControl.myLabel
    Friend WithEvents MyLabel155 As UserControl.myLabel
    Friend WithEvents MyLabel149 As UserControl.myLabel
    Friend WithEvents MyLabel148 As UserControl.myLabel
    Friend WithEvents MyLabel144 As UserControl.myLabel
    Friend WithEvents MyLabel143 As UserControl.myLabel
    Friend WithEvents MyLabel147 As UserControl.myLabel
    Friend WithEvents MyLabel145 As UserControl.myLabel
    Friend WithEvents MyLabel141 As UserControl.myLabel
    Friend WithEvents MyLabel140 As UserControl.myLabel
    ''' <summary>
    ''' The MyLabel suffixes again jump out of order, for example 176, then 198 down to 190, then
    ''' 172. MyLabel131 also sits among the 170s and 180s further down.
    ''' </summary>
    Friend WithEvents MyLabel176 As UserControl.myLabel
    Friend WithEvents MyLabel198 As UserControl.myLabel
    Friend WithEvents MyLabel197 As UserControl.myLabel
    Friend WithEvents MyLabel195 As UserControl.myLabel
    Friend WithEvents MyLabel194 As UserControl.myLabel
    Friend WithEvents MyLabel193 As UserControl.myLabel
    Friend WithEvents MyLabel192 As UserControl.myLabel
    Friend WithEvents MyLabel191 As UserControl.myLabel
    Friend WithEvents MyLabel190 As UserControl.myLabel
    Friend WithEvents MyLabel172 As UserControl.myLabel
    Friend WithEvents MyLabel165 As UserControl.myLabel
    Friend WithEvents MyLabel163 As UserControl.myLabel
    Friend WithEvents MyLabel159 As UserControl.myLabel
    Friend WithEvents MyLabel158 As UserControl.myLabel
    Friend WithEvents MyLabel189 As UserControl.myLabel
    Friend WithEvents MyLabel188 As UserControl.myLabel
    Friend WithEvents MyLabel187 As UserControl.myLabel
    Friend WithEvents MyLabel186 As UserControl.myLabel
    Friend WithEvents MyLabel185 As UserControl.myLabel
    Friend WithEvents MyLabel184 As UserControl.myLabel
    Friend WithEvents MyLabel183 As UserControl.myLabel
    Friend WithEvents MyLabel182 As UserControl.myLabel
    Friend WithEvents MyLabel181 As UserControl.myLabel
    Friend WithEvents MyLabel180 As UserControl.myLabel
    Friend WithEvents MyLabel179 As UserControl.myLabel
    Friend WithEvents MyLabel178 As UserControl.myLabel
    Friend WithEvents MyLabel177 As UserControl.myLabel
    Friend WithEvents MyLabel131 As UserControl.myLabel
    Friend WithEvents MyLabel175 As UserControl.myLabel
    Friend WithEvents MyLabel173 As UserControl.myLabel
    Friend WithEvents MyLabel170 As UserControl.myLabel
    Friend WithEvents MyLabel169 As UserControl.myLabel
    Friend WithEvents MyLabel168 As UserControl.myLabel
    Friend WithEvents MyLabel166 As UserControl.myLabel
    Friend WithEvents MyLabel164 As UserControl.myLabel
    ''' <summary>
    ''' HDR_MSG is a myLabel like its neighbors; its uppercase name does not change its type or
    ''' behavior. Like every WithEvents field here, it holds Nothing until an instance is assigned.
    ''' </summary>
    Friend WithEvents HDR_MSG As UserControl.myLabel
    ''' <summary>
    ''' tabTab1 is declared far from tabF2 but has the same myTabControl type. Whichever of the two
    ''' a TabPage is added to becomes its parent, and moving a page from one to the other takes it
    ''' off the first.
    ''' </summary>
    Friend WithEvents tabTab1 As UserControl.myTabControl
    ''' <summary>
    ''' btnPrint and btnExport are the last WithEvents fields declared. Like the other myButton
    ''' fields, they must be assigned instances before any Handles-bound handler can fire for them.
    ''' </summary>
    Friend WithEvents btnPrint As UserControl.myButton
    Friend WithEvents btnExport As UserControl.myButton

    ''' <summary>
    ''' This field is not WithEvents, so no Handles clause can bind to it. It is Nothing until
    ''' something assigns a container.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

End Class
