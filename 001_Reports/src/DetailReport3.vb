''' <summary>
''' An ActiveReports subreport whose constructor loads a layout resource, binds the Detail-section
''' controls to fields and stores a flag. When the report starts, it fetches every row of
''' data_aosin_nogyo_sub through Database2.GetDataSet and binds the first table as its data source,
''' so the Detail section repeats for each row. If the flag passed to the constructor was True,
''' ReportHelpers.ApplyControlColor is also given the Detail controls at that point. The report must
''' be constructed before it runs, because the controls exist only after BindControls has loaded the
''' layout.
''' </summary>
Public Class DetailReport3
    Inherits DataDynamics.ActiveReports.ActiveReport
    ''' <summary>
    ''' BindControls has to run first because every control field is unset until the layout is
    ''' loaded; the flag is only stored here, so passing True changes nothing until ReportStart
    ''' reads it.
    ''' </summary>
    Public Sub New(ByVal isZaiko As Boolean)
        ' この呼び出しは、Active Report デザイナで必要です。
        BindControls()
        ' ActiveReport_Initialize の後の初期化タスクをここに記述.
        yesSiwake = isZaiko
    End Sub

    ''' <summary>
    ''' Taken from the layout's "Detail" section in BindControls; ReportStart passes its Controls
    ''' collection to ApplyControlColor.
    ''' </summary>
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    ''' <summary>
    ''' Set once from the constructor's isZaiko argument and read only in ReportStart, where it
    ''' decides whether the Detail controls go to ApplyControlColor.
    ''' </summary>
    Private yesSiwake As Boolean
    ''' <summary>
    ''' Each Label, TextBox and Shape field below is filled in BindControls from a fixed index in
    ''' Detail.Controls and is not otherwise used in this class.
    ''' </summary>
    Private Label1 As DataDynamics.ActiveReports.Label
    Private Label2 As DataDynamics.ActiveReports.Label
    Private TextBox1 As DataDynamics.ActiveReports.TextBox
    Private Shape1 As DataDynamics.ActiveReports.Shape
    Private TextBox3 As DataDynamics.ActiveReports.TextBox
    Private Label4 As DataDynamics.ActiveReports.Label
    Private Label5 As DataDynamics.ActiveReports.Label
    Private Label6 As DataDynamics.ActiveReports.Label
    Private Label7 As DataDynamics.ActiveReports.Label
    Private Label8 As DataDynamics.ActiveReports.Label
    Private Label9 As DataDynamics.ActiveReports.Label
    Private Label10 As DataDynamics.ActiveReports.Label
    Private Label11 As DataDynamics.ActiveReports.Label
    Private Label12 As DataDynamics.ActiveReports.Label
    Private Label13 As DataDynamics.ActiveReports.Label
    Private Label14 As DataDynamics.ActiveReports.Label
    Private Label15 As DataDynamics.ActiveReports.Label
    Private Label16 As DataDynamics.ActiveReports.Label
    Private TextBox2 As DataDynamics.ActiveReports.TextBox
    Private TextBox4 As DataDynamics.ActiveReports.TextBox
    Private TextBox5 As DataDynamics.ActiveReports.TextBox
    Private TextBox6 As DataDynamics.ActiveReports.TextBox
    Private TextBox7 As DataDynamics.ActiveReports.TextBox
    Private TextBox8 As DataDynamics.ActiveReports.TextBox
    Private TextBox9 As DataDynamics.ActiveReports.TextBox
    Private TextBox10 As DataDynamics.ActiveReports.TextBox
    Private TextBox11 As DataDynamics.ActiveReports.TextBox
    Private TextBox12 As DataDynamics.ActiveReports.TextBox
    Private Label19 As DataDynamics.ActiveReports.Label
    Private Label20 As DataDynamics.ActiveReports.Label
    Private Label21 As DataDynamics.ActiveReports.Label
    Private Label22 As DataDynamics.ActiveReports.Label
    Private Label23 As DataDynamics.ActiveReports.Label
    Private Label24 As DataDynamics.ActiveReports.Label
    Private Label25 As DataDynamics.ActiveReports.Label
    Private Label26 As DataDynamics.ActiveReports.Label
    Private Label27 As DataDynamics.ActiveReports.Label
    Private Label28 As DataDynamics.ActiveReports.Label
    Private Label29 As DataDynamics.ActiveReports.Label
    Private Label30 As DataDynamics.ActiveReports.Label
    Private Label31 As DataDynamics.ActiveReports.Label
    Private Label32 As DataDynamics.ActiveReports.Label
    Private Shape2 As DataDynamics.ActiveReports.Shape
    Private Shape3 As DataDynamics.ActiveReports.Shape
    Private Shape4 As DataDynamics.ActiveReports.Shape
    Private Shape5 As DataDynamics.ActiveReports.Shape
    Private Shape6 As DataDynamics.ActiveReports.Shape
    Private Shape7 As DataDynamics.ActiveReports.Shape
    Private Shape8 As DataDynamics.ActiveReports.Shape
    Private Shape9 As DataDynamics.ActiveReports.Shape
    Private Shape10 As DataDynamics.ActiveReports.Shape
    Private Shape11 As DataDynamics.ActiveReports.Shape
    Private Shape12 As DataDynamics.ActiveReports.Shape
    Private Shape13 As DataDynamics.ActiveReports.Shape
    Private Shape14 As DataDynamics.ActiveReports.Shape
    Private Shape15 As DataDynamics.ActiveReports.Shape
    Private Shape16 As DataDynamics.ActiveReports.Shape
    Private Shape17 As DataDynamics.ActiveReports.Shape
    Private Shape18 As DataDynamics.ActiveReports.Shape
    Private Shape19 As DataDynamics.ActiveReports.Shape
    Private Shape20 As DataDynamics.ActiveReports.Shape
    Private Shape21 As DataDynamics.ActiveReports.Shape
    Private Shape22 As DataDynamics.ActiveReports.Shape
    Private Shape23 As DataDynamics.ActiveReports.Shape
    Private Shape24 As DataDynamics.ActiveReports.Shape
    Private Shape25 As DataDynamics.ActiveReports.Shape
    Private Shape26 As DataDynamics.ActiveReports.Shape
    Private Shape27 As DataDynamics.ActiveReports.Shape
    Private Shape28 As DataDynamics.ActiveReports.Shape
    Private Shape29 As DataDynamics.ActiveReports.Shape
    Private Shape30 As DataDynamics.ActiveReports.Shape
    Private Shape31 As DataDynamics.ActiveReports.Shape
    Private Shape32 As DataDynamics.ActiveReports.Shape
    Private Shape33 As DataDynamics.ActiveReports.Shape
    Private Shape34 As DataDynamics.ActiveReports.Shape
    Private Shape35 As DataDynamics.ActiveReports.Shape
    Private Shape36 As DataDynamics.ActiveReports.Shape
    Private Shape37 As DataDynamics.ActiveReports.Shape

