' Builds a printed summary report whose group header is filled with text taken from a MainForm.
' The constructor loads the report layout from a resource, binds the section fields by name and
' the control fields by position, and then keeps the form reference. When the report engine raises
' the group header's Format event, the handler writes a title built from the era helpers and
' copies text from the form's controls into the header labels. The form is read only at format
' time, so the report shows what the form holds when the report runs, not when it was constructed.
#Region "using"

Imports System.ComponentModel
Imports System.Drawing.Printing
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

#End Region

''' <summary>
''' The report's sections and controls are not created here. They come from the layout resource
''' loaded in InitializeControls, and the fields below only hold references to them.
''' </summary>
Public Class SummaryReport2
    Inherits ActiveReport

#Region "Fields for GrapeCity"

    ''' <summary>
    ''' Each section is declared WithEvents, so assigning it in InitializeControls connects any
    ''' Handles clause. GroupHeader_Format stays detached until the GroupHeader field is set from
    ''' the loaded layout.
    ''' </summary>
    Private WithEvents GroupHeader As DataDynamics.ActiveReports.GroupHeader = Nothing
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter = Nothing

    ''' <summary>
    ''' Each of these fields is filled by its position in GroupHeader.Controls, not by its name. The
    ''' numbers in the names do not follow that order, so Label30 is control 0 and Line1 is control
    ''' 5.
    ''' </summary>
    Private Label30 As Label = Nothing
    Private Label1 As Label = Nothing
    Private Label2 As Label = Nothing
    Private Label49 As Label = Nothing
    Private Label50 As Label = Nothing
    Private Line1 As Line = Nothing
    Private Label42 As Label = Nothing
    Private Label62 As Label = Nothing
    Private Label63 As Label = Nothing
    Private Label64 As Label = Nothing
    Private Label65 As Label = Nothing
    Private Label66 As Label = Nothing
    Private Label67 As Label = Nothing
    Private Label93 As Label = Nothing
    Private Label73 As Label = Nothing
    Private Label94 As Label = Nothing
    Private Label101 As Label = Nothing
    Private Label102 As Label = Nothing
    Private Label3 As Label = Nothing
    Private Label4 As Label = Nothing
    Private Line21 As Line = Nothing
    Private Line24 As Line = Nothing
    Private Line31 As Line = Nothing
    Private Line2 As Line = Nothing
    Private Line20 As Line = Nothing
    Private Label44 As Label = Nothing
    Private Label45 As Label = Nothing
    Private Label46 As Label = Nothing
    Private Label47 As Label = Nothing
    Private Label48 As Label = Nothing
    Private Label51 As Label = Nothing
    Private Label52 As Label = Nothing
    Private Label53 As Label = Nothing
    Private Label54 As Label = Nothing
    Private Label55 As Label = Nothing
    Private Label56 As Label = Nothing
    Private Label57 As Label = Nothing
    Private Label58 As Label = Nothing
    Private Label59 As Label = Nothing
    Private Label60 As Label = Nothing
    Private Label61 As Label = Nothing
    Private Label68 As Label = Nothing
    Private Label69 As Label = Nothing
    Private Label70 As Label = Nothing
    Private Label71 As Label = Nothing
    Private Label74 As Label = Nothing
    Private Label75 As Label = Nothing
    Private Label76 As Label = Nothing
    Private Label77 As Label = Nothing
    Private Label78 As Label = Nothing
    Private Label79 As Label = Nothing
    Private Label80 As Label = Nothing
    Private Label81 As Label = Nothing
    Private Label83 As Label = Nothing
    Private Label84 As Label = Nothing
    Private Label85 As Label = Nothing
    Private Label86 As Label = Nothing
    Private Label87 As Label = Nothing
    Private Label88 As Label = Nothing
    Private Label89 As Label = Nothing
    Private Label5 As Label = Nothing
    Private Label6 As Label = Nothing
    Private Label7 As Label = Nothing
    Private Label8 As Label = Nothing
    Private Label9 As Label = Nothing
    Private Label10 As Label = Nothing
    Private Label11 As Label = Nothing
    Private Line10 As Line = Nothing
    Private Line11 As Line = Nothing
    Private Line12 As Line = Nothing
    Private Line13 As Line = Nothing
    Private Line14 As Line = Nothing
    Private Line15 As Line = Nothing
    Private Line16 As Line = Nothing
    Private Line17 As Line = Nothing
    Private Line18 As Line = Nothing
    Private Line19 As Line = Nothing
    Private Line25 As Line = Nothing
    Private Line26 As Line = Nothing
    Private Label90 As Label = Nothing
    Private Label91 As Label = Nothing
    Private Label92 As Label = Nothing
    Private Label95 As Label = Nothing
    Private Label96 As Label = Nothing
    Private Label97 As Label = Nothing
    Private Label98 As Label = Nothing
    Private Label99 As Label = Nothing
    Private Label100 As Label = Nothing
    Private Label103 As Label = Nothing
    Private Label104 As Label = Nothing
    Private Label105 As Label = Nothing
    Private Line27 As Line = Nothing
    Private Line28 As Line = Nothing
    Private Line29 As Line = Nothing
    Private Line30 As Line = Nothing
    Private Line22 As Line = Nothing
    Private Line23 As Line = Nothing
    Private Line34 As Line = Nothing
    Private Line35 As Line = Nothing
    Private Line36 As Line = Nothing
    Private Line37 As Line = Nothing
    Private Line3 As Line = Nothing
    Private Line4 As Line = Nothing
    Private Line5 As Line = Nothing
    Private Line6 As Line = Nothing
    Private Line38 As Line = Nothing
    Private Line39 As Line = Nothing
    Private Line40 As Line = Nothing
    Private Line41 As Line = Nothing
    Private Line42 As Line = Nothing
    Private Line43 As Line = Nothing
    Private Line44 As Line = Nothing

