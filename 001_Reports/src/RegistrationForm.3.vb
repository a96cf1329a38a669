' Fills the registration form's combo boxes and fields from a data file and checks the form's
' input before it is accepted. Two loaders read the same Shift_JIS file line by line, split each
' line on "-", and copy fields from the first line whose leading field matches a search number
' into the tax-office and address controls. Each loader sets a prefecture combo, then calls a bind
' routine with that value before setting the dependent combo, so the order of those steps matters.
' ValidateInput runs checks in a fixed order, and the first failure stops it.
Imports System.Text.RegularExpressions
Imports System.IO

Partial Public Class RegistrationForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a three-row list for the Sex combo. The first row holds DBNull in both columns, so
    ''' the combo can show an empty choice ahead of the two coded entries.
    ''' </summary>
    Private Sub LoadSexOptions()
        Dim tbl As New DataTable
        tbl.Columns.Add("kbn", System.Type.GetType(""))
        tbl.Columns.Add("name", System.Type.GetType(""))

        tbl.Rows.Add(DBNull.Value, DBNull.Value)
        tbl.Rows.Add(1, "S")
        tbl.Rows.Add(2, "W")

        With Sex
            .BeginUpdate()
            ' A copy of the table is bound, so the combo does not share the local table.
            ' BeginUpdate and EndUpdate stop the control from repainting while DataSource,
            ' ValueMember and DisplayMember are changed.
            .DataSource = tbl.Copy()
            .ValueMember = "kbn"
            .DisplayMember = "name"
            .EndUpdate()
        End With

    End Sub

    '------------------------------
    '課税事業者の場合の事業所セット
    '------------------------------
    Private Function LoadTaxOfficePrefectures(ByVal searchNo As String) As Boolean
        ' Finds searchNo in the data file and selects the matching prefecture and tax office. It
        ' returns True only when both were set. It returns False when no line matches, when the
        ' matching office name finds no row in _taxOfficeTable, or when the scan stops early.
        Dim reader As StreamReader = New StreamReader(AppHelpers.GetOfficeInstallFolder(2016) & "\" & _dataFilePath, _
                                                  System.Text.Encoding.GetEncoding("Shift_JIS"))
        Dim line As String = ""
        Dim fields As String() '事業所分離用
        Dim f As Boolean = False

        Do While reader.Peek() <> -1 'データ読み込みループ
            line = reader.ReadLine '1列取得(試験課税No,税務署(番号を含む文字列)管轄府県)
            fields = Split(line, "-") '1列を"-"で分離

            ' Only lines that split into exactly seven fields are used. For example,
            ' "a-b-c-d-e-f-g" is accepted, but "a-b" ends the whole scan, so no later line is
            ' read.
            If fields.Length <> 7 Then 'データがない場合抜ける
                Exit Do
            End If

            ' Whitespace is removed before the comparison, so " 123 " matches a searchNo of "123".
            ' The first matching line decides the result, and any later duplicates are never
            ' reached.
            If System.Text.RegularExpressions.Regex.Replace(fields(0), "\s", "") = searchNo Then '"-"で分離した最初の項目が試験課税Noと一致したら
                Dim taxOfficeName As String = System.Text.RegularExpressions.Regex.Replace(fields(5), "\s", "")
                Dim filter As String = "^" & taxOfficeName & "&"

                ' The stripped office name from the sixth field is put into the row filter for
                ' _taxOfficeTable. Only current rows are searched.
                Dim dvw As DataView = New DataView(_taxOfficeTable, filter, "", DataViewRowState.CurrentRows)    'DataView宣言&&Filter解析用キーListテーブル設定
                '分析用キー文字列データセット
                Dim intCount = dvw.Count     'Dataviewのカウント取得&レコードが0件の場合は脱出

                ' If nothing is found, the scan ends with f still False. Later lines that have the
                ' same number are not tried.
                If intCount = 0 Then
                    GoTo pos
                End If
                ' The prefecture comes from the first filtered row. BindTaxOfficeCombo is called
                ' with it before TaxOffice.SelectedValue is set, so the office name is picked from
                ' whatever list that call binds.
                TaxOfficePrefecture.SelectedValue = dvw.Item(0).Item("管轄府県") '管轄府県をコンボボックスにセット
                Call BindTaxOfficeCombo(TaxOfficePrefecture.SelectedValue)
                TaxOffice.SelectedValue = taxOfficeName '税務署をコンボボックスにセット
                f = True
                GoTo pos
            End If
        Loop
