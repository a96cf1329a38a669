' The form's event handlers drive a data-entry screen. On load it builds two in-memory lookup
' tables: one from an XML data set and one from a code page 932 CSV file, both under the office
' install folder. It binds a prefecture combo to each table and then restores the saved record.
' Committing a prefecture filters the matching second-level combo through a DataView over the
' shared `_taxOfficeTable` or `_addressTable`, so each Load method must run before its Bind
' methods. The print button validates and saves the record, asks for a path and writes the output;
' F8 and F12 route to the print and cancel buttons.
Imports System.Text.RegularExpressions
Imports System.IO


Partial Public Class RegistrationForm
    Inherits System.Windows.Forms.Form

    Private Sub HandleFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Me.InitializeForm()
    End Sub

    ''' <summary>
    ''' Only F8 and F12 are acted on; every other key falls through the Select without effect,
    ''' leaving normal key handling to the focused control.
    ''' </summary>
    Private Sub HandleFunctionKeys(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            Case Keys.F8    '印刷

                Call btnPrint.ClickMe()

            Case Keys.F12   'キャンセル

                Call btnCancel.ClickMe()

        End Select


    End Sub

    ''' <summary>
    ''' The length tests reject only empty text, so any nonempty parts are concatenated as typed,
    ''' for example "123" and "4567" become "1234567" before the lookup. An empty part switches to
    ''' tab index 1 and focuses that box so the user lands on the missing field.
    ''' </summary>
    Private Sub ValidatePostCodeInput(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetZeimusyo.Click
        Dim len1 As Integer
        len1 = Me.txtPost1.Text.Length
        If len1 = 0 Then
            Me.tabTab1.SelectedIndex = 1
            Me.txtPost1.Focus()
            Call AppHelpers.ShowMessage("郵便番号の左３桁を入力してください", _
                                 MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim len2 As Integer
        len2 = Me.txtPost2.Text.Length
        If len2 = 0 Then
            Me.tabTab1.SelectedIndex = 1
            Me.txtPost2.Focus()
            Call AppHelpers.ShowMessage("郵便番号の右４桁を入力してください", _
                                 MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim msg As String
        msg = "郵便番号の入力をしてもよろしいですか？"
        ' Only an explicit No stops here; any other dialog result continues to the lookup.
        Select Case AppHelpers.ShowYesNoMessage(msg, MessageBoxIcon.Question)
            Case System.Windows.Forms.DialogResult.No
                Exit Sub
        End Select
        '印字中を表示
        ReportHelpers.SetLabelStatus(Me.HDR_MSG, "印字中...", True)
        '郵便番号に対する住所の検索を行う
        Dim ret As Boolean = Me.LoadTaxOfficePrefectures(Me.txtPost1.Text & Me.txtPost2.Text)
        ' The status label is cleared before the outcome is reported, whether the lookup succeeded
        ' or not.
        ReportHelpers.SetLabelStatus(Me.HDR_MSG, "", False)
        If ret = True Then
            Call Me.TaxOffice.Focus()
        Else
            Call AppHelpers.ShowMessage("住所が取得できませんでした。", MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Same gating as the tax office button, but the concatenated postcode goes to
    ''' LoadAddressFromFile and success moves focus to txtAddr.
    ''' </summary>
    Private Sub ValidateAddressInput(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetAddr.Click
        Dim len1 As Integer
        len1 = Me.txtPost1.Text.Length
        If len1 = 0 Then
            Me.tabTab1.SelectedIndex = 1
            Me.txtPost1.Focus()
            Call AppHelpers.ShowMessage("郵便番号の左３桁を入力してください", _
                                 MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim len2 As Integer
        len2 = Me.txtPost2.Text.Length
        If len2 = 0 Then
            Me.tabTab1.SelectedIndex = 1
            Me.txtPost2.Focus()
            Call AppHelpers.ShowMessage("郵便番号の右４桁を入力してください", _
                                 MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim msg As String
        msg = ""
        Select Case AppHelpers.ShowYesNoMessage(msg, MessageBoxIcon.Question)
            Case System.Windows.Forms.DialogResult.No
                Exit Sub
        End Select
        '印字中を表示
        ReportHelpers.SetLabelStatus(Me.HDR_MSG, "印字中...", True)
        '郵便番号に対する住所の検索を行う
        Dim ret As Boolean = Me.LoadAddressFromFile(Me.txtPost1.Text & Me.txtPost2.Text)
        ReportHelpers.SetLabelStatus(Me.HDR_MSG, "", False)
        If ret = True Then
            Call Me.txtAddr.Focus()
        Else
            Call AppHelpers.ShowMessage("住所が取得できませんでした。", MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' All three help labels share one handler. ShowDialog forms are not disposed on close, so the
    ''' dialog is disposed explicitly once it returns.
    ''' </summary>
    Private Sub OpenTaxOfficeDialog(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHelp1.Click, lblHelp2.Click, lblHelp3.Click
        Dim flm As New HelpDialog
        flm.ShowDialog(Me)
        flm.Dispose()
    End Sub

    Private Sub OpenAddressDialog(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAboutETax.Click
        Dim flm As New NoticeForm2
        flm.ShowDialog(Me)
        flm.Dispose()
    End Sub

    ''' <summary>
    ''' Order matters here: the record is saved before the save dialog opens, so cancelling the
    ''' dialog still leaves the record saved.
    ''' </summary>
    Private Sub RunPostCodeLookup(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        '必須入力チェック
        If Me.ValidateInput() = False Then
            Exit Sub
        End If

        Call Me.SaveRecord()

        ' The suggested file name uses the era name and era year computed for the fixed year 2016,
        ' followed by a fixed suffix.
        Dim fileName As String = AppHelpers.GetJapaneseEraName(2016) & CStr(AppHelpers.GetJapaneseEraYear(2016)) & TextTransformer.TransformAndIntern("干匃镖腱焱克")
        Dim filePath As String = AppHelpers.ShowSaveFileDialog(fileName, TextTransformer.TransformAndIntern("{Ŷɹ"))
        ' An empty path is how a cancelled save dialog is detected.
        If filePath = String.Empty Then
            Exit Sub
        End If

        Dim msg As String = Me.SaveToFile(filePath)
        ' The cursor is reset before any message so the user never sees a busy cursor over a
        ' dialog.
        Me.Cursor = Cursors.Default
        ' SaveToFile signals three outcomes: Nothing ends silently, an empty string gives the
        ' information message, and any other text is shown as a warning.
        If IsNothing(msg) Then
            Exit Sub
        End If
        If msg.Length = 0 Then
            Call AppHelpers.ShowMessage("", MessageBoxIcon.Information)
        Else
            Call AppHelpers.ShowMessage(msg, MessageBoxIcon.Exclamation)
        End If

    End Sub

    Private Sub HandleCloseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Call Me.Close()
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on user selection, not when the DataSource is assigned
    ''' during binding, so loading the prefecture list does not trigger a filter pass.
    ''' </summary>
    Private Sub OnTaxPrefectureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TaxOfficePrefecture.SelectionChangeCommitted
        Call Me.BindTaxOfficeCombo(Me.TaxOfficePrefecture.SelectedValue)
    End Sub

    Private Sub OnAddressPrefectureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAddrKen.SelectionChangeCommitted
        Call Me.BindAddressCombo(Me.cmbAddrKen.SelectedValue)
    End Sub

    ''' <summary>
    ''' Accepts digits, control keys such as Backspace, the separators "/", "-", "." and space, and
    ''' "H" in either case. Setting Handled discards every other keystroke before it reaches the
    ''' box.
    ''' </summary>
    Private Sub FilterNumericKeys(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSubmitDate.KeyPress
        If Char.IsNumber(e.KeyChar) = True Or Char.IsControl(e.KeyChar) = True Then
            '数字かコントロールキーならOK
        ElseIf e.KeyChar = "/"c Or e.KeyChar = "-"c Or e.KeyChar = "."c Or e.KeyChar = " "c Or Char.ToUpper(e.KeyChar) = "H"c Then
            '記号
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Unlike the submit date box, "." is refused here. "M" is compared exactly, so only uppercase
    ''' passes, while "T", "S" and "H" are upper-cased first and pass in either case.
    ''' </summary>
    Private Sub FilterDateKeys(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBirthday.KeyPress
        If Char.IsNumber(e.KeyChar) = True Or Char.IsControl(e.KeyChar) = True Then
            '数字かコントロールキーならOK
        ElseIf e.KeyChar = "/"c Or e.KeyChar = "-"c Or e.KeyChar = " "c Or e.KeyChar = "M"c Or Char.ToUpper(e.KeyChar) = "T"c Or Char.ToUpper(e.KeyChar) = "S"c Or Char.ToUpper(e.KeyChar) = "H"c Then
            '英字（"M","T","S","H"のみ入力可能）
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Serves both date boxes. Blank or whitespace-only text is cleared and accepted; anything else
    ''' must parse relative to the current year, with Date.MinValue meaning the parse failed.
    ''' </summary>
    Private Sub FormatDateOnValidate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSubmitDate.Validating, txtBirthday.Validating
        Dim tb As UserControl.myTextBox = CType(sender, UserControl.myTextBox)
        Dim p_a As String = Trim(tb.Text)
        If p_a = "" Then
            tb.Text = ""
            Exit Sub
        End If
        Dim p_d As System.DateTime
        p_d = AppHelpers.ParseEraDateUsingToday(p_a, Today.Year)
        If p_d <> Date.MinValue Then
            ' On success the text is rewritten as era code, era year, month and day joined by a
            ' separator, so a later read sees one normalized form whatever the user typed.
            tb.Text = AppHelpers.GetEraCode(p_d) _
                    & AppHelpers.GetJapaneseEraYear(p_d).ToString(TextTransformer.TransformAndIntern("1")) _
                    & TextTransformer.TransformAndIntern("/") _
                    & p_d.Month.ToString(TextTransformer.TransformAndIntern("1")) _
                    & TextTransformer.TransformAndIntern("/") _
                    & p_d.Day.ToString(TextTransformer.TransformAndIntern("1"))
        Else
            ' The guidance message is built around the fixed year 2017 and its era year, not the
            ' current year used for parsing.
            Dim baseYear As Integer = 2017
            Dim yIchinenKi As Integer = AppHelpers.GetJapaneseEraYear(baseYear)
            AppHelpers.ShowMessage("正しい今年度１桁、前年、後年のいずれかを入力してください。" & vbCrLf _
                            & CStr(yIchinenKi) & TextTransformer.TransformAndIntern("幷Ģȩ") & CStr(baseYear) _
                            & "1　前年" & CStr(yIchinenKi) & "0　後半" & CStr(yIchinenKi) & "2" & CStr(baseYear), MessageBoxIcon.Exclamation)
            ' Cancelling Validating keeps focus in the box until the user enters a parsable date
            ' or clears it.
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' CancelButton makes Esc click btnCancel. The form is made visible first so the loading status
    ''' shows during the loads. Each Load call fills the table its following Bind call reads, and
    ''' LoadRecord runs only after all combos are bound.
    ''' </summary>
    Private Sub InitializeForm()
        Me.Text = ""
        ' showDate is fixed at 1, so the title suffix with the current time is always appended.
        Dim showDate As Integer = 1
        If showDate <> 0 Then
            Me.Text &= TextTransformer.TransformAndIntern("#įȡ") & Now.ToString("")
        End If
        Me.CancelButton = Me.btnCancel
        '処理中表示
        Me.Visible = True

        ReportHelpers.SetLabelStatus(Me.HDR_MSG, "ロード中...", True)

        Call Me.LoadTaxOfficeData()
        Call Me.BindTaxPrefectureCombo()
        Call Me.LoadAddressCsv()
        Call Me.BindAddressPrefectureCombo()
        Call Me.LoadSexOptions()
        Call Me.LoadRecord()

        ReportHelpers.SetLabelStatus(Me.HDR_MSG, "", False)

    End Sub

    ''' <summary>
    ''' Only the first table of the XML data set is read. A row is kept only when its first field,
    ''' as a string, equals a fixed value; fields 0, 1 and 3 are copied into the first three
    ''' columns.
    ''' </summary>
    Private Sub LoadTaxOfficeData()
        Dim count As Integer
        Dim kani_ds As New DataSet
        kani_ds.ReadXml(AppHelpers.GetOfficeInstallFolder(2016) & TextTransformer.TransformAndIntern("]") & Me._textValue2)

        Me._taxOfficeTable = New DataTable
        Dim row As DataRow
        Dim tblb As DataTable = Me._taxOfficeTable
        With tblb
            .Columns.Add(TextTransformer.TransformAndIntern("稈叜絶㎰㓾㗈"), System.Type.GetType("System.String"))
            .Columns.Add(TextTransformer.TransformAndIntern("稊叚絰圌"), System.Type.GetType("System.String"))
            .Columns.Add(TextTransformer.TransformAndIntern("眎唌"), System.Type.GetType("System.String"))
            .Columns.Add(TextTransformer.TransformAndIntern("逡瑫"), System.Type.GetType("System.String"))
            For Each ds_row As DataRow In kani_ds.Tables(0).Rows
                If AppHelpers.ToStringOrDefault(ds_row(0), "") = TextTransformer.TransformAndIntern("4") Then
                    row = tblb.NewRow
                    ' The counter advances only for kept rows. If source rows 1, 3 and 4 match,
                    ' they get 1, 2 and 3, stored as text in the fourth column that
                    ' BindTaxOfficeCombo uses as its sort key.
                    count += 1
                    row(TextTransformer.TransformAndIntern("稈叜絶㎰㓾㗈")) = ds_row(0)
                    row(TextTransformer.TransformAndIntern("稊叚絰圌")) = ds_row(1)
                    row(TextTransformer.TransformAndIntern("眎唌")) = ds_row(3)
                    row(TextTransformer.TransformAndIntern("逡瑫")) = count
                    tblb.Rows.Add(row)
                End If
            Next
        End With
        ' This clears only the local alias; `_taxOfficeTable` still holds the filled table.
        tblb = Nothing
    End Sub

    ''' <summary>
    ''' Builds prefecture entries from the third column of `_taxOfficeTable`, using the same value
    ''' for both combo columns. Duplicates are dropped only when consecutive, so the list relies on
    ''' the rows being grouped by that column.
    ''' </summary>
    Private Sub BindTaxPrefectureCombo()
        Dim dtb As New DataTable
        Dim row As DataRow
        Dim wk_code As String = String.Empty
        dtb.Columns.Add(TextTransformer.TransformAndIntern("眎唌"), System.Type.GetType("System.String"))
        dtb.Columns.Add(TextTransformer.TransformAndIntern("衫砸嘌"), System.Type.GetType("System.String"))

        For Each dr As DataRow In Me._taxOfficeTable.Rows
            If wk_code <> AppHelpers.ToStringOrDefault(dr(TextTransformer.TransformAndIntern("眎唌")), "") Then
                wk_code = AppHelpers.ToStringOrDefault(dr(TextTransformer.TransformAndIntern("眎唌")), "")
                row = dtb.NewRow()
                row(TextTransformer.TransformAndIntern("眎唌")) = wk_code
                row(TextTransformer.TransformAndIntern("衫砸嘌")) = wk_code
                dtb.Rows.Add(row)
            End If
        Next

        '空白の行を追加
        row = dtb.NewRow()
        ' The DBNull value in this top placeholder row is what BindTaxOfficeCombo detects with
        ' IsDBNull to choose its fixed, unfiltered expression.
        row(TextTransformer.TransformAndIntern("眎唌")) = System.DBNull.Value
        row(TextTransformer.TransformAndIntern("衫砸嘌")) = TextTransformer.TransformAndIntern("．瘉㊖鍻暜行")
        dtb.Rows.InsertAt(row, 0)

        Dim ctl As UserControl.myComboBox = Me.TaxOfficePrefecture
        With ctl
            .BeginUpdate()
            ' Binding a copy leaves the combo with its own table, independent of the local one
            ' built above.
            .DataSource = dtb.Copy()
            .ValueMember = TextTransformer.TransformAndIntern("眎唌")
            .DisplayMember = TextTransformer.TransformAndIntern("衫砸嘌")
            .EndUpdate()
        End With

    End Sub

    ''' <summary>
    ''' A DBNull code, from the placeholder row, selects a fixed filter expression. Any other code
    ''' is inserted into a LIKE expression followed by a fixed suffix.
    ''' </summary>
    Private Sub BindTaxOfficeCombo(ByVal code As Object)
        Dim key As String
        If IsDBNull(code) Then
            key = TextTransformer.TransformAndIntern("2Ŀȱ")
        Else
            key = "要素１ LIKE '" & AppHelpers.ToStringOrDefault(code, "") & TextTransformer.TransformAndIntern("&")
        End If
        ' The view shows only current rows of `_taxOfficeTable`, ordered by the counter column,
        ' and is turned into a standalone table so a row can be inserted into it.
        Dim vw As New DataView(Me._taxOfficeTable, key, TextTransformer.TransformAndIntern("逡瑫"), DataViewRowState.CurrentRows)
        Dim dt As DataTable = AppHelpers.DataViewToTable(vw)

        ' The top row gets a DBNull value and a display text of full-width spaces, so an empty
        ' choice is always offered first.
        Dim row As DataRow = dt.NewRow()
        row(TextTransformer.TransformAndIntern("稈叜絶㎰㓾㗈")) = System.DBNull.Value
        row(TextTransformer.TransformAndIntern("稊叚絰圌")) = "　　　　　　　　　　　　"
        dt.Rows.InsertAt(row, 0)

        Dim ctl As UserControl.myComboBox = Me.TaxOffice
        With ctl
            .BeginUpdate()
            .DataSource = dt.Copy()
            .ValueMember = TextTransformer.TransformAndIntern("稈叜絶㎰㓾㗈")
            .DisplayMember = TextTransformer.TransformAndIntern("稊叚絰圌")
            .EndUpdate()
        End With
    End Sub

    ''' <summary>
    ''' Lines are read in code page 932 and split on a fixed separator into six string columns.
    ''' Reading stops at the first line that does not yield exactly six fields, so later lines are
    ''' not loaded even if valid.
    ''' </summary>
    Private Sub LoadAddressCsv()

        Dim encodeing As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        Dim rd As New StreamReader(AppHelpers.GetOfficeInstallFolder(2016) _
                        & TextTransformer.TransformAndIntern("]") & Me._csvFileName, encodeing)
        Me._addressTable = New DataTable
        Dim tblw As DataTable = Me._addressTable
        Dim str As String
        Dim ary() As String
        Dim writeRow As DataRow
        Dim i As Integer
        tblw.Columns.Add(TextTransformer.TransformAndIntern("帅刼眿摕㒰㗾㛈"), System.Type.GetType("System.String"))
        tblw.Columns.Add(TextTransformer.TransformAndIntern("眈ㆰ㋾㏈"), System.Type.GetType("System.String"))
        tblw.Columns.Add(TextTransformer.TransformAndIntern("眎唌"), System.Type.GetType("System.String"))
        tblw.Columns.Add(TextTransformer.TransformAndIntern("帇刾眹摓倌"), System.Type.GetType("System.String"))
        tblw.Columns.Add(TextTransformer.TransformAndIntern("帄刿眾摒㒩㗋"), System.Type.GetType("System.String"))
        tblw.Columns.Add(TextTransformer.TransformAndIntern("云剅闰倸嘇"), System.Type.GetType("System.String"))

        ' Peek returns -1 once no characters remain, which ends the loop at end of file.
        Do While rd.Peek() >= 0
            str = rd.ReadLine()
            ary = Split(str, TextTransformer.TransformAndIntern("-"))
            If ary.Length = 6 Then
                writeRow = tblw.NewRow()
                For i = 0 To ary.Length - 1
                    ' Any tab, CR or LF inside a field is replaced by a fixed text before the
                    ' value is stored.
                    writeRow(i) = Regex.Replace(ary(i), "[" + vbTab + vbCr + vbLf + "]", TextTransformer.TransformAndIntern("&İ"))
                Next
                tblw.Rows.Add(writeRow)
            Else
                Exit Do
            End If
        Loop
        rd.Close()
        tblw = Nothing

    End Sub

    ''' <summary>
    ''' Deduplicates on the second column converted to Integer, with 0 as the fallback. Because
    ''' wk_code starts at 0, leading rows whose code is 0 or non-numeric add no entry; codes 0, 1,
    ''' 1, 2 yield entries for 1 and 2 only. The display text is taken from the first row of each
    ''' run.
    ''' </summary>
    Private Sub BindAddressPrefectureCombo()
        Dim wk_code As Integer
        Dim dtb As New DataTable
        dtb.Columns.Add(TextTransformer.TransformAndIntern("眈ㆰ㋾㏈"), System.Type.GetType("System.String"))
        dtb.Columns.Add(TextTransformer.TransformAndIntern("眎唌"), System.Type.GetType("System.String"))
        Dim row As DataRow
        For Each dr As DataRow In Me._addressTable.Rows
            If wk_code <> AppHelpers.ToIntegerOrDefault(dr(TextTransformer.TransformAndIntern("眈ㆰ㋾㏈")), 0) Then
                wk_code = AppHelpers.ToIntegerOrDefault(dr(TextTransformer.TransformAndIntern("眈ㆰ㋾㏈")), 0)
                row = dtb.NewRow()
                row(TextTransformer.TransformAndIntern("眈ㆰ㋾㏈")) = wk_code
                row(TextTransformer.TransformAndIntern("眎唌")) = dr(TextTransformer.TransformAndIntern("眎唌"))
                dtb.Rows.Add(row)
            End If
        Next
        '空白の行を追加
        row = dtb.NewRow()
        ' The DBNull value here is what BindAddressCombo tests to choose its fixed, unfiltered
        ' expression.
        row(TextTransformer.TransformAndIntern("眈ㆰ㋾㏈")) = System.DBNull.Value
        row(TextTransformer.TransformAndIntern("眎唌")) = TextTransformer.TransformAndIntern("．瘉㊖鍻暜行")
        dtb.Rows.InsertAt(row, 0)

        Dim ctl As UserControl.myComboBox = Me.cmbAddrKen
        With ctl
            .BeginUpdate()
            .DataSource = dtb.Copy()
            .ValueMember = TextTransformer.TransformAndIntern("眈ㆰ㋾㏈")
            .DisplayMember = TextTransformer.TransformAndIntern("眎唌")
            .EndUpdate()
        End With
    End Sub

    ''' <summary>
    ''' Mirrors BindTaxOfficeCombo for the address tables: DBNull selects a fixed expression,
    ''' otherwise the code goes into a LIKE expression. The view is sorted by the fifth column.
    ''' </summary>
    Private Sub BindAddressCombo(ByVal code As Object)
        Dim shikuku As String
        If IsDBNull(code) Then
            shikuku = TextTransformer.TransformAndIntern("2Ŀȱ")
        Else
            shikuku = "C8TYR LIKE '" & AppHelpers.ToStringOrDefault(code, "") & TextTransformer.TransformAndIntern("&")
        End If
        Dim vw As New DataView(Me._addressTable, shikuku, TextTransformer.TransformAndIntern("帄刿眾摒㒩㗋"), DataViewRowState.CurrentRows)
        Dim dt As DataTable = AppHelpers.DataViewToTable(vw)
        ' The inserted top row has a DBNull value in the value column and fixed display text,
        ' giving the combo an empty first choice.
        Dim row As DataRow = dt.NewRow()
        row(TextTransformer.TransformAndIntern("帅刼眿摕㒰㗾㛈")) = System.DBNull.Value
        row(TextTransformer.TransformAndIntern("帇刾眹摓倌")) = TextTransformer.TransformAndIntern("！弊儽瘼捔㖖陻斜" & ChrW(&HF708))
        dt.Rows.InsertAt(row, 0)

        Dim ctl As UserControl.myComboBox = Me.cmbAddr
        With ctl
            .BeginUpdate()
            .DataSource = dt.Copy()
            .ValueMember = TextTransformer.TransformAndIntern("帅刼眿摕㒰㗾㛈")
            .DisplayMember = TextTransformer.TransformAndIntern("帇刾眹摓倌")
            .EndUpdate()
        End With
    End Sub

End Class