#End Region

    ''' <summary>
    ''' This is the form whose control texts are copied into the header labels. It is set by the
    ''' constructor and read only in GroupHeader_Format.
    ''' </summary>
    Private parent As MainForm

#Region "designer"

    ''' <summary>
    ''' The layout is loaded and bound before parent is assigned. This is acceptable because parent
    ''' is used only inside the Format handler, which runs when the report is processed, after
    ''' construction. A Nothing parentForm is accepted here but causes a NullReferenceException the
    ''' first time the group header formats.
    ''' </summary>
    Public Sub New(ByVal parentForm As MainForm)
        MyBase.New()
        InitializeControls()

        parent = parentForm
    End Sub

    ''' <summary>
    ''' This method must run before the report is processed. Until it runs, every section and
    ''' control field is still Nothing and the Format handler is not attached.
    ''' </summary>
    Public Sub InitializeControls()
        ' Loads the layout from the resource with this name, resolved relative to this report
        ' type. Every following line reads sections and controls that exist only after this call,
        ' so it has to come first.
        LoadLayout(Me.GetType(), "a.l.xml")
        ' Sections are looked up by name, so the names in the layout resource must match these
        ' strings exactly.
        Me.PageHeader = CType(Me.Sections("PageHeader"), DataDynamics.ActiveReports.PageHeader)
        Me.GroupHeader = CType(Me.Sections("GroupHeader"), DataDynamics.ActiveReports.GroupHeader)
        Me.Detail = CType(Me.Sections("Detail"), DataDynamics.ActiveReports.Detail)
        Me.GroupFooter1 = CType(Me.Sections("GroupFooter1"), DataDynamics.ActiveReports.GroupFooter)
        Me.PageFooter = CType(Me.Sections("PageFooter"), DataDynamics.ActiveReports.PageFooter)
        ' Controls are taken by index from the group header in the order the layout resource
        ' stores them, from index 0 through 111. CType checks only the control's type. If a
        ' control is inserted or removed in the layout, every later index shifts. A Label landing
        ' where a Line is expected throws InvalidCastException, while a same-type shift silently
        ' binds the wrong control.
        Me.Label30 = CType(Me.GroupHeader.Controls(0), DataDynamics.ActiveReports.Label)
        Me.Label1 = CType(Me.GroupHeader.Controls(1), DataDynamics.ActiveReports.Label)
        Me.Label2 = CType(Me.GroupHeader.Controls(2), DataDynamics.ActiveReports.Label)
        Me.Label49 = CType(Me.GroupHeader.Controls(3), DataDynamics.ActiveReports.Label)
        Me.Label50 = CType(Me.GroupHeader.Controls(4), DataDynamics.ActiveReports.Label)
        ' Index 5 is a Line in the layout, so this is where a Label-to-Line mismatch would first
        ' surface if the layout order changed.
        Me.Line1 = CType(Me.GroupHeader.Controls(5), DataDynamics.ActiveReports.Line)
        Me.Label42 = CType(Me.GroupHeader.Controls(6), DataDynamics.ActiveReports.Label)
        Me.Label62 = CType(Me.GroupHeader.Controls(7), DataDynamics.ActiveReports.Label)
        Me.Label63 = CType(Me.GroupHeader.Controls(8), DataDynamics.ActiveReports.Label)
        Me.Label64 = CType(Me.GroupHeader.Controls(9), DataDynamics.ActiveReports.Label)
        Me.Label65 = CType(Me.GroupHeader.Controls(10), DataDynamics.ActiveReports.Label)
        Me.Label66 = CType(Me.GroupHeader.Controls(11), DataDynamics.ActiveReports.Label)
        Me.Label67 = CType(Me.GroupHeader.Controls(12), DataDynamics.ActiveReports.Label)
        Me.Label93 = CType(Me.GroupHeader.Controls(13), DataDynamics.ActiveReports.Label)
        Me.Label73 = CType(Me.GroupHeader.Controls(14), DataDynamics.ActiveReports.Label)
        Me.Label94 = CType(Me.GroupHeader.Controls(15), DataDynamics.ActiveReports.Label)
        Me.Label101 = CType(Me.GroupHeader.Controls(16), DataDynamics.ActiveReports.Label)
        Me.Label102 = CType(Me.GroupHeader.Controls(17), DataDynamics.ActiveReports.Label)
        Me.Label3 = CType(Me.GroupHeader.Controls(18), DataDynamics.ActiveReports.Label)
        Me.Label4 = CType(Me.GroupHeader.Controls(19), DataDynamics.ActiveReports.Label)
        ' Indexes 20 to 24 are Lines. The Label casts resume at 25, so the type pattern of the
        ' layout must hold at each of these positions.
        Me.Line21 = CType(Me.GroupHeader.Controls(20), DataDynamics.ActiveReports.Line)
        Me.Line24 = CType(Me.GroupHeader.Controls(21), DataDynamics.ActiveReports.Line)
        Me.Line31 = CType(Me.GroupHeader.Controls(22), DataDynamics.ActiveReports.Line)
        Me.Line2 = CType(Me.GroupHeader.Controls(23), DataDynamics.ActiveReports.Line)
        Me.Line20 = CType(Me.GroupHeader.Controls(24), DataDynamics.ActiveReports.Line)
        Me.Label44 = CType(Me.GroupHeader.Controls(25), DataDynamics.ActiveReports.Label)
        Me.Label45 = CType(Me.GroupHeader.Controls(26), DataDynamics.ActiveReports.Label)
        Me.Label46 = CType(Me.GroupHeader.Controls(27), DataDynamics.ActiveReports.Label)
        Me.Label47 = CType(Me.GroupHeader.Controls(28), DataDynamics.ActiveReports.Label)
        Me.Label48 = CType(Me.GroupHeader.Controls(29), DataDynamics.ActiveReports.Label)
        Me.Label51 = CType(Me.GroupHeader.Controls(30), DataDynamics.ActiveReports.Label)
        Me.Label52 = CType(Me.GroupHeader.Controls(31), DataDynamics.ActiveReports.Label)
        Me.Label53 = CType(Me.GroupHeader.Controls(32), DataDynamics.ActiveReports.Label)
        Me.Label54 = CType(Me.GroupHeader.Controls(33), DataDynamics.ActiveReports.Label)
        Me.Label55 = CType(Me.GroupHeader.Controls(34), DataDynamics.ActiveReports.Label)
        Me.Label56 = CType(Me.GroupHeader.Controls(35), DataDynamics.ActiveReports.Label)
        Me.Label57 = CType(Me.GroupHeader.Controls(36), DataDynamics.ActiveReports.Label)
        Me.Label58 = CType(Me.GroupHeader.Controls(37), DataDynamics.ActiveReports.Label)
        Me.Label59 = CType(Me.GroupHeader.Controls(38), DataDynamics.ActiveReports.Label)
        Me.Label60 = CType(Me.GroupHeader.Controls(39), DataDynamics.ActiveReports.Label)
        Me.Label61 = CType(Me.GroupHeader.Controls(40), DataDynamics.ActiveReports.Label)
        Me.Label68 = CType(Me.GroupHeader.Controls(41), DataDynamics.ActiveReports.Label)
        Me.Label69 = CType(Me.GroupHeader.Controls(42), DataDynamics.ActiveReports.Label)
        Me.Label70 = CType(Me.GroupHeader.Controls(43), DataDynamics.ActiveReports.Label)
        Me.Label71 = CType(Me.GroupHeader.Controls(44), DataDynamics.ActiveReports.Label)
        Me.Label74 = CType(Me.GroupHeader.Controls(45), DataDynamics.ActiveReports.Label)
        Me.Label75 = CType(Me.GroupHeader.Controls(46), DataDynamics.ActiveReports.Label)
        Me.Label76 = CType(Me.GroupHeader.Controls(47), DataDynamics.ActiveReports.Label)
        Me.Label77 = CType(Me.GroupHeader.Controls(48), DataDynamics.ActiveReports.Label)
        Me.Label78 = CType(Me.GroupHeader.Controls(49), DataDynamics.ActiveReports.Label)
        Me.Label79 = CType(Me.GroupHeader.Controls(50), DataDynamics.ActiveReports.Label)
        Me.Label80 = CType(Me.GroupHeader.Controls(51), DataDynamics.ActiveReports.Label)
        Me.Label81 = CType(Me.GroupHeader.Controls(52), DataDynamics.ActiveReports.Label)
        Me.Label83 = CType(Me.GroupHeader.Controls(53), DataDynamics.ActiveReports.Label)
        Me.Label84 = CType(Me.GroupHeader.Controls(54), DataDynamics.ActiveReports.Label)
        Me.Label85 = CType(Me.GroupHeader.Controls(55), DataDynamics.ActiveReports.Label)
        Me.Label86 = CType(Me.GroupHeader.Controls(56), DataDynamics.ActiveReports.Label)
        Me.Label87 = CType(Me.GroupHeader.Controls(57), DataDynamics.ActiveReports.Label)
        Me.Label88 = CType(Me.GroupHeader.Controls(58), DataDynamics.ActiveReports.Label)
        Me.Label89 = CType(Me.GroupHeader.Controls(59), DataDynamics.ActiveReports.Label)
        Me.Label5 = CType(Me.GroupHeader.Controls(60), DataDynamics.ActiveReports.Label)
        Me.Label6 = CType(Me.GroupHeader.Controls(61), DataDynamics.ActiveReports.Label)
        Me.Label7 = CType(Me.GroupHeader.Controls(62), DataDynamics.ActiveReports.Label)
        Me.Label8 = CType(Me.GroupHeader.Controls(63), DataDynamics.ActiveReports.Label)
        Me.Label9 = CType(Me.GroupHeader.Controls(64), DataDynamics.ActiveReports.Label)
        Me.Label10 = CType(Me.GroupHeader.Controls(65), DataDynamics.ActiveReports.Label)
        Me.Label11 = CType(Me.GroupHeader.Controls(66), DataDynamics.ActiveReports.Label)
        Me.Line10 = CType(Me.GroupHeader.Controls(67), DataDynamics.ActiveReports.Line)
        Me.Line11 = CType(Me.GroupHeader.Controls(68), DataDynamics.ActiveReports.Line)
        Me.Line12 = CType(Me.GroupHeader.Controls(69), DataDynamics.ActiveReports.Line)
        Me.Line13 = CType(Me.GroupHeader.Controls(70), DataDynamics.ActiveReports.Line)
        Me.Line14 = CType(Me.GroupHeader.Controls(71), DataDynamics.ActiveReports.Line)
        Me.Line15 = CType(Me.GroupHeader.Controls(72), DataDynamics.ActiveReports.Line)
        Me.Line16 = CType(Me.GroupHeader.Controls(73), DataDynamics.ActiveReports.Line)
        Me.Line17 = CType(Me.GroupHeader.Controls(74), DataDynamics.ActiveReports.Line)
        Me.Line18 = CType(Me.GroupHeader.Controls(75), DataDynamics.ActiveReports.Line)
        Me.Line19 = CType(Me.GroupHeader.Controls(76), DataDynamics.ActiveReports.Line)
        Me.Line25 = CType(Me.GroupHeader.Controls(77), DataDynamics.ActiveReports.Line)
        Me.Line26 = CType(Me.GroupHeader.Controls(78), DataDynamics.ActiveReports.Line)
        ' Indexes 79 to 90 are Labels between two runs of Lines. The run from 91 to 111 is the
        ' last of the 112 controls this method binds.
        Me.Label90 = CType(Me.GroupHeader.Controls(79), DataDynamics.ActiveReports.Label)
        Me.Label91 = CType(Me.GroupHeader.Controls(80), DataDynamics.ActiveReports.Label)
        Me.Label92 = CType(Me.GroupHeader.Controls(81), DataDynamics.ActiveReports.Label)
        Me.Label95 = CType(Me.GroupHeader.Controls(82), DataDynamics.ActiveReports.Label)
        Me.Label96 = CType(Me.GroupHeader.Controls(83), DataDynamics.ActiveReports.Label)
        Me.Label97 = CType(Me.GroupHeader.Controls(84), DataDynamics.ActiveReports.Label)
        Me.Label98 = CType(Me.GroupHeader.Controls(85), DataDynamics.ActiveReports.Label)
        Me.Label99 = CType(Me.GroupHeader.Controls(86), DataDynamics.ActiveReports.Label)
        Me.Label100 = CType(Me.GroupHeader.Controls(87), DataDynamics.ActiveReports.Label)
        Me.Label103 = CType(Me.GroupHeader.Controls(88), DataDynamics.ActiveReports.Label)
        Me.Label104 = CType(Me.GroupHeader.Controls(89), DataDynamics.ActiveReports.Label)
        Me.Label105 = CType(Me.GroupHeader.Controls(90), DataDynamics.ActiveReports.Label)
        Me.Line27 = CType(Me.GroupHeader.Controls(91), DataDynamics.ActiveReports.Line)
        Me.Line28 = CType(Me.GroupHeader.Controls(92), DataDynamics.ActiveReports.Line)
        Me.Line29 = CType(Me.GroupHeader.Controls(93), DataDynamics.ActiveReports.Line)
        Me.Line30 = CType(Me.GroupHeader.Controls(94), DataDynamics.ActiveReports.Line)
        Me.Line22 = CType(Me.GroupHeader.Controls(95), DataDynamics.ActiveReports.Line)
        Me.Line23 = CType(Me.GroupHeader.Controls(96), DataDynamics.ActiveReports.Line)
        Me.Line34 = CType(Me.GroupHeader.Controls(97), DataDynamics.ActiveReports.Line)
        Me.Line35 = CType(Me.GroupHeader.Controls(98), DataDynamics.ActiveReports.Line)
        Me.Line36 = CType(Me.GroupHeader.Controls(99), DataDynamics.ActiveReports.Line)
        Me.Line37 = CType(Me.GroupHeader.Controls(100), DataDynamics.ActiveReports.Line)
        Me.Line3 = CType(Me.GroupHeader.Controls(101), DataDynamics.ActiveReports.Line)
        Me.Line4 = CType(Me.GroupHeader.Controls(102), DataDynamics.ActiveReports.Line)
        Me.Line5 = CType(Me.GroupHeader.Controls(103), DataDynamics.ActiveReports.Line)
        Me.Line6 = CType(Me.GroupHeader.Controls(104), DataDynamics.ActiveReports.Line)
        Me.Line38 = CType(Me.GroupHeader.Controls(105), DataDynamics.ActiveReports.Line)
        Me.Line39 = CType(Me.GroupHeader.Controls(106), DataDynamics.ActiveReports.Line)
        Me.Line40 = CType(Me.GroupHeader.Controls(107), DataDynamics.ActiveReports.Line)
        Me.Line41 = CType(Me.GroupHeader.Controls(108), DataDynamics.ActiveReports.Line)
        Me.Line42 = CType(Me.GroupHeader.Controls(109), DataDynamics.ActiveReports.Line)
        Me.Line43 = CType(Me.GroupHeader.Controls(110), DataDynamics.ActiveReports.Line)
        Me.Line44 = CType(Me.GroupHeader.Controls(111), DataDynamics.ActiveReports.Line)
    End Sub

