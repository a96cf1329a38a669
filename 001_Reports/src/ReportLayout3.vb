' Defines an ActiveReports report whose layout is loaded from a stored layout at construction and
' whose group header is filled from a MainForm2 instance. The constructor calls
' InitializeControls, which loads the layout, picks the five sections by name and binds each group
' header control to a field by its position in that section's Controls collection. It then keeps
' the form that was passed in. When the report runs, the GroupHeader Format event writes a caption
' built from AppHelpers era values into Label8 and makes eighteen copies of Text from the form's
' cells and labels into report labels. Values are read from the form at format time, not at
' construction, so the form must still be reachable when the report is run.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Public Class ReportLayout3
    Inherits DataDynamics.ActiveReports.ActiveReport

	''' <summary>
	''' The form is only stored here; its controls are read later in GroupHeader1_Format. A Nothing
	''' form is accepted by the constructor but makes that handler throw NullReferenceException when
	''' the group header formats.
	''' </summary>
	Public Sub New(ByVal form As MainForm2)
		MyBase.New()
		
		
		'InitializeComponent() 呼出しの後で初期化処理を追加します。
		InitializeControls()
		' This runs after InitializeControls, which does not touch parentForm; any code added to
		' InitializeControls that needs the form would have to move below this line.
		parentForm = form
	End Sub
	
    'ActiveReport はデザイナ サポートに必要です。
    'Visual Studio .NET のデザイナを使用して変更できます。 
    'コード エディタを使って変更しないでください。
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents GroupHeader As DataDynamics.ActiveReports.GroupHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing
    ''' <summary>
    ''' Source of the values copied into the group header labels. It is read on every group header
    ''' format, not once, so later changes to the form's controls show up in a report run
    ''' afterwards.
    ''' </summary>
    Private parentForm As MainForm2
    ''' <summary>
    ''' Each Label and Line field below is filled by InitializeControls from GroupHeader.Controls at
    ''' a fixed index. The number in a field's name does not match its index: Label1 is index 0, but
    ''' Label115 is index 94.
    ''' </summary>
    Private Label1 As DataDynamics.ActiveReports.Label = Nothing
    Private Label2 As DataDynamics.ActiveReports.Label = Nothing
    Private Label4 As DataDynamics.ActiveReports.Label = Nothing
    Private Label5 As DataDynamics.ActiveReports.Label = Nothing
    Private Label16 As DataDynamics.ActiveReports.Label = Nothing
    Private Label17 As DataDynamics.ActiveReports.Label = Nothing
    Private Label18 As DataDynamics.ActiveReports.Label = Nothing
    Private Label19 As DataDynamics.ActiveReports.Label = Nothing
    Private Label25 As DataDynamics.ActiveReports.Label = Nothing
    Private Line1 As DataDynamics.ActiveReports.Line = Nothing
    Private Label7 As DataDynamics.ActiveReports.Label = Nothing
    Private Label8 As DataDynamics.ActiveReports.Label = Nothing
    Private Label9 As DataDynamics.ActiveReports.Label = Nothing
    Private Label20 As DataDynamics.ActiveReports.Label = Nothing
    Private Label30 As DataDynamics.ActiveReports.Label = Nothing
    Private Label31 As DataDynamics.ActiveReports.Label = Nothing
    Private Label21 As DataDynamics.ActiveReports.Label = Nothing
    Private Label22 As DataDynamics.ActiveReports.Label = Nothing
    Private Label26 As DataDynamics.ActiveReports.Label = Nothing
    Private Label43 As DataDynamics.ActiveReports.Label = Nothing
    Private Label44 As DataDynamics.ActiveReports.Label = Nothing
    Private Label45 As DataDynamics.ActiveReports.Label = Nothing
    Private Label46 As DataDynamics.ActiveReports.Label = Nothing
    Private Label51 As DataDynamics.ActiveReports.Label = Nothing
    Private Label52 As DataDynamics.ActiveReports.Label = Nothing
    Private Line2 As DataDynamics.ActiveReports.Line = Nothing
    Private Line3 As DataDynamics.ActiveReports.Line = Nothing
    Private Line4 As DataDynamics.ActiveReports.Line = Nothing
    Private Line5 As DataDynamics.ActiveReports.Line = Nothing
    Private Label58 As DataDynamics.ActiveReports.Label = Nothing
    Private Label59 As DataDynamics.ActiveReports.Label = Nothing
    Private Label60 As DataDynamics.ActiveReports.Label = Nothing
    Private Label61 As DataDynamics.ActiveReports.Label = Nothing
    Private Line10 As DataDynamics.ActiveReports.Line = Nothing
    Private Line11 As DataDynamics.ActiveReports.Line = Nothing
    Private Label72 As DataDynamics.ActiveReports.Label = Nothing
    Private Label73 As DataDynamics.ActiveReports.Label = Nothing
    Private Label74 As DataDynamics.ActiveReports.Label = Nothing
    Private Label75 As DataDynamics.ActiveReports.Label = Nothing
    Private Label76 As DataDynamics.ActiveReports.Label = Nothing
    Private Label77 As DataDynamics.ActiveReports.Label = Nothing
    Private Line12 As DataDynamics.ActiveReports.Line = Nothing
    Private Line13 As DataDynamics.ActiveReports.Line = Nothing
    Private Line23 As DataDynamics.ActiveReports.Line = Nothing
    Private Line24 As DataDynamics.ActiveReports.Line = Nothing
    Private Line25 As DataDynamics.ActiveReports.Line = Nothing
    Private Line26 As DataDynamics.ActiveReports.Line = Nothing
    Private Label84 As DataDynamics.ActiveReports.Label = Nothing
    Private Label85 As DataDynamics.ActiveReports.Label = Nothing
    Private Label86 As DataDynamics.ActiveReports.Label = Nothing
    Private Label87 As DataDynamics.ActiveReports.Label = Nothing
    Private Label88 As DataDynamics.ActiveReports.Label = Nothing
    Private Label89 As DataDynamics.ActiveReports.Label = Nothing
    Private Label90 As DataDynamics.ActiveReports.Label = Nothing
    Private Line33 As DataDynamics.ActiveReports.Line = Nothing
    Private Line34 As DataDynamics.ActiveReports.Line = Nothing
    Private Line35 As DataDynamics.ActiveReports.Line = Nothing
    Private Line36 As DataDynamics.ActiveReports.Line = Nothing
    Private Line37 As DataDynamics.ActiveReports.Line = Nothing
    Private Line38 As DataDynamics.ActiveReports.Line = Nothing
    Private Line39 As DataDynamics.ActiveReports.Line = Nothing
    Private Line40 As DataDynamics.ActiveReports.Line = Nothing
    Private Label79 As DataDynamics.ActiveReports.Label = Nothing
    Private Label94 As DataDynamics.ActiveReports.Label = Nothing
    Private Label95 As DataDynamics.ActiveReports.Label = Nothing
    Private Label96 As DataDynamics.ActiveReports.Label = Nothing
    Private Label97 As DataDynamics.ActiveReports.Label = Nothing
    Private Label98 As DataDynamics.ActiveReports.Label = Nothing
    Private Label99 As DataDynamics.ActiveReports.Label = Nothing
    Private Label100 As DataDynamics.ActiveReports.Label = Nothing
    Private Label101 As DataDynamics.ActiveReports.Label = Nothing
    Private Line14 As DataDynamics.ActiveReports.Line = Nothing
    Private Line15 As DataDynamics.ActiveReports.Line = Nothing
    Private Line19 As DataDynamics.ActiveReports.Line = Nothing
    Private Label102 As DataDynamics.ActiveReports.Label = Nothing
    Private Label103 As DataDynamics.ActiveReports.Label = Nothing
    Private Label104 As DataDynamics.ActiveReports.Label = Nothing
    Private Label105 As DataDynamics.ActiveReports.Label = Nothing
    Private Label106 As DataDynamics.ActiveReports.Label = Nothing
    Private Label107 As DataDynamics.ActiveReports.Label = Nothing
    Private Line20 As DataDynamics.ActiveReports.Line = Nothing
    Private Label108 As DataDynamics.ActiveReports.Label = Nothing
    Private Label109 As DataDynamics.ActiveReports.Label = Nothing
    Private Label110 As DataDynamics.ActiveReports.Label = Nothing
    Private Line30 As DataDynamics.ActiveReports.Line = Nothing
    Private Line31 As DataDynamics.ActiveReports.Line = Nothing
    Private Line32 As DataDynamics.ActiveReports.Line = Nothing
    Private Line41 As DataDynamics.ActiveReports.Line = Nothing
    Private Line43 As DataDynamics.ActiveReports.Line = Nothing
    Private Line45 As DataDynamics.ActiveReports.Line = Nothing
    Private Label111 As DataDynamics.ActiveReports.Label = Nothing
    Private Label112 As DataDynamics.ActiveReports.Label = Nothing
    Private Line46 As DataDynamics.ActiveReports.Line = Nothing
    Private Label114 As DataDynamics.ActiveReports.Label = Nothing
    Private Label115 As DataDynamics.ActiveReports.Label = Nothing

    'メモ: 以下のプロシージャは ActiveReport デザイナで必要です。
    'ActiveReport デザイナを使用して変更できます。 
    'コード エディタを使用しないでください。
    Public Sub InitializeControls()
        ' LoadLayout must come first, because the sections and their controls exist only after the
        ' layout for this type has been loaded. The layout name is the result of
        ' TextTransformer.TransformAndIntern on the literal.
        Me.LoadLayout(Me.GetType(), TextTransformer.TransformAndIntern("lkxXlJWGhoQ="))
        ' Sections is indexed by name, and each name produced by
        ' TextTransformer.TransformAndIntern must match a section in the loaded layout. Because
        ' PageHeader is a WithEvents field, this assignment also attaches any handlers declared
        ' for it.
        Me.PageHeader = Sections(TextTransformer.TransformAndIntern("Hh4iNA=="))
        ' This assignment connects GroupHeader1_Format through its Handles clause. If the field
        ' were assigned again later, the handler would move to the new section object.
        Me.GroupHeader = Sections(TextTransformer.TransformAndIntern("Hh4iMA=="))
        Me.Detail = Sections(TextTransformer.TransformAndIntern("AB4iNA=="))
        Me.GroupFooter1 = Sections(TextTransformer.TransformAndIntern("Hh4iNw=="))
        Me.PageFooter = Sections(TextTransformer.TransformAndIntern("Hh4iOA=="))
        ' Controls are taken by index, not by name, so indices 0 to 94 must follow the control
        ' order stored in the layout. Inserting or reordering a control in the designer shifts
        ' every later index. A Line at an index cast to Label, or the reverse, makes CType throw
        ' InvalidCastException.
        Me.Label1 = CType(Me.GroupHeader.Controls(0), DataDynamics.ActiveReports.Label)
        Me.Label2 = CType(Me.GroupHeader.Controls(1), DataDynamics.ActiveReports.Label)
        Me.Label4 = CType(Me.GroupHeader.Controls(2), DataDynamics.ActiveReports.Label)
        Me.Label5 = CType(Me.GroupHeader.Controls(3), DataDynamics.ActiveReports.Label)
        Me.Label16 = CType(Me.GroupHeader.Controls(4), DataDynamics.ActiveReports.Label)
        Me.Label17 = CType(Me.GroupHeader.Controls(5), DataDynamics.ActiveReports.Label)
        Me.Label18 = CType(Me.GroupHeader.Controls(6), DataDynamics.ActiveReports.Label)
        Me.Label19 = CType(Me.GroupHeader.Controls(7), DataDynamics.ActiveReports.Label)
        Me.Label25 = CType(Me.GroupHeader.Controls(8), DataDynamics.ActiveReports.Label)
        ' Labels and lines are interleaved in the collection. Here index 9 is a Line between
        ' Label25 at 8 and Label7 at 10, so the casts have to follow the actual type at each
        ' position.
        Me.Line1 = CType(Me.GroupHeader.Controls(9), DataDynamics.ActiveReports.Line)
        Me.Label7 = CType(Me.GroupHeader.Controls(10), DataDynamics.ActiveReports.Label)
        Me.Label8 = CType(Me.GroupHeader.Controls(11), DataDynamics.ActiveReports.Label)
        Me.Label9 = CType(Me.GroupHeader.Controls(12), DataDynamics.ActiveReports.Label)
        Me.Label20 = CType(Me.GroupHeader.Controls(13), DataDynamics.ActiveReports.Label)
        Me.Label30 = CType(Me.GroupHeader.Controls(14), DataDynamics.ActiveReports.Label)
        Me.Label31 = CType(Me.GroupHeader.Controls(15), DataDynamics.ActiveReports.Label)
        Me.Label21 = CType(Me.GroupHeader.Controls(16), DataDynamics.ActiveReports.Label)
        Me.Label22 = CType(Me.GroupHeader.Controls(17), DataDynamics.ActiveReports.Label)
        Me.Label26 = CType(Me.GroupHeader.Controls(18), DataDynamics.ActiveReports.Label)
        Me.Label43 = CType(Me.GroupHeader.Controls(19), DataDynamics.ActiveReports.Label)
        Me.Label44 = CType(Me.GroupHeader.Controls(20), DataDynamics.ActiveReports.Label)
        Me.Label45 = CType(Me.GroupHeader.Controls(21), DataDynamics.ActiveReports.Label)
        Me.Label46 = CType(Me.GroupHeader.Controls(22), DataDynamics.ActiveReports.Label)
        Me.Label51 = CType(Me.GroupHeader.Controls(23), DataDynamics.ActiveReports.Label)
        Me.Label52 = CType(Me.GroupHeader.Controls(24), DataDynamics.ActiveReports.Label)
        Me.Line2 = CType(Me.GroupHeader.Controls(25), DataDynamics.ActiveReports.Line)
        Me.Line3 = CType(Me.GroupHeader.Controls(26), DataDynamics.ActiveReports.Line)
        Me.Line4 = CType(Me.GroupHeader.Controls(27), DataDynamics.ActiveReports.Line)
        Me.Line5 = CType(Me.GroupHeader.Controls(28), DataDynamics.ActiveReports.Line)
        ' Label58 to Label61 occupy indices 29 to 32. Of these, only Label61 is written at format
        ' time, where it receives the form's Label3_01 text.
        Me.Label58 = CType(Me.GroupHeader.Controls(29), DataDynamics.ActiveReports.Label)
        Me.Label59 = CType(Me.GroupHeader.Controls(30), DataDynamics.ActiveReports.Label)
        Me.Label60 = CType(Me.GroupHeader.Controls(31), DataDynamics.ActiveReports.Label)
        Me.Label61 = CType(Me.GroupHeader.Controls(32), DataDynamics.ActiveReports.Label)
        Me.Line10 = CType(Me.GroupHeader.Controls(33), DataDynamics.ActiveReports.Line)
        Me.Line11 = CType(Me.GroupHeader.Controls(34), DataDynamics.ActiveReports.Line)
        Me.Label72 = CType(Me.GroupHeader.Controls(35), DataDynamics.ActiveReports.Label)
        Me.Label73 = CType(Me.GroupHeader.Controls(36), DataDynamics.ActiveReports.Label)
        Me.Label74 = CType(Me.GroupHeader.Controls(37), DataDynamics.ActiveReports.Label)
        Me.Label75 = CType(Me.GroupHeader.Controls(38), DataDynamics.ActiveReports.Label)
        Me.Label76 = CType(Me.GroupHeader.Controls(39), DataDynamics.ActiveReports.Label)
        Me.Label77 = CType(Me.GroupHeader.Controls(40), DataDynamics.ActiveReports.Label)
        Me.Line12 = CType(Me.GroupHeader.Controls(41), DataDynamics.ActiveReports.Line)
        Me.Line13 = CType(Me.GroupHeader.Controls(42), DataDynamics.ActiveReports.Line)
        Me.Line23 = CType(Me.GroupHeader.Controls(43), DataDynamics.ActiveReports.Line)
        Me.Line24 = CType(Me.GroupHeader.Controls(44), DataDynamics.ActiveReports.Line)
        Me.Line25 = CType(Me.GroupHeader.Controls(45), DataDynamics.ActiveReports.Line)
        Me.Line26 = CType(Me.GroupHeader.Controls(46), DataDynamics.ActiveReports.Line)
        Me.Label84 = CType(Me.GroupHeader.Controls(47), DataDynamics.ActiveReports.Label)
        Me.Label85 = CType(Me.GroupHeader.Controls(48), DataDynamics.ActiveReports.Label)
        Me.Label86 = CType(Me.GroupHeader.Controls(49), DataDynamics.ActiveReports.Label)
        Me.Label87 = CType(Me.GroupHeader.Controls(50), DataDynamics.ActiveReports.Label)
        Me.Label88 = CType(Me.GroupHeader.Controls(51), DataDynamics.ActiveReports.Label)
        Me.Label89 = CType(Me.GroupHeader.Controls(52), DataDynamics.ActiveReports.Label)
        Me.Label90 = CType(Me.GroupHeader.Controls(53), DataDynamics.ActiveReports.Label)
        Me.Line33 = CType(Me.GroupHeader.Controls(54), DataDynamics.ActiveReports.Line)
        Me.Line34 = CType(Me.GroupHeader.Controls(55), DataDynamics.ActiveReports.Line)
        Me.Line35 = CType(Me.GroupHeader.Controls(56), DataDynamics.ActiveReports.Line)
        Me.Line36 = CType(Me.GroupHeader.Controls(57), DataDynamics.ActiveReports.Line)
        Me.Line37 = CType(Me.GroupHeader.Controls(58), DataDynamics.ActiveReports.Line)
        Me.Line38 = CType(Me.GroupHeader.Controls(59), DataDynamics.ActiveReports.Line)
        Me.Line39 = CType(Me.GroupHeader.Controls(60), DataDynamics.ActiveReports.Line)
        Me.Line40 = CType(Me.GroupHeader.Controls(61), DataDynamics.ActiveReports.Line)
        ' Indices 62 to 70 are consecutive labels, Label79 and Label94 to Label101. None of these
        ' fields are written by the Format handler, so their text comes only from the layout.
        Me.Label79 = CType(Me.GroupHeader.Controls(62), DataDynamics.ActiveReports.Label)
        Me.Label94 = CType(Me.GroupHeader.Controls(63), DataDynamics.ActiveReports.Label)
        Me.Label95 = CType(Me.GroupHeader.Controls(64), DataDynamics.ActiveReports.Label)
        Me.Label96 = CType(Me.GroupHeader.Controls(65), DataDynamics.ActiveReports.Label)
        Me.Label97 = CType(Me.GroupHeader.Controls(66), DataDynamics.ActiveReports.Label)
        Me.Label98 = CType(Me.GroupHeader.Controls(67), DataDynamics.ActiveReports.Label)
        Me.Label99 = CType(Me.GroupHeader.Controls(68), DataDynamics.ActiveReports.Label)
        Me.Label100 = CType(Me.GroupHeader.Controls(69), DataDynamics.ActiveReports.Label)
        Me.Label101 = CType(Me.GroupHeader.Controls(70), DataDynamics.ActiveReports.Label)
        Me.Line14 = CType(Me.GroupHeader.Controls(71), DataDynamics.ActiveReports.Line)
        Me.Line15 = CType(Me.GroupHeader.Controls(72), DataDynamics.ActiveReports.Line)
        Me.Line19 = CType(Me.GroupHeader.Controls(73), DataDynamics.ActiveReports.Line)
        Me.Label102 = CType(Me.GroupHeader.Controls(74), DataDynamics.ActiveReports.Label)
        Me.Label103 = CType(Me.GroupHeader.Controls(75), DataDynamics.ActiveReports.Label)
        Me.Label104 = CType(Me.GroupHeader.Controls(76), DataDynamics.ActiveReports.Label)
        Me.Label105 = CType(Me.GroupHeader.Controls(77), DataDynamics.ActiveReports.Label)
        Me.Label106 = CType(Me.GroupHeader.Controls(78), DataDynamics.ActiveReports.Label)
        Me.Label107 = CType(Me.GroupHeader.Controls(79), DataDynamics.ActiveReports.Label)
        Me.Line20 = CType(Me.GroupHeader.Controls(80), DataDynamics.ActiveReports.Line)
        Me.Label108 = CType(Me.GroupHeader.Controls(81), DataDynamics.ActiveReports.Label)
        Me.Label109 = CType(Me.GroupHeader.Controls(82), DataDynamics.ActiveReports.Label)
        Me.Label110 = CType(Me.GroupHeader.Controls(83), DataDynamics.ActiveReports.Label)
        Me.Line30 = CType(Me.GroupHeader.Controls(84), DataDynamics.ActiveReports.Line)
        Me.Line31 = CType(Me.GroupHeader.Controls(85), DataDynamics.ActiveReports.Line)
        Me.Line32 = CType(Me.GroupHeader.Controls(86), DataDynamics.ActiveReports.Line)
        Me.Line41 = CType(Me.GroupHeader.Controls(87), DataDynamics.ActiveReports.Line)
        Me.Line43 = CType(Me.GroupHeader.Controls(88), DataDynamics.ActiveReports.Line)
        Me.Line45 = CType(Me.GroupHeader.Controls(89), DataDynamics.ActiveReports.Line)
        ' The last indices bind Label111, Label112, Line46, Label114 and Label115, which is 95
        ' controls in total. A layout with fewer group header controls makes the final lookups
        ' fail.
        Me.Label111 = CType(Me.GroupHeader.Controls(90), DataDynamics.ActiveReports.Label)
        Me.Label112 = CType(Me.GroupHeader.Controls(91), DataDynamics.ActiveReports.Label)
        Me.Line46 = CType(Me.GroupHeader.Controls(92), DataDynamics.ActiveReports.Line)
        Me.Label114 = CType(Me.GroupHeader.Controls(93), DataDynamics.ActiveReports.Label)
        Me.Label115 = CType(Me.GroupHeader.Controls(94), DataDynamics.ActiveReports.Label)
    End Sub

    ''' <summary>
    ''' ActiveReports raises Format each time the group header section is laid out, which can be
    ''' once per group. The caption and the copied values are rebuilt on every call, and each call
    ''' yields the same result while the form stays unchanged.
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader.Format
        ' Starts empty so that the caption still concatenates if neither branch below assigns a
        ' value.
        Dim tmpFrom As String

        tmpFrom = String.Empty
        Dim i As Integer = 1
        If i <> 0 Then
            ' Joins the era name for 2016, a separator literal passed through
            ' TextTransformer.TransformAndIntern, and the era year for 2016, all from AppHelpers.
            ' The year is fixed in the call, so the caption does not follow the data or the
            ' current date.
            tmpFrom = AppHelpers.GetJapaneseEraName(2016) & TextTransformer.TransformAndIntern("!") & AppHelpers.GetJapaneseEraYear(2016)
        Else
            tmpFrom = TextTransformer.TransformAndIntern("")
        End If

        ' Label8 gets a prefix literal, the era text from above and a suffix literal. Both
        ' literals go through TextTransformer.TransformAndIntern again on every format.
        Label8.Text = TextTransformer.TransformAndIntern(")") & tmpFrom & TextTransformer.TransformAndIntern("$彷倄̨")

        ' Every value below is read from parentForm's controls at this moment. A control removed
        ' or renamed on MainForm2 breaks compilation here rather than at run time.
        With parentForm
            ' Each report label takes the Text of one form control. Label61 and Label77 come from
            ' form labels, and most of the others come from the form's Cell3 controls.
            Label61.Text = .Label3_01.Text
            Label77.Text = .Label3_02.Text
            Label72.Text = .Cell3_03A.Text
            Label85.Text = .Cell3_03B.Text
            Label86.Text = .Cell3_03C.Text
            Label73.Text = .Label3_10.Text
            ' Label74 reads Section3Row11A, whose name breaks the Cell3 pattern of its neighbours;
            ' it is still copied by Text like the others.
            Label74.Text = .Section3Row11A.Text
            Label75.Text = .Cell3_12A.Text
            Label87.Text = .Cell3_12B.Text
            Label88.Text = .Cell3_12C.Text
            Label76.Text = .Cell3_13A.Text
            Label89.Text = .Cell3_13B.Text
            Label90.Text = .Cell3_13C.Text
            ' Label52 and Label107 repeat the values already copied into Label89 and Label90, so
            ' Cell3_13B and Cell3_13C each appear twice in the group header.
            Label52.Text = .Cell3_13B.Text
            Label107.Text = .Cell3_13C.Text
            ' The last three copies take Cell3_14A, Cell3_15A and Cell3_16A into Label108,
            ' Label109 and Label110. That brings the total to eighteen copies from sixteen
            ' distinct form controls.
            Label108.Text = .Cell3_14A.Text
            Label109.Text = .Cell3_15A.Text
            Label110.Text = .Cell3_16A.Text
        End With
    End Sub

End Class
