' Drives a report entry form. On load it finds every entry text box and radio button inside tab
' pages and hooks them up, sets focus grids and display formats, loads the data and recomputes
' totals. Edits set the shared _isDirty flag. Closing, exporting and the apply button each run
' ValidateInputs before SaveEntries, and the flag is cleared only when the save succeeds. Function
' keys forward to the buttons, and export also needs IsOfficeInstalled and IsReadyToPrint before a
' chosen file path is handed to GenerateReport.
Imports UserControl

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        InitializeReport()
    End Sub

    Private Overloads Sub OnKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Each mapped function key goes through the matching button's ClickMe, so validating and
        ' saving stay in the click handlers alone.
        Select Case e.KeyCode
            Case Keys.F6
                btnExport.ClickMe()
            Case Keys.F7
                btnPreview.ClickMe()
            Case Keys.F8
                btnPrint.ClickMe()
            Case Keys.F9
            Case Keys.F10
                btnOK.ClickMe()
            Case Keys.F11
            Case Keys.F12
                btnCancel.ClickMe()
        End Select
    End Sub

    Private Overloads Sub OnFormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' A form with no unsaved edits closes without any prompt.
        If _isDirty Then
            ' No closes without saving and Cancel keeps the form open. Any other answer validates
            ' and saves, and the form stays open if either step fails, so edits are not discarded.
            Select Case AppHelpers.ShowYesNoCancelMessage("全厗㉜㍕喌庱㚕煽鬷㥓㩽㭛㰃", MessageBoxIcon.Question)
                Case DialogResult.No
                    Exit Sub
                Case DialogResult.Cancel
                    e.Cancel = True
                    Exit Sub
                Case Else
                    If ValidateInputs() Then
                        ReportHelpers.SetLabelStatus(HDR_MSG, "百鈶䰮㍥㑘", True)
                        Dim saved As Boolean = SaveEntries()
                        ' The status label is cleared whether or not the save worked, before the
                        ' result is acted on.
                        ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
                        If saved Then
                            _isDirty = False
                        Else
                            AppHelpers.ShowMessage("涛趩砟褘羘揶曈弽㡥罱餻㭣唶桑㹒㽺⁔⅝∃", MessageBoxIcon.Error)
                            e.Cancel = True
                        End If
                    Else
                        e.Cancel = True
                    End If
            End Select
        End If
    End Sub

    Private Sub OnSaveClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnExport.Click
        If Not AppHelpers.IsOfficeInstalled() Then
            AppHelpers.ShowMessage("", MessageBoxIcon.Information)
            Exit Sub
        End If

        ' saved starts True so a clean form goes straight to report generation; only a dirty form
        ' must first save successfully.
        Dim saved As Boolean = True
        If _isDirty Then
            ' Declining the save prompt ends the export instead of exporting values that were not
            ' saved.
            If AppHelpers.ShowYesNoMessage("", MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
            If Not ValidateInputs() Then
                Exit Sub
            End If
            ReportHelpers.SetLabelStatus(HDR_MSG, "百鈶䰮㍥㑘", True)
            saved = SaveEntries()
            If saved Then
                _isDirty = False
            End If
            ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
        End If

        If saved Then
            ' IsReadyToPrint is a further gate; when it returns False this method exits without
            ' showing a message of its own.
            If Not IsReadyToPrint() Then
                Exit Sub
            End If
            Dim filePath As String = AppHelpers.ShowSaveFileDialog("涆趶砂褃羝揱بܯ琧漖肶焍礪ന", "{Ůɲ")
            ' An empty path means no file was chosen, so nothing is generated.
            If filePath <> "" Then
                ReportHelpers.SetLabelStatus(HDR_MSG, "凿原䰮㍥㑘", True)
                Dim result As String = GenerateReport(filePath)
                ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
                ' The result has three outcomes: Nothing shows no message, an empty string shows
                ' the information message, and any other text is appended to an exclamation
                ' message.
                If Not IsNothing(result) Then
                    If result.Length = 0 Then
                        AppHelpers.ShowMessage("涆趶砂褃羝揱㚚国媝㥒㩺㭔㱝㴃", MessageBoxIcon.Information)
                    Else
                        AppHelpers.ShowMessage("" & result, MessageBoxIcon.Exclamation)
                    End If
                End If
            End If
        Else
            AppHelpers.ShowMessage("涙趫码褆羚援㙥困媒㥣匶湑㱒㵺㹔㽝 ", MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub OnEnableClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnPreview.Click
        ' The preview button passes True and the print button passes False to the shared
        ' PreviewOrPrintReport.
        PreviewOrPrintReport(True)
    End Sub

    Private Sub OnDisableClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        PreviewOrPrintReport(False)
    End Sub

    Private Sub OnApplyClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' Unlike closing and export, this does not check _isDirty. It validates and saves even
        ' when nothing has changed, and then reports the outcome either way.
        If ValidateInputs() Then
            ReportHelpers.SetLabelStatus(HDR_MSG, "百鈶䰮㍥㑘", True)
            Dim saved As Boolean = SaveEntries()
            If saved Then
                _isDirty = False
            End If
            ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
            If saved Then
                AppHelpers.ShowMessage("涘趴砀褅羛揳曏弸㢚罼餴㭒㱺㵔㹝㼃", MessageBoxIcon.Information)
            Else
                AppHelpers.ShowMessage("涛趩砟褘羘揶曈弽㡥罱餻㭣唶桑㹒㽺⁔⅝∃", MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub OnExitClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub OnLinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lblLink1.LinkClicked
        ' The wait cursor covers the Process.Start call, which opens the label's text through the
        ' shell.
        Me.Cursor = Cursors.WaitCursor
        Process.Start(lblLink1.Text)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub OnTextBoxValidated(ByVal sender As Object, ByVal e As EventArgs)
        ' Attached to every myTextBox found by RegisterValidationEvents. The Modified check means
        ' leaving an untouched box does not round, recalculate or mark the form dirty.
        Dim txt As myTextBox = CType(sender, myTextBox)
        If txt.Modified Then
            ' The value is rounded before RecalculateTotals runs, so totals are built from the
            ' rounded figure.
            txt.Value = AppHelpers.RoundNumber(txt.Value, 0, 1)
            RecalculateTotals()
            _isDirty = True
            ' Resetting Modified stops the next Validated from repeating the work until the user
            ' edits again.
            txt.Modified = False
        End If
    End Sub

    Private Sub OnRadioChecked(ByVal sender As Object, ByVal e As EventArgs)
        ' Attached to Click rather than a checked-change event, so even clicking an already
        ' checked button recalculates and marks the form dirty.
        Dim rdo As RadioButton = CType(sender, RadioButton)
        RecalculateTotals()
        _isDirty = True
    End Sub

    Private Sub InitializeReport()
        '帳票タイトル設定
        Me.Text = "涆趶砂褃羝揱بܯ琧漖肶焍礪ന"
        lblTitle.Text = "涆趶砂褃羝揱بܯ琧漖肶焍礪ന"
        Me.Text &= "#įȡ" & Now.ToString("")
        lblTitle.Text &= """Ĭ" & CStr(2016) & "幷匄Ȭ"

        Icon = ReportHelpers.GetAppIcon(False)

        '初期処理
        tabTab1.Visible = False
        ' The tab control stays hidden while the setup steps below run; it is shown only after
        ' loading, totals and tool tips are done.
        Me.Visible = True
        Me.Select()

        ReportHelpers.SetLabelStatus(HDR_MSG, "誨躸䰮㍥㑘", True)

        ' The flag is reset before the data loads, so the form starts clean.
        _isDirty = False

        'コントロール設定処理
        RegisterValidationEvents(Me.Controls)

        'フォーカス移動行列の設定
        SetFocusOrder()

        '桁数チェック
        ApplyControlFormats(Me.Controls)

        ' LoadReport runs after the event hooks and formats are set, and RecalculateTotals follows
        ' so totals match the loaded values.
        LoadReport()

        RecalculateTotals()

        ConfigureToolTips()

        ' The first entry box gets focus with its text selected, and the first tab page is
        ' selected before the tab control is made visible.
        Page1Line01A.Select()
        Page1Line01A.SelectAll()
        tabTab1.SelectedTab = Page1TabPage
        tabTab1.Visible = True

        ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
    End Sub

    Private Sub RegisterValidationEvents(ByVal controls As System.Windows.Forms.Control.ControlCollection)
        ' Only TabControl pages are searched recursively. Controls inside other containers, such
        ' as panels or group boxes, get no handlers.
        For Each ctl As Control In controls
            Dim tabCtl As TabControl = TryCast(ctl, TabControl)
            If tabCtl IsNot Nothing Then
                For Each tb As TabPage In DirectCast(ctl, TabControl).TabPages
                    RegisterValidationEvents(tb.Controls)
                Next
            Else
                Dim textBox As myTextBox = TryCast(ctl, myTextBox)
                If textBox IsNot Nothing Then
                    AddHandler ctl.Validated, AddressOf OnTextBoxValidated
                Else
                    Dim rdo As RadioButton = TryCast(ctl, RadioButton)
                    If rdo IsNot Nothing Then
                        AddHandler ctl.Click, AddressOf OnRadioChecked
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each call passes a two-dimensional grid of controls plus the grid's first and last filled
    ''' cells in row order. Nothing marks an empty cell, as in the second grid, whose last filled
    ''' cell is FirstTextBox2.
    ''' </summary>
    Private Sub SetFocusOrder()
        'フォーカス移動行列の設定
        '今回は一行から複数列に移動する行列なので列ごとに設定する
        '1行目
        myTextBox.SetFocusMatrixes(
        New Control(,) {{Page1Line01A, Page1Line01B}, {FirstTextBox, Page1Line021B}, {Page1Line022A, Page1Line022B}, {Page1Line03A, Page1Line03B}, {Page0LowerTextA, Page0LowerTextB}},
        Page1Line01A, Page0LowerTextB)

        '2行目
        myTextBox.SetFocusMatrixes(
        New Control(,) {{Page3Row12B, Page3Row12C}, {FirstTextBox2, Nothing}},
        Page3Row12B, FirstTextBox2)

        ' A six-row, two-column grid; the first and last controls are its top-left and
        ' bottom-right cells.
        myTextBox.SetFocusMatrixes(
        New Control(,) {{Page4Row04B, Page4Row04C}, {Page4Row05B, Page4Row05C}, {Page4Row06B, Page4Row06C}, {Page4Row07B, Page4Row07C},
                        {Page4Row08B, Page4Row08C}, {Page4Row09B, Page4Row09C}},
        Page4Row04B, Page4Row09C)

        ' A single-column grid of three boxes, so the first and last controls are its top and
        ' bottom cells.
        myTextBox.SetFocusMatrixes(
        New Control(,) {{Group7TextBox10}, {ExampleTextBox100}, {Group7TextBox21}},
        Group7TextBox10, Group7TextBox21)
    End Sub

    Private Sub ApplyControlFormats(ByVal controls As System.Windows.Forms.Control.ControlCollection)
        '桁数チェック
        For Each ctl As Control In controls
            Dim tabCtl As TabControl = TryCast(ctl, TabControl)
            If tabCtl IsNot Nothing Then
                For Each tb As TabPage In DirectCast(ctl, TabControl).TabPages
                    ApplyControlFormats(tb.Controls)
                Next
            Else
                ' Only names starting with lbl or lin and having at least one more character
                ' match; a control named just lbl is skipped.
                If System.Text.RegularExpressions.Regex.IsMatch(ctl.Name, "^(lbl|lin).+") Then
                    Dim textBox As myTextBox = TryCast(ctl, myTextBox)
                    If textBox IsNot Nothing Then
                        DirectCast(ctl, myTextBox).FormatN = "&ĨȠ̡б"
                        ' Text boxes also get IME input disabled, so typing goes straight into the
                        ' box without composition.
                        DirectCast(ctl, myTextBox).ImeMode = Windows.Forms.ImeMode.Disable
                    Else
                        Dim lbl As myLabel = TryCast(ctl, myLabel)
                        If lbl IsNot Nothing Then
                            ' Labels in the listed name groups get their own FormatN; any other
                            ' matching label falls back to the same format the text boxes use.
                            Select Case ctl.Name
                                Case "AĲɚ̴з՝ّ", "AĲɚ̴ж՝ّ", "AĲɚ̴е՝ّ", "AĲɚ̴д՝ّ", "AĲɚ̴л՝ّ",
                                    "AĲɚ̴к՝ّ", "Aĳɚ̴д՝ّ", "Aĳɚ̴л՝ّ", "Aĳɚ̴к՝ّ", "Aĳɚ̵г՝ّ",
                                    "Aĳɚ̵в՝ّ", "Aĳɚ̵б՝ّ", "ږܚܡۑڝ֧ڜۏܓ՝ف", "ږܚܡۑڝ֧ڜۏܒ՝ف", "ږܚܡۑڝ֧ڜۏܑ՝ف",
                                    "ږܚܡۑڝ֧ڜۏܐ՝ف", "ږܚܡۑڝ֧ڜۏܔ՝ف", "ږܚܡۑڝ֧ۅېړڜܓև՝ف"
                                    DirectCast(ctl, myLabel).FormatN = "5Īȳ̢Ф"
                                Case "ږܚܡۑڝ֧ڜڜۆ՝ﹿ", "ږܚܡۑڝ֧ڜڜۇ՝ﹿ", "ږܚܡۑڝ֧ڜڜۈ՝ﹿ", "ږܚܡۑڝ֧ڜڜۉ՝ﹿ", "ږܚܡۑڝ֧ڜڜۊ՝ﹿ",
                                    "ږܚܡۑڝ֧ۀۊښ՝ﹿ", "ږܚܡۑڝ֧ۀۋښ՝ﹿ", "ږܚܡۑڝ֧ۀی՝ﹿ"
                                    DirectCast(ctl, myLabel).FormatN = "+īȥ̦дԣ啁嚇"
                                Case "ږܚܡۑڝ֧ۄ՝ﹿ", "ږܚܡۑڝ֧ۅ՝ﹿ", "ږܚܡۑڝ֧ۆ՝ﹿ", "ږܚܡۑڝ֧ۄӻ՝ﹿ"
                                    DirectCast(ctl, myLabel).FormatN = ""
                                Case "ږܚܡۑڝ֧ۉ՝ﹿ", "ږܚܡۑڝ֧ۊ՝ﹿ"
                                    DirectCast(ctl, myLabel).FormatN = ""
                                Case Else
                                    DirectCast(ctl, myLabel).FormatN = "&ĨȠ̡б"
                            End Select
                        End If
                    End If
                End If
            End If
        Next
    End Sub

End Class