#Region "ActiveReports デザイナで生成されたコード"
    ''' <summary>
    ''' Binds fields by position after loading the layout, so the field-to-control mapping rests
    ''' entirely on the control order saved in that layout; adding, removing or reordering controls
    ''' in the designer shifts every later index.
    ''' </summary>
    Public Sub BindControls()
        ' LoadLayout must come first, because Sections and their Controls collections are filled
        ' from this resource; the name must match the embedded resource, .rpx extension included.
        Me.LoadLayout(Me.GetType, "dreamReports.aosinNogyo_Sub.rpx") '※.rpx は必ず追加
        '--- 生成されたコード
        Detail = Sections("Detail")
        ' Indexes run from 0 to 77 in layout order, for example index 2 is the first TextBox and
        ' index 3 the first Shape; putting a control of another type into a typed field fails with
        ' a cast error.
        Label1 = Detail.Controls(0)
        Label2 = Detail.Controls(1)
        TextBox1 = Detail.Controls(2)
        Shape1 = Detail.Controls(3)
        TextBox3 = Detail.Controls(4)
        Label4 = Detail.Controls(5)
        Label5 = Detail.Controls(6)
        Label6 = Detail.Controls(7)
        Label7 = Detail.Controls(8)
        Label8 = Detail.Controls(9)
        Label9 = Detail.Controls(10)
        Label10 = Detail.Controls(11)
        Label11 = Detail.Controls(12)
        Label12 = Detail.Controls(13)
        Label13 = Detail.Controls(14)
        Label14 = Detail.Controls(15)
        Label15 = Detail.Controls(16)
        Label16 = Detail.Controls(17)
        TextBox2 = Detail.Controls(18)
        TextBox4 = Detail.Controls(19)
        TextBox5 = Detail.Controls(20)
        TextBox6 = Detail.Controls(21)
        TextBox7 = Detail.Controls(22)
        TextBox8 = Detail.Controls(23)
        TextBox9 = Detail.Controls(24)
        TextBox10 = Detail.Controls(25)
        TextBox11 = Detail.Controls(26)
        TextBox12 = Detail.Controls(27)
        Label19 = Detail.Controls(28)
        Label20 = Detail.Controls(29)
        Label21 = Detail.Controls(30)
        Label22 = Detail.Controls(31)
        Label23 = Detail.Controls(32)
        Label24 = Detail.Controls(33)
        Label25 = Detail.Controls(34)
        Label26 = Detail.Controls(35)
        Label27 = Detail.Controls(36)
        Label28 = Detail.Controls(37)
        Label29 = Detail.Controls(38)
        Label30 = Detail.Controls(39)
        Label31 = Detail.Controls(40)
        Label32 = Detail.Controls(41)
        ' From index 42 on, the remaining 36 controls are all Shapes, bound in order as Shape2
        ' through Shape37.
        Shape2 = Detail.Controls(42)
        Shape3 = Detail.Controls(43)
        Shape4 = Detail.Controls(44)
        Shape5 = Detail.Controls(45)
        Shape6 = Detail.Controls(46)
        Shape7 = Detail.Controls(47)
        Shape8 = Detail.Controls(48)
        Shape9 = Detail.Controls(49)
        Shape10 = Detail.Controls(50)
        Shape11 = Detail.Controls(51)
        Shape12 = Detail.Controls(52)
        Shape13 = Detail.Controls(53)
        Shape14 = Detail.Controls(54)
        Shape15 = Detail.Controls(55)
        Shape16 = Detail.Controls(56)
        Shape17 = Detail.Controls(57)
        Shape18 = Detail.Controls(58)
        Shape19 = Detail.Controls(59)
        Shape20 = Detail.Controls(60)
        Shape21 = Detail.Controls(61)
        Shape22 = Detail.Controls(62)
        Shape23 = Detail.Controls(63)
        Shape24 = Detail.Controls(64)
        Shape25 = Detail.Controls(65)
        Shape26 = Detail.Controls(66)
        Shape27 = Detail.Controls(67)
        Shape28 = Detail.Controls(68)
        Shape29 = Detail.Controls(69)
        Shape30 = Detail.Controls(70)
        Shape31 = Detail.Controls(71)
        Shape32 = Detail.Controls(72)
        Shape33 = Detail.Controls(73)
        Shape34 = Detail.Controls(74)
        Shape35 = Detail.Controls(75)
        Shape36 = Detail.Controls(76)
        Shape37 = Detail.Controls(77)
    End Sub
#End Region

    ''' <summary>
    ''' ReportStart fires before any section is processed, so the data source and the optional
    ''' coloring set here hold for every Detail row.
    ''' </summary>
    Private Sub aosinsubSQL_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim sql的な何か As String

        sql的な何か = "SELECT * FROM data_aosin_nogyo_sub"
        Dim dsDataSource As DataSet = Database2.GetDataSet(sql的な何か)

        ' Only the first table of the returned DataSet is bound; any further tables are ignored.
        Me.DataSource = dsDataSource.Tables(0)
        ' With the flag True the whole Detail.Controls collection goes to ApplyControlColor after
        ' the data source is set; with False the layout's own appearance is kept.
        If yesSiwake Then
            Call ReportHelpers.ApplyControlColor(Detail.Controls)
        End If
    End Sub

End Class
