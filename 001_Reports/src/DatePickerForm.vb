Public Class DatePickerForm

    Private _DispDate As DateTime
    Private _initMonth As DateTime
    Private m_SelectedDay As DateTime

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
    Private Sub SelectedMonth(ByVal sender As System.Object, ByVal e As System.EventArgs)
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
    Private Sub dates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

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
