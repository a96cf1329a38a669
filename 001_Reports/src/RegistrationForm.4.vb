' Builds check-digit codes and moves one taxpayer record between the form and the database.
' BuildCode14 pads a code to 14 digits and asks ComputeCheckDigit for a digit for each 7-digit
' half, while BuildCode11 computes a single mod-11 digit by itself. LoadRecord reads the first row
' of the master table into the form, sets the tax-office combos from an in-memory table, and uses
' regular expressions and the address table to split company details into postal, address and
' phone fields. SaveRecord writes the form back inside one transaction on the shared connection
' and command of Database2. Both database methods log any exception, return False instead of
' throwing, and always close the connection in Finally.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions

Partial Public Class RegistrationForm
    Inherits System.Windows.Forms.Form

#Region "メソッド"
    ''' <summary>
    ''' 14桁のコードにチェックデジットを付加する
    ''' 引数:s コード(14桁以下、0パディング)
    ''' 戻り値:コードとチェックデジット。数字以外を含む場合は空文字を返します。
    ''' </summary>
    Private Function BuildCode14(ByVal s As String) As String
        ' checkDigit selects the weighting scheme that ComputeCheckDigit uses for both halves, so
        ' both halves always use the same scheme.
        Dim checkDigit As Boolean
        Dim a As String
        Dim b As String
        Dim tmp As String = s

        ' Longer input is cut to its first 14 characters. Shorter input is then left-padded with
        ' '0', so for example "123" becomes eleven zeros followed by 123.
        If s.Length > 14 Then
            tmp = tmp.Substring(0, 14)
        End If

        tmp = tmp.PadLeft(14, "0")

        ' The two characters at indexes 10 and 11 of the padded code choose the scheme: a match
        ' selects the alternating 3/1 weighting with mod 10, and anything else selects the
        ' position weighting with mod 11.
        If tmp.Substring(10, 2) = TextTransformer.TransformAndIntern("0ı") Then
            checkDigit = True
        Else
            checkDigit = False
        End If

        ' Each half is checked separately: characters 0 to 6 give the first digit and characters 7
        ' to 13 give the second.
        Dim part1 As String = tmp.Substring(0, 7)
        Dim part2 As String = tmp.Substring(7, 7)
        a = ComputeCheckDigit(part1, checkDigit)
        b = ComputeCheckDigit(part2, checkDigit)

        ' An empty result from either half means it contained a non-digit character, and the whole
        ' code is rejected.
        If a = "" OrElse b = "" Then
            Return ""
        End If

        ' The result is 16 characters long: the 14 padded digits, then the check digit of the
        ' first half, then that of the second.
        Return part1 & part2 & a & b

    End Function
    ''' <summary>
    ''' チェックデジット算出関数
    ''' 引数s 7桁の数字
    ''' 戻り値:チェックデジット1桁を返します。数字以外を含む場合は空文字を返します。
    ''' </summary>
    Private Function ComputeCheckDigit(ByVal s As String, ByVal checkDigit As Boolean) As String
        ' sum is a local variable, so it starts at 0 on every call. The method expects s to hold
        ' at least 7 characters, because Substring throws for a shorter string.
        Dim sum As Integer
        Dim rs As Integer
        Dim digit As Integer
        Dim weight As Integer

        ' i counts positions from the right, so i = 1 is the last character and i = 7 is the
        ' first.
        For i As Integer = 1 To 7
            Dim c As String = s.Substring(7 - (i), 1)

            Dim sv As Integer = AscW(c)

            ' Character codes 48 to 57 are '0' to '9'. Any other character ends the call at once
            ' with an empty string, and the partial sum is discarded.
            Select Case (sv)
                Case Is < 48
                    Return ""
                Case Is > 57
                    Return ""
                Case Else
                    digit = AscW(c) - 48
            End Select
            Dim ct As Boolean = checkDigit
            ' In the mod-10 scheme, odd positions from the right weigh 3 and even ones weigh 1. In
            ' the mod-11 scheme, the weight is the position itself, from 1 to 7.
            If ct Then
                If (i Mod 2) = 0 Then
                    weight = 1
                Else
                    weight = 3
                End If
            Else
                weight = i
            End If
            sum += digit * weight
        Next

        ' Example "1234567": the 3/1 weights give 21+6+15+4+9+2+3 = 60, so 10 - 0 = 10. The
        ' position weights give 7+12+15+16+15+12+7 = 84, and 84 mod 11 = 7, so 11 - 7 = 4.
        If checkDigit Then
            rs = (10 - (sum Mod 10))
        Else
            rs = (11 - (sum Mod 11))
        End If
        ' This reduces a result of 10 to 0 in either scheme, and reduces 11 (a mod-11 remainder of
        ' 0) to 1, so the value is always a single digit from 0 to 9.
        rs = rs Mod 10
        ' The digit is returned as text through a fixed format string.
        Return rs.ToString(TextTransformer.TransformAndIntern("1"))

    End Function

    ''' <summary>
    ''' 11桁のコードにチェックデジットを付加する
    ''' </summary>
    Private Function BuildCode11(ByVal s As String) As String
        Dim rs2 As Integer
        ' Like BuildCode14, input is cut to 11 characters and then left-padded with '0' to exactly
        ' 11.
        Dim tmp As String = s

        If s.Length > 11 Then
            tmp = tmp.Substring(0, 11)
        End If

        tmp = tmp.PadLeft(11, "0")

        ' Positions run from the right. Positions 1 to 6 weigh 2 to 7, and positions 7 to 11 weigh
        ' 2 to 6, so the weights repeat from 2 after 7.
        For i As Integer = 1 To 11
            Dim c As String = tmp.Substring(11 - (i), 1)

            Dim sv As Integer = AscW(c)
            Select Case (sv)
                Case Is < 48
                    Return ""
                Case Is > 57
                    Return ""
                Case Else

                    Dim digit As Integer = AscW(c) - 48
                    Dim ni As Integer
                    If (i <= 6) Then
                        ni = i + 1
                    Else
                        ni = (i - 5)
                    End If
                    rs2 += digit * ni

            End Select
        Next

        ' A result of 10 or 11 (a remainder of 1 or 0) becomes 0. For example, "00000000001" gives
        ' sum 2 and 11 - 2 = 9.
        rs2 = (11 - (rs2 Mod 11))
        If (rs2 >= 10) Then
            rs2 = 0
        End If

        ' The returned code is the 11 padded digits followed by the formatted check digit. Any
        ' non-digit character returns an empty string instead.
        Return tmp + rs2.ToString(TextTransformer.TransformAndIntern("1"))
    End Function

    ''' <summary>
    ''' 納税者情報を読み込んで画面に表示する
    ''' </summary>
    ''' <returns>正常に読み込めた場合 True</returns>
    Private Function LoadRecord() As Boolean
        ' ret becomes True only after every step below has finished. An exception part way through
        ' leaves the form partly filled and returns False.
        Dim ret As Boolean = False

        Try
            Dim dr As OleDbDataReader
            Dim sql As String = String.Empty

            Dim dv As DataView
            Dim wkstr As String
            Dim zsCd As Object = DBNull.Value
            Dim zsCode As Object = DBNull.Value
            Dim sexKbn As Object = DBNull.Value

            Database2.OpenConnection()

            '納税者マスタから各情報を取得
            sql = "SELECT " & vbCrLf
            ' The query has no WHERE clause, so only the first row returned by the table is shown
            ' on the form.
            sql += "  M.RIYOSYA_NO " & vbCrLf
            sql += TextTransformer.TransformAndIntern("0įȮ̭Ьԫتܥࡩऩ瀈姜獶㶰㻾㿈")
            sql += ", M.SUBMIT_DATE " & vbCrLf
            sql += ", M.SIMEI_KANA " & vbCrLf
            sql += ", M.ADDRESS_KANA " & vbCrLf
            sql += TextTransformer.TransformAndIntern(".ĭȬ̫Ъԩبܫࡧफ缛啷權棤")
            sql += TextTransformer.TransformAndIntern(".ĭȬ̫Ъԩبܫࡧफ樣夦弸弇")
            sql += ", M.SHOKUGYO " & vbCrLf
            sql += ", M.TRADE_KANJI "
            sql += ", M.TRADE_KANA " & vbCrLf
            sql += ", M.SETAI_NUSI " & vbCrLf
            sql += ", M.ZOKUGARA " & vbCrLf
            sql += ", M.SEKININSYA " & vbCrLf
            sql += ", M.NOUEN " & vbCrLf
            sql += "From NOZEISYA_M1 M " & vbCrLf
            Database2.SharedCommand.CommandText = sql

            dr = Database2.SharedCommand.ExecuteReader()

            ' If the table has no rows, every text box keeps its current text, and zsCd and sexKbn
            ' stay DBNull, so the combos below fall back to index 0.
            If dr.Read() Then
                Me.txtRiyosyaNo.Text = AppHelpers.ToStringOrDefault(dr(TextTransformer.TransformAndIntern("刮琮舀衜嘦灨嗶")), TextTransformer.TransformAndIntern(""))

                zsCd = dr(TextTransformer.TransformAndIntern("稈叜絶㎰㓾㗈"))

                If Not IsDBNull(dr(TextTransformer.TransformAndIntern("揓僸柤"))) Then '提出日
                    Dim d As DateTime = CDate(dr(TextTransformer.TransformAndIntern("揓僸柤")))
                    ' A stored date of 2001-01-01 is left blank on screen. Other dates are shown
                    ' as the era code, the era year, then month and day separated by the fixed
                    ' text.
                    If d <> DateSerial(2001, 1, 1) Then
                        Me.txtSubmitDate.Text = AppHelpers.GetEraCode(d) & AppHelpers.GetJapaneseEraYear(d).ToString(TextTransformer.TransformAndIntern("1")) & TextTransformer.TransformAndIntern("/") & d.Month.ToString(TextTransformer.TransformAndIntern("1")) & TextTransformer.TransformAndIntern("/") & d.Day.ToString(TextTransformer.TransformAndIntern("1"))
                    End If
                End If

                Me.txtSimeiKana.Text = AppHelpers.ToStringOrDefault(dr(TextTransformer.TransformAndIntern("氋唎㊩㏋")), TextTransformer.TransformAndIntern(""))
                Me.txtAddrKana.Text = AppHelpers.ToStringOrDefault(dr(TextTransformer.TransformAndIntern("佋捃㊩㏋")), TextTransformer.TransformAndIntern(""))
                If Not IsDBNull(dr(TextTransformer.TransformAndIntern("甛彷攊曤"))) Then '生年月日
                    Dim d As DateTime = CDate(dr(TextTransformer.TransformAndIntern("甛彷攊曤")))
                    If d <> DateSerial(2001, 1, 1) Then
                        Me.txtBirthday.Text = AppHelpers.GetEraCode(d) & AppHelpers.GetJapaneseEraYear(d).ToString(TextTransformer.TransformAndIntern("1")) & TextTransformer.TransformAndIntern("/") & d.Month.ToString(TextTransformer.TransformAndIntern("1")) & TextTransformer.TransformAndIntern("/") & d.Day.ToString(TextTransformer.TransformAndIntern("1"))
                    End If
                End If
                ' 性別区分
                sexKbn = dr(TextTransformer.TransformAndIntern("怣匦儸儇"))
                ' 職業
                Me.txtSyokugyo.Text = AppHelpers.ToStringOrDefault(dr(TextTransformer.TransformAndIntern("聵桬")), TextTransformer.TransformAndIntern(""))
                ' 屋号
                Me.txtYago.Text = AppHelpers.ToStringOrDefault(dr(TextTransformer.TransformAndIntern("屉勶")), TextTransformer.TransformAndIntern(""))
                ' 屋号ｶﾅ
                Me.txtYagoKana.Text = AppHelpers.ToStringOrDefault(dr(TextTransformer.TransformAndIntern("屏勴㊩㏋")), TextTransformer.TransformAndIntern(""))
                ' 世帯主
                Me.txtSetainusi.Text = AppHelpers.ToStringOrDefault(dr(TextTransformer.TransformAndIntern("专弫䰸漍倌")), TextTransformer.TransformAndIntern(""))
                ' 続柄
                Me.txtZokugara.Text = AppHelpers.ToStringOrDefault(dr(TextTransformer.TransformAndIntern("专弫䰸纘揅")), TextTransformer.TransformAndIntern(""))
                ' 作成責任者
                Me.txtSekininsya.Text = AppHelpers.ToStringOrDefault(dr(TextTransformer.TransformAndIntern("絊甃躨䷸萇儌")), TextTransformer.TransformAndIntern(""))
                Me.txtNouen.Text = AppHelpers.ToStringOrDefault(dr(TextTransformer.TransformAndIntern("辱嘐嘌")), TextTransformer.TransformAndIntern(""))
            End If
            ' The reader is closed as soon as the single row has been read, before the combo and
            ' company-info work below.
            dr.Close()

            '税務所コンボボックスを初期表示にする
            If Not IsDBNull(zsCd) Then

                ' The filter is built around the stored office code, and the first matching row of
                ' _taxOfficeTable supplies the prefecture code.
                Dim zsWhere As String = TextTransformer.TransformAndIntern("") & AppHelpers.ToStringOrDefault(zsCd, TextTransformer.TransformAndIntern("")) + TextTransformer.TransformAndIntern("&")
                dv = New DataView(Me._taxOfficeTable, zsWhere, TextTransformer.TransformAndIntern(""), DataViewRowState.CurrentRows)

                ' An office code that is not in _taxOfficeTable is reset to DBNull, so both office
                ' combos fall back to their first entry instead of receiving an unknown value.
                If dv.Count = 0 Then
                    zsCd = DBNull.Value
                Else
                    zsCode = dv(0)(TextTransformer.TransformAndIntern("眎唌"))
                End If

            End If

            ' 税務所県コード
            If IsDBNull(zsCode) Then
                Me.TaxOfficePrefecture.SelectedIndex = 0
            Else
                Me.TaxOfficePrefecture.SelectedValue = zsCode
            End If
            ' The office combo is bound for whichever prefecture is now selected, and the office
            ' itself is selected only after this call.
            BindTaxOfficeCombo(Me.TaxOfficePrefecture.SelectedValue)
            ' コードで関連する税務所を表示
            If IsDBNull(zsCd) Then
                Me.TaxOffice.SelectedIndex = 0
            Else
                Me.TaxOffice.SelectedValue = zsCd
            End If

            If IsDBNull(sexKbn) Then
                Me.Sex.SelectedIndex = 0
            Else
                Me.Sex.SelectedValue = sexKbn
            End If

            ' The company name, address, phone and fax used below come from LoadCompanyInfo and
            ' not from the taxpayer row.
            Dim d1 As ReportHelpers.CompanyInfo
            d1 = ReportHelpers.LoadCompanyInfo()


            Dim pat As String() = New String(3) {}
            Dim addr As String
            Dim mc As Match
            txtSimei.Text = d1.CompanyName
            addr = d1.CompanyAddress.Trim()
            '郵便番号セット
            pat(0) = TextTransformer.TransformAndIntern("稈フブファフぐフ")
            pat(1) = TextTransformer.TransformAndIntern("稈ブーファーぐー")
            ' The patterns are tried in order, and the first one that matches fills both
            ' postal-code boxes. If neither matches, the boxes are left unchanged.
            For i As Integer = 0 To 1
                If System.Text.RegularExpressions.Regex.IsMatch(addr, pat(i)) Then
                    mc = Regex.Match(addr, pat(i))
                    txtPost1.Text = mc.Groups(TextTransformer.TransformAndIntern("")).Value
                    txtPost2.Text = mc.Groups(TextTransformer.TransformAndIntern("")).Value
                    Exit For
                End If
            Next

            '都道府県
            cmbAddrKen.SelectedIndex = 0
            ' The address combos are reset to their first prefecture and first entry, so the
            ' lookups below only change them when a table row matches.
            BindAddressCombo(cmbAddrKen.SelectedValue)
            cmbAddr.SelectedIndex = 0

            Dim addr2 As String
            ' The text in addr2 comes from CompanyPhone. Each lookup that matches removes from its
            ' front as many characters as the matched table value holds.
            addr2 = d1.CompanyPhone.Trim()

            If addr2.Length <> 0 Then

                wkstr = TextTransformer.TransformAndIntern("&") & addr2 & TextTransformer.TransformAndIntern("")
                ' First pass: the text is matched against _addressTable, and the first row in the
                ' fixed sort order sets the prefecture.
                dv = New DataView(_addressTable, wkstr, TextTransformer.TransformAndIntern("眀ㆸ㋶㏀Фԧ堄吿紾湒㪩㯋"), DataViewRowState.CurrentRows)

                If dv.Count = 0 Then
                Else
                    '都道府県
                    cmbAddrKen.SelectedValue = dv(0)(TextTransformer.TransformAndIntern("眈ㆰ㋾㏈"))

                    BindAddressCombo(cmbAddrKen.SelectedValue)

                    ' Only the length of the matched value is used to strip the prefix, so the
                    ' text is assumed to begin with that value.
                    addr2 = addr2.Substring(AppHelpers.ToStringOrDefault(dv(0)(TextTransformer.TransformAndIntern("眎唌")), TextTransformer.TransformAndIntern("")).Length()).Trim()

                End If
            End If

            If addr2.Length <> 0 Then
                ' 都道府県と市区郡町村に分割する

                wkstr = TextTransformer.TransformAndIntern("&") & addr2 & TextTransformer.TransformAndIntern("")

                ' Second pass: when a prefecture is selected, the filter also adds its integer
                ' code, which narrows the match to that prefecture.
                If Not (IsDBNull(Me.cmbAddrKen.SelectedValue)) Then
                    wkstr = wkstr + TextTransformer.TransformAndIntern("") & AppHelpers.ToIntegerOrDefault(cmbAddrKen.SelectedValue, 0)
                End If

                dv = New DataView(_addressTable, wkstr, TextTransformer.TransformAndIntern("眀ㆸ㋶㏀Фԧ堄吿紾湒㪩㯋"), DataViewRowState.CurrentRows)

                If dv.Count = 0 Then
                Else
                    '都道府県
                    cmbAddrKen.SelectedValue = dv(0)(TextTransformer.TransformAndIntern("眈ㆰ㋾㏈"))

                    ' The address combo is rebound for the prefecture found before its value is
                    ' set from the same row.
                    BindAddressCombo(cmbAddrKen.SelectedValue)

                    '都道府県、市区郡町村
                    cmbAddr.SelectedValue = dv(0)(TextTransformer.TransformAndIntern("帅刼眿摕㒰㗾㛈"))

                    addr2 = addr2.Substring(AppHelpers.ToStringOrDefault(dv(0)(TextTransformer.TransformAndIntern("帇刾眹摓倌")), TextTransformer.TransformAndIntern("")).Length()).Trim()
                End If

            End If

            ' 以下、区町号と建物名。
            txtAddr.Text = addr2

            ' 電話番号
            Dim telNo As String
            ' The fax text is tried against four patterns in order. The first match fills the
            ' three phone boxes from named groups, and no match leaves them unchanged.
            telNo = d1.CompanyFax.Trim()

            pat(0) = TextTransformer.TransformAndIntern("ŦɮṀ")
            pat(1) = TextTransformer.TransformAndIntern("ŦɮṀ")
            pat(2) = TextTransformer.TransformAndIntern("ŦɮṀ")
            pat(3) = TextTransformer.TransformAndIntern("ŦɮṀ")

            For i As Integer = 0 To 3
                If System.Text.RegularExpressions.Regex.IsMatch(telNo, pat(i)) Then
                    mc = Regex.Match(telNo, pat(i))
                    txtTel1.Text = mc.Groups(TextTransformer.TransformAndIntern("pŦɮ̰")).Value
                    txtTel2.Text = mc.Groups(TextTransformer.TransformAndIntern("pŦɮ̳")).Value
                    txtTel3.Text = mc.Groups(TextTransformer.TransformAndIntern("pŦɮ̲")).Value
                    Exit For
                End If
            Next

            ret = True

        Catch ex As Exception
            ' Every exception is logged and swallowed here, so callers see only the False result.
            AppHelpers.LogException(ex)
        Finally
            ' The connection is closed whether or not loading succeeded.
            Database2.CloseConnection()
        End Try
        Return ret
    End Function


    ''' <summary>
    ''' 入力内容を保存する関数
    ''' </summary>
    ''' <returns>正常に保存できた場合 True</returns>
    Private Function SaveRecord() As Boolean

        ' tran stays Nothing until BeginTransaction succeeds, so the Catch block rolls back only a
        ' transaction that really began.
        Dim tran As OleDbTransaction = Nothing
        Dim ret As Boolean = False

        Try
            Dim cpms As OleDbParameterCollection
            Dim where As String = String.Empty

            Database2.OpenConnection()
            ' The transaction is attached to the shared command, so both statements below run and
            ' commit or roll back together.
            tran = Database2.SharedConnection.BeginTransaction()
            Database2.SharedCommand.Transaction = tran

            ' A fixed statement runs on the shared command inside the transaction before the new
            ' data is written.
            Call Database2.ExecuteSql(Database2.SharedCommand, TextTransformer.TransformAndIntern("汽窑擽勾嚘鴇烯"))

            ' データ追加
            cpms = Database2.SharedCommand.Parameters
            where = TextTransformer.TransformAndIntern("")
            where += TextTransformer.TransformAndIntern("")
            where += TextTransformer.TransformAndIntern("""ĩ")
            where += TextTransformer.TransformAndIntern("+Īȩ̨嘮瀮蘀豜娦籨姶")
            where += TextTransformer.TransformAndIntern("*ĩȨ̫縈埜祶㞰㣾㧈")
            where += TextTransformer.TransformAndIntern("'Ħȥ̨染哸揤")
            where += TextTransformer.TransformAndIntern("(ħȦ̩栋儎㚩㟋")
            where += TextTransformer.TransformAndIntern("")
            where += TextTransformer.TransformAndIntern("(ħȦ̩焛孷愊拤")
            where += TextTransformer.TransformAndIntern("(ħȦ̩搣圦唸唇")
            where += TextTransformer.TransformAndIntern("&ĥȤ̯葵汬")
            where += TextTransformer.TransformAndIntern("&ĥȤ̯塉囶")
            where += TextTransformer.TransformAndIntern("(ħȦ̩塏围㚩㟋")
            where += TextTransformer.TransformAndIntern("")
            where += TextTransformer.TransformAndIntern("")
            where += TextTransformer.TransformAndIntern("*ĩȨ̫祊焃誨䧸蠇崌")
            where += TextTransformer.TransformAndIntern("'Ħȥ̨讱刐刌")
            where += TextTransformer.TransformAndIntern("""Ĩ")
            where += TextTransformer.TransformAndIntern("")
            where += TextTransformer.TransformAndIntern("""ĩ")
            where += TextTransformer.TransformAndIntern("%Ĥȣ̢о")
            where += TextTransformer.TransformAndIntern("%Ĥȣ̮о")
            where += TextTransformer.TransformAndIntern("%Ĥȣ̮о")
            where += TextTransformer.TransformAndIntern("%Ĥȣ̮о")
            where += TextTransformer.TransformAndIntern("%Ĥȣ̮о")
            where += TextTransformer.TransformAndIntern("%Ĥȣ̮о")
            where += TextTransformer.TransformAndIntern("%Ĥȣ̮о")
            where += TextTransformer.TransformAndIntern("%Ĥȣ̮о")
            where += TextTransformer.TransformAndIntern("%Ĥȣ̮о")
            where += TextTransformer.TransformAndIntern("%Ĥȣ̮о")
            where += TextTransformer.TransformAndIntern("%Ĥȣ̮о")
            where += TextTransformer.TransformAndIntern("%Ĥȣ̮о")
            where += TextTransformer.TransformAndIntern("%Ĥȣ̮о")
            where += TextTransformer.TransformAndIntern("%Ĥȣ̮о")
            where += TextTransformer.TransformAndIntern("""Ĩ")
            ' The same shared command is reused for the insert, so its parameters are cleared
            ' first to drop any left from earlier use.
            Database2.SharedCommand.CommandText = where
            cpms.Clear()
            ' OleDb binds parameters by the order in which they are added, not by their names, so
            ' this order must match the order of placeholders in the command text.
            cpms.Add(TextTransformer.TransformAndIntern("刮琮"), CObj(AppHelpers.ValueOrDbNull(Me.txtRiyosyaNo.Text)))
            cpms.Add(TextTransformer.TransformAndIntern("稈叜絶"), CObj(AppHelpers.ValueOrDbNull(Me.TaxOffice.SelectedValue)))
            ' An empty date box is stored as DBNull. IIf evaluates both branches, so
            ' ToDateOrDefault is called even when the box is empty.
            cpms.Add(TextTransformer.TransformAndIntern("揓僸"), IIf(Me.txtSubmitDate.Text = TextTransformer.TransformAndIntern(""), DBNull.Value, AppHelpers.ToDateOrDefault(Me.txtSubmitDate.Text, Nothing)))
            cpms.Add(TextTransformer.TransformAndIntern("氋唎"), CObj(AppHelpers.ValueOrDbNull(Me.txtSimeiKana.Text)))
            cpms.Add(TextTransformer.TransformAndIntern("佋捃"), CObj(AppHelpers.ValueOrDbNull(Me.txtAddrKana.Text)))
            cpms.Add(TextTransformer.TransformAndIntern("甛彷攊曤"), IIf(Me.txtBirthday.Text = TextTransformer.TransformAndIntern(""), DBNull.Value, AppHelpers.ToDateOrDefault(Me.txtBirthday.Text, Nothing)))
            cpms.Add(TextTransformer.TransformAndIntern("怣匦"), CObj(AppHelpers.ValueOrDbNull(Me.Sex.SelectedValue)))
            cpms.Add(TextTransformer.TransformAndIntern("聵桬"), CObj(AppHelpers.ValueOrDbNull(Me.txtSyokugyo.Text)))
            cpms.Add(TextTransformer.TransformAndIntern("屉勶"), CObj(AppHelpers.ValueOrDbNull(Me.txtYago.Text)))
            cpms.Add(TextTransformer.TransformAndIntern("屏勴"), CObj(AppHelpers.ValueOrDbNull(Me.txtYagoKana.Text)))
            cpms.Add(TextTransformer.TransformAndIntern("专弫"), CObj(AppHelpers.ValueOrDbNull(Me.txtSetainusi.Text)))
            cpms.Add(TextTransformer.TransformAndIntern("纘揅"), CObj(AppHelpers.ValueOrDbNull(Me.txtZokugara.Text)))
            cpms.Add(TextTransformer.TransformAndIntern("絊甃"), CObj(AppHelpers.ValueOrDbNull(Me.txtSekininsya.Text)))
            cpms.Add(TextTransformer.TransformAndIntern("辱嘐"), CObj(AppHelpers.ValueOrDbNull(Me.txtNouen.Text)))
            ' Any failure here, or in the earlier statement, jumps to the Catch block before
            ' Commit, and nothing is kept.
            Database2.SharedCommand.ExecuteNonQuery()

            '----------------------------------------

            tran.Commit()
            ' True is returned only after Commit has succeeded.
            ret = True

        Catch ex As Exception
            ' After rollback the exception is logged and swallowed, and the method returns False.
            If IsNothing(tran) = False Then
                tran.Rollback()
            End If
            AppHelpers.LogException(ex)
        Finally
            ' The connection is closed after commit or rollback on every path.
            Database2.CloseConnection()
        End Try

        Return ret

    End Function
#End Region

End Class
