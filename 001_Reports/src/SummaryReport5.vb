''' <summary>
''' Builds one page of an ActiveReports report. The page's group header shows text copied, when the
''' report runs, from controls on a MainForm2 form passed to the constructor. The constructor loads
''' sections and controls from an embedded .rpx layout and binds each typed field to a section by
''' name or to a group-header control by its position. That binding also attaches GroupHeader_Format
''' to the header's Format event. When the engine formats the header, the handler writes a heading,
''' copies fixed block texts from the form, then walks rows 08 to 30, copying six cells per row and
''' setting the visibility of each row's lines.
''' </summary>
Public Class SummaryReport5
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Declared WithEvents so that the Handles clause on GroupHeader_Format attaches when
    ''' InitializeSections assigns this field. Until that assignment runs, no handler is connected
    ''' and formatting the header would change nothing.
    ''' </summary>
    Private WithEvents GroupHeader As DataDynamics.ActiveReports.GroupHeader
    ''' <summary>
    ''' PageHeader, PageFooter, Detail and GroupFooter1 are bound by section name in
    ''' InitializeSections. They are WithEvents too, but no handler in this class is attached to
    ''' their events, so they print as the layout defines them.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    ''' <summary>
    ''' The section field names must match the section names in the layout exactly, because
    ''' InitializeSections looks each one up by name and casts it to the matching section type.
    ''' </summary>
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    ''' <summary>
    ''' Holds the form whose controls supply the text copied into this report. It is set by the
    ''' constructor and dereferenced through With in GroupHeader_Format, so it must not be Nothing
    ''' by the time the engine formats the header. Otherwise the first member access there throws
    ''' NullReferenceException.
    ''' </summary>
    Dim cnd As MainForm2
    ''' <summary>
    ''' Fields from here to the end of the list are declared in the same order as their positions in
    ''' GroupHeader.Controls. Label243 binds to index 0 and each following field to the next index,
    ''' ending with Line233_2_2 at index 440. Keep this declaration order and the layout's control
    ''' order in step when adding or removing controls.
    ''' </summary>
    Private Label243 As DataDynamics.ActiveReports.Label
    Private Label246 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Typed as a Label despite its name, and bound to index 2. It is the only field that
    ''' GroupHeader_Format fills with composed text instead of a straight copy from the form.
    ''' </summary>
    Private TextBox_SYUK As DataDynamics.ActiveReports.Label
    Private Label250 As DataDynamics.ActiveReports.Label
    Private Label251 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Line1 at index 5 is the first Line-typed field. A field typed Line must land on a Line
    ''' control in the layout, or the CType in InitializeSections throws InvalidCastException.
    ''' </summary>
    Private Line1 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' Label66 through Label193 occupy indices 6 to 20. Nothing in this class writes to them after
    ''' binding, so what they show comes from the layout alone.
    ''' </summary>
    Private Label66 As DataDynamics.ActiveReports.Label
    Private Label87 As DataDynamics.ActiveReports.Label
    Private Label88 As DataDynamics.ActiveReports.Label
    Private Label97 As DataDynamics.ActiveReports.Label
    Private Label98 As DataDynamics.ActiveReports.Label
    Private Label99 As DataDynamics.ActiveReports.Label
    Private Label100 As DataDynamics.ActiveReports.Label
    Private Label101 As DataDynamics.ActiveReports.Label
    Private Label102 As DataDynamics.ActiveReports.Label
    Private Label103 As DataDynamics.ActiveReports.Label
    Private Label104 As DataDynamics.ActiveReports.Label
    Private Label105 As DataDynamics.ActiveReports.Label
    Private Label106 As DataDynamics.ActiveReports.Label
    Private Label107 As DataDynamics.ActiveReports.Label
    Private Label193 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Line738 through Line5 take indices 21 to 26, the second run of Line controls in the header.
    ''' </summary>
    Private Line738 As DataDynamics.ActiveReports.Line
    Private Line55 As DataDynamics.ActiveReports.Line
    Private Line91 As DataDynamics.ActiveReports.Line
    Private Line92 As DataDynamics.ActiveReports.Line
    Private Line93 As DataDynamics.ActiveReports.Line
    Private Line5 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' Label118 through Label212 take indices 27 to 65. Like the earlier plain labels, nothing in
    ''' this class writes to them after binding.
    ''' </summary>
    Private Label118 As DataDynamics.ActiveReports.Label
    Private Label119 As DataDynamics.ActiveReports.Label
    Private Label120 As DataDynamics.ActiveReports.Label
    Private Label121 As DataDynamics.ActiveReports.Label
    Private Label122 As DataDynamics.ActiveReports.Label
    Private Label123 As DataDynamics.ActiveReports.Label
    Private Label124 As DataDynamics.ActiveReports.Label
    Private Label125 As DataDynamics.ActiveReports.Label
    Private Label126 As DataDynamics.ActiveReports.Label
    Private Label127 As DataDynamics.ActiveReports.Label
    Private Label128 As DataDynamics.ActiveReports.Label
    Private Label129 As DataDynamics.ActiveReports.Label
    Private Label130 As DataDynamics.ActiveReports.Label
    Private Label131 As DataDynamics.ActiveReports.Label
    Private Label132 As DataDynamics.ActiveReports.Label
    Private Label133 As DataDynamics.ActiveReports.Label
    Private Label134 As DataDynamics.ActiveReports.Label
    Private Label135 As DataDynamics.ActiveReports.Label
    Private Label136 As DataDynamics.ActiveReports.Label
    Private Label137 As DataDynamics.ActiveReports.Label
    Private Label138 As DataDynamics.ActiveReports.Label
    Private Label139 As DataDynamics.ActiveReports.Label
    Private Label194 As DataDynamics.ActiveReports.Label
    Private Label195 As DataDynamics.ActiveReports.Label
    Private Label196 As DataDynamics.ActiveReports.Label
    Private Label197 As DataDynamics.ActiveReports.Label
    Private Label198 As DataDynamics.ActiveReports.Label
    Private Label199 As DataDynamics.ActiveReports.Label
    Private Label200 As DataDynamics.ActiveReports.Label
    Private Label201 As DataDynamics.ActiveReports.Label
    Private Label202 As DataDynamics.ActiveReports.Label
    Private Label203 As DataDynamics.ActiveReports.Label
    Private Label204 As DataDynamics.ActiveReports.Label
    Private Label205 As DataDynamics.ActiveReports.Label
    Private Label206 As DataDynamics.ActiveReports.Label
    Private Label207 As DataDynamics.ActiveReports.Label
    Private Label208 As DataDynamics.ActiveReports.Label
    Private Label211 As DataDynamics.ActiveReports.Label
    Private Label212 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The F1_ fields, starting at index 66, are the ones GroupHeader_Format writes. In the
    ''' handler, K fields take LabelSlot texts, LA and LB take the A and B texts of a block, LAB
    ''' takes a FirstLowerLabel text, and LC takes a list or cell label text.
    ''' </summary>
    Private F1_02_K As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' F1_01_K is declared after F1_02_K and binds to the later index, 67. Declaration order
    ''' follows layout position, not block number.
    ''' </summary>
    Private F1_01_K As DataDynamics.ActiveReports.Label
    Private F1_01_LC As DataDynamics.ActiveReports.Label
    Private F1_01_LAB As DataDynamics.ActiveReports.Label
    Private F1_01_LA As DataDynamics.ActiveReports.Label
    Private F1_01_LB As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' F1_04_LC sits at index 72, ahead of the rest of block 04, which binds much later at indices
    ''' 88, 89, 104 and 105.
    ''' </summary>
    Private F1_04_LC As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Label220 to Label224 take indices 73 to 77, between the 01 and 021 fields. Nothing in this
    ''' class writes to them.
    ''' </summary>
    Private Label220 As DataDynamics.ActiveReports.Label
    Private Label221 As DataDynamics.ActiveReports.Label
    Private Label222 As DataDynamics.ActiveReports.Label
    Private Label223 As DataDynamics.ActiveReports.Label
    Private Label224 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Block 021 has LAB, LA and LB fields only, at indices 78 to 80. It has no K or LC field of
    ''' its own.
    ''' </summary>
    Private F1_021_LAB As DataDynamics.ActiveReports.Label
    Private F1_021_LA As DataDynamics.ActiveReports.Label
    Private F1_021_LB As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Block 022 has a full set of K, LC, LAB, LA and LB fields at indices 81 to 85.
    ''' </summary>
    Private F1_022_K As DataDynamics.ActiveReports.Label
    Private F1_022_LC As DataDynamics.ActiveReports.Label
    Private F1_022_LAB As DataDynamics.ActiveReports.Label
    Private F1_022_LA As DataDynamics.ActiveReports.Label
    Private F1_022_LB As DataDynamics.ActiveReports.Label
    Private F1_03_K As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' F1_00_LC binds at index 87 next to F1_03_K. GroupHeader_Format fills it from the form's
    ''' ListLabel03.
    ''' </summary>
    Private F1_00_LC As DataDynamics.ActiveReports.Label
    Private F1_04_LAB As DataDynamics.ActiveReports.Label
    Private F1_04_K As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Label149, Label150, Label153, Label156 and Label159 are plain labels bound at indices 90,
    ''' 91, 94, 97 and 100. They are interleaved with the 03 and 00 fields.
    ''' </summary>
    Private Label149 As DataDynamics.ActiveReports.Label
    Private Label150 As DataDynamics.ActiveReports.Label
    Private F1_03_LAB As DataDynamics.ActiveReports.Label
    Private F1_00_LAB As DataDynamics.ActiveReports.Label
    Private Label153 As DataDynamics.ActiveReports.Label
    Private F1_03_LA As DataDynamics.ActiveReports.Label
    Private F1_00_LA As DataDynamics.ActiveReports.Label
    Private Label156 As DataDynamics.ActiveReports.Label
    Private F1_03_LB As DataDynamics.ActiveReports.Label
    Private F1_00_LB As DataDynamics.ActiveReports.Label
    Private Label159 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' F1_05_K, F1_06_K and F1_07_K, at indices 101 to 103, are single K labels. Blocks 05 to 07
    ''' have no A, B, AB or C fields.
    ''' </summary>
    Private F1_05_K As DataDynamics.ActiveReports.Label
    Private F1_06_K As DataDynamics.ActiveReports.Label
    Private F1_07_K As DataDynamics.ActiveReports.Label
    Private F1_04_LA As DataDynamics.ActiveReports.Label
    Private F1_04_LB As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Label165 to Label175 take indices 106 to 116 and close the run of labels that the F1 fields
    ''' sit in.
    ''' </summary>
    Private Label165 As DataDynamics.ActiveReports.Label
    Private Label166 As DataDynamics.ActiveReports.Label
    Private Label167 As DataDynamics.ActiveReports.Label
    Private Label168 As DataDynamics.ActiveReports.Label
    Private Label169 As DataDynamics.ActiveReports.Label
    Private Label170 As DataDynamics.ActiveReports.Label
    Private Label171 As DataDynamics.ActiveReports.Label
    Private Label172 As DataDynamics.ActiveReports.Label
    Private Label173 As DataDynamics.ActiveReports.Label
    Private Label174 As DataDynamics.ActiveReports.Label
    Private Label175 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Line177 through Line209 take indices 117 to 133. The row lines whose visibility
    ''' GroupHeader_Format sets are not among these typed fields; they are reached by name through
    ''' LineItem.
    ''' </summary>
    Private Line177 As DataDynamics.ActiveReports.Line
    Private Line179 As DataDynamics.ActiveReports.Line
    Private Line180 As DataDynamics.ActiveReports.Line
    Private Line181 As DataDynamics.ActiveReports.Line
    Private Line182 As DataDynamics.ActiveReports.Line
    Private Line183 As DataDynamics.ActiveReports.Line
    Private Line184 As DataDynamics.ActiveReports.Line
    Private Line185 As DataDynamics.ActiveReports.Line
    Private Line186 As DataDynamics.ActiveReports.Line
    Private Line202 As DataDynamics.ActiveReports.Line
    Private Line203 As DataDynamics.ActiveReports.Line
    Private Line204 As DataDynamics.ActiveReports.Line
    Private Line205 As DataDynamics.ActiveReports.Line
    Private Line206 As DataDynamics.ActiveReports.Line
    Private Line207 As DataDynamics.ActiveReports.Line
    Private Line208 As DataDynamics.ActiveReports.Line
    Private Line209 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' Label231 to Label215_2 fill indices 134 to 232. The _2 and _2_2 suffixes are just part of
    ''' the names. Label75_2 and Label75_2_2, for instance, are distinct controls at indices 180 and
    ''' 188.
    ''' </summary>
    Private Label231 As DataDynamics.ActiveReports.Label
    Private Label232 As DataDynamics.ActiveReports.Label
    Private Label68 As DataDynamics.ActiveReports.Label
    Private Label120_2 As DataDynamics.ActiveReports.Label
    Private Label121_2 As DataDynamics.ActiveReports.Label
    Private Label122_2 As DataDynamics.ActiveReports.Label
    Private Label146_2 As DataDynamics.ActiveReports.Label
    Private Label147_2 As DataDynamics.ActiveReports.Label
    Private Label148_2 As DataDynamics.ActiveReports.Label
    Private Label164_2 As DataDynamics.ActiveReports.Label
    Private Label165_2 As DataDynamics.ActiveReports.Label
    Private Label166_2 As DataDynamics.ActiveReports.Label
    Private Label182_2 As DataDynamics.ActiveReports.Label
    Private Label183_2 As DataDynamics.ActiveReports.Label
    Private Label187_2 As DataDynamics.ActiveReports.Label
    Private Label200_2 As DataDynamics.ActiveReports.Label
    Private Label201_2 As DataDynamics.ActiveReports.Label
    Private Label202_2 As DataDynamics.ActiveReports.Label
    Private Label218_2 As DataDynamics.ActiveReports.Label
    Private Label219_2 As DataDynamics.ActiveReports.Label
    Private Label220_2 As DataDynamics.ActiveReports.Label
    Private Label173_2 As DataDynamics.ActiveReports.Label
    Private Label111_2 As DataDynamics.ActiveReports.Label
    Private Label102_2 As DataDynamics.ActiveReports.Label
    Private Label114_2 As DataDynamics.ActiveReports.Label
    Private Label115_2 As DataDynamics.ActiveReports.Label
    Private Label116_2 As DataDynamics.ActiveReports.Label
    Private Label117_2 As DataDynamics.ActiveReports.Label
    Private Label141_2 As DataDynamics.ActiveReports.Label
    Private Label7_2 As DataDynamics.ActiveReports.Label
    Private Label71_2 As DataDynamics.ActiveReports.Label
    Private Label95_2 As DataDynamics.ActiveReports.Label
    Private Label109_2 As DataDynamics.ActiveReports.Label
    Private Label125_2 As DataDynamics.ActiveReports.Label
    Private Label63_2 As DataDynamics.ActiveReports.Label
    Private Label64_2 As DataDynamics.ActiveReports.Label
    Private Label67_2 As DataDynamics.ActiveReports.Label
    Private Label72_2 As DataDynamics.ActiveReports.Label
    Private Label91_2 As DataDynamics.ActiveReports.Label
    Private Label96_2 As DataDynamics.ActiveReports.Label
    Private Label100_2 As DataDynamics.ActiveReports.Label
    Private Label110_2 As DataDynamics.ActiveReports.Label
    Private Label124_2 As DataDynamics.ActiveReports.Label
    Private Label129_2 As DataDynamics.ActiveReports.Label
    Private Label169_2 As DataDynamics.ActiveReports.Label
    Private Label59_2 As DataDynamics.ActiveReports.Label
    Private Label75_2 As DataDynamics.ActiveReports.Label
    Private Label77_2 As DataDynamics.ActiveReports.Label
    Private Label78_2 As DataDynamics.ActiveReports.Label
    Private Label89_2 As DataDynamics.ActiveReports.Label
    Private Label92_2 As DataDynamics.ActiveReports.Label
    Private Label97_2 As DataDynamics.ActiveReports.Label
    Private Label130_2 As DataDynamics.ActiveReports.Label
    Private Label132_2 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Label75_2_2 at index 188 is a different control from Label75_2 at index 180, even though the
    ''' names differ only in the extra suffix.
    ''' </summary>
    Private Label75_2_2 As DataDynamics.ActiveReports.Label
    Private Label74_2 As DataDynamics.ActiveReports.Label
    Private Label76_2 As DataDynamics.ActiveReports.Label
    Private Label98_2 As DataDynamics.ActiveReports.Label
    Private Label101_2 As DataDynamics.ActiveReports.Label
    Private Label126_2 As DataDynamics.ActiveReports.Label
    Private Label133_2 As DataDynamics.ActiveReports.Label
    Private Label134_2 As DataDynamics.ActiveReports.Label
    Private Label90_2 As DataDynamics.ActiveReports.Label
    Private Label108_2 As DataDynamics.ActiveReports.Label
    Private Label108_2_2 As DataDynamics.ActiveReports.Label
    Private Label127_2 As DataDynamics.ActiveReports.Label
    Private Label128_2 As DataDynamics.ActiveReports.Label
    Private Label168_2 As DataDynamics.ActiveReports.Label
    Private Label176_2 As DataDynamics.ActiveReports.Label
    Private Label177_2 As DataDynamics.ActiveReports.Label
    Private Label181_2 As DataDynamics.ActiveReports.Label
    Private Label184_2 As DataDynamics.ActiveReports.Label
    Private Label136_2 As DataDynamics.ActiveReports.Label
    Private Label183_2_2 As DataDynamics.ActiveReports.Label
    Private Label198_2 As DataDynamics.ActiveReports.Label
    Private Label200_2_2 As DataDynamics.ActiveReports.Label
    Private Label204_2 As DataDynamics.ActiveReports.Label
    Private Label207_2 As DataDynamics.ActiveReports.Label
    Private Label152_2 As DataDynamics.ActiveReports.Label
    Private Label201_2_2 As DataDynamics.ActiveReports.Label
    Private Label216_2 As DataDynamics.ActiveReports.Label
    Private Label217_2 As DataDynamics.ActiveReports.Label
    Private Label221_2 As DataDynamics.ActiveReports.Label
    Private Label225_2 As DataDynamics.ActiveReports.Label
    Private Label166_2_2 As DataDynamics.ActiveReports.Label
    Private Label219_2_2 As DataDynamics.ActiveReports.Label
    Private Label224_2 As DataDynamics.ActiveReports.Label
    Private Label209_2 As DataDynamics.ActiveReports.Label
    Private Label213_2 As DataDynamics.ActiveReports.Label
    Private Label180_2 As DataDynamics.ActiveReports.Label
    Private Label220_2_2 As DataDynamics.ActiveReports.Label
    Private Label225_2_2 As DataDynamics.ActiveReports.Label
    Private Label208_2 As DataDynamics.ActiveReports.Label
    Private Label212_2 As DataDynamics.ActiveReports.Label
    Private Label168_2_2 As DataDynamics.ActiveReports.Label
    Private Label222_2 As DataDynamics.ActiveReports.Label
    Private Label223_2 As DataDynamics.ActiveReports.Label
    Private Label211_2 As DataDynamics.ActiveReports.Label
    Private Label215_2 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The F2_ fields at indices 233 to 242 are the second group GroupHeader_Format writes.
    ''' F2_31u_k and F2_32_K to F2_36_K take SecondUpperLabel texts. F2_31_LC, LA, LAB and LB take
    ''' the caption texts and SecondLowerLabel31 text of block 31.
    ''' </summary>
    Private F2_31u_k As DataDynamics.ActiveReports.Label
    Private F2_32_K As DataDynamics.ActiveReports.Label
    Private F2_33_K As DataDynamics.ActiveReports.Label
    Private F2_34_K As DataDynamics.ActiveReports.Label
    Private F2_35_K As DataDynamics.ActiveReports.Label
    Private F2_36_K As DataDynamics.ActiveReports.Label
    Private F2_31_LC As DataDynamics.ActiveReports.Label
    Private F2_31_LA As DataDynamics.ActiveReports.Label
    Private F2_31_LAB As DataDynamics.ActiveReports.Label
    Private F2_31_LB As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Line187_2 through Line251_2 take indices 243 to 307, a run of 65 Line controls.
    ''' </summary>
    Private Line187_2 As DataDynamics.ActiveReports.Line
    Private Line188_2 As DataDynamics.ActiveReports.Line
    Private Line189_2 As DataDynamics.ActiveReports.Line
    Private Line190_2 As DataDynamics.ActiveReports.Line
    Private Line191_2 As DataDynamics.ActiveReports.Line
    Private Line192_2 As DataDynamics.ActiveReports.Line
    Private Line193_2 As DataDynamics.ActiveReports.Line
    Private Line194_2 As DataDynamics.ActiveReports.Line
    Private Line195_2 As DataDynamics.ActiveReports.Line
    Private Line196_2 As DataDynamics.ActiveReports.Line
    Private Line197_2 As DataDynamics.ActiveReports.Line
    Private Line198_2 As DataDynamics.ActiveReports.Line
    Private Line199_2 As DataDynamics.ActiveReports.Line
    Private Line200_2 As DataDynamics.ActiveReports.Line
    Private Line201_2 As DataDynamics.ActiveReports.Line
    Private Line202_2 As DataDynamics.ActiveReports.Line
    Private Line203_2 As DataDynamics.ActiveReports.Line
    Private Line204_2 As DataDynamics.ActiveReports.Line
    Private Line205_2 As DataDynamics.ActiveReports.Line
    Private Line206_2 As DataDynamics.ActiveReports.Line
    Private Line207_2 As DataDynamics.ActiveReports.Line
    Private Line208_2 As DataDynamics.ActiveReports.Line
    Private Line209_2 As DataDynamics.ActiveReports.Line
    Private Line210_2 As DataDynamics.ActiveReports.Line
    Private Line211_2 As DataDynamics.ActiveReports.Line
    Private Line212_2 As DataDynamics.ActiveReports.Line
    Private Line213_2 As DataDynamics.ActiveReports.Line
    Private Line214_2 As DataDynamics.ActiveReports.Line
    Private Line215_2 As DataDynamics.ActiveReports.Line
    Private Line216_2 As DataDynamics.ActiveReports.Line
    Private Line217_2 As DataDynamics.ActiveReports.Line
    Private Line218_2 As DataDynamics.ActiveReports.Line
    Private Line219_2 As DataDynamics.ActiveReports.Line
    Private Line220_2 As DataDynamics.ActiveReports.Line
    Private Line221_2 As DataDynamics.ActiveReports.Line
    Private Line222_2 As DataDynamics.ActiveReports.Line
    Private Line223_2 As DataDynamics.ActiveReports.Line
    Private Line224_2 As DataDynamics.ActiveReports.Line
    Private Line225_2 As DataDynamics.ActiveReports.Line
    Private Line226_2 As DataDynamics.ActiveReports.Line
    Private Line227_2 As DataDynamics.ActiveReports.Line
    Private Line228_2 As DataDynamics.ActiveReports.Line
    Private Line229_2 As DataDynamics.ActiveReports.Line
    Private Line230_2 As DataDynamics.ActiveReports.Line
    Private Line231_2 As DataDynamics.ActiveReports.Line
    Private Line232_2 As DataDynamics.ActiveReports.Line
    Private Line233_2 As DataDynamics.ActiveReports.Line
    Private Line234_2 As DataDynamics.ActiveReports.Line
    Private Line235_2 As DataDynamics.ActiveReports.Line
    Private Line236_2 As DataDynamics.ActiveReports.Line
    Private Line237_2 As DataDynamics.ActiveReports.Line
    Private Line238_2 As DataDynamics.ActiveReports.Line
    Private Line239_2 As DataDynamics.ActiveReports.Line
    Private Line240_2 As DataDynamics.ActiveReports.Line
    Private Line241_2 As DataDynamics.ActiveReports.Line
    Private Line242_2 As DataDynamics.ActiveReports.Line
    Private Line243_2 As DataDynamics.ActiveReports.Line
    Private Line244_2 As DataDynamics.ActiveReports.Line
    Private Line245_2 As DataDynamics.ActiveReports.Line
    Private Line246_2 As DataDynamics.ActiveReports.Line
    Private Line247_2 As DataDynamics.ActiveReports.Line
    Private Line248_2 As DataDynamics.ActiveReports.Line
    Private Line249_2 As DataDynamics.ActiveReports.Line
    Private Line250_2 As DataDynamics.ActiveReports.Line
    Private Line251_2 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' Label62_2 through Label69_2_2 take indices 308 to 348. Nothing in this class writes to them.
    ''' </summary>
    Private Label62_2 As DataDynamics.ActiveReports.Label
    Private Label85_2 As DataDynamics.ActiveReports.Label
    Private Label86_2 As DataDynamics.ActiveReports.Label
    Private Label87_2 As DataDynamics.ActiveReports.Label
    Private Label88_2 As DataDynamics.ActiveReports.Label
    Private Label105_2 As DataDynamics.ActiveReports.Label
    Private Label106_2 As DataDynamics.ActiveReports.Label
    Private Label107_2 As DataDynamics.ActiveReports.Label
    Private Label118_2 As DataDynamics.ActiveReports.Label
    Private Label170_2 As DataDynamics.ActiveReports.Label
    Private Label145_2 As DataDynamics.ActiveReports.Label
    Private Label192_2 As DataDynamics.ActiveReports.Label
    Private Label111_2_2 As DataDynamics.ActiveReports.Label
    Private Label113_2 As DataDynamics.ActiveReports.Label
    Private Label114_2_2 As DataDynamics.ActiveReports.Label
    Private Label115_2_2 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Label114_2_2_2 and Label115_2_2_2 at indices 324 and 325 are separate from Label114_2_2 and
    ''' Label115_2_2 at 322 and 323, and from Label114_2 and Label115_2 at 158 and 159.
    ''' </summary>
    Private Label114_2_2_2 As DataDynamics.ActiveReports.Label
    Private Label115_2_2_2 As DataDynamics.ActiveReports.Label
    Private Label117_2_2 As DataDynamics.ActiveReports.Label
    Private Label123_2 As DataDynamics.ActiveReports.Label
    Private Label130_2_2 As DataDynamics.ActiveReports.Label
    Private Label131_2 As DataDynamics.ActiveReports.Label
    Private Label140_2 As DataDynamics.ActiveReports.Label
    Private Label189_2 As DataDynamics.ActiveReports.Label
    Private Label63_2_2 As DataDynamics.ActiveReports.Label
    Private Label64_2_2 As DataDynamics.ActiveReports.Label
    Private Label65_2 As DataDynamics.ActiveReports.Label
    Private Label68_2 As DataDynamics.ActiveReports.Label
    Private Label69_2 As DataDynamics.ActiveReports.Label
    Private Label91_2_2 As DataDynamics.ActiveReports.Label
    Private Label99_2 As DataDynamics.ActiveReports.Label
    Private Label108_2_2_2 As DataDynamics.ActiveReports.Label
    Private Label102_2_2 As DataDynamics.ActiveReports.Label
    Private Label112_2 As DataDynamics.ActiveReports.Label
    Private Label125_2_2 As DataDynamics.ActiveReports.Label
    Private Label127_2_2 As DataDynamics.ActiveReports.Label
    Private Label128_2_2 As DataDynamics.ActiveReports.Label
    Private Label129_2_2 As DataDynamics.ActiveReports.Label
    Private Label179_2 As DataDynamics.ActiveReports.Label
    Private Label226_2 As DataDynamics.ActiveReports.Label
    Private Label69_2_2 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Line72_2 through Line233_2_2 take the final indices 349 to 440. Any control in this range
    ''' that is not a Line makes InitializeSections throw InvalidCastException at construction.
    ''' </summary>
    Private Line72_2 As DataDynamics.ActiveReports.Line
    Private Line54_2 As DataDynamics.ActiveReports.Line
    Private Line69_2 As DataDynamics.ActiveReports.Line
    Private Line70_2 As DataDynamics.ActiveReports.Line
    Private Line87_2 As DataDynamics.ActiveReports.Line
    Private Line88_2 As DataDynamics.ActiveReports.Line
    Private Line89_2 As DataDynamics.ActiveReports.Line
    Private Line90_2 As DataDynamics.ActiveReports.Line
    Private Line94_2 As DataDynamics.ActiveReports.Line
    Private Line95_2 As DataDynamics.ActiveReports.Line
    Private Line115_2 As DataDynamics.ActiveReports.Line
    Private Line116_2 As DataDynamics.ActiveReports.Line
    Private Line127_2 As DataDynamics.ActiveReports.Line
    Private Line128_2 As DataDynamics.ActiveReports.Line
    Private Line138_2 As DataDynamics.ActiveReports.Line
    Private Line139_2 As DataDynamics.ActiveReports.Line
    Private Line140_2 As DataDynamics.ActiveReports.Line
    Private Line141_2 As DataDynamics.ActiveReports.Line
    Private Line142_2 As DataDynamics.ActiveReports.Line
    Private Line148_2 As DataDynamics.ActiveReports.Line
    Private Line149_2 As DataDynamics.ActiveReports.Line
    Private Line150_2 As DataDynamics.ActiveReports.Line
    Private Line151_2 As DataDynamics.ActiveReports.Line
    Private Line152_2 As DataDynamics.ActiveReports.Line
    Private Line158_2 As DataDynamics.ActiveReports.Line
    Private Line159_2 As DataDynamics.ActiveReports.Line
    Private Line160_2 As DataDynamics.ActiveReports.Line
    Private Line161_2 As DataDynamics.ActiveReports.Line
    Private Line162_2 As DataDynamics.ActiveReports.Line
    Private Line163_2 As DataDynamics.ActiveReports.Line
    Private Line168_2 As DataDynamics.ActiveReports.Line
    Private Line169_2 As DataDynamics.ActiveReports.Line
    Private Line170_2 As DataDynamics.ActiveReports.Line
    Private Line171_2 As DataDynamics.ActiveReports.Line
    Private Line172_2 As DataDynamics.ActiveReports.Line
    Private Line173_2 As DataDynamics.ActiveReports.Line
    Private Line178_2 As DataDynamics.ActiveReports.Line
    Private Line179_2 As DataDynamics.ActiveReports.Line
    Private Line180_2 As DataDynamics.ActiveReports.Line
    Private Line181_2 As DataDynamics.ActiveReports.Line
    Private Line182_2 As DataDynamics.ActiveReports.Line
    Private Line183_2 As DataDynamics.ActiveReports.Line
    Private Line184_2 As DataDynamics.ActiveReports.Line
    Private Line185_2 As DataDynamics.ActiveReports.Line
    Private Line186_2 As DataDynamics.ActiveReports.Line
    Private Line187_2_2 As DataDynamics.ActiveReports.Line
    Private Line188_2_2 As DataDynamics.ActiveReports.Line
    Private Line189_2_2 As DataDynamics.ActiveReports.Line
    Private Line190_2_2 As DataDynamics.ActiveReports.Line
    Private Line191_2_2 As DataDynamics.ActiveReports.Line
    Private Line192_2_2 As DataDynamics.ActiveReports.Line
    Private Line193_2_2 As DataDynamics.ActiveReports.Line
    Private Line194_2_2 As DataDynamics.ActiveReports.Line
    Private Line195_2_2 As DataDynamics.ActiveReports.Line
    Private Line196_2_2 As DataDynamics.ActiveReports.Line
    Private Line197_2_2 As DataDynamics.ActiveReports.Line
    Private Line198_2_2 As DataDynamics.ActiveReports.Line
    Private Line199_2_2 As DataDynamics.ActiveReports.Line
    Private Line200_2_2 As DataDynamics.ActiveReports.Line
    Private Line201_2_2 As DataDynamics.ActiveReports.Line
    Private Line202_2_2 As DataDynamics.ActiveReports.Line
    Private Line203_2_2 As DataDynamics.ActiveReports.Line
    Private Line204_2_2 As DataDynamics.ActiveReports.Line
    Private Line205_2_2 As DataDynamics.ActiveReports.Line
    Private Line206_2_2 As DataDynamics.ActiveReports.Line
    Private Line207_2_2 As DataDynamics.ActiveReports.Line
    Private Line208_2_2 As DataDynamics.ActiveReports.Line
    Private Line209_2_2 As DataDynamics.ActiveReports.Line
    Private Line210_2_2 As DataDynamics.ActiveReports.Line
    Private Line211_2_2 As DataDynamics.ActiveReports.Line
    Private Line212_2_2 As DataDynamics.ActiveReports.Line
    Private Line213_2_2 As DataDynamics.ActiveReports.Line
    Private Line214_2_2 As DataDynamics.ActiveReports.Line
    Private Line215_2_2 As DataDynamics.ActiveReports.Line
    Private Line216_2_2 As DataDynamics.ActiveReports.Line
    Private Line217_2_2 As DataDynamics.ActiveReports.Line
    Private Line218_2_2 As DataDynamics.ActiveReports.Line
    Private Line219_2_2 As DataDynamics.ActiveReports.Line
    Private Line220_2_2 As DataDynamics.ActiveReports.Line
    Private Line221_2_2 As DataDynamics.ActiveReports.Line
    Private Line222_2_2 As DataDynamics.ActiveReports.Line
    Private Line223_2_2 As DataDynamics.ActiveReports.Line
    Private Line224_2_2 As DataDynamics.ActiveReports.Line
    Private Line225_2_2 As DataDynamics.ActiveReports.Line
    Private Line226_2_2 As DataDynamics.ActiveReports.Line
    Private Line227_2_2 As DataDynamics.ActiveReports.Line
    Private Line228_2_2 As DataDynamics.ActiveReports.Line
    Private Line229_2_2 As DataDynamics.ActiveReports.Line
    Private Line230_2_2 As DataDynamics.ActiveReports.Line
    Private Line231_2_2 As DataDynamics.ActiveReports.Line
    Private Line232_2_2 As DataDynamics.ActiveReports.Line
    Private Line233_2_2 As DataDynamics.ActiveReports.Line

    ''' <summary>
    ''' Takes the form that supplies the report's text. No validation is done here, so a Nothing
    ''' argument is accepted and only fails once the header is formatted.
    ''' </summary>
    Public Sub New(ByVal tukm As MainForm2)
        ' The base ActiveReport must be constructed before LoadLayout runs, because
        ' InitializeSections loads the layout into this instance and reads its Sections
        ' collection.
        MyBase.New()
        ' Runs before cnd is stored. This order is safe because the form is read only when the
        ' engine raises GroupHeader.Format during a run, never during construction.
        InitializeSections()
        ' Stores the form reference without copying anything from it. The report therefore shows
        ' the form's control values as they are when the header is formatted, not when the report
        ' object was created.
        Me.cnd = tukm
    End Sub

    ''' <summary>
    ''' Runs each time the engine formats the group header. It overwrites every text and visibility
    ''' it touches on each call, so formatting again shows the form's current values instead of
    ''' adding to earlier ones. All reads from the form happen here, not in the constructor.
    ''' </summary>
    Private Sub GroupHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader.Format

        ' abb collects the era part of the heading before it is wrapped into TextBox_SYUK.
        Dim abb As String = String.Empty
        Dim i As Integer = 1
        If i = 0 Then
            abb = "令和"
        Else
            ' The era text comes from the two AppHelpers calls with the fixed argument 2016: the
            ' era name, a middle dot, then the era year. For example, if the helpers returned E
            ' and 3, abb would be E・3.
            abb = AppHelpers.GetJapaneseEraName(2016) & "・" & AppHelpers.GetJapaneseEraYear(2016)
        End If

        ' Wraps abb in half-width parentheses and follows it with 年分 and a full-width page marker.
        ' Continuing the example, E・3 gives (E・3年分) （１ページ）. Keep the bracket characters exactly as
        ' they are if the printed output must stay the same.
        Me.TextBox_SYUK.Text = "(" & abb & "年分) （１ページ）"

        ' Inside this With block a leading dot refers to a member of cnd, so each assignment
        ' copies a form control's current Text. A renamed member on MainForm2 fails at compile
        ' time here, unlike the name-built lookups in the row loop, which fail only at run time.
        With Me.cnd

            '是正(P1ー左段上)
            Me.F1_01_K.Text = .LabelSlot12.Text
            ' Block 01 copies five texts from the form: LabelSlot12 into K, Input01LA and
            ' Input01LB into A and B, FirstLowerLabel01 into AB, and ListLabel01 into C. The other
            ' blocks repeat this shape, with some parts absent.
            Me.F1_01_LA.Text = .Input01LA.Text
            Me.F1_01_LB.Text = .Input01LB.Text
            Me.F1_01_LAB.Text = .FirstLowerLabel01.Text
            Me.F1_01_LC.Text = .ListLabel01.Text

            '是正(P1ー左段中)
            Me.F1_02_K.Text = .LabelSlot13.Text
            ' Block 021 gets only A, B and AB texts. The F1_02_K copy just before it, from
            ' LabelSlot13, is the only K text written for the 02 rows apart from F1_022_K.
            Me.F1_021_LA.Text = .Input021LA.Text
            Me.F1_021_LB.Text = .Input021LB.Text
            Me.F1_021_LAB.Text = .FirstLowerLabel21.Text
            ' Block 022 takes its K from LabelSlot15 and block 03 below takes LabelSlot14. Slot
            ' numbers do not follow block order, so check each mapping against the form instead of
            ' assuming a sequence.
            Me.F1_022_K.Text = .LabelSlot15.Text
            Me.F1_022_LA.Text = .Input022LA.Text
            Me.F1_022_LB.Text = .Input022LB.Text
            Me.F1_022_LAB.Text = .FirstLowerLabel22.Text
            ' F1_022_LC takes ListLabel022, with a three-digit suffix, unlike ListLabel01 and
            ' ListLabel03 used for the other C fields.
            Me.F1_022_LC.Text = .ListLabel022.Text
            '是正(P1ー左段下)
            Me.F1_03_K.Text = .LabelSlot14.Text
            ' Block 03 copies K from LabelSlot14 and its A, B and AB from the 03 controls. Its
            ' list label text goes to F1_00_LC in the next step, so no LC field named for 03 is
            ' written.
            Me.F1_03_LA.Text = .Input03LA.Text
            Me.F1_03_LB.Text = .Input03LB.Text
            Me.F1_03_LAB.Text = .FirstLowerLabel03.Text
            Me.F1_00_LC.Text = .ListLabel03.Text

            ' Block 00 has no K text. Its A, B and AB come from the Input00 and FirstLowerLabel00
            ' controls, and its C was written just above from ListLabel03.
            Me.F1_00_LA.Text = .Input00LA.Text
            Me.F1_00_LB.Text = .Input00LB.Text
            Me.F1_00_LAB.Text = .FirstLowerLabel00.Text
            '是正(P1ー第一表)
            Me.F1_04_K.Text = .LabelSlot16.Text
            ' Block 04 takes K from LabelSlot16. Its A and B texts come from ValueLabelA and
            ' ValueLabelB instead of Input controls, and its C from Cell04LC.
            Me.F1_04_LA.Text = .ValueLabelA.Text
            Me.F1_04_LB.Text = .ValueLabelB.Text
            Me.F1_04_LAB.Text = .FirstLowerLabel04.Text
            ' Blocks 05, 06 and 07 follow with one K text each, copied from LabelSlot18,
            ' LabelSlot17 and LabelSlot19 in that order. Block 05 does not take the lower slot
            ' number of the two.
            Me.F1_04_LC.Text = .Cell04LC.Text
            '是正(P1ー右段上)
            Me.F1_05_K.Text = .LabelSlot18.Text
            '是正(P1ー右段中)
            Me.F1_06_K.Text = .LabelSlot17.Text
            '是正(P1ー右段下)
            Me.F1_07_K.Text = .LabelSlot19.Text


            '是正(P1ー第二表)
            Dim namei As String
            ' ii drives the rows built from names. namei holds the shared prefix of the six labels
            ' and four lines that belong to the current row.
            Dim ii As Integer
            ' Covers rows 08 through 30 inclusive, 23 rows in all. Every generated name must exist
            ' both among the header's controls and on the form, because nothing here checks that a
            ' lookup found anything before reading its Text.
            For ii = 8 To 30
                ' The format string "00" pads the number to two digits, so 8 gives F1_08 and 30
                ' gives F1_30. Without the padding, row 8 would produce F1_8 and would not match
                ' the two-digit names used on both sides.
                namei = "F1_" + ii.ToString("00")

                ' Each cell is matched by name on both sides. The report label F1_08_J receives
                ' the Text of the form control named F1_08_J, and likewise for suffixes L, K, M, N
                ' and O. These report labels have no typed fields; Item finds them in
                ' GroupHeader.Controls on every access.
                Me.Item(namei & "_J").Text = AppHelpers.FindControlByName(Me.cnd, namei + "_J").Text
                ' FindControlByName is called once per cell to copy text, and again for K and O
                ' below to read their colour, so each of those two form controls is found twice
                ' per row.
                Me.Item(namei & "_L").Text = AppHelpers.FindControlByName(Me.cnd, namei + "_L").Text
                Me.Item(namei & "_K").Text = AppHelpers.FindControlByName(Me.cnd, namei + "_K").Text
                ' The J cell is written first in each row. The visibility tests below read the J
                ' label back from the report after this copy, so they see this row's current form
                ' value.
                Me.Item(namei & "_M").Text = AppHelpers.FindControlByName(Me.cnd, namei + "_M").Text
                Me.Item(namei & "_N").Text = AppHelpers.FindControlByName(Me.cnd, namei + "_N").Text
                Me.Item(namei & "_O").Text = AppHelpers.FindControlByName(Me.cnd, namei + "_O").Text
                ' kori is the header line named detailXX_ plus namei plus _K, for example
                ' detailXX_F1_08_K. These row lines are reached through LineItem, not through the
                ' index-bound fields.
                Dim kori As DataDynamics.ActiveReports.Line = Me.LineItem("detailXX_" + namei + "_K")
                ' The K line is shown only when the row's J cell, just copied, is non-empty and
                ' the form's K control has a back colour whose Name is empty. AndAlso stops at an
                ' empty J, so blank rows never look up the form's K control. For example, J = x
                ' with an empty colour name gives True; an empty J gives False whatever the
                ' colour.
                kori.Visible = Me.Item(namei + "_J").Text <> "" AndAlso AppHelpers.FindControlByName(Me.cnd, namei + "_K").BackColor.Name = ""
                ' The M and N lines copy the K line's result instead of testing their own form
                ' controls, so the colours of the form's M and N controls never affect them. They
                ' read K's Visible back, so these two lines must stay after kori is set.
                Me.LineItem("detailXX_" + namei + "_M").Visible = Me.LineItem("detailXX_" + namei + "_K").Visible
                Me.LineItem("detailXX_" + namei + "_N").Visible = Me.LineItem("detailXX_" + namei + "_K").Visible
                ' lin is the row's O line. It is tested separately from K, so in the same row it
                ' can be shown while the K, M and N lines are hidden, or the other way round.
                Dim lin As DataDynamics.ActiveReports.Line = Me.LineItem("detailXX_" + namei + "_O")
                ' Uses the same rule as the K line, but with the colour of the form's O control.
                ' With J empty, the O line is hidden and the form's O control is not looked up.
                lin.Visible = Me.Item(namei + "_J").Text <> "" AndAlso AppHelpers.FindControlByName(Me.cnd, namei + "_O").BackColor.Name = ""
            Next

            '肩書き
            Me.F2_31u_k.Text = .SecondUpperLabel31.Text
            ' F2_31u_k has just been filled from SecondUpperLabel31. Block 31 then copies its A,
            ' B, AB and C texts from Caption31LowerA, Caption31LowerB, SecondLowerLabel31 and
            ' Caption31LowerC, the same five-part shape as the F1 blocks.
            Me.F2_31_LA.Text = .Caption31LowerA.Text
            Me.F2_31_LB.Text = .Caption31LowerB.Text
            Me.F2_31_LAB.Text = .SecondLowerLabel31.Text
            Me.F2_31_LC.Text = .Caption31LowerC.Text

            '氏名
            Me.F2_32_K.Text = .SecondUpperLabel32.Text
            ' F2_32_K through F2_36_K copy SecondUpperLabel32 through SecondUpperLabel36 one for
            ' one. Unlike block 31, these blocks carry a K text only.
            Me.F2_33_K.Text = .SecondUpperLabel33.Text
            Me.F2_34_K.Text = .SecondUpperLabel34.Text
            Me.F2_35_K.Text = .SecondUpperLabel35.Text
            Me.F2_36_K.Text = .SecondUpperLabel36.Text

        End With
    End Sub

    'ノート: 次のプロシージャは Active Reports デザイナで必要です。
    '変更するには、Active Reports デザイナを使用してください。
    Public Sub InitializeSections()
        ' Loads sections and controls from the named layout resource, using this report's type to
        ' locate it. Every lookup below reads what this call creates, so it must run before any
        ' section or control is fetched.
        Me.LoadLayout(Me.GetType, "a.PelroRaRepo03_G.rpx")
        ' Sections are fetched by name and cast to their specific types. Renaming a section in the
        ' layout breaks the matching fetch here at run time, not at compile time.
        Me.PageHeader = CType(Me.Sections("PageHeader"), DataDynamics.ActiveReports.PageHeader)
        ' Assigning the WithEvents field is what connects GroupHeader_Format to this section's
        ' Format event. Without this assignment the handler would never run and the header would
        ' print with only the layout's own text.
        Me.GroupHeader = CType(Me.Sections("GroupHeader"), DataDynamics.ActiveReports.GroupHeader)
        Me.Detail = CType(Me.Sections("Detail"), DataDynamics.ActiveReports.Detail)
        ' The group footer is named GroupFooter1 in the layout. The field name must match that
        ' section name for this lookup to find it.
        Me.GroupFooter1 = CType(Me.Sections("GroupFooter1"), DataDynamics.ActiveReports.GroupFooter)
        Me.PageFooter = CType(Me.Sections("PageFooter"), DataDynamics.ActiveReports.PageFooter)
        ' From here on, each field is taken by its position in GroupHeader.Controls, not by its
        ' name. Inserting, deleting or reordering a control in the layout shifts every later
        ' index. That can bind a field to the wrong control of the same type without any error, or
        ' throw InvalidCastException where a Label and a Line trade places.
        Me.Label243 = CType(Me.GroupHeader.Controls(0), DataDynamics.ActiveReports.Label)
        Me.Label246 = CType(Me.GroupHeader.Controls(1), DataDynamics.ActiveReports.Label)
        ' Index 2 becomes the heading that GroupHeader_Format fills. If the layout order shifts,
        ' the heading text lands on a different label.
        Me.TextBox_SYUK = CType(Me.GroupHeader.Controls(2), DataDynamics.ActiveReports.Label)
        Me.Label250 = CType(Me.GroupHeader.Controls(3), DataDynamics.ActiveReports.Label)
        Me.Label251 = CType(Me.GroupHeader.Controls(4), DataDynamics.ActiveReports.Label)
        ' Index 5 is the first Line. Label and Line positions come in runs, so each cast's target
        ' type must match the kind of control at that index.
        Me.Line1 = CType(Me.GroupHeader.Controls(5), DataDynamics.ActiveReports.Line)
        Me.Label66 = CType(Me.GroupHeader.Controls(6), DataDynamics.ActiveReports.Label)
        Me.Label87 = CType(Me.GroupHeader.Controls(7), DataDynamics.ActiveReports.Label)
        Me.Label88 = CType(Me.GroupHeader.Controls(8), DataDynamics.ActiveReports.Label)
        Me.Label97 = CType(Me.GroupHeader.Controls(9), DataDynamics.ActiveReports.Label)
        Me.Label98 = CType(Me.GroupHeader.Controls(10), DataDynamics.ActiveReports.Label)
        Me.Label99 = CType(Me.GroupHeader.Controls(11), DataDynamics.ActiveReports.Label)
        Me.Label100 = CType(Me.GroupHeader.Controls(12), DataDynamics.ActiveReports.Label)
        Me.Label101 = CType(Me.GroupHeader.Controls(13), DataDynamics.ActiveReports.Label)
        Me.Label102 = CType(Me.GroupHeader.Controls(14), DataDynamics.ActiveReports.Label)
        Me.Label103 = CType(Me.GroupHeader.Controls(15), DataDynamics.ActiveReports.Label)
        Me.Label104 = CType(Me.GroupHeader.Controls(16), DataDynamics.ActiveReports.Label)
        Me.Label105 = CType(Me.GroupHeader.Controls(17), DataDynamics.ActiveReports.Label)
        Me.Label106 = CType(Me.GroupHeader.Controls(18), DataDynamics.ActiveReports.Label)
        Me.Label107 = CType(Me.GroupHeader.Controls(19), DataDynamics.ActiveReports.Label)
        Me.Label193 = CType(Me.GroupHeader.Controls(20), DataDynamics.ActiveReports.Label)
        Me.Line738 = CType(Me.GroupHeader.Controls(21), DataDynamics.ActiveReports.Line)
        Me.Line55 = CType(Me.GroupHeader.Controls(22), DataDynamics.ActiveReports.Line)
        Me.Line91 = CType(Me.GroupHeader.Controls(23), DataDynamics.ActiveReports.Line)
        Me.Line92 = CType(Me.GroupHeader.Controls(24), DataDynamics.ActiveReports.Line)
        Me.Line93 = CType(Me.GroupHeader.Controls(25), DataDynamics.ActiveReports.Line)
        Me.Line5 = CType(Me.GroupHeader.Controls(26), DataDynamics.ActiveReports.Line)
        Me.Label118 = CType(Me.GroupHeader.Controls(27), DataDynamics.ActiveReports.Label)
        Me.Label119 = CType(Me.GroupHeader.Controls(28), DataDynamics.ActiveReports.Label)
        Me.Label120 = CType(Me.GroupHeader.Controls(29), DataDynamics.ActiveReports.Label)
        Me.Label121 = CType(Me.GroupHeader.Controls(30), DataDynamics.ActiveReports.Label)
        Me.Label122 = CType(Me.GroupHeader.Controls(31), DataDynamics.ActiveReports.Label)
        Me.Label123 = CType(Me.GroupHeader.Controls(32), DataDynamics.ActiveReports.Label)
        Me.Label124 = CType(Me.GroupHeader.Controls(33), DataDynamics.ActiveReports.Label)
        Me.Label125 = CType(Me.GroupHeader.Controls(34), DataDynamics.ActiveReports.Label)
        Me.Label126 = CType(Me.GroupHeader.Controls(35), DataDynamics.ActiveReports.Label)
        Me.Label127 = CType(Me.GroupHeader.Controls(36), DataDynamics.ActiveReports.Label)
        Me.Label128 = CType(Me.GroupHeader.Controls(37), DataDynamics.ActiveReports.Label)
        Me.Label129 = CType(Me.GroupHeader.Controls(38), DataDynamics.ActiveReports.Label)
        Me.Label130 = CType(Me.GroupHeader.Controls(39), DataDynamics.ActiveReports.Label)
        Me.Label131 = CType(Me.GroupHeader.Controls(40), DataDynamics.ActiveReports.Label)
        Me.Label132 = CType(Me.GroupHeader.Controls(41), DataDynamics.ActiveReports.Label)
        Me.Label133 = CType(Me.GroupHeader.Controls(42), DataDynamics.ActiveReports.Label)
        Me.Label134 = CType(Me.GroupHeader.Controls(43), DataDynamics.ActiveReports.Label)
        Me.Label135 = CType(Me.GroupHeader.Controls(44), DataDynamics.ActiveReports.Label)
        Me.Label136 = CType(Me.GroupHeader.Controls(45), DataDynamics.ActiveReports.Label)
        Me.Label137 = CType(Me.GroupHeader.Controls(46), DataDynamics.ActiveReports.Label)
        Me.Label138 = CType(Me.GroupHeader.Controls(47), DataDynamics.ActiveReports.Label)
        Me.Label139 = CType(Me.GroupHeader.Controls(48), DataDynamics.ActiveReports.Label)
        Me.Label194 = CType(Me.GroupHeader.Controls(49), DataDynamics.ActiveReports.Label)
        Me.Label195 = CType(Me.GroupHeader.Controls(50), DataDynamics.ActiveReports.Label)
        Me.Label196 = CType(Me.GroupHeader.Controls(51), DataDynamics.ActiveReports.Label)
        Me.Label197 = CType(Me.GroupHeader.Controls(52), DataDynamics.ActiveReports.Label)
        Me.Label198 = CType(Me.GroupHeader.Controls(53), DataDynamics.ActiveReports.Label)
        Me.Label199 = CType(Me.GroupHeader.Controls(54), DataDynamics.ActiveReports.Label)
        Me.Label200 = CType(Me.GroupHeader.Controls(55), DataDynamics.ActiveReports.Label)
        Me.Label201 = CType(Me.GroupHeader.Controls(56), DataDynamics.ActiveReports.Label)
        Me.Label202 = CType(Me.GroupHeader.Controls(57), DataDynamics.ActiveReports.Label)
        Me.Label203 = CType(Me.GroupHeader.Controls(58), DataDynamics.ActiveReports.Label)
        Me.Label204 = CType(Me.GroupHeader.Controls(59), DataDynamics.ActiveReports.Label)
        Me.Label205 = CType(Me.GroupHeader.Controls(60), DataDynamics.ActiveReports.Label)
        Me.Label206 = CType(Me.GroupHeader.Controls(61), DataDynamics.ActiveReports.Label)
        Me.Label207 = CType(Me.GroupHeader.Controls(62), DataDynamics.ActiveReports.Label)
        Me.Label208 = CType(Me.GroupHeader.Controls(63), DataDynamics.ActiveReports.Label)
        Me.Label211 = CType(Me.GroupHeader.Controls(64), DataDynamics.ActiveReports.Label)
        Me.Label212 = CType(Me.GroupHeader.Controls(65), DataDynamics.ActiveReports.Label)
        ' Indices 66 to 116 hold the F1 fields interleaved with plain labels. A shift in this
        ' range makes GroupHeader_Format write form values into the wrong boxes, with no exception
        ' as long as the types still match.
        Me.F1_02_K = CType(Me.GroupHeader.Controls(66), DataDynamics.ActiveReports.Label)
        Me.F1_01_K = CType(Me.GroupHeader.Controls(67), DataDynamics.ActiveReports.Label)
        Me.F1_01_LC = CType(Me.GroupHeader.Controls(68), DataDynamics.ActiveReports.Label)
        Me.F1_01_LAB = CType(Me.GroupHeader.Controls(69), DataDynamics.ActiveReports.Label)
        Me.F1_01_LA = CType(Me.GroupHeader.Controls(70), DataDynamics.ActiveReports.Label)
        Me.F1_01_LB = CType(Me.GroupHeader.Controls(71), DataDynamics.ActiveReports.Label)
        ' F1_04_LC is taken at index 72, well before the rest of block 04 at indices 88, 89, 104
        ' and 105. Keep these scattered positions in mind when editing the layout.
        Me.F1_04_LC = CType(Me.GroupHeader.Controls(72), DataDynamics.ActiveReports.Label)
        Me.Label220 = CType(Me.GroupHeader.Controls(73), DataDynamics.ActiveReports.Label)
        Me.Label221 = CType(Me.GroupHeader.Controls(74), DataDynamics.ActiveReports.Label)
        Me.Label222 = CType(Me.GroupHeader.Controls(75), DataDynamics.ActiveReports.Label)
        Me.Label223 = CType(Me.GroupHeader.Controls(76), DataDynamics.ActiveReports.Label)
        Me.Label224 = CType(Me.GroupHeader.Controls(77), DataDynamics.ActiveReports.Label)
        Me.F1_021_LAB = CType(Me.GroupHeader.Controls(78), DataDynamics.ActiveReports.Label)
        Me.F1_021_LA = CType(Me.GroupHeader.Controls(79), DataDynamics.ActiveReports.Label)
        Me.F1_021_LB = CType(Me.GroupHeader.Controls(80), DataDynamics.ActiveReports.Label)
        Me.F1_022_K = CType(Me.GroupHeader.Controls(81), DataDynamics.ActiveReports.Label)
        Me.F1_022_LC = CType(Me.GroupHeader.Controls(82), DataDynamics.ActiveReports.Label)
        Me.F1_022_LAB = CType(Me.GroupHeader.Controls(83), DataDynamics.ActiveReports.Label)
        Me.F1_022_LA = CType(Me.GroupHeader.Controls(84), DataDynamics.ActiveReports.Label)
        Me.F1_022_LB = CType(Me.GroupHeader.Controls(85), DataDynamics.ActiveReports.Label)
        Me.F1_03_K = CType(Me.GroupHeader.Controls(86), DataDynamics.ActiveReports.Label)
        ' F1_00_LC is taken at index 87, between F1_03_K and F1_04_LAB.
        Me.F1_00_LC = CType(Me.GroupHeader.Controls(87), DataDynamics.ActiveReports.Label)
        Me.F1_04_LAB = CType(Me.GroupHeader.Controls(88), DataDynamics.ActiveReports.Label)
        Me.F1_04_K = CType(Me.GroupHeader.Controls(89), DataDynamics.ActiveReports.Label)
        Me.Label149 = CType(Me.GroupHeader.Controls(90), DataDynamics.ActiveReports.Label)
        Me.Label150 = CType(Me.GroupHeader.Controls(91), DataDynamics.ActiveReports.Label)
        Me.F1_03_LAB = CType(Me.GroupHeader.Controls(92), DataDynamics.ActiveReports.Label)
        Me.F1_00_LAB = CType(Me.GroupHeader.Controls(93), DataDynamics.ActiveReports.Label)
        Me.Label153 = CType(Me.GroupHeader.Controls(94), DataDynamics.ActiveReports.Label)
        Me.F1_03_LA = CType(Me.GroupHeader.Controls(95), DataDynamics.ActiveReports.Label)
        Me.F1_00_LA = CType(Me.GroupHeader.Controls(96), DataDynamics.ActiveReports.Label)
        Me.Label156 = CType(Me.GroupHeader.Controls(97), DataDynamics.ActiveReports.Label)
        Me.F1_03_LB = CType(Me.GroupHeader.Controls(98), DataDynamics.ActiveReports.Label)
        Me.F1_00_LB = CType(Me.GroupHeader.Controls(99), DataDynamics.ActiveReports.Label)
        Me.Label159 = CType(Me.GroupHeader.Controls(100), DataDynamics.ActiveReports.Label)
        ' Indices 101 to 103 supply the three single K labels for blocks 05, 06 and 07, in that
        ' order.
        Me.F1_05_K = CType(Me.GroupHeader.Controls(101), DataDynamics.ActiveReports.Label)
        Me.F1_06_K = CType(Me.GroupHeader.Controls(102), DataDynamics.ActiveReports.Label)
        Me.F1_07_K = CType(Me.GroupHeader.Controls(103), DataDynamics.ActiveReports.Label)
        Me.F1_04_LA = CType(Me.GroupHeader.Controls(104), DataDynamics.ActiveReports.Label)
        Me.F1_04_LB = CType(Me.GroupHeader.Controls(105), DataDynamics.ActiveReports.Label)
        Me.Label165 = CType(Me.GroupHeader.Controls(106), DataDynamics.ActiveReports.Label)
        Me.Label166 = CType(Me.GroupHeader.Controls(107), DataDynamics.ActiveReports.Label)
        Me.Label167 = CType(Me.GroupHeader.Controls(108), DataDynamics.ActiveReports.Label)
        Me.Label168 = CType(Me.GroupHeader.Controls(109), DataDynamics.ActiveReports.Label)
        Me.Label169 = CType(Me.GroupHeader.Controls(110), DataDynamics.ActiveReports.Label)
        Me.Label170 = CType(Me.GroupHeader.Controls(111), DataDynamics.ActiveReports.Label)
        Me.Label171 = CType(Me.GroupHeader.Controls(112), DataDynamics.ActiveReports.Label)
        Me.Label172 = CType(Me.GroupHeader.Controls(113), DataDynamics.ActiveReports.Label)
        Me.Label173 = CType(Me.GroupHeader.Controls(114), DataDynamics.ActiveReports.Label)
        Me.Label174 = CType(Me.GroupHeader.Controls(115), DataDynamics.ActiveReports.Label)
        Me.Label175 = CType(Me.GroupHeader.Controls(116), DataDynamics.ActiveReports.Label)
        ' Indices 117 to 133 are the first long run of Line casts. Placing a Label anywhere in
        ' this range stops construction with InvalidCastException.
        Me.Line177 = CType(Me.GroupHeader.Controls(117), DataDynamics.ActiveReports.Line)
        Me.Line179 = CType(Me.GroupHeader.Controls(118), DataDynamics.ActiveReports.Line)
        Me.Line180 = CType(Me.GroupHeader.Controls(119), DataDynamics.ActiveReports.Line)
        Me.Line181 = CType(Me.GroupHeader.Controls(120), DataDynamics.ActiveReports.Line)
        Me.Line182 = CType(Me.GroupHeader.Controls(121), DataDynamics.ActiveReports.Line)
        Me.Line183 = CType(Me.GroupHeader.Controls(122), DataDynamics.ActiveReports.Line)
        Me.Line184 = CType(Me.GroupHeader.Controls(123), DataDynamics.ActiveReports.Line)
        Me.Line185 = CType(Me.GroupHeader.Controls(124), DataDynamics.ActiveReports.Line)
        Me.Line186 = CType(Me.GroupHeader.Controls(125), DataDynamics.ActiveReports.Line)
        Me.Line202 = CType(Me.GroupHeader.Controls(126), DataDynamics.ActiveReports.Line)
        Me.Line203 = CType(Me.GroupHeader.Controls(127), DataDynamics.ActiveReports.Line)
        Me.Line204 = CType(Me.GroupHeader.Controls(128), DataDynamics.ActiveReports.Line)
        Me.Line205 = CType(Me.GroupHeader.Controls(129), DataDynamics.ActiveReports.Line)
        Me.Line206 = CType(Me.GroupHeader.Controls(130), DataDynamics.ActiveReports.Line)
        Me.Line207 = CType(Me.GroupHeader.Controls(131), DataDynamics.ActiveReports.Line)
        Me.Line208 = CType(Me.GroupHeader.Controls(132), DataDynamics.ActiveReports.Line)
        Me.Line209 = CType(Me.GroupHeader.Controls(133), DataDynamics.ActiveReports.Line)
        ' Indices 134 to 232 are labels again. The names with repeated _2 suffixes are separate
        ' controls, each at its own index.
        Me.Label231 = CType(Me.GroupHeader.Controls(134), DataDynamics.ActiveReports.Label)
        Me.Label232 = CType(Me.GroupHeader.Controls(135), DataDynamics.ActiveReports.Label)
        Me.Label68 = CType(Me.GroupHeader.Controls(136), DataDynamics.ActiveReports.Label)
        Me.Label120_2 = CType(Me.GroupHeader.Controls(137), DataDynamics.ActiveReports.Label)
        Me.Label121_2 = CType(Me.GroupHeader.Controls(138), DataDynamics.ActiveReports.Label)
        Me.Label122_2 = CType(Me.GroupHeader.Controls(139), DataDynamics.ActiveReports.Label)
        Me.Label146_2 = CType(Me.GroupHeader.Controls(140), DataDynamics.ActiveReports.Label)
        Me.Label147_2 = CType(Me.GroupHeader.Controls(141), DataDynamics.ActiveReports.Label)
        Me.Label148_2 = CType(Me.GroupHeader.Controls(142), DataDynamics.ActiveReports.Label)
        Me.Label164_2 = CType(Me.GroupHeader.Controls(143), DataDynamics.ActiveReports.Label)
        Me.Label165_2 = CType(Me.GroupHeader.Controls(144), DataDynamics.ActiveReports.Label)
        Me.Label166_2 = CType(Me.GroupHeader.Controls(145), DataDynamics.ActiveReports.Label)
        Me.Label182_2 = CType(Me.GroupHeader.Controls(146), DataDynamics.ActiveReports.Label)
        Me.Label183_2 = CType(Me.GroupHeader.Controls(147), DataDynamics.ActiveReports.Label)
        Me.Label187_2 = CType(Me.GroupHeader.Controls(148), DataDynamics.ActiveReports.Label)
        Me.Label200_2 = CType(Me.GroupHeader.Controls(149), DataDynamics.ActiveReports.Label)
        Me.Label201_2 = CType(Me.GroupHeader.Controls(150), DataDynamics.ActiveReports.Label)
        Me.Label202_2 = CType(Me.GroupHeader.Controls(151), DataDynamics.ActiveReports.Label)
        Me.Label218_2 = CType(Me.GroupHeader.Controls(152), DataDynamics.ActiveReports.Label)
        Me.Label219_2 = CType(Me.GroupHeader.Controls(153), DataDynamics.ActiveReports.Label)
        Me.Label220_2 = CType(Me.GroupHeader.Controls(154), DataDynamics.ActiveReports.Label)
        Me.Label173_2 = CType(Me.GroupHeader.Controls(155), DataDynamics.ActiveReports.Label)
        Me.Label111_2 = CType(Me.GroupHeader.Controls(156), DataDynamics.ActiveReports.Label)
        Me.Label102_2 = CType(Me.GroupHeader.Controls(157), DataDynamics.ActiveReports.Label)
        Me.Label114_2 = CType(Me.GroupHeader.Controls(158), DataDynamics.ActiveReports.Label)
        Me.Label115_2 = CType(Me.GroupHeader.Controls(159), DataDynamics.ActiveReports.Label)
        Me.Label116_2 = CType(Me.GroupHeader.Controls(160), DataDynamics.ActiveReports.Label)
        Me.Label117_2 = CType(Me.GroupHeader.Controls(161), DataDynamics.ActiveReports.Label)
        Me.Label141_2 = CType(Me.GroupHeader.Controls(162), DataDynamics.ActiveReports.Label)
        Me.Label7_2 = CType(Me.GroupHeader.Controls(163), DataDynamics.ActiveReports.Label)
        Me.Label71_2 = CType(Me.GroupHeader.Controls(164), DataDynamics.ActiveReports.Label)
        Me.Label95_2 = CType(Me.GroupHeader.Controls(165), DataDynamics.ActiveReports.Label)
        Me.Label109_2 = CType(Me.GroupHeader.Controls(166), DataDynamics.ActiveReports.Label)
        Me.Label125_2 = CType(Me.GroupHeader.Controls(167), DataDynamics.ActiveReports.Label)
        Me.Label63_2 = CType(Me.GroupHeader.Controls(168), DataDynamics.ActiveReports.Label)
        Me.Label64_2 = CType(Me.GroupHeader.Controls(169), DataDynamics.ActiveReports.Label)
        Me.Label67_2 = CType(Me.GroupHeader.Controls(170), DataDynamics.ActiveReports.Label)
        Me.Label72_2 = CType(Me.GroupHeader.Controls(171), DataDynamics.ActiveReports.Label)
        Me.Label91_2 = CType(Me.GroupHeader.Controls(172), DataDynamics.ActiveReports.Label)
        Me.Label96_2 = CType(Me.GroupHeader.Controls(173), DataDynamics.ActiveReports.Label)
        Me.Label100_2 = CType(Me.GroupHeader.Controls(174), DataDynamics.ActiveReports.Label)
        Me.Label110_2 = CType(Me.GroupHeader.Controls(175), DataDynamics.ActiveReports.Label)
        Me.Label124_2 = CType(Me.GroupHeader.Controls(176), DataDynamics.ActiveReports.Label)
        Me.Label129_2 = CType(Me.GroupHeader.Controls(177), DataDynamics.ActiveReports.Label)
        Me.Label169_2 = CType(Me.GroupHeader.Controls(178), DataDynamics.ActiveReports.Label)
        Me.Label59_2 = CType(Me.GroupHeader.Controls(179), DataDynamics.ActiveReports.Label)
        Me.Label75_2 = CType(Me.GroupHeader.Controls(180), DataDynamics.ActiveReports.Label)
        Me.Label77_2 = CType(Me.GroupHeader.Controls(181), DataDynamics.ActiveReports.Label)
        Me.Label78_2 = CType(Me.GroupHeader.Controls(182), DataDynamics.ActiveReports.Label)
        Me.Label89_2 = CType(Me.GroupHeader.Controls(183), DataDynamics.ActiveReports.Label)
        Me.Label92_2 = CType(Me.GroupHeader.Controls(184), DataDynamics.ActiveReports.Label)
        Me.Label97_2 = CType(Me.GroupHeader.Controls(185), DataDynamics.ActiveReports.Label)
        Me.Label130_2 = CType(Me.GroupHeader.Controls(186), DataDynamics.ActiveReports.Label)
        Me.Label132_2 = CType(Me.GroupHeader.Controls(187), DataDynamics.ActiveReports.Label)
        Me.Label75_2_2 = CType(Me.GroupHeader.Controls(188), DataDynamics.ActiveReports.Label)
        Me.Label74_2 = CType(Me.GroupHeader.Controls(189), DataDynamics.ActiveReports.Label)
        Me.Label76_2 = CType(Me.GroupHeader.Controls(190), DataDynamics.ActiveReports.Label)
        Me.Label98_2 = CType(Me.GroupHeader.Controls(191), DataDynamics.ActiveReports.Label)
        Me.Label101_2 = CType(Me.GroupHeader.Controls(192), DataDynamics.ActiveReports.Label)
        Me.Label126_2 = CType(Me.GroupHeader.Controls(193), DataDynamics.ActiveReports.Label)
        Me.Label133_2 = CType(Me.GroupHeader.Controls(194), DataDynamics.ActiveReports.Label)
        Me.Label134_2 = CType(Me.GroupHeader.Controls(195), DataDynamics.ActiveReports.Label)
        Me.Label90_2 = CType(Me.GroupHeader.Controls(196), DataDynamics.ActiveReports.Label)
        Me.Label108_2 = CType(Me.GroupHeader.Controls(197), DataDynamics.ActiveReports.Label)
        Me.Label108_2_2 = CType(Me.GroupHeader.Controls(198), DataDynamics.ActiveReports.Label)
        Me.Label127_2 = CType(Me.GroupHeader.Controls(199), DataDynamics.ActiveReports.Label)
        Me.Label128_2 = CType(Me.GroupHeader.Controls(200), DataDynamics.ActiveReports.Label)
        Me.Label168_2 = CType(Me.GroupHeader.Controls(201), DataDynamics.ActiveReports.Label)
        Me.Label176_2 = CType(Me.GroupHeader.Controls(202), DataDynamics.ActiveReports.Label)
        Me.Label177_2 = CType(Me.GroupHeader.Controls(203), DataDynamics.ActiveReports.Label)
        Me.Label181_2 = CType(Me.GroupHeader.Controls(204), DataDynamics.ActiveReports.Label)
        Me.Label184_2 = CType(Me.GroupHeader.Controls(205), DataDynamics.ActiveReports.Label)
        Me.Label136_2 = CType(Me.GroupHeader.Controls(206), DataDynamics.ActiveReports.Label)
        Me.Label183_2_2 = CType(Me.GroupHeader.Controls(207), DataDynamics.ActiveReports.Label)
        Me.Label198_2 = CType(Me.GroupHeader.Controls(208), DataDynamics.ActiveReports.Label)
        Me.Label200_2_2 = CType(Me.GroupHeader.Controls(209), DataDynamics.ActiveReports.Label)
        Me.Label204_2 = CType(Me.GroupHeader.Controls(210), DataDynamics.ActiveReports.Label)
        Me.Label207_2 = CType(Me.GroupHeader.Controls(211), DataDynamics.ActiveReports.Label)
        Me.Label152_2 = CType(Me.GroupHeader.Controls(212), DataDynamics.ActiveReports.Label)
        Me.Label201_2_2 = CType(Me.GroupHeader.Controls(213), DataDynamics.ActiveReports.Label)
        Me.Label216_2 = CType(Me.GroupHeader.Controls(214), DataDynamics.ActiveReports.Label)
        Me.Label217_2 = CType(Me.GroupHeader.Controls(215), DataDynamics.ActiveReports.Label)
        Me.Label221_2 = CType(Me.GroupHeader.Controls(216), DataDynamics.ActiveReports.Label)
        Me.Label225_2 = CType(Me.GroupHeader.Controls(217), DataDynamics.ActiveReports.Label)
        Me.Label166_2_2 = CType(Me.GroupHeader.Controls(218), DataDynamics.ActiveReports.Label)
        Me.Label219_2_2 = CType(Me.GroupHeader.Controls(219), DataDynamics.ActiveReports.Label)
        Me.Label224_2 = CType(Me.GroupHeader.Controls(220), DataDynamics.ActiveReports.Label)
        Me.Label209_2 = CType(Me.GroupHeader.Controls(221), DataDynamics.ActiveReports.Label)
        Me.Label213_2 = CType(Me.GroupHeader.Controls(222), DataDynamics.ActiveReports.Label)
        Me.Label180_2 = CType(Me.GroupHeader.Controls(223), DataDynamics.ActiveReports.Label)
        Me.Label220_2_2 = CType(Me.GroupHeader.Controls(224), DataDynamics.ActiveReports.Label)
        Me.Label225_2_2 = CType(Me.GroupHeader.Controls(225), DataDynamics.ActiveReports.Label)
        Me.Label208_2 = CType(Me.GroupHeader.Controls(226), DataDynamics.ActiveReports.Label)
        Me.Label212_2 = CType(Me.GroupHeader.Controls(227), DataDynamics.ActiveReports.Label)
        Me.Label168_2_2 = CType(Me.GroupHeader.Controls(228), DataDynamics.ActiveReports.Label)
        Me.Label222_2 = CType(Me.GroupHeader.Controls(229), DataDynamics.ActiveReports.Label)
        Me.Label223_2 = CType(Me.GroupHeader.Controls(230), DataDynamics.ActiveReports.Label)
        Me.Label211_2 = CType(Me.GroupHeader.Controls(231), DataDynamics.ActiveReports.Label)
        Me.Label215_2 = CType(Me.GroupHeader.Controls(232), DataDynamics.ActiveReports.Label)
        ' Indices 233 to 242 are the F2 fields that GroupHeader_Format writes. Their order here is
        ' F2_31u_k, then F2_32_K through F2_36_K, then the four lower fields of block 31.
        Me.F2_31u_k = CType(Me.GroupHeader.Controls(233), DataDynamics.ActiveReports.Label)
        Me.F2_32_K = CType(Me.GroupHeader.Controls(234), DataDynamics.ActiveReports.Label)
        Me.F2_33_K = CType(Me.GroupHeader.Controls(235), DataDynamics.ActiveReports.Label)
        Me.F2_34_K = CType(Me.GroupHeader.Controls(236), DataDynamics.ActiveReports.Label)
        Me.F2_35_K = CType(Me.GroupHeader.Controls(237), DataDynamics.ActiveReports.Label)
        Me.F2_36_K = CType(Me.GroupHeader.Controls(238), DataDynamics.ActiveReports.Label)
        Me.F2_31_LC = CType(Me.GroupHeader.Controls(239), DataDynamics.ActiveReports.Label)
        Me.F2_31_LA = CType(Me.GroupHeader.Controls(240), DataDynamics.ActiveReports.Label)
        Me.F2_31_LAB = CType(Me.GroupHeader.Controls(241), DataDynamics.ActiveReports.Label)
        Me.F2_31_LB = CType(Me.GroupHeader.Controls(242), DataDynamics.ActiveReports.Label)
        ' Indices 243 to 307 are the next run of Line casts.
        Me.Line187_2 = CType(Me.GroupHeader.Controls(243), DataDynamics.ActiveReports.Line)
        Me.Line188_2 = CType(Me.GroupHeader.Controls(244), DataDynamics.ActiveReports.Line)
        Me.Line189_2 = CType(Me.GroupHeader.Controls(245), DataDynamics.ActiveReports.Line)
        Me.Line190_2 = CType(Me.GroupHeader.Controls(246), DataDynamics.ActiveReports.Line)
        Me.Line191_2 = CType(Me.GroupHeader.Controls(247), DataDynamics.ActiveReports.Line)
        Me.Line192_2 = CType(Me.GroupHeader.Controls(248), DataDynamics.ActiveReports.Line)
        Me.Line193_2 = CType(Me.GroupHeader.Controls(249), DataDynamics.ActiveReports.Line)
        Me.Line194_2 = CType(Me.GroupHeader.Controls(250), DataDynamics.ActiveReports.Line)
        Me.Line195_2 = CType(Me.GroupHeader.Controls(251), DataDynamics.ActiveReports.Line)
        Me.Line196_2 = CType(Me.GroupHeader.Controls(252), DataDynamics.ActiveReports.Line)
        Me.Line197_2 = CType(Me.GroupHeader.Controls(253), DataDynamics.ActiveReports.Line)
        Me.Line198_2 = CType(Me.GroupHeader.Controls(254), DataDynamics.ActiveReports.Line)
        Me.Line199_2 = CType(Me.GroupHeader.Controls(255), DataDynamics.ActiveReports.Line)
        Me.Line200_2 = CType(Me.GroupHeader.Controls(256), DataDynamics.ActiveReports.Line)
        Me.Line201_2 = CType(Me.GroupHeader.Controls(257), DataDynamics.ActiveReports.Line)
        Me.Line202_2 = CType(Me.GroupHeader.Controls(258), DataDynamics.ActiveReports.Line)
        Me.Line203_2 = CType(Me.GroupHeader.Controls(259), DataDynamics.ActiveReports.Line)
        Me.Line204_2 = CType(Me.GroupHeader.Controls(260), DataDynamics.ActiveReports.Line)
        Me.Line205_2 = CType(Me.GroupHeader.Controls(261), DataDynamics.ActiveReports.Line)
        Me.Line206_2 = CType(Me.GroupHeader.Controls(262), DataDynamics.ActiveReports.Line)
        Me.Line207_2 = CType(Me.GroupHeader.Controls(263), DataDynamics.ActiveReports.Line)
        Me.Line208_2 = CType(Me.GroupHeader.Controls(264), DataDynamics.ActiveReports.Line)
        Me.Line209_2 = CType(Me.GroupHeader.Controls(265), DataDynamics.ActiveReports.Line)
        Me.Line210_2 = CType(Me.GroupHeader.Controls(266), DataDynamics.ActiveReports.Line)
        Me.Line211_2 = CType(Me.GroupHeader.Controls(267), DataDynamics.ActiveReports.Line)
        Me.Line212_2 = CType(Me.GroupHeader.Controls(268), DataDynamics.ActiveReports.Line)
        Me.Line213_2 = CType(Me.GroupHeader.Controls(269), DataDynamics.ActiveReports.Line)
        Me.Line214_2 = CType(Me.GroupHeader.Controls(270), DataDynamics.ActiveReports.Line)
        Me.Line215_2 = CType(Me.GroupHeader.Controls(271), DataDynamics.ActiveReports.Line)
        Me.Line216_2 = CType(Me.GroupHeader.Controls(272), DataDynamics.ActiveReports.Line)
        Me.Line217_2 = CType(Me.GroupHeader.Controls(273), DataDynamics.ActiveReports.Line)
        Me.Line218_2 = CType(Me.GroupHeader.Controls(274), DataDynamics.ActiveReports.Line)
        Me.Line219_2 = CType(Me.GroupHeader.Controls(275), DataDynamics.ActiveReports.Line)
        Me.Line220_2 = CType(Me.GroupHeader.Controls(276), DataDynamics.ActiveReports.Line)
        Me.Line221_2 = CType(Me.GroupHeader.Controls(277), DataDynamics.ActiveReports.Line)
        Me.Line222_2 = CType(Me.GroupHeader.Controls(278), DataDynamics.ActiveReports.Line)
        Me.Line223_2 = CType(Me.GroupHeader.Controls(279), DataDynamics.ActiveReports.Line)
        Me.Line224_2 = CType(Me.GroupHeader.Controls(280), DataDynamics.ActiveReports.Line)
        Me.Line225_2 = CType(Me.GroupHeader.Controls(281), DataDynamics.ActiveReports.Line)
        Me.Line226_2 = CType(Me.GroupHeader.Controls(282), DataDynamics.ActiveReports.Line)
        Me.Line227_2 = CType(Me.GroupHeader.Controls(283), DataDynamics.ActiveReports.Line)
        Me.Line228_2 = CType(Me.GroupHeader.Controls(284), DataDynamics.ActiveReports.Line)
        Me.Line229_2 = CType(Me.GroupHeader.Controls(285), DataDynamics.ActiveReports.Line)
        Me.Line230_2 = CType(Me.GroupHeader.Controls(286), DataDynamics.ActiveReports.Line)
        Me.Line231_2 = CType(Me.GroupHeader.Controls(287), DataDynamics.ActiveReports.Line)
        Me.Line232_2 = CType(Me.GroupHeader.Controls(288), DataDynamics.ActiveReports.Line)
        Me.Line233_2 = CType(Me.GroupHeader.Controls(289), DataDynamics.ActiveReports.Line)
        Me.Line234_2 = CType(Me.GroupHeader.Controls(290), DataDynamics.ActiveReports.Line)
        Me.Line235_2 = CType(Me.GroupHeader.Controls(291), DataDynamics.ActiveReports.Line)
        Me.Line236_2 = CType(Me.GroupHeader.Controls(292), DataDynamics.ActiveReports.Line)
        Me.Line237_2 = CType(Me.GroupHeader.Controls(293), DataDynamics.ActiveReports.Line)
        Me.Line238_2 = CType(Me.GroupHeader.Controls(294), DataDynamics.ActiveReports.Line)
        Me.Line239_2 = CType(Me.GroupHeader.Controls(295), DataDynamics.ActiveReports.Line)
        Me.Line240_2 = CType(Me.GroupHeader.Controls(296), DataDynamics.ActiveReports.Line)
        Me.Line241_2 = CType(Me.GroupHeader.Controls(297), DataDynamics.ActiveReports.Line)
        Me.Line242_2 = CType(Me.GroupHeader.Controls(298), DataDynamics.ActiveReports.Line)
        Me.Line243_2 = CType(Me.GroupHeader.Controls(299), DataDynamics.ActiveReports.Line)
        Me.Line244_2 = CType(Me.GroupHeader.Controls(300), DataDynamics.ActiveReports.Line)
        Me.Line245_2 = CType(Me.GroupHeader.Controls(301), DataDynamics.ActiveReports.Line)
        Me.Line246_2 = CType(Me.GroupHeader.Controls(302), DataDynamics.ActiveReports.Line)
        Me.Line247_2 = CType(Me.GroupHeader.Controls(303), DataDynamics.ActiveReports.Line)
        Me.Line248_2 = CType(Me.GroupHeader.Controls(304), DataDynamics.ActiveReports.Line)
        Me.Line249_2 = CType(Me.GroupHeader.Controls(305), DataDynamics.ActiveReports.Line)
        Me.Line250_2 = CType(Me.GroupHeader.Controls(306), DataDynamics.ActiveReports.Line)
        Me.Line251_2 = CType(Me.GroupHeader.Controls(307), DataDynamics.ActiveReports.Line)
        ' Indices 308 to 348 are plain labels that nothing in this class writes to after binding.
        Me.Label62_2 = CType(Me.GroupHeader.Controls(308), DataDynamics.ActiveReports.Label)
        Me.Label85_2 = CType(Me.GroupHeader.Controls(309), DataDynamics.ActiveReports.Label)
        Me.Label86_2 = CType(Me.GroupHeader.Controls(310), DataDynamics.ActiveReports.Label)
        Me.Label87_2 = CType(Me.GroupHeader.Controls(311), DataDynamics.ActiveReports.Label)
        Me.Label88_2 = CType(Me.GroupHeader.Controls(312), DataDynamics.ActiveReports.Label)
        Me.Label105_2 = CType(Me.GroupHeader.Controls(313), DataDynamics.ActiveReports.Label)
        Me.Label106_2 = CType(Me.GroupHeader.Controls(314), DataDynamics.ActiveReports.Label)
        Me.Label107_2 = CType(Me.GroupHeader.Controls(315), DataDynamics.ActiveReports.Label)
        Me.Label118_2 = CType(Me.GroupHeader.Controls(316), DataDynamics.ActiveReports.Label)
        Me.Label170_2 = CType(Me.GroupHeader.Controls(317), DataDynamics.ActiveReports.Label)
        Me.Label145_2 = CType(Me.GroupHeader.Controls(318), DataDynamics.ActiveReports.Label)
        Me.Label192_2 = CType(Me.GroupHeader.Controls(319), DataDynamics.ActiveReports.Label)
        Me.Label111_2_2 = CType(Me.GroupHeader.Controls(320), DataDynamics.ActiveReports.Label)
        Me.Label113_2 = CType(Me.GroupHeader.Controls(321), DataDynamics.ActiveReports.Label)
        Me.Label114_2_2 = CType(Me.GroupHeader.Controls(322), DataDynamics.ActiveReports.Label)
        Me.Label115_2_2 = CType(Me.GroupHeader.Controls(323), DataDynamics.ActiveReports.Label)
        Me.Label114_2_2_2 = CType(Me.GroupHeader.Controls(324), DataDynamics.ActiveReports.Label)
        Me.Label115_2_2_2 = CType(Me.GroupHeader.Controls(325), DataDynamics.ActiveReports.Label)
        Me.Label117_2_2 = CType(Me.GroupHeader.Controls(326), DataDynamics.ActiveReports.Label)
        Me.Label123_2 = CType(Me.GroupHeader.Controls(327), DataDynamics.ActiveReports.Label)
        Me.Label130_2_2 = CType(Me.GroupHeader.Controls(328), DataDynamics.ActiveReports.Label)
        Me.Label131_2 = CType(Me.GroupHeader.Controls(329), DataDynamics.ActiveReports.Label)
        Me.Label140_2 = CType(Me.GroupHeader.Controls(330), DataDynamics.ActiveReports.Label)
        Me.Label189_2 = CType(Me.GroupHeader.Controls(331), DataDynamics.ActiveReports.Label)
        Me.Label63_2_2 = CType(Me.GroupHeader.Controls(332), DataDynamics.ActiveReports.Label)
        Me.Label64_2_2 = CType(Me.GroupHeader.Controls(333), DataDynamics.ActiveReports.Label)
        Me.Label65_2 = CType(Me.GroupHeader.Controls(334), DataDynamics.ActiveReports.Label)
        Me.Label68_2 = CType(Me.GroupHeader.Controls(335), DataDynamics.ActiveReports.Label)
        Me.Label69_2 = CType(Me.GroupHeader.Controls(336), DataDynamics.ActiveReports.Label)
        Me.Label91_2_2 = CType(Me.GroupHeader.Controls(337), DataDynamics.ActiveReports.Label)
        Me.Label99_2 = CType(Me.GroupHeader.Controls(338), DataDynamics.ActiveReports.Label)
        Me.Label108_2_2_2 = CType(Me.GroupHeader.Controls(339), DataDynamics.ActiveReports.Label)
        Me.Label102_2_2 = CType(Me.GroupHeader.Controls(340), DataDynamics.ActiveReports.Label)
        Me.Label112_2 = CType(Me.GroupHeader.Controls(341), DataDynamics.ActiveReports.Label)
        Me.Label125_2_2 = CType(Me.GroupHeader.Controls(342), DataDynamics.ActiveReports.Label)
        Me.Label127_2_2 = CType(Me.GroupHeader.Controls(343), DataDynamics.ActiveReports.Label)
        Me.Label128_2_2 = CType(Me.GroupHeader.Controls(344), DataDynamics.ActiveReports.Label)
        Me.Label129_2_2 = CType(Me.GroupHeader.Controls(345), DataDynamics.ActiveReports.Label)
        Me.Label179_2 = CType(Me.GroupHeader.Controls(346), DataDynamics.ActiveReports.Label)
        Me.Label226_2 = CType(Me.GroupHeader.Controls(347), DataDynamics.ActiveReports.Label)
        Me.Label69_2_2 = CType(Me.GroupHeader.Controls(348), DataDynamics.ActiveReports.Label)
        ' Indices 349 to 440 are the final run of Line casts.
        Me.Line72_2 = CType(Me.GroupHeader.Controls(349), DataDynamics.ActiveReports.Line)
        Me.Line54_2 = CType(Me.GroupHeader.Controls(350), DataDynamics.ActiveReports.Line)
        Me.Line69_2 = CType(Me.GroupHeader.Controls(351), DataDynamics.ActiveReports.Line)
        Me.Line70_2 = CType(Me.GroupHeader.Controls(352), DataDynamics.ActiveReports.Line)
        Me.Line87_2 = CType(Me.GroupHeader.Controls(353), DataDynamics.ActiveReports.Line)
        Me.Line88_2 = CType(Me.GroupHeader.Controls(354), DataDynamics.ActiveReports.Line)
        Me.Line89_2 = CType(Me.GroupHeader.Controls(355), DataDynamics.ActiveReports.Line)
        Me.Line90_2 = CType(Me.GroupHeader.Controls(356), DataDynamics.ActiveReports.Line)
        Me.Line94_2 = CType(Me.GroupHeader.Controls(357), DataDynamics.ActiveReports.Line)
        Me.Line95_2 = CType(Me.GroupHeader.Controls(358), DataDynamics.ActiveReports.Line)
        Me.Line115_2 = CType(Me.GroupHeader.Controls(359), DataDynamics.ActiveReports.Line)
        Me.Line116_2 = CType(Me.GroupHeader.Controls(360), DataDynamics.ActiveReports.Line)
        Me.Line127_2 = CType(Me.GroupHeader.Controls(361), DataDynamics.ActiveReports.Line)
        Me.Line128_2 = CType(Me.GroupHeader.Controls(362), DataDynamics.ActiveReports.Line)
        Me.Line138_2 = CType(Me.GroupHeader.Controls(363), DataDynamics.ActiveReports.Line)
        Me.Line139_2 = CType(Me.GroupHeader.Controls(364), DataDynamics.ActiveReports.Line)
        Me.Line140_2 = CType(Me.GroupHeader.Controls(365), DataDynamics.ActiveReports.Line)
        Me.Line141_2 = CType(Me.GroupHeader.Controls(366), DataDynamics.ActiveReports.Line)
        Me.Line142_2 = CType(Me.GroupHeader.Controls(367), DataDynamics.ActiveReports.Line)
        Me.Line148_2 = CType(Me.GroupHeader.Controls(368), DataDynamics.ActiveReports.Line)
        Me.Line149_2 = CType(Me.GroupHeader.Controls(369), DataDynamics.ActiveReports.Line)
        Me.Line150_2 = CType(Me.GroupHeader.Controls(370), DataDynamics.ActiveReports.Line)
        Me.Line151_2 = CType(Me.GroupHeader.Controls(371), DataDynamics.ActiveReports.Line)
        Me.Line152_2 = CType(Me.GroupHeader.Controls(372), DataDynamics.ActiveReports.Line)
        Me.Line158_2 = CType(Me.GroupHeader.Controls(373), DataDynamics.ActiveReports.Line)
        Me.Line159_2 = CType(Me.GroupHeader.Controls(374), DataDynamics.ActiveReports.Line)
        Me.Line160_2 = CType(Me.GroupHeader.Controls(375), DataDynamics.ActiveReports.Line)
        Me.Line161_2 = CType(Me.GroupHeader.Controls(376), DataDynamics.ActiveReports.Line)
        Me.Line162_2 = CType(Me.GroupHeader.Controls(377), DataDynamics.ActiveReports.Line)
        Me.Line163_2 = CType(Me.GroupHeader.Controls(378), DataDynamics.ActiveReports.Line)
        Me.Line168_2 = CType(Me.GroupHeader.Controls(379), DataDynamics.ActiveReports.Line)
        Me.Line169_2 = CType(Me.GroupHeader.Controls(380), DataDynamics.ActiveReports.Line)
        Me.Line170_2 = CType(Me.GroupHeader.Controls(381), DataDynamics.ActiveReports.Line)
        Me.Line171_2 = CType(Me.GroupHeader.Controls(382), DataDynamics.ActiveReports.Line)
        Me.Line172_2 = CType(Me.GroupHeader.Controls(383), DataDynamics.ActiveReports.Line)
        Me.Line173_2 = CType(Me.GroupHeader.Controls(384), DataDynamics.ActiveReports.Line)
        Me.Line178_2 = CType(Me.GroupHeader.Controls(385), DataDynamics.ActiveReports.Line)
        Me.Line179_2 = CType(Me.GroupHeader.Controls(386), DataDynamics.ActiveReports.Line)
        Me.Line180_2 = CType(Me.GroupHeader.Controls(387), DataDynamics.ActiveReports.Line)
        Me.Line181_2 = CType(Me.GroupHeader.Controls(388), DataDynamics.ActiveReports.Line)
        Me.Line182_2 = CType(Me.GroupHeader.Controls(389), DataDynamics.ActiveReports.Line)
        Me.Line183_2 = CType(Me.GroupHeader.Controls(390), DataDynamics.ActiveReports.Line)
        Me.Line184_2 = CType(Me.GroupHeader.Controls(391), DataDynamics.ActiveReports.Line)
        Me.Line185_2 = CType(Me.GroupHeader.Controls(392), DataDynamics.ActiveReports.Line)
        Me.Line186_2 = CType(Me.GroupHeader.Controls(393), DataDynamics.ActiveReports.Line)
        Me.Line187_2_2 = CType(Me.GroupHeader.Controls(394), DataDynamics.ActiveReports.Line)
        Me.Line188_2_2 = CType(Me.GroupHeader.Controls(395), DataDynamics.ActiveReports.Line)
        Me.Line189_2_2 = CType(Me.GroupHeader.Controls(396), DataDynamics.ActiveReports.Line)
        Me.Line190_2_2 = CType(Me.GroupHeader.Controls(397), DataDynamics.ActiveReports.Line)
        Me.Line191_2_2 = CType(Me.GroupHeader.Controls(398), DataDynamics.ActiveReports.Line)
        Me.Line192_2_2 = CType(Me.GroupHeader.Controls(399), DataDynamics.ActiveReports.Line)
        Me.Line193_2_2 = CType(Me.GroupHeader.Controls(400), DataDynamics.ActiveReports.Line)
        Me.Line194_2_2 = CType(Me.GroupHeader.Controls(401), DataDynamics.ActiveReports.Line)
        Me.Line195_2_2 = CType(Me.GroupHeader.Controls(402), DataDynamics.ActiveReports.Line)
        Me.Line196_2_2 = CType(Me.GroupHeader.Controls(403), DataDynamics.ActiveReports.Line)
        Me.Line197_2_2 = CType(Me.GroupHeader.Controls(404), DataDynamics.ActiveReports.Line)
        Me.Line198_2_2 = CType(Me.GroupHeader.Controls(405), DataDynamics.ActiveReports.Line)
        Me.Line199_2_2 = CType(Me.GroupHeader.Controls(406), DataDynamics.ActiveReports.Line)
        Me.Line200_2_2 = CType(Me.GroupHeader.Controls(407), DataDynamics.ActiveReports.Line)
        Me.Line201_2_2 = CType(Me.GroupHeader.Controls(408), DataDynamics.ActiveReports.Line)
        Me.Line202_2_2 = CType(Me.GroupHeader.Controls(409), DataDynamics.ActiveReports.Line)
        Me.Line203_2_2 = CType(Me.GroupHeader.Controls(410), DataDynamics.ActiveReports.Line)
        Me.Line204_2_2 = CType(Me.GroupHeader.Controls(411), DataDynamics.ActiveReports.Line)
        Me.Line205_2_2 = CType(Me.GroupHeader.Controls(412), DataDynamics.ActiveReports.Line)
        Me.Line206_2_2 = CType(Me.GroupHeader.Controls(413), DataDynamics.ActiveReports.Line)
        Me.Line207_2_2 = CType(Me.GroupHeader.Controls(414), DataDynamics.ActiveReports.Line)
        Me.Line208_2_2 = CType(Me.GroupHeader.Controls(415), DataDynamics.ActiveReports.Line)
        Me.Line209_2_2 = CType(Me.GroupHeader.Controls(416), DataDynamics.ActiveReports.Line)
        Me.Line210_2_2 = CType(Me.GroupHeader.Controls(417), DataDynamics.ActiveReports.Line)
        Me.Line211_2_2 = CType(Me.GroupHeader.Controls(418), DataDynamics.ActiveReports.Line)
        Me.Line212_2_2 = CType(Me.GroupHeader.Controls(419), DataDynamics.ActiveReports.Line)
        Me.Line213_2_2 = CType(Me.GroupHeader.Controls(420), DataDynamics.ActiveReports.Line)
        Me.Line214_2_2 = CType(Me.GroupHeader.Controls(421), DataDynamics.ActiveReports.Line)
        Me.Line215_2_2 = CType(Me.GroupHeader.Controls(422), DataDynamics.ActiveReports.Line)
        Me.Line216_2_2 = CType(Me.GroupHeader.Controls(423), DataDynamics.ActiveReports.Line)
        Me.Line217_2_2 = CType(Me.GroupHeader.Controls(424), DataDynamics.ActiveReports.Line)
        Me.Line218_2_2 = CType(Me.GroupHeader.Controls(425), DataDynamics.ActiveReports.Line)
        Me.Line219_2_2 = CType(Me.GroupHeader.Controls(426), DataDynamics.ActiveReports.Line)
        Me.Line220_2_2 = CType(Me.GroupHeader.Controls(427), DataDynamics.ActiveReports.Line)
        Me.Line221_2_2 = CType(Me.GroupHeader.Controls(428), DataDynamics.ActiveReports.Line)
        Me.Line222_2_2 = CType(Me.GroupHeader.Controls(429), DataDynamics.ActiveReports.Line)
        Me.Line223_2_2 = CType(Me.GroupHeader.Controls(430), DataDynamics.ActiveReports.Line)
        Me.Line224_2_2 = CType(Me.GroupHeader.Controls(431), DataDynamics.ActiveReports.Line)
        Me.Line225_2_2 = CType(Me.GroupHeader.Controls(432), DataDynamics.ActiveReports.Line)
        Me.Line226_2_2 = CType(Me.GroupHeader.Controls(433), DataDynamics.ActiveReports.Line)
        Me.Line227_2_2 = CType(Me.GroupHeader.Controls(434), DataDynamics.ActiveReports.Line)
        Me.Line228_2_2 = CType(Me.GroupHeader.Controls(435), DataDynamics.ActiveReports.Line)
        Me.Line229_2_2 = CType(Me.GroupHeader.Controls(436), DataDynamics.ActiveReports.Line)
        Me.Line230_2_2 = CType(Me.GroupHeader.Controls(437), DataDynamics.ActiveReports.Line)
        Me.Line231_2_2 = CType(Me.GroupHeader.Controls(438), DataDynamics.ActiveReports.Line)
        Me.Line232_2_2 = CType(Me.GroupHeader.Controls(439), DataDynamics.ActiveReports.Line)
        ' Index 440 is the highest position bound to a field. Any controls after it in
        ' GroupHeader.Controls can be reached only by name, through Item and LineItem.
        Me.Line233_2_2 = CType(Me.GroupHeader.Controls(440), DataDynamics.ActiveReports.Line)
    End Sub

    ''' <summary>
    ''' Looks up a header control by name and casts it to Label. GroupHeader_Format uses this for
    ''' the cells of rows 08 to 30, which have no typed fields. If the control under that name is
    ''' not a Label, the cast throws InvalidCastException. Each call repeats the lookup; no result
    ''' is cached.
    ''' </summary>
    Private Function Item(ByVal name As String) As DataDynamics.ActiveReports.Label
        Return CType(Me.GroupHeader.Controls(name), DataDynamics.ActiveReports.Label)
    End Function
    ''' <summary>
    ''' Does the same name lookup for Line controls and is used for the detailXX row lines. The row
    ''' loop calls it several times for the same K line in each row, and each call searches the
    ''' header's controls again.
    ''' </summary>
    Private Function LineItem(ByVal name As String) As DataDynamics.ActiveReports.Line
        Return CType(Me.GroupHeader.Controls(name), DataDynamics.ActiveReports.Line)
    End Function

End Class