' Both the match path and the end of the loop arrive here, so the reader is closed on every normal
' exit before f is returned.
pos:
        reader.Close()
        Return f
    End Function

    '------------------------------
    '課税事業者の場合の事業所セット
    '------------------------------
    Private Function LoadAddressFromFile(ByVal searchNo As String) As Boolean
        ' Reads the same file as LoadTaxOfficePrefectures, with the same seven-field rule and the
        ' same first-match rule. On a match it fills the address controls and returns True.
        Dim reader As StreamReader = New StreamReader(AppHelpers.GetOfficeInstallFolder(2016) & "\" & _dataFilePath, _
                                                  System.Text.Encoding.GetEncoding("Shift_JIS"))
        Dim line As String = ""
        Dim fields As String() '事業所分離用
        Dim index As Integer = 0
        Dim f As Boolean = False

        Do While reader.Peek() <> -1 'データ読み込みループ
            line = reader.ReadLine '1列取得(試験課税No,税務署(番号を含む文字列)管轄府県)
            fields = Split(line, "-") '1列を"-"で分離

            If fields.Length <> 7 Then 'データがない場合抜ける
                Exit Do
            End If

            If System.Text.RegularExpressions.Regex.Replace(fields(0), "\s", "") = searchNo Then '"-"で分離した最初の項目が試験課税Noと一致したら
                ' This loop runs once, because the range is 0 To 0 and the GoTo leaves on the
                ' first pass.
                For index = 0 To 0
                    ' The fifth field, with spaces removed, is converted to an integer for the
                    ' prefecture combo. Text that cannot be converted becomes 0. BindAddressCombo
                    ' then runs before cmbAddr is set from the seventh field.
                    cmbAddrKen.SelectedValue = AppHelpers.ToIntegerOrDefault(System.Text.RegularExpressions.Regex.Replace(fields(4), "\s", ""), 0) '管轄府県をコンボボックスにセット
                    Call BindAddressCombo(cmbAddrKen.SelectedValue)
                    cmbAddr.SelectedValue = System.Text.RegularExpressions.Regex.Replace(fields(6), "\s", "") '管轄までをコンボボックスにセット
                    ' The fourth field, with spaces removed, becomes the free-text part of the
                    ' address.
                    txtAddr.Text = System.Text.RegularExpressions.Regex.Replace(fields(3), "\s", "") '管轄住所をテキストボックスにセット
                    f = True
                    GoTo pos
                Next
            End If
        Loop