#End Region

    ''' <summary>
    ''' Runs each time the report engine formats the group header. It rewrites the title and every
    ''' copied label on each pass, so all occurrences of the header show the form's current text.
    ''' </summary>
    Private Sub GroupHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader.Format
        Dim wNengoYear As String = String.Empty
        ' wNendo is set to 1 here and never changed before the test below.
        Dim wNendo As Integer = 1

        If wNendo <> 0 Then
            ' Joins the era name and the era year that AppHelpers returns for 2016. The empty
            ' string between them adds no separator.
            wNengoYear = AppHelpers.GetJapaneseEraName(2016) & "" & AppHelpers.GetJapaneseEraYear(2016)
        Else
            wNengoYear = ""
        End If

        'タイトル
        Label2.Text = "（文字）" & wNengoYear & "年月分　医業収益明細表"

        ' Local alias for the form so that each copy line below stays short. If parent is Nothing,
        ' the first property read after this line throws.
        Dim t As MainForm = Me.parent

        ' Copies the current Text of the form's controls into header labels. The pairs are fixed
        ' one-to-one and neither side follows numeric order, so changing a mapping means editing
        ' the specific line rather than relying on a pattern. These lines read the form only, and
        ' each assignment replaces whatever text the layout gave the label.
        Me.Label54.Text = t.SyncLabelSlot46.Text
        Me.Label57.Text = t.Page1Line01A.Text
        Me.Label58.Text = t.Page1Line01B.Text
        Me.Label56.Text = t.SyncLabelSlot52.Text
        Me.Label55.Text = t.NoteLabel01C.Text

        ' The next group of copies follows the same pattern. Several source controls from the form
        ' feed labels whose numbers are not adjacent, for example FirstTextBox to Label74 and
        ' Page1Line021B to Label75.
        Me.Label53.Text = t.SyncLabelSlot45.Text
        Me.Label74.Text = t.FirstTextBox.Text
        Me.Label75.Text = t.Page1Line021B.Text
        Me.Label71.Text = t.SyncLabelSlot51.Text
        Me.Label76.Text = t.SyncLabelSlot44.Text
        Me.Label79.Text = t.Page1Line022A.Text
        Me.Label80.Text = t.Page1Line022B.Text
        Me.Label78.Text = t.SyncLabelSlot50.Text
        Me.Label77.Text = t.NoteLabel022C.Text

        ' This group mixes Page1Line and Page0Lower sources. Label5 and Label6 come from the
        ' form's B-suffixed controls, which sit between higher-numbered labels.
        Me.Label81.Text = t.SyncLabelSlot43.Text
        Me.Label88.Text = t.Page1Line03A.Text
        Me.Label5.Text = t.Page1Line03B.Text
        Me.Label86.Text = t.SyncLabelSlot49.Text
        Me.Label83.Text = t.NoteLabel03C.Text
        Me.Label89.Text = t.Page0LowerTextA.Text
        Me.Label6.Text = t.Page0LowerTextB.Text
        Me.Label87.Text = t.SyncLabelSlot48.Text

        ' The last group takes text from differently named form controls, including TwelfthLabel,
        ' EleventhLabel and TenthLabel. They map to Label10, Label11 and Label59, so the label
        ' numbers do not follow the source names.
        Me.Label85.Text = t.SyncLabelSlot41.Text
        Me.Label10.Text = t.TwelfthLabel.Text
        Me.Label11.Text = t.EleventhLabel.Text
        Me.Label84.Text = t.SyncLabelSlot47.Text
        Me.Label59.Text = t.TenthLabel.Text
        Me.Label7.Text = t.Section1Row05UpperLabelK.Text
        Me.Label8.Text = t.Section1Row06UpperLabelK.Text
        Me.Label9.Text = t.SyncLabelSlot35.Text

        ' Clears only the local alias. The parent field still references the form, so the next
        ' Format pass can read it again.
        t = Nothing
    End Sub

End Class
