''' <summary>
''' A notice form that fills in its title, captions and link text when it loads and closes on its
''' cancel button or F12. The load handler picks the link text by whether
''' ReportHelpers.IsRegistered(2016) returns true, then substitutes this-year and next-year text
''' into the captions and the link.
''' </summary>
Public Class NoticeForm

    Private Const sBasYear As String = ""

    Public Sub New()
        InitializeComponent()
        ' Scaling runs after InitializeComponent so the controls it adjusts already exist.
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

    Private Sub cn_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        p_Disp()
    End Sub
    Private Sub cn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                btnCancel.ClickMe()
        End Select
    End Sub

    Private Sub lblLink1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLink1.LinkClicked
        ' Process.Start opens the link label's text, so the label must hold a launchable target.
        Me.Cursor = Cursors.WaitCursor
        Process.Start(lblLink1.Text)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub p_Disp()

        Me.Text = StringDecoder.Decode("jģəͭѳԪ埳喓托觻ਥ㭯㱧㵆㹧")
        ' Setting CancelButton lets Escape close the form as well.
        Me.CancelButton = btnCancel

        Dim IsSen14 As Boolean = ReportHelpers.IsRegistered(2016)

        If IsSen14 = False Then
            lblLink1.Text = AppSettings.MANUAL_OFFLINE1
        Else
            lblLink1.Text = AppSettings.MANUAL_OFFLINE4
        End If

        Dim strTHisYear As String
        Dim strNextYear As String
        strTHisYear = (2016).ToString
        strNextYear = CStr(2017) & StringDecoder.Decode("幷ĳ攉")


        ' These replacements run after the link is chosen so the chosen link also gets this year's
        ' text; caption two gets 2017 plus a decoded suffix.
        lblCaption1.Text = Replace(lblCaption1.Text, sBasYear, strTHisYear)
        lblCaption2.Text = Replace(lblCaption2.Text, sBasYear, strNextYear)
        lblLink1.Text = Replace(lblLink1.Text, sBasYear, strTHisYear)

    End Sub

End Class
