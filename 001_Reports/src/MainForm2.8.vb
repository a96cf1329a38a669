' Runs a data-entry form for a report. On load it titles the form, hooks a validation handler onto
' the custom text boxes, builds arrow-key focus grids and number formats, then loads and
' recalculates the data. A shared _hasChanges flag ties the actions together: editing a field sets
' it, and only a successful SaveControlValues clears it. Before closing, exporting, previewing or
' printing, the code checks the flag, asks the user, validates and saves. Each long step shows a
' status text in HDR_MSG and clears it afterwards, and function keys F6 to F12 reach the same
' buttons as the mouse.
Imports System.ComponentModel
Imports System.Text.RegularExpressions

Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

    Private Sub HandleFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        InitializeForm()
    End Sub

    ''' <summary>
    ''' Each function key calls ClickMe on its toolbar button, so the keyboard runs exactly the same
    ''' handler as a mouse click; any other key is ignored here.
    ''' </summary>
    Private Sub HandleShortcutKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F6
                '出力
                Me.btnExport.ClickMe()
            Case Keys.F7
                'プレビュー
                Me.btnPreview.ClickMe()
            Case Keys.F8
                '印刷
                Me.btnPrint.ClickMe()
            Case Keys.F10
                '実行
                Me.btnOK.ClickMe()
            Case Keys.F12
                '閉じる
                Me.btnCancel.ClickMe()
        End Select
    End Sub

    ''' <summary>
    ''' With no pending changes the form closes without a prompt. No closes and drops the edits, and
    ''' Cancel keeps the form open. Any other answer validates and saves, and a failed validation or
    ''' save also cancels the close.
    ''' </summary>
    Private Sub ConfirmFormClosing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        If Me._hasChanges = True Then
            Dim answer As System.Windows.Forms.DialogResult = AppHelpers.ShowYesNoCancelMessage(TextTransformer.TransformAndIntern("全厗㉜㍕喌庱㚕煽鬷㥓㩽㭛㰃"), MessageBoxIcon.Question)
            Select Case answer
                Case System.Windows.Forms.DialogResult.No
                    Return
                Case System.Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                    Return
                Case Else
                    ' Case Else covers Yes; a failed validation keeps the form open so the user
                    ' can correct the entries before trying again.
                    If Not ValidateEntries() Then
                        e.Cancel = True
                        Return
                    End If
            End Select

            Dim isSaved As Boolean
            ' The status text stays visible only while SaveControlValues runs and is cleared
            ' whether the save succeeded or not.
            ReportHelpers.SetLabelStatus(Me.HDR_MSG, TextTransformer.TransformAndIntern("百鈶䰮㍥㑘"), True)
            isSaved = SaveControlValues()
            ReportHelpers.SetLabelStatus(Me.HDR_MSG, "", False)

            If isSaved Then
                ' The flag is cleared only on success, so a failed save leaves the edits marked
                ' and cancels the close.
                Me._hasChanges = False
            Else
                AppHelpers.ShowMessage(TextTransformer.TransformAndIntern("涛趩砟褘羘揶曈弽㡥罱餻㭣唶桑㹒㽺⁔⅝∃"), MessageBoxIcon.Error)
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Export stops with an information message when AppHelpers reports no Office installation.
    ''' Pending edits must be confirmed, validated and saved first. isValid starts True, so with
    ''' nothing pending the flow goes straight to choosing a file.
    ''' </summary>
    Private Sub HandleSaveClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnExport.Click
        If Not AppHelpers.IsOfficeInstalled() Then
            AppHelpers.ShowMessage("", MessageBoxIcon.Information)
            Return
        End If

        Dim isValid As Boolean = True

        If Me._hasChanges = True Then
            If AppHelpers.ShowYesNoMessage("", MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Return
            If Not ValidateEntries() Then Return

            ReportHelpers.SetLabelStatus(Me.HDR_MSG, TextTransformer.TransformAndIntern("百鈶䰮㍥㑘"), True)
            isValid = SaveControlValues()
            If isValid Then
                Me._hasChanges = False
            End If
            ReportHelpers.SetLabelStatus(Me.HDR_MSG, "", False)
        End If

        If isValid Then
            ' Validation runs again here, even when nothing was pending, so an export never starts
            ' from entries that ValidateEntries rejects.
            If Not ValidateEntries() Then Return

            Dim fileName As String = AppHelpers.ShowSaveFileDialog(TextTransformer.TransformAndIntern("涄趰砄褁羟揿ئܭ䘄謯缪ନ"), TextTransformer.TransformAndIntern("{Ůɲ"))
            ' An empty name from the save dialog means the user cancelled, and nothing is written.
            If fileName <> String.Empty Then
                ReportHelpers.SetLabelStatus(Me.HDR_MSG, TextTransformer.TransformAndIntern("凿原䰮㍥㑘"), True)
                Dim errorMessage As String = ExportWorkbook(fileName)
                ReportHelpers.SetLabelStatus(Me.HDR_MSG, "", False)

                ' ExportWorkbook reports three outcomes. Nothing shows no message, an empty string
                ' means success and shows the information message, and any other text is appended
                ' to the warning and shown.
                If Not IsNothing(errorMessage) Then
                    If errorMessage.Length = 0 Then
                        AppHelpers.ShowMessage(TextTransformer.TransformAndIntern("涆趶砂褃羝揱㚚国媝㥒㩺㭔㱝㴃"), MessageBoxIcon.Information)
                    Else
                        AppHelpers.ShowMessage("" & errorMessage, MessageBoxIcon.Exclamation)
                    End If
                End If
            End If
        Else
            ' This branch is reached only when pending edits were confirmed but SaveControlValues
            ' returned False.
            Dim failureMessage As String = TextTransformer.TransformAndIntern("涙趫码褆羚援㙥困媒㥣匶湑㱒㵺㹔㽝" & ChrW(&H2003))
            AppHelpers.ShowMessage(failureMessage, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Both this handler and the next one go through ShowReport. True makes it open a preview.
    ''' </summary>
    Private Sub HandleUnlockClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnPreview.Click
        ShowReport(True)
    End Sub
    ''' <summary>
    ''' False makes ShowReport print instead of previewing, after the same save-and-choose steps.
    ''' </summary>
    Private Sub HandleLockClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        ShowReport(False)
    End Sub

    ''' <summary>
    ''' Unlike the other actions, this one saves without checking _hasChanges or asking first. It
    ''' still validates first, then reports success or failure in a message box.
    ''' </summary>
    Private Sub HandleCheckClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        '更新確認
        If Not ValidateEntries() Then Return

        Dim isSaved As Boolean
        ReportHelpers.SetLabelStatus(Me.HDR_MSG, TextTransformer.TransformAndIntern("百鈶䰮㍥㑘"), True)
        isSaved = SaveControlValues()
        If isSaved Then
            Me._hasChanges = False
        End If
        ReportHelpers.SetLabelStatus(Me.HDR_MSG, "", False)

        If isSaved Then
            AppHelpers.ShowMessage(TextTransformer.TransformAndIntern("涘趴砀褅羛揳曏弸㢚罼餴㭒㱺㵔㹝㼃"), MessageBoxIcon.Information)
        Else
            AppHelpers.ShowMessage(TextTransformer.TransformAndIntern("涛趩砟褘羘揶曈弽㡥罱餻㭣唶桑㹒㽺⁔⅝∃"), MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub HandleExitClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The link text itself is passed to the shell, so the system's associated program opens it.
    ''' The wait cursor covers only the launch call.
    ''' </summary>
    Private Sub HandleLinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lblLink1.LinkClicked
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor  'マウスポインタをビジー状態にする
        System.Diagnostics.Process.Start(lblLink1.Text)  'システム関連付け（IEなど）またはアプリケーションを起動する
        Me.Cursor = System.Windows.Forms.Cursors.Default     'マウスポインタを元に戻す
    End Sub
    ''' <summary>
    ''' This handler is attached at run time by HookValidatedHandlers, not by a Handles clause. It
    ''' acts only when the box reports Modified, so leaving an unchanged field neither recalculates
    ''' nor marks the form dirty. The value is rounded first, so RecalculateValues works from the
    ''' rounded figure. Resetting Modified keeps the next validation of the same box from repeating
    ''' the work.
    ''' </summary>
    Private Sub HandleFieldValidated(ByVal sender As Object, ByVal e As EventArgs)
        Dim _txt As UserControl.myTextBox = DirectCast(sender, UserControl.myTextBox)
        Dim isModified As Boolean = _txt.Modified
        If isModified Then
            Dim currentValue As Object = _txt.Value
            _txt.Value = AppHelpers.RoundNumber(currentValue, 0, 1)
            Call RecalculateValues()
            Me._hasChanges = True
            _txt.Modified = False
        End If
    End Sub
    ''' <summary>
    ''' The paired label is found by adding a fixed suffix to the text box name. Entering the box
    ''' copies its current BackColor onto the label, so a box and its label must be named as a pair.
    ''' </summary>
    Private Sub HandleFieldEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Cell5_11C.Enter, Cell5_11B.Enter
        Dim relatedLabel As UserControl.myLabel
        Dim thisText As UserControl.myTextBox = DirectCast(sender, UserControl.myTextBox)
        relatedLabel = DirectCast(AppHelpers.FindControlByName(Me, thisText.Name & TextTransformer.TransformAndIntern("\ŀɆ")), UserControl.myLabel)
        relatedLabel.BackColor = thisText.BackColor
    End Sub
    ''' <summary>
    ''' The same copy runs on Leave, so the label follows the box's colour back when focus moves
    ''' away.
    ''' </summary>
    Private Sub HandleFieldLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Cell5_11C.Leave, Cell5_11B.Leave
        Dim relatedLabel As UserControl.myLabel
        Dim thisText As UserControl.myTextBox = DirectCast(sender, UserControl.myTextBox)
        relatedLabel = DirectCast(AppHelpers.FindControlByName(Me, thisText.Name & TextTransformer.TransformAndIntern("\ŀɆ")), UserControl.myLabel)
        relatedLabel.BackColor = thisText.BackColor
    End Sub
    ''' <summary>
    ''' This is the reverse of the pairing above. Removing the suffix from the label's name gives
    ''' the text box name, so clicking the label moves focus into its box.
    ''' </summary>
    Private Sub HandleLabelClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim _lbl As UserControl.myLabel = DirectCast(sender, UserControl.myLabel)
        Dim targetText As UserControl.myTextBox = DirectCast(AppHelpers.FindControlByName(Me, _lbl.Name.Replace(TextTransformer.TransformAndIntern("\ŀɆ"), "")), UserControl.myTextBox)
        targetText.Select()
    End Sub
    ''' <summary>
    ''' The key is compared using KeyData, which includes modifier keys. Only a plain Right arrow
    ''' jumps to ExtraTextBox, and Shift+Right does not.
    ''' </summary>
    Private Sub HandleRightArrowKey(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GroupSevenTextBoxTen.KeyDown
        Dim pressedKey As Keys = e.KeyData
        Select Case pressedKey
            Case Keys.Right
                Me.ExtraTextBox.Select()
        End Select
    End Sub
    ''' <summary>
    ''' A plain Left arrow in ExtraTextBox returns to GroupSevenTextBoxTen, mirroring the handler
    ''' above.
    ''' </summary>
    Private Sub HandleLeftArrowKey(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ExtraTextBox.KeyDown
        Dim pressedKey As Keys = e.KeyData
        Select Case pressedKey
            Case Keys.Left
                Me.GroupSevenTextBoxTen.Select()
        End Select
    End Sub
    ''' <summary>
    ''' The order matters here. The tab control is hidden until setup ends, and the dirty flag is
    ''' cleared before handlers are hooked and data is loaded. RecalculateValues runs after
    ''' RefreshReportData, so derived values reflect the loaded data before focus goes to the first
    ''' input.
    ''' </summary>
    Private Sub InitializeForm()
        Me.Text = TextTransformer.TransformAndIntern("涄趰砄褁羟揿ئܭ䘄謯缪ନ")
        Me.lblTitle.Text = TextTransformer.TransformAndIntern("涄趰砄褁羟揿ئܭ䘄謯缪ନ")

        '初期処理………
        Dim showStamp As Integer = 1
        If showStamp <> 0 Then
            ' showStamp is fixed at 1, so both suffixes are always appended to the window caption
            ' and the title label.
            Me.Text &= TextTransformer.TransformAndIntern("#įȡ") & Now.ToString("22222222")
            Me.lblTitle.Text &= TextTransformer.TransformAndIntern("""Ĭ") & CStr(2016) & TextTransformer.TransformAndIntern("幷匄Ȭ")
        End If

        Me.Icon = ReportHelpers.GetAppIcon(False)

        '非表示処理
        Me.tabTab1.Visible = False
        Me.Visible = True
        Me.Select()

        ReportHelpers.SetLabelStatus(Me.HDR_MSG, TextTransformer.TransformAndIntern("誨躸䰮㍥㑘"), True)

        Me._hasChanges = False

        ' The Validated hook must be in place before the user can type, or edits would never set
        ' _hasChanges or trigger a recalculation.
        HookValidatedHandlers(Me.Controls)
        ConfigureFocusMatrices()
        ConfigureFieldFormats(Me.Controls)
        RefreshReportData()
        RecalculateValues()
        InitializeTooltips()

        Me.Input01LA.Select()
        Me.Input01LA.SelectAll()

        Me.tabTab1.SelectedTab = Me.Section1Page

        Me.tabTab1.Visible = True
        ReportHelpers.SetLabelStatus(Me.HDR_MSG, "", False)
    End Sub

    ''' <summary>
    ''' The search goes down only into TabControl pages. Text boxes inside other containers are not
    ''' visited, and a TabControl itself is skipped after its pages are walked.
    ''' </summary>
    Private Sub HookValidatedHandlers(ByVal instance As Control.ControlCollection)
        For Each _ctl As Control In instance
            Dim tabControl As TabControl = TryCast(_ctl, TabControl)
            If Not tabControl Is Nothing Then
                For Each page As TabPage In DirectCast(_ctl, TabControl).TabPages
                    HookValidatedHandlers(page.Controls)
                Next
                Continue For
            End If
            Dim entry As UserControl.myTextBox = TryCast(_ctl, UserControl.myTextBox)
            If Not entry Is Nothing Then AddHandler _ctl.Validated, AddressOf HandleFieldValidated
        Next
    End Sub
    ''' <summary>
    ''' Each call passes a two-dimensional grid of controls, with rows down and columns across, plus
    ''' the first and last control of that group to the shared SetFocusMatrixes. A Nothing entry
    ''' leaves that cell of the grid empty.
    ''' </summary>
    Private Sub ConfigureFocusMatrices()
        Dim matrix As Control(,)
        Dim lastControl As Control
        Dim firstControl As Control = Me.Input01LA
        lastControl = Me.Input00LB
        ' The first group is five rows of two columns. Input01LA and Input00LB are the first and
        ' last cells.
        matrix = New Control(,) {{Me.Input01LA, Me.Input01LB}, {Me.Input021LA, Me.Input021LB}, {Me.Input022LA, Me.Input022LB}, {Me.Input03LA, Me.Input03LB}, {Me.Input00LA, Me.Input00LB}}
        UserControl.myTextBox.SetFocusMatrixes(matrix, firstControl, lastControl)

        firstControl = Me.Row08LowerTextBoxA
        lastControl = Me.Row17LowerBTextBox
        matrix = New Control(,) {{Me.Row08LowerTextBoxA, Me.F2TextBox08L}, {Me.Row09LowerATextBox, Me.Row09LowerBTextBox}, {Me.Row10LowerTextBoxA, Me.Row10LowerTextBoxB}, {Me.Row11LowerTextBoxA, Me.Row11LowerTextBoxB}, {Me.Row12LowerTextBoxA, Me.Row12LowerTextBoxB}, {Me.Row13LowerTextBoxA, Me.Row13LowerTextBoxB}, {Me.Row14LowerTextBoxA, Me.Row14LowerTextBoxB}, {Me.Row15LowerTextBoxA, Me.Row15LowerTextBoxB}, {Me.Row16LowerTextBoxA, Me.Row16LowerTextBoxB}, {Me.Row17LowerATextBox, Me.Row17LowerBTextBox}}
        UserControl.myTextBox.SetFocusMatrixes(matrix, firstControl, lastControl)

        firstControl = Me.Row18LowerATextBox
        lastControl = Me.Row27LowerBTextBox
        matrix = New Control(,) {{Me.Row18LowerATextBox, Me.Row18LowerBTextBox}, {Me.InputBox19LowerA, Me.InputBox19LowerB}, {Me.InputBox21LowerA, Me.InputBox21LowerB}, {Me.InputBox22LowerA, Me.InputBox22LowerB}, {Me.InputBox24LowerA, Me.InputBox24LowerB}, {Me.InputBox25LowerA, Me.InputBox25LowerB}, {Me.InputBox26LowerA, Me.InputBox26LowerB}, {Me.InputBox27LowerA, Me.Row27LowerBTextBox}}
        UserControl.myTextBox.SetFocusMatrixes(matrix, firstControl, lastControl)

        firstControl = Me.Row28LowerATextBox
        lastControl = Me.Row30LowerBTextBox
        matrix = New Control(,) {{Me.Row28LowerATextBox, Me.Row28LowerBTextBox}, {Me.Row29LowerATextBox, Me.Row29LowerBTextBox}, {Me.Row30LowerATextBox, Me.Row30LowerBTextBox}}
        UserControl.myTextBox.SetFocusMatrixes(matrix, firstControl, lastControl)

        firstControl = Me.Cell3_12B
        lastControl = Me.Section3Row11A
        ' This grid has two rows. The second row has only a left-hand cell, so Section3Row11A is
        ' both the start of that row and the group's last control.
        matrix = New Control(,) {{Me.Cell3_12B, Me.Cell3_12C}, {Me.Section3Row11A, Nothing}}
        UserControl.myTextBox.SetFocusMatrixes(matrix, firstControl, lastControl)

        firstControl = Me.Cell4_12B
        lastControl = Me.Section4Row11A
        matrix = New Control(,) {{Me.Cell4_12B, Me.Cell4_12C}, {Me.Section4Row11A, Nothing}}
        UserControl.myTextBox.SetFocusMatrixes(matrix, firstControl, lastControl)

        firstControl = Me.GroupFiveTextBoxD
        lastControl = Me.Cell5_11C
        matrix = New Control(,) {{Me.GroupFiveTextBoxD, Nothing}, {Me.Section5Entry03D, Nothing}, {Me.Section5Entry06D, Nothing}, {Me.Section5Entry10B, Me.Cell5_10C}, {Me.Cell5_11B, Me.Cell5_11C}}
        UserControl.myTextBox.SetFocusMatrixes(matrix, firstControl, lastControl)

        ' This is the same section 5 grid with the three single-entry rows moved to the right-hand
        ' column. It is given to just Cell5_10C and Cell5_11C through the per-instance
        ' SetFocusMatrix.
        matrix = New Control(,) {{Nothing, Me.GroupFiveTextBoxD}, {Nothing, Me.Section5Entry03D}, {Nothing, Me.Section5Entry06D}, {Me.Section5Entry10B, Me.Cell5_10C}, {Me.Cell5_11B, Me.Cell5_11C}}
        Me.Cell5_10C.SetFocusMatrix(matrix, firstControl, lastControl)
        Me.Cell5_11C.SetFocusMatrix(matrix, firstControl, lastControl)

        firstControl = Me.GroupSevenTextBoxTen
        lastControl = Me.ExtraTextBox
        ' Section seven is a single column of three boxes, so each box gets the grid individually.
        matrix = New Control(,) {{Me.GroupSevenTextBoxTen}, {Me.GroupSevenTextBoxTwentyOne}, {Me.ExtraTextBox}}
        Me.GroupSevenTextBoxTen.SetFocusMatrix(matrix, firstControl, lastControl)
        Me.GroupSevenTextBoxTwentyOne.SetFocusMatrix(matrix, firstControl, lastControl)
        Me.ExtraTextBox.SetFocusMatrix(matrix, firstControl, lastControl)
    End Sub

    ''' <summary>
    ''' It walks tab pages the same way as HookValidatedHandlers. Only controls whose name contains
    ''' an underscore, a digit and then R are changed; for example, a name like Cell_3R matches, but
    ''' Cell3R does not.
    ''' </summary>
    Private Sub ConfigureFieldFormats(ByVal instance As Control.ControlCollection)
        For Each _ctl As Control In instance
            Dim tabControl As TabControl = TryCast(_ctl, TabControl)
            If Not tabControl Is Nothing Then
                For Each page As TabPage In DirectCast(_ctl, TabControl).TabPages
                    ConfigureFieldFormats(page.Controls)
                Next
                Continue For
            End If
            If Regex.IsMatch(_ctl.Name, "_[0-9]R") Then
                Dim entry As UserControl.myTextBox = TryCast(_ctl, UserControl.myTextBox)
                ' Matching text boxes get a fixed number format, and their IME is disabled so
                ' entry stays in direct character input.
                If Not entry Is Nothing Then
                    DirectCast(_ctl, UserControl.myTextBox).FormatN = TextTransformer.TransformAndIntern("&ĨȠ̡б")
                    DirectCast(_ctl, UserControl.myTextBox).ImeMode = System.Windows.Forms.ImeMode.Disable
                    Continue For
                End If
                Dim label As UserControl.myLabel = TryCast(_ctl, UserControl.myLabel)
                ' Matching labels get a format chosen by name in the nested Select blocks. Names
                ' not listed fall back to the same format as the text boxes.
                If Not label Is Nothing Then
                    Select Case _ctl.Name
                        Case "F1_00L"
                            DirectCast(_ctl, UserControl.myLabel).FormatN = TextTransformer.TransformAndIntern("5Īȳ̢Ф")
                        Case Else
                            Select Case _ctl.Name
                                Case "F1_021L", "F1_022L"
                                    DirectCast(_ctl, UserControl.myLabel).FormatN = TextTransformer.TransformAndIntern("+īȥ̦дԣ啁嚇")
                                Case Else
                                    Select Case _ctl.Name
                                        Case "F2_08L", "F2_09L", "F2_18L", "F2_19L"
                                            DirectCast(_ctl, UserControl.myLabel).FormatN = ""
                                        Case Else
                                            DirectCast(_ctl, UserControl.myLabel).FormatN = TextTransformer.TransformAndIntern("&ĨȠ̡б")
                                    End Select
                            End Select
                    End Select
                End If
            End If
        Next
    End Sub


    '印刷系処理
    Private Sub ShowReport(ByVal isPreview As Boolean)

        ' isSaved starts True, so with no pending edits the flow goes straight to the report
        ' choice. Pending edits must be confirmed, validated and saved before a report is built.
        Dim isSaved As Boolean = True
        '====================================================================================================
        '   データ更新
        '====================================================================================================
        If Me._hasChanges = True Then
            If AppHelpers.ShowYesNoMessage("年度が更新されていないデータを変更するとこれまでの計算結果の（ IKOU_h、TabaCode_D ）は失われます。",
                MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                Return
            End If
            If Not ValidateEntries() Then Return
            'データ更新実処理
            ReportHelpers.SetLabelStatus(Me.HDR_MSG, TextTransformer.TransformAndIntern("百鈶䰮㍥㑘"), True)
            isSaved = SaveControlValues()
            If isSaved Then
                Me._hasChanges = False
            End If
            ReportHelpers.SetLabelStatus(Me.HDR_MSG, "", False)
        End If
        '====================================================================================================
        '   帳票印刷
        '====================================================================================================
        If Not isSaved Then
            AppHelpers.ShowMessage("データが更新されていないため中止しました", MessageBoxIcon.Error)
            Return
        End If

        Dim report As DataDynamics.ActiveReports.ActiveReport = Nothing

        ' The choice dialog gets the preview flag and Gensoku set to True. Only an OK result
        ' creates a report: SelectRQ picks SummaryReport3, otherwise SummaryReport6, and both are
        ' built from this form.
        Dim choiceForm As New ReportChoiceForm()
        choiceForm.Gensoku = True
        choiceForm.Preview = isPreview
        choiceForm.ShowDialog(Me)        ' 選択画面Open

        If choiceForm.DialogResult = System.Windows.Forms.DialogResult.OK Then
            If choiceForm.SelectRQ Then
                report = New SummaryReport3(Me)
            Else
                report = New SummaryReport6(Me)
            End If
        End If
        ' The dialog is disposed as soon as its choice has been read. A cancelled choice leaves
        ' report as Nothing and ends the method on the next line.
        choiceForm.Dispose()

        If IsNothing(report) Then Return

        ' The shared viewer on MainForm shows or prints the report, depending on isPreview, with
        ' this form as the owner.
        Call MainForm.ShowReportInViewer(report, isPreview, Me)

    End Sub

End Class
