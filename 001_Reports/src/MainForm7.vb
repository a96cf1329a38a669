''' <summary>
''' Sets up a menu form whose buttons, after a yes/no confirmation, launch external targets: an
''' update page, a support portal page or a manual PDF. The update and manual buttons pick their
''' target by ReportHelpers.IsRegistered(2016), using the test URL or tablet PDF when it returns
''' True. When a browser launch throws, the user is offered a plain IExplore.exe start instead.
''' Another button shows AboutForm modally, and on load the caption is set to the current time and
''' Escape is wired to btnCancel, which F12 also triggers.
''' </summary>
Public Class MainForm7

    Private Sub MainForm7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Besides the caption, this assigns CancelButton, so Escape only closes the form once load
        ' has run.
        Call mUpdateFormCaption()

    End Sub

    Private Sub MainForm7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Windows.Forms.Keys.F12
                ' F12 reuses the cancel button's click, so it takes the same Me.Close path as
                ' Escape and the button.
                Me.btnCancel.ClickMe()
        End Select
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim ret As DialogResult = AppHelpers.ShowYesNoMessage("アップデート情報を閲覧しますか？", MessageBoxIcon.Question)
        ' Only an explicit No exits; any other result goes on to the launch.
        If ret = Windows.Forms.DialogResult.No Then Exit Sub

        Dim WhatsNewURL As String
        ' A registered result selects the test URL instead of the normal one.
        If ReportHelpers.IsRegistered(2016) Then
            WhatsNewURL = AppSettings.WhatsNewURL4TEST
        Else
            WhatsNewURL = AppSettings.WhatsNewURL
        End If

        Try
            ' The start string joins the install folder, "]" and the URL; any exception from
            ' Process.Start leads to the fallback below.
            Diagnostics.Process.Start(AppHelpers.GetOfficeInstallFolder(2016) & "]" & WhatsNewURL)
        Catch ex As Exception
            'Error時
            AppHelpers.ShowMessage("ブラウザが起動しませんでした。", MessageBoxIcon.Warning)
            ret = AppHelpers.ShowYesNoMessage("再度、起動しますか？", MessageBoxIcon.Question)
            If ret = Windows.Forms.DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                ' The fallback opens the browser with no address, so the user must navigate there
                ' themselves.
                System.Diagnostics.Process.Start("IExplore.exe")
                Me.Cursor = Cursors.Default
            End If
        End Try
    End Sub

    ''' <summary>サポート情報アイコン押下時の処理</summary>
    Private Sub btnSupportInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSupportInfo.Click
        Dim ret As DialogResult = AppHelpers.ShowYesNoMessage("弊社ポータルページへ移動しますか？", MessageBoxIcon.Question)
        If ret = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            Diagnostics.Process.Start(AppHelpers.GetOfficeInstallFolder(2016) & "]" & AppSettings.SupportInfoURL)
        Catch ex As Exception
            'Error時
            AppHelpers.ShowMessage("ブラウザが起動しませんでした。", MessageBoxIcon.Warning)
            ret = AppHelpers.ShowYesNoMessage("再度、起動しますか？", MessageBoxIcon.Question)
            If ret = Windows.Forms.DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                System.Diagnostics.Process.Start("IExplore.exe")
                Me.Cursor = Cursors.Default
            End If
        End Try
    End Sub

    ''' <summary>科目摘要アイコン押下時の処理</summary>
    Private Sub btnKamokuTekiyo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKamokuTekiyo.Click
        'AboutForm表示中にメニューバーボタンを連打すると、クラッシュするため、対処
        Dim fm As New AboutForm
        ' ShowDialog with this form as owner blocks clicks here until AboutForm closes, and a form
        ' shown modally is not disposed on close, hence the explicit Dispose.
        fm.ShowDialog(Me)
        fm.Dispose()
    End Sub

    ''' <summary>マニュアルアイコン押下時の処理</summary>
    Private Sub btnManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManual.Click
        Dim ret As DialogResult = AppHelpers.ShowYesNoMessage("操作マニュアルを開始しますか？", MessageBoxIcon.Question)
        If ret = Windows.Forms.DialogResult.No Then Exit Sub

        Dim pdfPATH As String
        If ReportHelpers.IsRegistered(2016) Then
            pdfPATH = AppSettings.TabletPDF_Path
        Else
            pdfPATH = AppSettings.PDF_Path
        End If
        Me.Cursor = Cursors.WaitCursor
        System.Diagnostics.Process.Start(pdfPATH)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub mUpdateFormCaption()
        Me.Text = ""

        Dim showTime As Integer = 1
        If showTime <> 0 Then
            ' The quoted colon is a literal, so at 14:05 the caption is "14:05" whatever the
            ' culture's time separator is.
            Me.Text &= "" & Now.ToString("HH':'mm")
        End If

        ' Pressing Escape now clicks btnCancel, which closes the form.
        Me.CancelButton = Me.btnCancel

    End Sub

End Class
