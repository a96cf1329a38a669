' Builds a printable summary page on the ActiveReports engine and fills its group-header labels
' with text copied from a MainForm2 instance. The constructor runs InitializeControls, which loads
' the saved layout, finds the five band sections by name and binds every label and line field to a
' GroupHeader control by its position. When the engine raises ReportStart, the handler writes a
' heading into lblYear and copies the current text of the parent form's status labels and cells
' into the matching lblF4_ labels. The parent reference is the only state shared between
' construction and ReportStart, so it must be set before the report is run.
Imports Microsoft.VisualBasic
#Region "使用する名前空間の宣言 "
Imports System
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
#End Region

''' <summary>
''' Each instance is tied to one MainForm2 and reads that form's values only in ReportStart, so
''' changes made on the form after that point are not carried into the labels by this class.
''' </summary>
Public Class SummaryReport4
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' The band fields start as Nothing and are assigned only in InitializeControls, so code that
    ''' reads them before the constructor finishes sees Nothing; WithEvents allows handlers for
    ''' these bands to be attached with Handles clauses.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents GroupHeader As DataDynamics.ActiveReports.GroupHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing

#Region " デザイナで設定されたスクリプト "

    ''' <summary>
    ''' Parent form that supplies every value copied in ReportStart; it is assigned in the
    ''' constructor after InitializeControls, and if it were Nothing when the report runs, the first
    ''' member access inside the With block would throw a NullReferenceException.
    ''' </summary>
    Private 親 As MainForm2

    ''' <summary>
    ''' The number in each generic field name matches the index it is read from in
    ''' GroupHeader.Controls, so the name records the control's position in the loaded layout; only
    ''' lblYear and the lblF4_ fields are written by ReportStart, and the other labels and lines
    ''' keep what the layout gives them.
    ''' </summary>
    Private Label0 As DataDynamics.ActiveReports.Label = Nothing
    Private Label1 As DataDynamics.ActiveReports.Label = Nothing
    Private Label2 As DataDynamics.ActiveReports.Label = Nothing
    Private Label3 As DataDynamics.ActiveReports.Label = Nothing
    Private Label4 As DataDynamics.ActiveReports.Label = Nothing
    Private Label5 As DataDynamics.ActiveReports.Label = Nothing
    Private Label6 As DataDynamics.ActiveReports.Label = Nothing
    Private Label7 As DataDynamics.ActiveReports.Label = Nothing
    Private Label8 As DataDynamics.ActiveReports.Label = Nothing
    Private Line9 As DataDynamics.ActiveReports.Line = Nothing
    Private Label10 As DataDynamics.ActiveReports.Label = Nothing
    Private lblYear As DataDynamics.ActiveReports.Label = Nothing
    Private Label12 As DataDynamics.ActiveReports.Label = Nothing
    Private Label13 As DataDynamics.ActiveReports.Label = Nothing
    Private Label14 As DataDynamics.ActiveReports.Label = Nothing
    Private Label15 As DataDynamics.ActiveReports.Label = Nothing
    Private Label16 As DataDynamics.ActiveReports.Label = Nothing
    Private Label17 As DataDynamics.ActiveReports.Label = Nothing
    Private Label18 As DataDynamics.ActiveReports.Label = Nothing
    Private Label19 As DataDynamics.ActiveReports.Label = Nothing
    Private Label20 As DataDynamics.ActiveReports.Label = Nothing
    Private Label21 As DataDynamics.ActiveReports.Label = Nothing
    Private Label22 As DataDynamics.ActiveReports.Label = Nothing
    Private Label23 As DataDynamics.ActiveReports.Label = Nothing
    Private lblF4_13_B_2 As DataDynamics.ActiveReports.Label = Nothing
    Private Line25 As DataDynamics.ActiveReports.Line = Nothing
    Private Line26 As DataDynamics.ActiveReports.Line = Nothing
    Private Line27 As DataDynamics.ActiveReports.Line = Nothing
    Private Line28 As DataDynamics.ActiveReports.Line = Nothing
    Private Label29 As DataDynamics.ActiveReports.Label = Nothing
    Private Label30 As DataDynamics.ActiveReports.Label = Nothing
    Private Label31 As DataDynamics.ActiveReports.Label = Nothing
    Private lblF4_01_A As DataDynamics.ActiveReports.Label = Nothing
    Private Line33 As DataDynamics.ActiveReports.Line = Nothing
    Private Line34 As DataDynamics.ActiveReports.Line = Nothing
    Private lblF4_03_A As DataDynamics.ActiveReports.Label = Nothing
    Private lblF4_10_A As DataDynamics.ActiveReports.Label = Nothing
    Private lblF4_11_A As DataDynamics.ActiveReports.Label = Nothing
    Private lblF4_12_A As DataDynamics.ActiveReports.Label = Nothing
    Private lblF4_13_A As DataDynamics.ActiveReports.Label = Nothing
    Private lblF4_02_A As DataDynamics.ActiveReports.Label = Nothing
    Private Line41 As DataDynamics.ActiveReports.Line = Nothing
    Private Line42 As DataDynamics.ActiveReports.Line = Nothing
    Private Line43 As DataDynamics.ActiveReports.Line = Nothing
    Private Line44 As DataDynamics.ActiveReports.Line = Nothing
    Private Line45 As DataDynamics.ActiveReports.Line = Nothing
    Private Line46 As DataDynamics.ActiveReports.Line = Nothing
    Private Label47 As DataDynamics.ActiveReports.Label = Nothing
    Private lblF4_03_B As DataDynamics.ActiveReports.Label = Nothing
    Private lblF4_03_C As DataDynamics.ActiveReports.Label = Nothing
    Private lblF4_12_B As DataDynamics.ActiveReports.Label = Nothing
    Private lblF4_12_C As DataDynamics.ActiveReports.Label = Nothing
    Private lblF4_13_B As DataDynamics.ActiveReports.Label = Nothing
    Private lblF4_13_C As DataDynamics.ActiveReports.Label = Nothing
    Private Line54 As DataDynamics.ActiveReports.Line = Nothing
    Private Line55 As DataDynamics.ActiveReports.Line = Nothing
    Private Line56 As DataDynamics.ActiveReports.Line = Nothing
    Private Line57 As DataDynamics.ActiveReports.Line = Nothing
    Private Line58 As DataDynamics.ActiveReports.Line = Nothing
    Private Line59 As DataDynamics.ActiveReports.Line = Nothing
    Private Line60 As DataDynamics.ActiveReports.Line = Nothing
    Private Line61 As DataDynamics.ActiveReports.Line = Nothing
    Private Label62 As DataDynamics.ActiveReports.Label = Nothing
    Private Label63 As DataDynamics.ActiveReports.Label = Nothing
    Private Label64 As DataDynamics.ActiveReports.Label = Nothing
    Private Label65 As DataDynamics.ActiveReports.Label = Nothing
    Private Label66 As DataDynamics.ActiveReports.Label = Nothing
    Private Label67 As DataDynamics.ActiveReports.Label = Nothing
    Private Label68 As DataDynamics.ActiveReports.Label = Nothing
    Private Label69 As DataDynamics.ActiveReports.Label = Nothing
    Private Label70 As DataDynamics.ActiveReports.Label = Nothing
    Private Line71 As DataDynamics.ActiveReports.Line = Nothing
    Private Line72 As DataDynamics.ActiveReports.Line = Nothing
    Private Line73 As DataDynamics.ActiveReports.Line = Nothing
    Private Label74 As DataDynamics.ActiveReports.Label = Nothing
    Private Label75 As DataDynamics.ActiveReports.Label = Nothing
    Private Label76 As DataDynamics.ActiveReports.Label = Nothing
    Private Label77 As DataDynamics.ActiveReports.Label = Nothing
    Private Label78 As DataDynamics.ActiveReports.Label = Nothing
    Private lblF4_13_C_2 As DataDynamics.ActiveReports.Label = Nothing
    Private Line80 As DataDynamics.ActiveReports.Line = Nothing
    Private lblF4_14_A As DataDynamics.ActiveReports.Label = Nothing
    Private lblF4_15_A As DataDynamics.ActiveReports.Label = Nothing
    Private lblF4_16_A As DataDynamics.ActiveReports.Label = Nothing
    Private Line84 As DataDynamics.ActiveReports.Line = Nothing
    Private Line85 As DataDynamics.ActiveReports.Line = Nothing
    Private Line86 As DataDynamics.ActiveReports.Line = Nothing
    Private Line87 As DataDynamics.ActiveReports.Line = Nothing
    Private Line88 As DataDynamics.ActiveReports.Line = Nothing
    Private Line89 As DataDynamics.ActiveReports.Line = Nothing
    Private Label90 As DataDynamics.ActiveReports.Label = Nothing
    Private Label91 As DataDynamics.ActiveReports.Label = Nothing
    Private Label92 As DataDynamics.ActiveReports.Label = Nothing
    Private Line93 As DataDynamics.ActiveReports.Line = Nothing
    Private Label94 As DataDynamics.ActiveReports.Label = Nothing
    Private Label95 As DataDynamics.ActiveReports.Label = Nothing

    ''' <summary>
    ''' Loads and binds the layout first, then stores the parent; InitializeControls never reads the
    ''' parent field, so their order does not matter to it, but both must finish before ReportStart
    ''' fires.
    ''' </summary>
    Sub New(ByVal 親 As MainForm2)
        MyBase.New()

        InitializeControls()
        Me.親 = 親
    End Sub

    Public Sub InitializeControls()
        ' Reads the saved layout keyed by this class's type; every section and control lookup
        ' below depends on what it loads, so it has to come first.
        Me.LoadLayout(Me.GetType, "")
        ' Sections are found by the names saved in the layout; the group header is stored under
        ' GroupHeader1 even though the field is named GroupHeader, so renaming a section in the
        ' layout means changing the string here as well.
        Me.PageHeader = Me.Sections("PageHeader")
        Me.GroupHeader = Me.Sections("GroupHeader1")
        Me.Detail = Me.Sections("Detail")
        Me.GroupFooter1 = Me.Sections("GroupFooter1")
        Me.PageFooter = Me.Sections("PageFooter")

        ' Controls are bound by index, not by name, so the layout must keep exactly this order.
        ' Each assignment is an implicit narrowing conversion: a control of another type at an
        ' index throws InvalidCastException, while one of the same type is silently bound to the
        ' wrong field. For example, swapping the controls at indexes 11 and 12 would make
        ' ReportStart write the year heading into the label the layout meant as Label12, and
        ' inserting one control would shift every binding after it.
        Label0 = Me.GroupHeader.Controls(0)
        Label1 = Me.GroupHeader.Controls(1)
        Label2 = Me.GroupHeader.Controls(2)
        Label3 = Me.GroupHeader.Controls(3)
        Label4 = Me.GroupHeader.Controls(4)
        Label5 = Me.GroupHeader.Controls(5)
        Label6 = Me.GroupHeader.Controls(6)
        Label7 = Me.GroupHeader.Controls(7)
        Label8 = Me.GroupHeader.Controls(8)
        Line9 = Me.GroupHeader.Controls(9)
        Label10 = Me.GroupHeader.Controls(10)
        lblYear = Me.GroupHeader.Controls(11)
        Label12 = Me.GroupHeader.Controls(12)
        Label13 = Me.GroupHeader.Controls(13)
        Label14 = Me.GroupHeader.Controls(14)
        Label15 = Me.GroupHeader.Controls(15)
        Label16 = Me.GroupHeader.Controls(16)
        Label17 = Me.GroupHeader.Controls(17)
        Label18 = Me.GroupHeader.Controls(18)
        Label19 = Me.GroupHeader.Controls(19)
        Label20 = Me.GroupHeader.Controls(20)
        Label21 = Me.GroupHeader.Controls(21)
        Label22 = Me.GroupHeader.Controls(22)
        Label23 = Me.GroupHeader.Controls(23)
        ' Index 24 holds a second label for the 13 B value, which ReportStart fills alongside
        ' lblF4_13_B.
        lblF4_13_B_2 = Me.GroupHeader.Controls(24)
        Line25 = Me.GroupHeader.Controls(25)
        Line26 = Me.GroupHeader.Controls(26)
        Line27 = Me.GroupHeader.Controls(27)
        Line28 = Me.GroupHeader.Controls(28)
        Label29 = Me.GroupHeader.Controls(29)
        Label30 = Me.GroupHeader.Controls(30)
        Label31 = Me.GroupHeader.Controls(31)
        lblF4_01_A = Me.GroupHeader.Controls(32)
        Line33 = Me.GroupHeader.Controls(33)
        Line34 = Me.GroupHeader.Controls(34)
        lblF4_03_A = Me.GroupHeader.Controls(35)
        lblF4_10_A = Me.GroupHeader.Controls(36)
        lblF4_11_A = Me.GroupHeader.Controls(37)
        lblF4_12_A = Me.GroupHeader.Controls(38)
        lblF4_13_A = Me.GroupHeader.Controls(39)
        lblF4_02_A = Me.GroupHeader.Controls(40)
        Line41 = Me.GroupHeader.Controls(41)
        Line42 = Me.GroupHeader.Controls(42)
        Line43 = Me.GroupHeader.Controls(43)
        Line44 = Me.GroupHeader.Controls(44)
        Line45 = Me.GroupHeader.Controls(45)
        Line46 = Me.GroupHeader.Controls(46)
        Label47 = Me.GroupHeader.Controls(47)
        lblF4_03_B = Me.GroupHeader.Controls(48)
        lblF4_03_C = Me.GroupHeader.Controls(49)
        lblF4_12_B = Me.GroupHeader.Controls(50)
        lblF4_12_C = Me.GroupHeader.Controls(51)
        lblF4_13_B = Me.GroupHeader.Controls(52)
        lblF4_13_C = Me.GroupHeader.Controls(53)
        Line54 = Me.GroupHeader.Controls(54)
        Line55 = Me.GroupHeader.Controls(55)
        Line56 = Me.GroupHeader.Controls(56)
        Line57 = Me.GroupHeader.Controls(57)
        Line58 = Me.GroupHeader.Controls(58)
        Line59 = Me.GroupHeader.Controls(59)
        Line60 = Me.GroupHeader.Controls(60)
        Line61 = Me.GroupHeader.Controls(61)
        Label62 = Me.GroupHeader.Controls(62)
        Label63 = Me.GroupHeader.Controls(63)
        Label64 = Me.GroupHeader.Controls(64)
        Label65 = Me.GroupHeader.Controls(65)
        Label66 = Me.GroupHeader.Controls(66)
        Label67 = Me.GroupHeader.Controls(67)
        Label68 = Me.GroupHeader.Controls(68)
        Label69 = Me.GroupHeader.Controls(69)
        Label70 = Me.GroupHeader.Controls(70)
        Line71 = Me.GroupHeader.Controls(71)
        Line72 = Me.GroupHeader.Controls(72)
        Line73 = Me.GroupHeader.Controls(73)
        Label74 = Me.GroupHeader.Controls(74)
        Label75 = Me.GroupHeader.Controls(75)
        Label76 = Me.GroupHeader.Controls(76)
        Label77 = Me.GroupHeader.Controls(77)
        Label78 = Me.GroupHeader.Controls(78)
        ' Index 79 holds a second label for the 13 C value, which ReportStart fills alongside
        ' lblF4_13_C.
        lblF4_13_C_2 = Me.GroupHeader.Controls(79)
        Line80 = Me.GroupHeader.Controls(80)
        lblF4_14_A = Me.GroupHeader.Controls(81)
        lblF4_15_A = Me.GroupHeader.Controls(82)
        lblF4_16_A = Me.GroupHeader.Controls(83)
        Line84 = Me.GroupHeader.Controls(84)
        Line85 = Me.GroupHeader.Controls(85)
        Line86 = Me.GroupHeader.Controls(86)
        Line87 = Me.GroupHeader.Controls(87)
        Line88 = Me.GroupHeader.Controls(88)
        Line89 = Me.GroupHeader.Controls(89)
        Label90 = Me.GroupHeader.Controls(90)
        Label91 = Me.GroupHeader.Controls(91)
        Label92 = Me.GroupHeader.Controls(92)
        Line93 = Me.GroupHeader.Controls(93)
        Label94 = Me.GroupHeader.Controls(94)
        Label95 = Me.GroupHeader.Controls(95)
    End Sub

    ''' <summary>
    ''' Runs once when the engine begins generating the report, before any section is formatted, so
    ''' the texts set here are the ones that print in the group header.
    ''' </summary>
    Private Sub SummaryReport4_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        Dim YMD As String = String.Empty
        Dim mode As Integer = 1
        If mode <> 0 Then
            ' Joins the era name and era year for the constant Gregorian year 2016 with a
            ' separator produced by TextTransformer; since the year is passed as a literal, the
            ' heading shows the same era text whatever the current date is.
            YMD = AppHelpers.GetJapaneseEraName(2016) & TextTransformer.TransformAndIntern("!") & CStr(AppHelpers.GetJapaneseEraYear(2016))
        Else
            YMD = ""
        End If
        ' The heading wraps YMD between two fragments that also come from TextTransformer, so
        ' changing the year portion means changing YMD, not these fragments.
        Me.lblYear.Text = TextTransformer.TransformAndIntern(")") & YMD & TextTransformer.TransformAndIntern("$彷倄̨")

        ' Each assignment copies the current Text of a parent control as it is, with no formatting
        ' or validation, so a blank field on the form prints blank. Most rows pair by name, but
        ' rows 01, 02 and 10 come from StatusLabelB, StatusLabelC and StatusLabelA, and row 11
        ' comes from Section4Row11A.
        With Me.親
            Me.lblF4_01_A.Text = .StatusLabelB.Text
            Me.lblF4_02_A.Text = .StatusLabelC.Text
            Me.lblF4_03_A.Text = .Cell4_03A.Text
            Me.lblF4_03_B.Text = .Cell4_03B.Text
            Me.lblF4_03_C.Text = .Cell4_03C.Text
            Me.lblF4_10_A.Text = .StatusLabelA.Text
            Me.lblF4_11_A.Text = .Section4Row11A.Text
            Me.lblF4_12_A.Text = .Cell4_12A.Text
            Me.lblF4_12_B.Text = .Cell4_12B.Text
            Me.lblF4_12_C.Text = .Cell4_12C.Text
            Me.lblF4_13_A.Text = .Cell4_13A.Text
            Me.lblF4_13_B.Text = .Cell4_13B.Text
            Me.lblF4_13_C.Text = .Cell4_13C.Text
            ' The 13 B and 13 C values are written twice, to lblF4_13_B and lblF4_13_C and to the
            ' _2 labels bound at indexes 24 and 79, so both places on the page always show the
            ' same text.
            Me.lblF4_13_B_2.Text = .Cell4_13B.Text
            Me.lblF4_13_C_2.Text = .Cell4_13C.Text
            Me.lblF4_14_A.Text = .Cell4_14A.Text
            Me.lblF4_15_A.Text = .Cell4_15A.Text
            Me.lblF4_16_A.Text = .Cell4_16A.Text
        End With
    End Sub

#End Region

End Class
