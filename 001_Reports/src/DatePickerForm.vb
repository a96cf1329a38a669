Public Class DatePickerForm

    Private _DispDate As DateTime
    Private _initMonth As DateTime
    Private m_SelectedDay As DateTime

    '-------------------------------------------------------------------------------
    '   name:       Sub New
    '   objective:  set the date to show. Date.MinValue (no date) shows today.
    '-------------------------------------------------------------------------------
    Public Sub New(ByVal dispDate As DateTime)
        InitializeComponent()
        If dispDate = Date.MinValue Then dispDate = DateSerial(2016, Today.Month, Today.Day)
        _DispDate = dispDate
    End Sub

    ReadOnly Property DateInit() As DateTime
        Get
            Return _DispDate
        End Get
    End Property

    ReadOnly Property SelectedDay() As DateTime
        Get
            Return m_SelectedDay
        End Get
    End Property

#Region "Event handlers"
    '-------------------------------------------------------------------------------
    '   name:   Sub Form_Load
    '   objective:  add initial process.
    '   condition:  argument   sender As System.Object  - An object that contains 
    '               the event data.
    '               e As System.EventArgs   - An object that contains the event data. 
    '   result: no return
    '-------------------------------------------------------------------------------
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call initForm()
    End Sub


    '-------------------------------------------------------------------------------
    '   name:   Sub SelectedMonth
    '   objective:  handle after choosing month
    '   condition:  argument   sender As System.Object  - An object that contains 
    '               the event data.
    '               e As System.EventArgs   - An object that contains the event data. 
    '   result: no return
    '-------------------------------------------------------------------------------
    Private Sub SelectedMonth(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
            btnM01.Click, btnM02.Click, btnM03.Click, btnM04.Click, btnM05.Click, btnM06.Click, _
            btnM07.Click, btnM08.Click, btnM09.Click, btnM10.Click, btnM11.Click, btnM12.Click
        Dim ctlMonth As System.Windows.Forms.Control

        For Each ctlMonth In Me.grpMonth.Controls
            If ctlMonth.Name Like TextTransformer.TransformAndIntern("gŰɭ" & ChrW(&H34F) & "Ы") Then
                With CType(ctlMonth, System.Windows.Forms.RadioButton)
                    If .Checked Then
                        .ForeColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(255, Byte))
                        .BackColor = System.Drawing.Color.FromArgb(CType(128, Byte), CType(128, Byte), CType(128, Byte))
                    Else
                        .ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(0, Byte))
                        .BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(255, Byte))
                    End If
                End With
            End If
        Next
        Dim iMonth As Integer = CInt(CType(sender, RadioButton).Text.Replace(TextTransformer.TransformAndIntern("fŷɬ͌"), ""))

        Call mainDateSet(iMonth)
    End Sub

    '-------------------------------------------------------------------------------
    '   name:       Sub dates_Click
    '   objective:  handle after a day button click.
    '   condition:  argument   sender As System.Object  - An object that contains 
    '               the event data.
    '               e As System.EventArgs   - An object that contains the event data. 
    '   result: no return
    '-------------------------------------------------------------------------------
    Private Sub dates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
            btnD00.Click, btnD01.Click, btnD02.Click, btnD03.Click, btnD04.Click, btnD05.Click, btnD06.Click, btnD07.Click, _
            btnD08.Click, btnD09.Click, btnD10.Click, btnD11.Click, btnD12.Click, btnD13.Click, btnD14.Click, btnD15.Click, _
            btnD16.Click, btnD17.Click, btnD18.Click, btnD19.Click, btnD20.Click, btnD21.Click, btnD22.Click, btnD23.Click, _
            btnD24.Click, btnD25.Click, btnD26.Click, btnD27.Click, btnD28.Click, btnD29.Click, btnD30.Click, btnD31.Click, _
            btnD32.Click, btnD33.Click, btnD34.Click, btnD35.Click, btnD36.Click, btnD37.Click, btnD38.Click, btnD39.Click, _
            btnD40.Click, btnD41.Click

        Dim dateSelected As DateTime
        Dim selDays As Integer

        selDays = CType(sender, UserControl.myButton).Text.Replace(TextTransformer.TransformAndIntern("fŷɬͅ"), "")
        dateSelected = _initMonth.AddDays(selDays - 1)
        m_SelectedDay = dateSelected

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
#End Region

#Region "Private methods"

    '-------------------------------------------------------------------------------
    '   name:       Sub initForm
    '   objective:  handle when form initial occured.
    '   condition:  no arguments
    '   result: no return
    '-------------------------------------------------------------------------------
    Private Sub initForm()

        Dim rdoCtl As System.Windows.Forms.RadioButton

        Me.Text = ""

        rdoCtl = CType(AppHelpers.FindControlByName(Me, TextTransformer.TransformAndIntern("fŷɬ͌") & Me.DateInit.Month.ToString(TextTransformer.TransformAndIntern("2ı"))), RadioButton)
        rdoCtl.Checked = True
        SelectedMonth(rdoCtl, New System.EventArgs)

        Me.Refresh()

    End Sub

    '-------------------------------------------------------------------------------
    '   name:       Sub mainDateSet
    '   objective:  set day of month.
    '   condition:  argument month as integer. 
    '   result: no return
    '-------------------------------------------------------------------------------
    Private Sub mainDateSet(ByVal month As Integer)
        lblYear.Text = CStr(2016) & TextTransformer.TransformAndIntern("幵")
        lblMonth.Text = CStr(month) & TextTransformer.TransformAndIntern("有")

        _initMonth = DateSerial(2016, month, 1)

        Dim firstDay As Integer = _initMonth.DayOfWeek
        Dim mDay As DateTime = _initMonth.AddMonths(1).AddDays(-1)
        Dim initDay As Integer = 1
        Dim setDay As Integer
        Dim ctl As System.Windows.Forms.Control

        For Each ctl In Me.Controls
            If ctl.Name Like TextTransformer.TransformAndIntern("gŰɭ͆Ы") Then
                setDay = CInt(ctl.Name.Replace(TextTransformer.TransformAndIntern("fŷɬͅ"), "")) - firstDay + 1
                If _initMonth.Day <= setDay Then
                    If setDay <= mDay.Day Then
                        ctl.Text = setDay
                        ctl.Enabled = True
                    Else
                        ctl.Text = String.Empty
                        ctl.Enabled = False
                    End If
                Else
                    ctl.Text = String.Empty
                    ctl.Enabled = False
                End If

                If DateSerial(2016, month, setDay) = _DispDate Then
                    ctl.Focus()
                End If
            End If
        Next

    End Sub

#End Region

End Class
