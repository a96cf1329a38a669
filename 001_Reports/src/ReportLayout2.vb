''' <summary>
''' Builds a report whose layout is read from an embedded .rpx resource. It binds the page header,
''' detail and page footer sections and their controls to fields by position, then fills detail text
''' boxes from a data table. The constructor loads the layout first, so every field below is Nothing
''' until it returns. ReportStart then names the document and gives each of the two subreport
''' controls its own MonthlyReport. Every time the Detail section is about to print,
''' Detail_BeforePrint sets two header text boxes, fetches rows through Database2.GetDataSet and
''' writes sixteen columns of each row into text boxes found by a composed name. Controls are
''' reached by index in LoadLayoutControls and by name in SetDetailTextBox, so both the order and
''' the names of controls in the layout file must stay in step with this code.
''' </summary>
Public Class ReportLayout2
    Inherits DataDynamics.ActiveReports.ActiveReport

	''' <summary>
	''' Creates the base ActiveReport and immediately binds the layout, so a caller gets a report
	''' whose sections, controls and event handlers are already wired before it can run it.
	''' </summary>
	Public Sub New()
		MyBase.New()

        ' Must come before the report starts: Me_ReportStart writes to Detail_SubReport_1 and
        ' Detail_SubReport_2, and Detail_BeforePrint writes to the header text boxes, all of which
        ' stay Nothing until this call assigns them.
        LoadLayoutControls()
	End Sub

    ''' <summary>
    ''' Section fields are filled by name from Me.Sections in LoadLayoutControls; none of them
    ''' refers to anything before that call.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    ''' <summary>
    ''' Declared WithEvents so the Handles Detail.BeforePrint clause below can attach; in VB the
    ''' handler is hooked up when this field is assigned, so Detail_BeforePrint only fires because
    ''' LoadLayoutControls sets it from the loaded layout.
    ''' </summary>
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    ''' <summary>
    ''' Bound from the layout like the other sections, but none of its controls are captured into
    ''' fields in this class.
    ''' </summary>
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter

    ''' <summary>
    ''' Despite the ReportHeader prefix, these three fields come from the PageHeader section, at
    ''' indices 0, 1 and 2; TextBox_2 and TextBox_3 receive their text in Detail_BeforePrint, while
    ''' Label_1 keeps whatever the layout gives it.
    ''' </summary>
    Dim ReportHeader_Label_1 As DataDynamics.ActiveReports.Label
    Dim ReportHeader_TextBox_2 As DataDynamics.ActiveReports.TextBox
    Dim ReportHeader_TextBox_3 As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Detail controls 0 and 1; Me_ReportStart attaches a separate MonthlyReport to each before
    ''' anything prints.
    ''' </summary>
    Dim Detail_SubReport_1 As DataDynamics.ActiveReports.SubReport
    Dim Detail_SubReport_2 As DataDynamics.ActiveReports.SubReport
    ''' <summary>
    ''' In each Detail field name the trailing number is one more than the control's index in
    ''' Detail.Controls, for example Detail_Shape_3 is index 2 and Detail_Label_40 is index 39; use
    ''' this to match a field to its entry in the layout file.
    ''' </summary>
    Dim Detail_Shape_3 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_4 As DataDynamics.ActiveReports.Shape
    Dim Detail_Label_5 As DataDynamics.ActiveReports.Label
    Dim Detail_Shape_6 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_7 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_8 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_9 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_10 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_11 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_12 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_13 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_14 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_15 As DataDynamics.ActiveReports.Shape
    ''' <summary>
    ''' Labels 16 to 23 sit at the contiguous indices 15 to 22, so inserting a control anywhere
    ''' before them in the layout shifts every later index by one and breaks the casts.
    ''' </summary>
    Dim Detail_Label_16 As DataDynamics.ActiveReports.Label
    Dim Detail_Label_17 As DataDynamics.ActiveReports.Label
    Dim Detail_Label_18 As DataDynamics.ActiveReports.Label
    Dim Detail_Label_19 As DataDynamics.ActiveReports.Label
    Dim Detail_Label_20 As DataDynamics.ActiveReports.Label
    Dim Detail_Label_21 As DataDynamics.ActiveReports.Label
    Dim Detail_Label_22 As DataDynamics.ActiveReports.Label
    Dim Detail_Label_23 As DataDynamics.ActiveReports.Label
    Dim Detail_Shape_24 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_25 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_26 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_27 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_28 As DataDynamics.ActiveReports.Shape
    Dim Detail_Label_29 As DataDynamics.ActiveReports.Label
    Dim Detail_Label_30 As DataDynamics.ActiveReports.Label
    Dim Detail_Label_31 As DataDynamics.ActiveReports.Label
    Dim Detail_Label_32 As DataDynamics.ActiveReports.Label
    Dim Detail_Label_33 As DataDynamics.ActiveReports.Label
    Dim Detail_Label_34 As DataDynamics.ActiveReports.Label
    Dim Detail_Label_35 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Shapes and labels alternate here (36, 37, then label 38, shape 39, label 40), so the type of
    ''' each field must match the control at exactly that position in the layout, not just the
    ''' overall count.
    ''' </summary>
    Dim Detail_Shape_36 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_37 As DataDynamics.ActiveReports.Shape
    Dim Detail_Label_38 As DataDynamics.ActiveReports.Label
    Dim Detail_Shape_39 As DataDynamics.ActiveReports.Shape
    Dim Detail_Label_40 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Shapes 41 to 136 form one unbroken run of 96 controls at indices 40 through 135; every one
    ''' is cast to Shape, so a non-shape control placed in that range would stop the constructor.
    ''' </summary>
    Dim Detail_Shape_41 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_42 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_43 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_44 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_45 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_46 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_47 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_48 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_49 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_50 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_51 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_52 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_53 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_54 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_55 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_56 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_57 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_58 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_59 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_60 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_61 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_62 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_63 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_64 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_65 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_66 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_67 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_68 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_69 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_70 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_71 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_72 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_73 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_74 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_75 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_76 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_77 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_78 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_79 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_80 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_81 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_82 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_83 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_84 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_85 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_86 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_87 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_88 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_89 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_90 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_91 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_92 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_93 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_94 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_95 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_96 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_97 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_98 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_99 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_100 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_101 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_102 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_103 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_104 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_105 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_106 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_107 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_108 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_109 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_110 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_111 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_112 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_113 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_114 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_115 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_116 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_117 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_118 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_119 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_120 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_121 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_122 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_123 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_124 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_125 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_126 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_127 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_128 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_129 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_130 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_131 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_132 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_133 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_134 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_135 As DataDynamics.ActiveReports.Shape
    Dim Detail_Shape_136 As DataDynamics.ActiveReports.Shape
    ''' <summary>
    ''' Text boxes 137 to 232 are 96 controls at indices 136 through 231; the values written by
    ''' Detail_BeforePrint reach text boxes by name through SetDetailTextBox rather than through
    ''' these fields.
    ''' </summary>
    Dim Detail_TextBox_137 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_138 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_139 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_140 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_141 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_142 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_143 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_144 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_145 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_146 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_147 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_148 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_149 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_150 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_151 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_152 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_153 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_154 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_155 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_156 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_157 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_158 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_159 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_160 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_161 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_162 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_163 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_164 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_165 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_166 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_167 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_168 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_169 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_170 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_171 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_172 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_173 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_174 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_175 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_176 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_177 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_178 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_179 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_180 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_181 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_182 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_183 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_184 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_185 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_186 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_187 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_188 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_189 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_190 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_191 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_192 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_193 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_194 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_195 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_196 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_197 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_198 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_199 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_200 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_201 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_202 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_203 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_204 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_205 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_206 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_207 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_208 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_209 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_210 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_211 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_212 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_213 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_214 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_215 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_216 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_217 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_218 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_219 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_220 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_221 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_222 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_223 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_224 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_225 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_226 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_227 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_228 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_229 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_230 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_231 As DataDynamics.ActiveReports.TextBox
    Dim Detail_TextBox_232 As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Three labels at indices 232 to 234, directly after the text box run.
    ''' </summary>
    Dim Detail_Label_233 As DataDynamics.ActiveReports.Label
    Dim Detail_Label_234 As DataDynamics.ActiveReports.Label
    Dim Detail_Label_235 As DataDynamics.ActiveReports.Label
    Dim Detail_Line_236 As DataDynamics.ActiveReports.Line
    Dim Detail_Line_237 As DataDynamics.ActiveReports.Line
    Dim Detail_Line_238 As DataDynamics.ActiveReports.Line
    Dim Detail_Line_239 As DataDynamics.ActiveReports.Line
    Dim Detail_Line_240 As DataDynamics.ActiveReports.Line
    Dim Detail_Line_241 As DataDynamics.ActiveReports.Line
    Dim Detail_Line_242 As DataDynamics.ActiveReports.Line
    Dim Detail_Line_243 As DataDynamics.ActiveReports.Line
    Dim Detail_Line_244 As DataDynamics.ActiveReports.Line
    Dim Detail_Line_245 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' A single Shape at index 245 sits between two runs of Line controls, so its cast depends on
    ''' the layout keeping it in that exact slot.
    ''' </summary>
    Dim Detail_Shape_246 As DataDynamics.ActiveReports.Shape
    Dim Detail_Line_247 As DataDynamics.ActiveReports.Line
    Dim Detail_Line_248 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' Detail_Line_249 is the last field, at index 248, so the Detail section of the layout must
    ''' hold at least 249 controls for the binding to complete.
    ''' </summary>
    Dim Detail_Line_249 As DataDynamics.ActiveReports.Line
        ''' <summary>
        ''' Loads the layout resource, then binds three sections by name and every captured control
        ''' by its position. Each CType throws InvalidCastException if the control at that index is
        ''' of another type, and an index past the end of a collection also fails, so any
        ''' reordering, insertion or deletion of controls in the .rpx file must be mirrored here.
        ''' </summary>
        Public Sub LoadLayoutControls()
			' Reads the layout from the embedded resource named here, located through this class's
			' Type; the string must match the embedded resource name exactly, or no layout and no
			' sections are available for the lines that follow.
			Me.LoadLayout(Me.GetType, "TASK.目標管理指標計算書.f.rpx")
			' Section names must match those in the layout file; each assignment to a WithEvents
			' field also attaches any Handles clauses for that field.
			Me.PageHeader = Me.Sections("PageHeader")
            ' This assignment is what connects Detail_BeforePrint to the Detail section's
            ' BeforePrint event.
            Me.Detail = Me.Sections("Detail")
            Me.PageFooter = Me.Sections("PageFooter")
            ' From here on each field is taken by position, not by name: index n in Controls is
            ' cast to the field's declared type, and a mismatch throws during construction rather
            ' than at print time.
            Me.ReportHeader_Label_1 = CType(Me.PageHeader.Controls(0),DataDynamics.ActiveReports.Label)
			Me.ReportHeader_TextBox_2 = CType(Me.PageHeader.Controls(1),DataDynamics.ActiveReports.TextBox)
			Me.ReportHeader_TextBox_3 = CType(Me.PageHeader.Controls(2),DataDynamics.ActiveReports.TextBox)
			' The two subreports must be the first two controls of Detail, because Me_ReportStart
			' relies on these fields to attach their reports.
			Me.Detail_SubReport_1 = CType(Me.Detail.Controls(0),DataDynamics.ActiveReports.SubReport)
			Me.Detail_SubReport_2 = CType(Me.Detail.Controls(1),DataDynamics.ActiveReports.SubReport)
			' Shapes and labels are captured even though no shown code reads them; they still have
			' to be cast so that the index sequence continues in step with the layout.
			Me.Detail_Shape_3 = CType(Me.Detail.Controls(2),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_4 = CType(Me.Detail.Controls(3),DataDynamics.ActiveReports.Shape)
			Me.Detail_Label_5 = CType(Me.Detail.Controls(4),DataDynamics.ActiveReports.Label)
			Me.Detail_Shape_6 = CType(Me.Detail.Controls(5),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_7 = CType(Me.Detail.Controls(6),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_8 = CType(Me.Detail.Controls(7),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_9 = CType(Me.Detail.Controls(8),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_10 = CType(Me.Detail.Controls(9),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_11 = CType(Me.Detail.Controls(10),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_12 = CType(Me.Detail.Controls(11),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_13 = CType(Me.Detail.Controls(12),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_14 = CType(Me.Detail.Controls(13),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_15 = CType(Me.Detail.Controls(14),DataDynamics.ActiveReports.Shape)
			Me.Detail_Label_16 = CType(Me.Detail.Controls(15),DataDynamics.ActiveReports.Label)
			Me.Detail_Label_17 = CType(Me.Detail.Controls(16),DataDynamics.ActiveReports.Label)
			Me.Detail_Label_18 = CType(Me.Detail.Controls(17),DataDynamics.ActiveReports.Label)
			Me.Detail_Label_19 = CType(Me.Detail.Controls(18),DataDynamics.ActiveReports.Label)
			Me.Detail_Label_20 = CType(Me.Detail.Controls(19),DataDynamics.ActiveReports.Label)
			Me.Detail_Label_21 = CType(Me.Detail.Controls(20),DataDynamics.ActiveReports.Label)
			Me.Detail_Label_22 = CType(Me.Detail.Controls(21),DataDynamics.ActiveReports.Label)
			Me.Detail_Label_23 = CType(Me.Detail.Controls(22),DataDynamics.ActiveReports.Label)
			Me.Detail_Shape_24 = CType(Me.Detail.Controls(23),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_25 = CType(Me.Detail.Controls(24),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_26 = CType(Me.Detail.Controls(25),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_27 = CType(Me.Detail.Controls(26),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_28 = CType(Me.Detail.Controls(27),DataDynamics.ActiveReports.Shape)
			Me.Detail_Label_29 = CType(Me.Detail.Controls(28),DataDynamics.ActiveReports.Label)
			Me.Detail_Label_30 = CType(Me.Detail.Controls(29),DataDynamics.ActiveReports.Label)
			Me.Detail_Label_31 = CType(Me.Detail.Controls(30),DataDynamics.ActiveReports.Label)
			Me.Detail_Label_32 = CType(Me.Detail.Controls(31),DataDynamics.ActiveReports.Label)
			Me.Detail_Label_33 = CType(Me.Detail.Controls(32),DataDynamics.ActiveReports.Label)
			Me.Detail_Label_34 = CType(Me.Detail.Controls(33),DataDynamics.ActiveReports.Label)
			Me.Detail_Label_35 = CType(Me.Detail.Controls(34),DataDynamics.ActiveReports.Label)
			Me.Detail_Shape_36 = CType(Me.Detail.Controls(35),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_37 = CType(Me.Detail.Controls(36),DataDynamics.ActiveReports.Shape)
			Me.Detail_Label_38 = CType(Me.Detail.Controls(37),DataDynamics.ActiveReports.Label)
			Me.Detail_Shape_39 = CType(Me.Detail.Controls(38),DataDynamics.ActiveReports.Shape)
			Me.Detail_Label_40 = CType(Me.Detail.Controls(39),DataDynamics.ActiveReports.Label)
			Me.Detail_Shape_41 = CType(Me.Detail.Controls(40),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_42 = CType(Me.Detail.Controls(41),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_43 = CType(Me.Detail.Controls(42),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_44 = CType(Me.Detail.Controls(43),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_45 = CType(Me.Detail.Controls(44),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_46 = CType(Me.Detail.Controls(45),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_47 = CType(Me.Detail.Controls(46),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_48 = CType(Me.Detail.Controls(47),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_49 = CType(Me.Detail.Controls(48),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_50 = CType(Me.Detail.Controls(49),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_51 = CType(Me.Detail.Controls(50),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_52 = CType(Me.Detail.Controls(51),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_53 = CType(Me.Detail.Controls(52),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_54 = CType(Me.Detail.Controls(53),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_55 = CType(Me.Detail.Controls(54),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_56 = CType(Me.Detail.Controls(55),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_57 = CType(Me.Detail.Controls(56),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_58 = CType(Me.Detail.Controls(57),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_59 = CType(Me.Detail.Controls(58),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_60 = CType(Me.Detail.Controls(59),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_61 = CType(Me.Detail.Controls(60),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_62 = CType(Me.Detail.Controls(61),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_63 = CType(Me.Detail.Controls(62),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_64 = CType(Me.Detail.Controls(63),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_65 = CType(Me.Detail.Controls(64),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_66 = CType(Me.Detail.Controls(65),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_67 = CType(Me.Detail.Controls(66),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_68 = CType(Me.Detail.Controls(67),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_69 = CType(Me.Detail.Controls(68),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_70 = CType(Me.Detail.Controls(69),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_71 = CType(Me.Detail.Controls(70),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_72 = CType(Me.Detail.Controls(71),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_73 = CType(Me.Detail.Controls(72),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_74 = CType(Me.Detail.Controls(73),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_75 = CType(Me.Detail.Controls(74),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_76 = CType(Me.Detail.Controls(75),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_77 = CType(Me.Detail.Controls(76),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_78 = CType(Me.Detail.Controls(77),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_79 = CType(Me.Detail.Controls(78),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_80 = CType(Me.Detail.Controls(79),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_81 = CType(Me.Detail.Controls(80),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_82 = CType(Me.Detail.Controls(81),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_83 = CType(Me.Detail.Controls(82),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_84 = CType(Me.Detail.Controls(83),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_85 = CType(Me.Detail.Controls(84),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_86 = CType(Me.Detail.Controls(85),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_87 = CType(Me.Detail.Controls(86),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_88 = CType(Me.Detail.Controls(87),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_89 = CType(Me.Detail.Controls(88),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_90 = CType(Me.Detail.Controls(89),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_91 = CType(Me.Detail.Controls(90),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_92 = CType(Me.Detail.Controls(91),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_93 = CType(Me.Detail.Controls(92),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_94 = CType(Me.Detail.Controls(93),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_95 = CType(Me.Detail.Controls(94),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_96 = CType(Me.Detail.Controls(95),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_97 = CType(Me.Detail.Controls(96),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_98 = CType(Me.Detail.Controls(97),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_99 = CType(Me.Detail.Controls(98),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_100 = CType(Me.Detail.Controls(99),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_101 = CType(Me.Detail.Controls(100),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_102 = CType(Me.Detail.Controls(101),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_103 = CType(Me.Detail.Controls(102),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_104 = CType(Me.Detail.Controls(103),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_105 = CType(Me.Detail.Controls(104),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_106 = CType(Me.Detail.Controls(105),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_107 = CType(Me.Detail.Controls(106),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_108 = CType(Me.Detail.Controls(107),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_109 = CType(Me.Detail.Controls(108),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_110 = CType(Me.Detail.Controls(109),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_111 = CType(Me.Detail.Controls(110),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_112 = CType(Me.Detail.Controls(111),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_113 = CType(Me.Detail.Controls(112),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_114 = CType(Me.Detail.Controls(113),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_115 = CType(Me.Detail.Controls(114),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_116 = CType(Me.Detail.Controls(115),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_117 = CType(Me.Detail.Controls(116),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_118 = CType(Me.Detail.Controls(117),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_119 = CType(Me.Detail.Controls(118),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_120 = CType(Me.Detail.Controls(119),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_121 = CType(Me.Detail.Controls(120),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_122 = CType(Me.Detail.Controls(121),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_123 = CType(Me.Detail.Controls(122),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_124 = CType(Me.Detail.Controls(123),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_125 = CType(Me.Detail.Controls(124),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_126 = CType(Me.Detail.Controls(125),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_127 = CType(Me.Detail.Controls(126),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_128 = CType(Me.Detail.Controls(127),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_129 = CType(Me.Detail.Controls(128),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_130 = CType(Me.Detail.Controls(129),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_131 = CType(Me.Detail.Controls(130),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_132 = CType(Me.Detail.Controls(131),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_133 = CType(Me.Detail.Controls(132),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_134 = CType(Me.Detail.Controls(133),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_135 = CType(Me.Detail.Controls(134),DataDynamics.ActiveReports.Shape)
			Me.Detail_Shape_136 = CType(Me.Detail.Controls(135),DataDynamics.ActiveReports.Shape)
			' Start of the text box run that Detail_BeforePrint fills by name; the fields here
			' give typed access to the same controls by position.
			Me.Detail_TextBox_137 = CType(Me.Detail.Controls(136),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_138 = CType(Me.Detail.Controls(137),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_139 = CType(Me.Detail.Controls(138),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_140 = CType(Me.Detail.Controls(139),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_141 = CType(Me.Detail.Controls(140),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_142 = CType(Me.Detail.Controls(141),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_143 = CType(Me.Detail.Controls(142),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_144 = CType(Me.Detail.Controls(143),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_145 = CType(Me.Detail.Controls(144),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_146 = CType(Me.Detail.Controls(145),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_147 = CType(Me.Detail.Controls(146),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_148 = CType(Me.Detail.Controls(147),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_149 = CType(Me.Detail.Controls(148),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_150 = CType(Me.Detail.Controls(149),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_151 = CType(Me.Detail.Controls(150),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_152 = CType(Me.Detail.Controls(151),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_153 = CType(Me.Detail.Controls(152),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_154 = CType(Me.Detail.Controls(153),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_155 = CType(Me.Detail.Controls(154),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_156 = CType(Me.Detail.Controls(155),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_157 = CType(Me.Detail.Controls(156),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_158 = CType(Me.Detail.Controls(157),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_159 = CType(Me.Detail.Controls(158),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_160 = CType(Me.Detail.Controls(159),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_161 = CType(Me.Detail.Controls(160),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_162 = CType(Me.Detail.Controls(161),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_163 = CType(Me.Detail.Controls(162),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_164 = CType(Me.Detail.Controls(163),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_165 = CType(Me.Detail.Controls(164),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_166 = CType(Me.Detail.Controls(165),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_167 = CType(Me.Detail.Controls(166),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_168 = CType(Me.Detail.Controls(167),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_169 = CType(Me.Detail.Controls(168),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_170 = CType(Me.Detail.Controls(169),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_171 = CType(Me.Detail.Controls(170),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_172 = CType(Me.Detail.Controls(171),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_173 = CType(Me.Detail.Controls(172),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_174 = CType(Me.Detail.Controls(173),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_175 = CType(Me.Detail.Controls(174),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_176 = CType(Me.Detail.Controls(175),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_177 = CType(Me.Detail.Controls(176),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_178 = CType(Me.Detail.Controls(177),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_179 = CType(Me.Detail.Controls(178),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_180 = CType(Me.Detail.Controls(179),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_181 = CType(Me.Detail.Controls(180),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_182 = CType(Me.Detail.Controls(181),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_183 = CType(Me.Detail.Controls(182),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_184 = CType(Me.Detail.Controls(183),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_185 = CType(Me.Detail.Controls(184),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_186 = CType(Me.Detail.Controls(185),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_187 = CType(Me.Detail.Controls(186),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_188 = CType(Me.Detail.Controls(187),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_189 = CType(Me.Detail.Controls(188),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_190 = CType(Me.Detail.Controls(189),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_191 = CType(Me.Detail.Controls(190),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_192 = CType(Me.Detail.Controls(191),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_193 = CType(Me.Detail.Controls(192),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_194 = CType(Me.Detail.Controls(193),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_195 = CType(Me.Detail.Controls(194),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_196 = CType(Me.Detail.Controls(195),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_197 = CType(Me.Detail.Controls(196),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_198 = CType(Me.Detail.Controls(197),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_199 = CType(Me.Detail.Controls(198),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_200 = CType(Me.Detail.Controls(199),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_201 = CType(Me.Detail.Controls(200),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_202 = CType(Me.Detail.Controls(201),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_203 = CType(Me.Detail.Controls(202),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_204 = CType(Me.Detail.Controls(203),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_205 = CType(Me.Detail.Controls(204),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_206 = CType(Me.Detail.Controls(205),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_207 = CType(Me.Detail.Controls(206),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_208 = CType(Me.Detail.Controls(207),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_209 = CType(Me.Detail.Controls(208),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_210 = CType(Me.Detail.Controls(209),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_211 = CType(Me.Detail.Controls(210),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_212 = CType(Me.Detail.Controls(211),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_213 = CType(Me.Detail.Controls(212),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_214 = CType(Me.Detail.Controls(213),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_215 = CType(Me.Detail.Controls(214),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_216 = CType(Me.Detail.Controls(215),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_217 = CType(Me.Detail.Controls(216),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_218 = CType(Me.Detail.Controls(217),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_219 = CType(Me.Detail.Controls(218),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_220 = CType(Me.Detail.Controls(219),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_221 = CType(Me.Detail.Controls(220),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_222 = CType(Me.Detail.Controls(221),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_223 = CType(Me.Detail.Controls(222),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_224 = CType(Me.Detail.Controls(223),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_225 = CType(Me.Detail.Controls(224),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_226 = CType(Me.Detail.Controls(225),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_227 = CType(Me.Detail.Controls(226),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_228 = CType(Me.Detail.Controls(227),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_229 = CType(Me.Detail.Controls(228),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_230 = CType(Me.Detail.Controls(229),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_231 = CType(Me.Detail.Controls(230),DataDynamics.ActiveReports.TextBox)
			Me.Detail_TextBox_232 = CType(Me.Detail.Controls(231),DataDynamics.ActiveReports.TextBox)
			' Closing labels, lines and a shape complete the positional binding of the Detail
			' section; the final index used is 248.
			Me.Detail_Label_233 = CType(Me.Detail.Controls(232),DataDynamics.ActiveReports.Label)
			Me.Detail_Label_234 = CType(Me.Detail.Controls(233),DataDynamics.ActiveReports.Label)
			Me.Detail_Label_235 = CType(Me.Detail.Controls(234),DataDynamics.ActiveReports.Label)
			Me.Detail_Line_236 = CType(Me.Detail.Controls(235),DataDynamics.ActiveReports.Line)
			Me.Detail_Line_237 = CType(Me.Detail.Controls(236),DataDynamics.ActiveReports.Line)
			Me.Detail_Line_238 = CType(Me.Detail.Controls(237),DataDynamics.ActiveReports.Line)
			Me.Detail_Line_239 = CType(Me.Detail.Controls(238),DataDynamics.ActiveReports.Line)
			Me.Detail_Line_240 = CType(Me.Detail.Controls(239),DataDynamics.ActiveReports.Line)
			Me.Detail_Line_241 = CType(Me.Detail.Controls(240),DataDynamics.ActiveReports.Line)
			Me.Detail_Line_242 = CType(Me.Detail.Controls(241),DataDynamics.ActiveReports.Line)
			Me.Detail_Line_243 = CType(Me.Detail.Controls(242),DataDynamics.ActiveReports.Line)
			Me.Detail_Line_244 = CType(Me.Detail.Controls(243),DataDynamics.ActiveReports.Line)
			Me.Detail_Line_245 = CType(Me.Detail.Controls(244),DataDynamics.ActiveReports.Line)
			Me.Detail_Shape_246 = CType(Me.Detail.Controls(245),DataDynamics.ActiveReports.Shape)
			Me.Detail_Line_247 = CType(Me.Detail.Controls(246),DataDynamics.ActiveReports.Line)
			Me.Detail_Line_248 = CType(Me.Detail.Controls(247),DataDynamics.ActiveReports.Line)
			Me.Detail_Line_249 = CType(Me.Detail.Controls(248),DataDynamics.ActiveReports.Line)
		End Sub

		''' <summary>
		''' Runs once when report processing begins, before any section prints. As a result, both
		''' subreports already have their reports attached by the time the Detail section renders
		''' and Detail_BeforePrint runs.
		''' </summary>
		Private Sub Me_ReportStart(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles MyBase.ReportStart
			'ドキュメントタイトル
			Me.Document.Name = "経営総括表"
            ' Each subreport gets a new MonthlyReport instance. The two differ only in the pair of
            ' numbers passed to the constructor, 1000 and 1299 for the first and 2000 and 2299 for
            ' the second.
            Me.Detail_SubReport_1.Report = New MonthlyReport(1000, 1299)
            Me.Detail_SubReport_2.Report = New MonthlyReport(2000, 2299)
        End Sub

        ''' <summary>
        ''' Runs every time the Detail section is about to print. All its work, including the data
        ''' fetch and the writes to the header, is repeated on each of those occasions rather than
        ''' done once per report.
        ''' </summary>
        Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles Detail.BeforePrint
            Dim _dt As DataTable
            Dim sql As String = String.Empty
            ' Set to 1 just above the test, so the header branch below runs on every call.
            Dim is_output_maintenance As Integer = 1

            ' Any non-zero value fills the two header text boxes; zero would leave them with their
            ' layout values.
            If is_output_maintenance <> 0 Then
                ' The year is concatenated into the caption; with 2016 the result is
                ' 【自己資本（純資産）】（2016年３月期）.
                Me.ReportHeader_TextBox_2.Text = "【自己資本（純資産）】（" + (2016).ToString() + "年３月期）"
                ' Puts the company name from ReportHelpers.LoadCompanyInfo into the second page
                ' header text box. It is loaded again on each Detail print, not cached.
                Me.ReportHeader_TextBox_3.Text = ReportHelpers.LoadCompanyInfo().CompanyName.ToString
            End If

            ' Appending empty strings leaves the text unchanged, so the value passed to
            ' Database2.GetDataSet is exactly the text on the line that appends the column list.
            sql = ""
            sql += ""
            sql += " 0行目,売上高,費用合計,,役員給与,,絶対額,対売上高比,絶対額,対売上高比,月次摘要,"
            sql += ""
            ' Only the first table of the returned DataSet is used; a DataSet with no tables makes
            ' Tables(0) throw instead of giving an empty table.
            _dt = Database2.GetDataSet(sql).Tables(0)

            ' With zero rows nothing is written and every detail text box keeps its layout value.
            ' Each row writes to a different set of boxes chosen by its 場所 value. Two rows with
            ' the same 場所 target the same boxes, and the later row overwrites the earlier.
            For Each _dr As DataRow In _dt.Rows
                ' Every call below looks up a text box named after the column plus this row's 場所
                ' value, so each column listed here must exist both in the table and, with that
                ' suffix, in the layout.
                SetDetailTextBox(_dr, "摘要欄")

                ' i.ToString("00") zero-pads to two digits, so the loop requests columns 有01
                ' through 有12, for example 1 gives 有01 and 12 gives 有12.
                For i As Integer = 1 To 12
                    SetDetailTextBox(_dr, "有" + i.ToString("00"))
                Next

                ' Together with 摘要欄 and the twelve monthly columns, these three make sixteen text
                ' boxes written per row.
                SetDetailTextBox(_dr, "対計画比")
                SetDetailTextBox(_dr, "計画内容・目的等")
                SetDetailTextBox(_dr, "合計比")
            Next
        End Sub

        ''' <summary>
        ''' Writes one cell of a row into the detail text box whose name is the column name, a caret
        ''' and the row's 場所 value. The name lookup is the only link between data and layout here,
        ''' so renaming a column or a text box on either side breaks the write for that cell.
        ''' </summary>
        Private Sub SetDetailTextBox(ByVal dr As System.Data.DataRow, ByVal col_name As String)
            ' For column 有03 and a 場所 value of B1, the target name is 有03^B1. The 場所 cell passes
            ' through AppHelpers.ToStringOrDefault before being joined.
            Dim targetname As String = col_name + "^" + AppHelpers.ToStringOrDefault(dr("場所"), "")
            ' Looks the control up through Me.Sections("Detail") by name, the same section as the
            ' Detail field, instead of using the positional fields bound in LoadLayoutControls.
            Dim txt As DataDynamics.ActiveReports.TextBox = CType(Me.Sections("Detail").Controls(targetname), DataDynamics.ActiveReports.TextBox)
            ' dr(col_name) throws ArgumentException if the table has no such column. Otherwise the
            ' raw cell object, which may be DBNull or a number, is handed to the text box as its
            ' Value, not converted to a string first.
            txt.Value = dr(col_name)
        End Sub
End Class