' This is the shared exit: the reader is closed and the flag is returned.
pos:
        reader.Close()
        Return f
    End Function


    '------------------
    '入力チェック
    '------------------
    Private Function ValidateInput() As Boolean

        '利用者情報番号フォーマットチェック
        If txtRiyosyaNo.Text.Length = 0 Then
            ' Every failed check follows the same pattern. It switches to the tab that holds the
            ' field (0, 1 or 2), focuses that control, shows message MSG008 and returns False. The
            ' first failing check in this order is the only one the user sees.
            Me.tabTab1.SelectedIndex = 0
            txtRiyosyaNo.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If
        ' This test passes if the text holds at least one digit anywhere. The exact form is
        ' checked next, by comparing the input with BuildCode14's result for it.
        If Not Regex.IsMatch(txtRiyosyaNo.Text, "\d") Then
            Me.tabTab1.SelectedIndex = 0
            txtRiyosyaNo.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If

        ' The number is accepted only if BuildCode14 returns the same string that was typed.
        If BuildCode14(txtRiyosyaNo.Text) <> txtRiyosyaNo.Text Then
            Me.tabTab1.SelectedIndex = 0
            txtRiyosyaNo.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If

        '個人番号文字数チェック
        If PersonalNumber.Text.Length <> 0 Then
            If Not Regex.IsMatch(PersonalNumber.Text, "\d") Then
                Me.tabTab1.SelectedIndex = 0
                PersonalNumber.Focus()
                AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
                Return False
            End If
            If BuildCode11(PersonalNumber.Text) <> PersonalNumber.Text Then
                Me.tabTab1.SelectedIndex = 0
                PersonalNumber.Focus()
                AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
                Return False
            End If
        End If

        '税務署の管轄府県が選択されているかのチェック
        If IsDBNull(TaxOfficePrefecture.SelectedValue) Then
            Me.tabTab1.SelectedIndex = 0
            TaxOfficePrefecture.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If

        '税務署が選択されているかのチェック
        If IsDBNull(TaxOffice.SelectedValue) Then
            Me.tabTab1.SelectedIndex = 0
            TaxOffice.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If

        '申請日が入力されているかのチェック
        If txtSubmitDate.Text.Length <> 0 Then
            ' The submit date is optional. If it is entered, it must parse as a date and
            ' GetJapaneseEra must return exactly 4 for it. Any other result, including a date that
            ' does not parse, fails.
            If IsDate(txtSubmitDate.Text) = False OrElse AppHelpers.GetJapaneseEra(CDate(txtSubmitDate.Text)) <> 4 Then
                Me.tabTab1.SelectedIndex = 0
                txtSubmitDate.Focus()
                AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
                Return False
            End If
        End If

        '氏名が入力されているかのチェック
        If txtSimei.Text.Length = 0 Then
            Me.tabTab1.SelectedIndex = 1
            txtSimei.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If
        '氏名文字数チェック
        If txtSimei.Text.Length > 30 Then
            Me.tabTab1.SelectedIndex = 1
            txtSimei.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If


        '氏名仮名文字数チェック
        If txtSimeiKana.Text.Length > 60 Then
            Me.tabTab1.SelectedIndex = 1
            txtSimeiKana.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False

        End If

        '郵便番号チェック(123-4567)
        If txtPost1.Text.Length <> 0 OrElse txtPost2.Text.Length <> 0 Then
            If Not Regex.IsMatch(txtPost1.Text, "\d") Then
                Me.tabTab1.SelectedIndex = 1
                txtPost1.Focus()
                AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
                Return False
            End If
            If Not Regex.IsMatch(txtPost2.Text, "\d") Then
                Me.tabTab1.SelectedIndex = 1
                txtPost2.Focus()
                AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
                Return False
            End If
        End If

        '管轄が選択されているかのチェック
        If IsDBNull(cmbAddrKen.SelectedValue) Then
            Me.tabTab1.SelectedIndex = 1
            cmbAddrKen.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If

        '管轄区が選択されているかのチェック
        If IsDBNull(cmbAddr.SelectedValue) Then
            Me.tabTab1.SelectedIndex = 1
            cmbAddr.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If

        '管轄住所文字数チェック
        If cmbAddrKen.SelectedText.Length + cmbAddr.SelectedText.Length + txtAddr.Text.Length > 100 Then
            Me.tabTab1.SelectedIndex = 1
            txtAddr.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If
        '管轄住所カナ文字数チェック
        If txtAddrKana.Text.Length > 200 Then
            Me.tabTab1.SelectedIndex = 1
            txtAddrKana.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If

        '電話番号がすべて入力されているかのチェック
        If txtTel1.Text.Length <> 0 Or txtTel2.Text.Length <> 0 Then
            If txtTel2.Text.Length = 0 Then
                Me.tabTab1.SelectedIndex = 1
                txtTel2.Focus()
                AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
                Return False
            End If
            If txtTel3.Text.Length = 0 Then
                Me.tabTab1.SelectedIndex = 1
                txtTel3.Focus()
                AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
                Return False
            End If
        End If



        '電話番号1長さチェック
        If (txtTel1.Text & txtTel2.Text & txtTel3.Text).Length <> 0 AndAlso Not Regex.IsMatch(txtTel1.Text, "\d") Then
            Me.tabTab1.SelectedIndex = 1
            txtTel1.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If

        '電話番号2長さチェック
        If (txtTel1.Text & txtTel2.Text & txtTel3.Text).Length <> 0 AndAlso Not Regex.IsMatch(txtTel2.Text, "\d") Then
            Me.tabTab1.SelectedIndex = 1
            txtTel2.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If

        '電話番号3長さチェック
        If (txtTel1.Text & txtTel2.Text & txtTel3.Text).Length <> 0 AndAlso Not Regex.IsMatch(txtTel3.Text, "\d") Then
            Me.tabTab1.SelectedIndex = 1
            txtTel3.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If

        ' The three parts together may have at most 11 characters. For example, 3+4+4 = 11 passes
        ' and 4+4+4 = 12 fails. Focus then goes to the first part.
        If txtTel1.Text.Length + txtTel2.Text.Length + txtTel3.Text.Length > 11 Then
            Me.tabTab1.SelectedIndex = 1
            txtTel1.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If

        '電話番号3文字数チェック
        If txtTel3.Text.Length <> 0 Then
            If txtTel3.Text.Length <> 4 Then
                Me.tabTab1.SelectedIndex = 1
                txtTel3.Focus()
                AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
                Return False
            End If
        End If
        '生年月日文字数チェック
        If txtBirthday.Text.Length <> 0 Then
            ' The birthday is optional. If it is entered, it must parse as a date and
            ' GetJapaneseEra must not return 0 for it.
            If IsDate(txtBirthday.Text) = False OrElse AppHelpers.GetJapaneseEra(CDate(txtBirthday.Text)) = 0 Then
                Me.tabTab1.SelectedIndex = 2
                txtBirthday.Focus()
                AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
                Return False
            End If
        End If
        '職業文字数チェック
        If txtSyokugyo.Text.Length > 20 Then
            Me.tabTab1.SelectedIndex = 2
            txtSyokugyo.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If

        '雇用先名文字数チェック
        If txtYago.Text.Length > 30 Then
            Me.tabTab1.SelectedIndex = 2
            txtYago.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If

        '雇用名仮名文字数チェック
        If txtYagoKana.Text.Length > 60 Then
            Me.tabTab1.SelectedIndex = 2
            txtYagoKana.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If

        '使用者世帯文字数チェック
        If txtSetainusi.Text.Length > 30 Then
            Me.tabTab1.SelectedIndex = 2
            txtSetainusi.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If
        '続柄文字数チェック
        If txtZokugara.Text.Length > 5 Then
            Me.tabTab1.SelectedIndex = 2
            txtZokugara.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If

        If txtSekininsya.Text.Length > 30 Then
            Me.tabTab1.SelectedIndex = 2
            txtSekininsya.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If

        '農園文字数チェック
        If txtNouen.Text.Length > 30 Then
            With Me.tabTab1
                .SelectedIndex = 2
            End With
            txtNouen.Focus()
            AppHelpers.ShowMessage("MSG008", MessageBoxIcon.Exclamation)
            Return False
        End If

        ' True is reached only after every check above has passed.
        Return True

    End Function

End Class
