' Runs the main menu form, where each menu entry is a picture-box button paired with a label that
' share a two-digit number, such as picBtn05 and lblBtn05. The mouse handlers forward events
' between each pair by rebuilding the partner's name from those digits, so pressing, hovering and
' releasing either one drives the same picture's border and the same label's colour. A click
' counts on a picture only after MouseDown has set its border to Fixed3D; the click then opens a
' modal form chosen by the control name and afterwards refreshes the labels or reruns startup.
' Label texts come from database rows whose codes are the same KamokuCD values passed to
' LedgerForm. At load, the labels are read, a stored flag is checked, and a registration dialog
' can close the menu before it is used.
Imports System.Data.OleDb

Partial Public Class MainForm5

    ''' <summary>
    ''' The designer-generated controls exist only after InitializeComponent, so every handler below
    ''' depends on this constructor having run.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    'PictureBox クリックイベント
    Private Sub picBtn01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Although named like a click handler, this runs on the form's Load event; it passes True
		' so the title image starts in its non-clickable state before startup sets it again with
		' False.
		Call 窓音(True)
		Call 選択背景色解除()
		Call 初期処理()
    End Sub

    'PictureBox クリックイベント
    'サイトへジャンプする
    Private Sub picTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTitle.Click
        ' The title acts as a link only while the activation check fails; once activated, a click
        ' does nothing, matching the default cursor that 窓音 sets in that case.
        Dim mUrl As String
        If ActivationChecker.IsActivated(ActivationChecker.GetActivationKey()) = True Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        mUrl = ""
        Process.Start(mUrl)

        Cursor = Cursors.Default
    End Sub

    'ボタンイベント
    Private Sub picBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            picBtn01.Click, picBtn02.Click, picBtn03.Click, picBtn04.Click, picBtn05.Click, picBtn06.Click, picBtn07.Click, _
            picBtn08.Click, picBtn09.Click, picBtn11.Click, picBtn12.Click, picBtn13.Click, picBtn21.Click, picBtn22.Click, _
            picBtn31.Click, picBtn32.Click, picBtn41.Click, picBtn42.Click, picBtn43.Click, picBtn51.Click, _
            lblBtn01.Click, lblBtn02.Click, lblBtn03.Click, lblBtn04.Click, lblBtn05.Click, lblBtn06.Click, lblBtn07.Click, _
            lblBtn08.Click, lblBtn09.Click, lblBtn11.Click, lblBtn12.Click, lblBtn13.Click, lblBtn21.Click, lblBtn22.Click, _
            lblBtn31.Click, lblBtn32.Click, lblBtn41.Click, lblBtn42.Click, lblBtn43.Click
        ' Labels skip the border test below, so a label click always runs its action, while a
        ' picture click needs a prior pressed state.
        Dim de As Object = sender
        ' A picture whose border is still None was not pressed inside its inner area, because
        ' MouseDown sets Fixed3D only there and MouseLeave or MouseUp reset it, so the click is
        ' ignored.
        If TypeOf de Is PictureBox AndAlso CType(de, PictureBox).BorderStyle = BorderStyle.None Then
            Exit Sub
        End If
        ' Both prefixes, "pic" and "lbl", are three characters long, so picBtn05 and lblBtn05 both
        ' reduce to "Btn05" and reach the same case.
        Select Case CType(de, Control).Name.Substring(3)
            ' Each ledger case passes one of the codes that LoadMenuLabels maps to a label, for
            ' example 10100 for lblBtn01, and reloads the labels after the dialog closes so
            ' renamed entries show at once.
            Case "GŰɭ̲а"
                With New LedgerForm : .KamokuCD = 10100 : .ShowDialog(Me) : .Dispose() : Call LoadMenuLabels()
                End With
            Case "GŰɭ̲г"
                With New LedgerForm : .KamokuCD = 10201 : .ShowDialog(Me) : .Dispose() : Call LoadMenuLabels()
                End With
            Case "GŰɭ̲в"
                With New LedgerForm : .KamokuCD = 10202 : .ShowDialog(Me) : .Dispose() : Call LoadMenuLabels()
                End With
            Case "GŰɭ̲е"
                With New LedgerForm : .KamokuCD = 10203 : .ShowDialog(Me) : .Dispose() : Call LoadMenuLabels()
                End With
            Case "GŰɭ̲д"
                With New LedgerForm : .KamokuCD = 10204 : .ShowDialog(Me) : .Dispose() : Call LoadMenuLabels()
                End With
            Case "GŰɭ̲з"
                With New LedgerForm : .KamokuCD = 10205 : .ShowDialog(Me) : .Dispose() : Call LoadMenuLabels()
                End With
            Case "GŰɭ̲ж"
                With New LedgerForm : .KamokuCD = 10500 : .ShowDialog(Me) : .Dispose() : Call LoadMenuLabels()
                End With
            Case "GŰɭ̲й"
                With New LedgerForm : .KamokuCD = 20100 : .ShowDialog(Me) : .Dispose() : Call LoadMenuLabels()
                End With
            Case "GŰɭ̲и"
                ' The monthly ledger has no code, which matches lblBtn09 getting fixed text in
                ' LoadMenuLabels instead of a name from the database.
                With New MonthlyLedgerForm : .ShowDialog(Me) : .Dispose() : Call LoadMenuLabels()
                End With
            Case "GŰɭ̳а"
                With New AccountReportForm : Select Case .ShowDialog(Me) : End Select : .Dispose()
                End With
            Case "GŰɭ̳г"
                With New MonthlyReportForm : .ShowDialog(Me) : .Dispose()
                End With
            Case "GŰɭ̳в"
                With New ReportSelectionForm : .ShowDialog(Me) : .Dispose()
                End With
            Case "GŰɭ̰а"
                With New MainForm4 : .ShowDialog(Me) : .Dispose() : Call LoadMenuLabels()
                End With
            Case "GŰɭ̰г"
                With New DataEntryForm : Select Case .ShowDialog(Me) : End Select : .Dispose()
                End With
            Case "GŰɭ̱а"
                ' After this dialog closes, the title image and cursor are recomputed, so a change
                ' in activation state made inside it shows at once.
                With New MainForm3 : Select Case .ShowDialog(Me) : End Select : .Dispose() : Call 窓音(False)
                End With
            Case "GŰɭ̱г"
                ' Unlicensed users get the notice form instead, and the handler returns without
                ' opening the selection screen.
                If ActivationChecker.IsLicensed(ActivationChecker.GetLicenseInfo()) Then
                    '登録画面
                    With New SelectionDialog : .ShowDialog(Me)
                        ' The form held in SelectForm is shown and disposed only when the dialog
                        ' ends with OK; on any other result only the dialog itself is disposed.
                        Select Case .DialogResult
                            Case DialogResult.OK
                                '選択画面表示
                                .SelectForm.ShowDialog(Me) : .SelectForm.Dispose()
                        End Select : .Dispose()
                    End With
                Else
                    With New NoticeForm : .ShowDialog(Me) : .Dispose()
                    End With
                    Exit Sub
                End If
            Case "GŰɭ̶а"
                ' These two cases rerun the whole startup sequence rather than only reloading
                ' labels, so the icon, labels, stored-flag check and title are all refreshed.
                With New RegistrationForm2 : .ShowDialog(Me) : .Dispose() : Call 初期処理()
                End With
            Case "GŰɭ̶г"
                With New MaintenanceForm : .ShowDialog(Me) : .Dispose() : Call 初期処理()
                End With
            Case "GŰɭ̶в"
                With New MainForm7 : .ShowDialog(Me) : .Dispose()
                End With
            Case "GŰɭ̷а"
                Me.Close()
        End Select
    End Sub

    'MouseDown イベント
    Private Sub picBtn_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
            picBtn01.MouseDown, picBtn02.MouseDown, picBtn03.MouseDown, picBtn04.MouseDown, picBtn05.MouseDown, picBtn06.MouseDown, picBtn07.MouseDown, _
            picBtn08.MouseDown, picBtn09.MouseDown, picBtn11.MouseDown, picBtn12.MouseDown, picBtn13.MouseDown, picBtn21.MouseDown, picBtn22.MouseDown, _
            picBtn31.MouseDown, picBtn32.MouseDown, picBtn41.MouseDown, picBtn42.MouseDown, picBtn43.MouseDown, picBtn51.MouseDown
        ' Only the left button changes the button's look; other buttons leave the border as it
        ' was.
        Select Case e.Button
            Case MouseButtons.Left
                ' The sender is cast to PictureBox directly, so this handler must only receive
                ' picture boxes, which the label forwarding below guarantees by looking up the
                ' matching picBtn.
                Dim picBtn As PictureBox = CType(sender, PictureBox)
                'ボタン外クリック判定
                If 2 > e.X Then
                    Exit Sub
                End If
                If e.X >= picBtn.Width - 2 Then
                    Exit Sub
                End If
                If 2 > e.Y Then
                    Exit Sub
                End If
                If e.Y >= picBtn.Height - 2 Then
                    Exit Sub
                End If
                'ボタンイメージに変更
                picBtn.BorderStyle = BorderStyle.Fixed3D
        End Select
    End Sub

    'Btnのイベントを呼び出し
    Private Sub picBtn_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
            lblBtn01.MouseMove, lblBtn02.MouseMove, lblBtn03.MouseMove, lblBtn04.MouseMove, lblBtn05.MouseMove, lblBtn06.MouseMove, lblBtn07.MouseMove, _
            lblBtn08.MouseMove, lblBtn09.MouseMove, lblBtn11.MouseMove, lblBtn12.MouseMove, lblBtn13.MouseMove, lblBtn21.MouseMove, lblBtn22.MouseMove, _
            lblBtn31.MouseMove, lblBtn32.MouseMove, lblBtn41.MouseMove, lblBtn42.MouseMove, lblBtn43.MouseMove
        ' This and lblBtn_MouseMove both handle label MouseMove, so moving over a label both
        ' forwards a press to its picture and recolours the label.
        Dim oLabel As UserControl.myLabel = CType(sender, UserControl.myLabel)
        Dim sVal As String = oLabel.Name
        ' Characters 7 and 8 of "lblBtn05" are "05", which becomes 5 and is formatted back to
        ' "Btn05"; names must keep this exact layout or the integer conversion fails.
        Dim sVal1 As String = String.Format("Btn{0:00}", CType(sVal.Substring(6, 2), Integer))
        Dim oCtrl As Control = AppHelpers.FindControlByName(Me, "picBtn" & sVal1)
        ' The forwarded event is placed at the picture's centre so it always passes the 2-pixel
        ' edge test; with the left button held, moving over a label therefore presses its picture.
        Dim e1 As New System.Windows.Forms.MouseEventArgs(e.Button, e.Clicks, oCtrl.Width \ 2, oCtrl.Height \ 2, e.Delta)
        picBtn_MouseDown(oCtrl, e1)
    End Sub

    ''' <summary>
    ''' Leaving a picture clears its pressed border, so a later click on it is ignored by
    ''' picBtn_Click until it is pressed again.
    ''' </summary>
    Private Sub picBtn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            picBtn01.MouseLeave, picBtn02.MouseLeave, picBtn03.MouseLeave, picBtn04.MouseLeave, picBtn05.MouseLeave, picBtn06.MouseLeave, picBtn07.MouseLeave, _
            picBtn08.MouseLeave, picBtn09.MouseLeave, picBtn11.MouseLeave, picBtn12.MouseLeave, picBtn13.MouseLeave, picBtn21.MouseLeave, picBtn22.MouseLeave, _
            picBtn31.MouseLeave, picBtn32.MouseLeave, picBtn41.MouseLeave, picBtn42.MouseLeave, picBtn43.MouseLeave, picBtn51.MouseLeave
        Dim pic As PictureBox = CType(sender, PictureBox)
        pic.BorderStyle = BorderStyle.None
    End Sub

    ''' <summary>
    ''' Leaving a label also releases its picture, keeping the pair in the same state.
    ''' </summary>
    Private Sub lblBtn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            lblBtn01.MouseLeave, lblBtn02.MouseLeave, lblBtn03.MouseLeave, lblBtn04.MouseLeave, lblBtn05.MouseLeave, lblBtn06.MouseLeave, lblBtn07.MouseLeave, _
            lblBtn08.MouseLeave, lblBtn09.MouseLeave, lblBtn11.MouseLeave, lblBtn12.MouseLeave, lblBtn13.MouseLeave, lblBtn21.MouseLeave, lblBtn22.MouseLeave, _
            lblBtn31.MouseLeave, lblBtn32.MouseLeave, lblBtn41.MouseLeave, lblBtn42.MouseLeave, lblBtn43.MouseLeave
        Dim oLabel As UserControl.myLabel = CType(sender, UserControl.myLabel)
        Dim sVal As String = oLabel.Name
        Dim sVal1 As String = String.Format("Btn{0:00}", CType(sVal.Substring(6, 2), Integer))
        Dim oCtrl As Control = AppHelpers.FindControlByName(Me, "picBtn" & sVal1)
        picBtn_MouseLeave(oCtrl, e)
    End Sub

    ''' <summary>
    ''' Despite its name, this handles picture MouseMove and passes the event to the matching label
    ''' so the label is recoloured while the pointer is over either control.
    ''' </summary>
    Private Sub picBtn_MouseHover(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
            picBtn01.MouseMove, picBtn02.MouseMove, picBtn03.MouseMove, picBtn04.MouseMove, picBtn05.MouseMove, picBtn06.MouseMove, picBtn07.MouseMove, _
            picBtn08.MouseMove, picBtn09.MouseMove, picBtn11.MouseMove, picBtn12.MouseMove, picBtn13.MouseMove, picBtn21.MouseMove, picBtn22.MouseMove, _
            picBtn31.MouseMove, picBtn32.MouseMove, picBtn41.MouseMove, picBtn42.MouseMove, picBtn43.MouseMove, picBtn51.MouseMove
        Dim pic As PictureBox = CType(sender, PictureBox)
        Dim sVal As String = pic.Name
        Dim sVal1 As String = String.Format("Btn{0:00}", CType(sVal.Substring(6, 2), Integer))
        Dim oCtrl As Control = AppHelpers.FindControlByName(Me, "lblBtn" & sVal1)
        ' A picture with no matching label on the form is skipped here instead of passing Nothing
        ' to lblBtn_MouseMove.
        If IsNothing(oCtrl) Then Exit Sub
        lblBtn_MouseMove(oCtrl, e)
    End Sub

    'ラベルの文字色をグループごとに変更
    Private Sub lblBtn_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
            lblBtn01.MouseMove, lblBtn02.MouseMove, lblBtn03.MouseMove, lblBtn04.MouseMove, lblBtn05.MouseMove, lblBtn06.MouseMove, lblBtn07.MouseMove, _
            lblBtn08.MouseMove, lblBtn09.MouseMove, lblBtn11.MouseMove, lblBtn12.MouseMove, lblBtn13.MouseMove, lblBtn21.MouseMove, lblBtn22.MouseMove, _
            lblBtn31.MouseMove, lblBtn32.MouseMove, lblBtn41.MouseMove, lblBtn42.MouseMove, lblBtn43.MouseMove
        Dim oLabel As UserControl.myLabel = CType(sender, UserControl.myLabel)
        ' Group colours apply only when registered; otherwise every label gets ActiveCaption.
        If ReportHelpers.IsRegistered(2016) Then
            ' The seventh character is the tens digit of the number, which picks the group:
            ' lblBtn05 yields "0" and gets (62, 179, 112), lblBtn22 yields "2" and gets (236, 104,
            ' 0), and the 4x labels fall through to ActiveCaption.
            Dim sVal As String = oLabel.Name.Substring(6, 1)
            Select Case sVal
                Case "1"
                    oLabel.ForeColor = Color.FromArgb(56, 161, 219)
                Case "0"
                    oLabel.ForeColor = Color.FromArgb(62, 179, 112)
                Case "3"
                    oLabel.ForeColor = Color.FromArgb(101, 49, 142)
                Case "2"
                    oLabel.ForeColor = Color.FromArgb(236, 104, 0)
                Case Else
                    oLabel.ForeColor = SystemColors.ActiveCaption
            End Select
        Else
            Dim sVal1 As String = oLabel.Name.Substring(6, 1)
            oLabel.ForeColor = SystemColors.ActiveCaption
        End If
    End Sub

    ''' <summary>
    ''' Releasing a picture ends its pressed state; the Click event that follows still sees the
    ''' Fixed3D border because MouseUp's reset here comes after the press was registered by
    ''' picBtn_Click's test order.
    ''' </summary>
    Private Sub picBtn_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            picBtn01.MouseUp, picBtn02.MouseUp, picBtn03.MouseUp, picBtn04.MouseUp, picBtn05.MouseUp, picBtn06.MouseUp, picBtn07.MouseUp, _
            picBtn08.MouseUp, picBtn09.MouseUp, picBtn11.MouseUp, picBtn12.MouseUp, picBtn13.MouseUp, picBtn21.MouseUp, picBtn22.MouseUp, _
            picBtn31.MouseUp, picBtn32.MouseUp, picBtn41.MouseUp, picBtn42.MouseUp, picBtn43.MouseUp, picBtn51.MouseUp
        ' The lookup rebuilds the sender's own name, so the control whose ForeColor is reset is
        ' the picture itself, not its label.
        Dim pic As PictureBox = CType(sender, PictureBox)
        Dim sVal As String = pic.Name
        Dim sVal1 As String = String.Format("Btn{0:00}", CType(sVal.Substring(6, 2), Integer))
        Dim oCtrl As Control = AppHelpers.FindControlByName(Me, "picBtn" & sVal1)

        pic.BorderStyle = BorderStyle.None
        If IsNothing(oCtrl) Then Exit Sub
        '色をデフォルト色（黒）に変更
        oCtrl.ForeColor = SystemColors.ControlText
    End Sub

    Private Sub lblBtn_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            lblBtn01.MouseUp, lblBtn02.MouseUp, lblBtn03.MouseUp, lblBtn04.MouseUp, lblBtn05.MouseUp, lblBtn06.MouseUp, lblBtn07.MouseUp, _
            lblBtn08.MouseUp, lblBtn09.MouseUp, lblBtn11.MouseUp, lblBtn12.MouseUp, lblBtn13.MouseUp, lblBtn21.MouseUp, lblBtn22.MouseUp, _
            lblBtn31.MouseUp, lblBtn32.MouseUp, lblBtn41.MouseUp, lblBtn42.MouseUp, lblBtn43.MouseUp
        ' A release on a label is passed to its picture so the pair's border and colour reset
        ' together.
        Dim oLabel As UserControl.myLabel = CType(sender, UserControl.myLabel)
        Dim sVal As String = oLabel.Name
        Dim sVal1 As String = String.Format("Btn{0:00}", CType(sVal.Substring(6, 2), Integer))
        Dim oCtrl As Control = AppHelpers.FindControlByName(Me, "picBtn" & sVal1)
        picBtn_MouseUp(oCtrl, e)
    End Sub

    ''' <summary>
    ''' Startup sequence, also rerun after the registration and maintenance forms close.
    ''' </summary>
    Private Sub 初期処理()
        'iconをセットする
        Me.Icon = ReportHelpers.GetAppIcon(False)
        Call LoadMenuLabels()
        ' The form is made visible before any dialog, so it is already on screen as the owner when
        ' MainForm6 opens over it.
        Me.Visible = True
        ' A stored value that is missing or not convertible is treated as False, which sends the
        ' user through the registration dialog.
        If AppHelpers.ToBooleanOrDefault(Database2.ExecuteScalar("尋偡㋖㏫㒱", "", ""), False) = False Then
            ' In this single-line If, both Close and Exit Sub run only when the dialog reports it
            ' did not register, so the menu closes and the rest of startup is skipped.
            With New MainForm6 : .ShowDialog(Me) : Dim f As Boolean = .Registed : .Dispose() : If f = False Then Me.Close() : Exit Sub
            End With
            ' The stored flag is written in its own transaction and the labels are read again
            ' before the title is set.
            Call SaveRegistration()
            Call LoadMenuLabels()
        End If
        ' The wait cursor covers the title update and is restored straight after it.
        Me.Cursor = Cursors.WaitCursor
        Call 窓音(False)
        Me.Cursor = Cursors.Default
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Rebuilds the window caption and title image; the optional flag forces the non-clickable
    ''' appearance regardless of activation.
    ''' </summary>
    Private Sub 窓音(Optional ByVal isClick As Boolean = False)
        Me.Text = ReportHelpers.GetVersionLabel(2016, False)

        ' The title is clickable, with a hand cursor, only when isClick is False and the
        ' activation check fails, which is the case where picTitle_Click opens its link.
        If isClick = True _
        OrElse ActivationChecker.IsActivated(ActivationChecker.GetActivationKey()) = True Then
            If ReportHelpers.IsRegistered(2016) Then
                picTitle.Image = ReportHelpers.LoadImageResource("")
            Else
                picTitle.Image = ReportHelpers.LoadImageResource("")
            End If
            picTitle.Cursor = Cursors.Default
        Else
            picTitle.Image = ReportHelpers.LoadImageResource("")
            picTitle.Cursor = Cursors.Hand
        End If
        ' The title border is always reset, so no pressed look remains on the title after this
        ' runs.
        picTitle.BorderStyle = BorderStyle.None
    End Sub

    Private Sub 選択背景色解除()
        ' Backgrounds and images change only when registered; otherwise the designer's colours and
        ' images stay.
        If ReportHelpers.IsRegistered(2016) Then
            Dim oBacColor As Color

            ' The footer copies the form background so it blends in with the form.
            oBacColor = Color.FromArgb(232, 236, 239)
            BackColor = oBacColor
            lblFooter.BackColor = BackColor

            ' Every numbered picture button gets an image, including picBtn51, which has no label
            ' in the handler lists.
            picBtn01.Image = ReportHelpers.LoadImageResource("")
            picBtn02.Image = ReportHelpers.LoadImageResource("")
            picBtn03.Image = ReportHelpers.LoadImageResource("")
            picBtn04.Image = ReportHelpers.LoadImageResource("")
            picBtn05.Image = ReportHelpers.LoadImageResource("")
            picBtn06.Image = ReportHelpers.LoadImageResource("")
            picBtn07.Image = ReportHelpers.LoadImageResource("")
            picBtn08.Image = ReportHelpers.LoadImageResource("")
            picBtn09.Image = ReportHelpers.LoadImageResource("")
            picBtn11.Image = ReportHelpers.LoadImageResource("")
            picBtn12.Image = ReportHelpers.LoadImageResource("")
            picBtn13.Image = ReportHelpers.LoadImageResource("")
            picBtn21.Image = ReportHelpers.LoadImageResource("")
            picBtn22.Image = ReportHelpers.LoadImageResource("")
            picBtn31.Image = ReportHelpers.LoadImageResource("")
            picBtn32.Image = ReportHelpers.LoadImageResource("")
            picBtn41.Image = ReportHelpers.LoadImageResource("")
            picBtn42.Image = ReportHelpers.LoadImageResource("")
            picBtn43.Image = ReportHelpers.LoadImageResource("")
            picBtn51.Image = ReportHelpers.LoadImageResource("")

            picBox01.Image = ReportHelpers.LoadImageResource("")
            picBox02.Image = ReportHelpers.LoadImageResource("")
            picBox03.Image = ReportHelpers.LoadImageResource("")
            picBox04.Image = ReportHelpers.LoadImageResource("")

            ' Each group's first label is set to white and the rest copy it, so one line per group
            ' sets that group's colour.
            lblBtn01.BackColor = Color.FromArgb(255, 255, 255)
            lblBtn02.BackColor = lblBtn01.BackColor
            lblBtn03.BackColor = lblBtn01.BackColor
            lblBtn04.BackColor = lblBtn01.BackColor
            lblBtn05.BackColor = lblBtn01.BackColor
            lblBtn06.BackColor = lblBtn01.BackColor
            lblBtn07.BackColor = lblBtn01.BackColor
            lblBtn08.BackColor = lblBtn01.BackColor
            lblBtn09.BackColor = lblBtn01.BackColor

            lblBtn11.BackColor = Color.FromArgb(255, 255, 255)
            lblBtn12.BackColor = lblBtn11.BackColor
            lblBtn13.BackColor = lblBtn11.BackColor

            lblBtn21.BackColor = Color.FromArgb(255, 255, 255)
            lblBtn22.BackColor = lblBtn21.BackColor

            lblBtn31.BackColor = Color.FromArgb(255, 255, 255)
            lblBtn32.BackColor = lblBtn31.BackColor

            ' The 4x labels take the form background instead of white.
            lblBtn41.BackColor = BackColor
            lblBtn42.BackColor = BackColor
            lblBtn43.BackColor = BackColor

        End If
    End Sub

    ''' <summary>
    ''' Public, so the opened forms can leave the labels refreshed; callers here run it after
    ''' dialogs that can rename entries.
    ''' </summary>
    Public Sub LoadMenuLabels()
        Dim iReader As OleDb.OleDbDataReader
        Dim oCmd As OleDb.OleDbCommand
        '接続オブジェクト生成
        Dim con As New OleDb.OleDbConnection(Database2.BuildConnectionString(2016, Nothing))
        oCmd = New OleDb.OleDbCommand

        ' The status text and red colour are shown and the form repainted before the query, so the
        ' message is visible while the read blocks.
        ReportHelpers.SetLabelStatus(lblFooter, "秙矩㉨覨许䬮㙥㝘", True)
        lblFooter.ForeColor = System.Drawing.Color.Red
        Me.Refresh()

        Try
            Dim sName As String
            Dim iVal As Integer

            ' If opening fails, iReader stays Nothing, which the Finally block checks before
            ' closing it.
            con.Open()

            oCmd.Connection = con
            oCmd.CommandText = ""
            ' The reader is only closed in Finally; the command and connection are disposed after
            ' it.
            iReader = oCmd.ExecuteReader()

            ' Each row maps a code to one label; codes not listed leave labels unchanged, a
            ' repeated code leaves the last row's name, and an empty result keeps the previous
            ' texts.
            Do While iReader.Read()
                ' Null or unconvertible values fall back to the given defaults, so a bad code
                ' becomes 0 and matches no label.
                sName = AppHelpers.ToStringOrDefault(iReader.Item("セㆧ㋊㏪"), "")
                iVal = AppHelpers.ToIntegerOrDefault(iReader.Item("秔矪㊰㏾㓈"), 0)

                Select Case iVal
                    Case 10100
                        lblBtn01.Text = sName
                    Case 10201
                        lblBtn02.Text = sName
                    Case 10202
                        lblBtn03.Text = sName
                    Case 10203
                        lblBtn04.Text = sName
                    Case 10204
                        lblBtn05.Text = sName
                    Case 10205
                        lblBtn06.Text = sName
                    Case 10500
                        lblBtn07.Text = sName
                    Case 20100
                        lblBtn08.Text = sName
                End Select
            Loop
            ' lblBtn09 always gets fixed text, even though no row sets it.
            lblBtn09.Text = "挫柼䴟穩"

        Catch ex As Exception
            ' Errors are logged and not rethrown, so the menu stays open with whatever labels were
            ' set before the failure.
            AppHelpers.LogException(ex)

        Finally
            If iReader IsNot Nothing Then iReader.Close()
            oCmd.Dispose()

            con.Close()
            con.Dispose()
            ReportHelpers.SetLabelStatus(lblFooter, "", False)
            lblFooter.ForeColor = System.Drawing.Color.Navy
            ' The footer is rebuilt even after an error; the numbers here give "App:
            ' Ver2016.2016.1     DB: Ver2017".
            lblFooter.Text = "App:  Ver" & 2016 & "." & 2016 & ".1" & "     DB: Ver" & 2017
        End Try
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Returns True only after the command has executed and the transaction has committed.
    ''' </summary>
    Private Function SaveRegistration() As Boolean
        Dim myTran As OleDb.OleDbTransaction
        ' The result starts as False, so any exception before commit leaves it False.
        SaveRegistration = False
        Try
            ' The shared connection must be opened before BeginTransaction, and the shared command
            ' must carry the transaction before it executes.
            Database2.OpenConnection()
            'トランザクション宣言
            myTran = Database2.SharedConnection.BeginTransaction()
            'Command.Transaction設定
            Database2.SharedCommand.Transaction = myTran
            Database2.SharedCommand.CommandText = ""
            Database2.SharedCommand.ExecuteNonQuery()
            '更新
            myTran.Commit()
            SaveRegistration = True

        Catch ex As Exception
            ' Rollback runs only if BeginTransaction got far enough to assign myTran.
            If IsNothing(myTran) = False Then myTran.Rollback()
            AppHelpers.LogException(ex)

        Finally
            ' The shared connection is closed on both success and failure.
            Database2.CloseConnection()
        End Try
    End Function

End Class
