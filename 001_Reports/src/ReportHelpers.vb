''' <summary>
''' Shared helpers for the reports: they read and write the 環境設定 table through OleDb, compute a
''' balance from condetail rows, build a version label from a registry and config file check, load
''' embedded image and icon resources, limit grid output by row counts, and recolor ActiveReports
''' controls. Each database method opens its own connection from
''' Database2.BuildConnectionString(2016, Nothing) and runs its commands. It logs any exception
''' through AppHelpers.LogException without rethrowing, then closes the reader, command and
''' connection in Finally, so callers get default or partly filled results on failure.
''' GetVersionLabel and GetResourceName depend on IsRegistered, which checks ConfigFileExists before
''' it reads the registry. ApplyControlColor sets controls to vistaColor, and ApplyBlackPrintColors
''' turns that same color back to black.
''' </summary>
Friend Module ReportHelpers

    ''' <summary>
    ''' Filled by LoadCompanyInfo, where each field passes through AppHelpers.ToStringOrDefault with
    ''' "" as its fallback.
    ''' </summary>
    Public Structure CompanyInfo
        Public CompanyName As String
        Public CompanyAddress As String
        Public CompanyPhone As String
        Public CompanyFax As String
        Public CompanyEmail As String
        Public CompanyWebsite As String
    End Structure

    '' バージョン情報取得
    Public Function LoadCompanyInfo() As CompanyInfo

        ' The reader is declared without a value so that Finally can test it against Nothing when
        ' Open or ExecuteReader fails before it is set.
        Dim dt As OleDb.OleDbDataReader

        Dim gv As New CompanyInfo

        ''データベースの接続を作成
        Dim CN As New OleDb.OleDbConnection(Database2.BuildConnectionString(2016, Nothing))
        Dim cm As New OleDb.OleDbCommand

        Try
            ''データベースの接続を開く
            CN.Open()

            ''コマンドの設定
            cm.Connection = CN
            ''パラメータ付きの値を設定
            cm.CommandText = "SELECT * FROM 環境設定"
            '' ExecuteReader： SELECT文の実行

            dt = cm.ExecuteReader

            ' Only the first row of 環境設定 is read. If there is no row, nothing is assigned and gv
            ' keeps the Nothing strings of a new structure.
            If dt.Read Then

                gv.CompanyName = CStr(AppHelpers.ToStringOrDefault(dt("吏卌"), ""))
                gv.CompanyAddress = CStr(AppHelpers.ToStringOrDefault(dt("郱亼睨僶"), ""))
                gv.CompanyPhone = CStr(AppHelpers.ToStringOrDefault(dt("佌捂ﴐ"), ""))
                gv.CompanyFax = CStr(AppHelpers.ToStringOrDefault(dt("Ｗ︧ﴭ"), ""))
                gv.CompanyEmail = CStr(AppHelpers.ToStringOrDefault(dt("Ｅ︣ﴹ"), ""))
                gv.CompanyWebsite = CStr(AppHelpers.ToStringOrDefault(dt("IŢɫͭ"), ""))
            End If


        Catch ex As Exception
            AppHelpers.LogException(ex)
        Finally
            If dt IsNot Nothing Then dt.Close()
            cm.Dispose()
            CN.Close()
            CN.Dispose()
        End Try
        ' This is assigned after Finally, so an exception partway through the reads returns the
        ' fields already copied.
        LoadCompanyInfo = gv
    End Function

    Public Structure RecordInfo
        Public RecordId As Integer
        Public RecordName As String
        Public RecordCode As String
        Public RecordNote As String
    End Structure

    '' 環境設定の取得
    Public Function LoadDisplayStyle(世代 As Integer) As DisplayStyle

        Dim dt As OleDb.OleDbDataReader

        Dim kv As New DisplayStyle

        ''データベースの接続を作成
        Dim CN As New OleDb.OleDbConnection(Database2.BuildConnectionString(2016, Nothing))
        Dim cm As New OleDb.OleDbCommand

        Try
            ''データベースの接続を開く
            CN.Open()

            ''コマンドの設定
            cm.Connection = CN
            ''パラメータ付きの値を設定
            cm.CommandText = "SELECT * FROM 環境設定 WHERE 世代<=?"

            ' OleDb matches ? markers by position, so the empty parameter name does not matter,
            ' but the order of the Add calls must follow the order of the markers.
            With cm.Parameters
                .Add("", AppHelpers.ValueOrDbNull(世代))
            End With
            '' ExecuteReader： SELECT文の実行

            dt = cm.ExecuteReader

            ' Only the first row that meets 世代<=? is used. With no ORDER BY, the provider decides
            ' which qualifying row comes first.
            If dt.Read Then

                kv.StyleId = CInt(AppHelpers.ToIntegerOrDefault(dt(""), 0))

                kv.StyleName = CStr(AppHelpers.ToStringOrDefault(dt("秒矬嘌"), ""))

                kv.StyleFontName = CStr(AppHelpers.ToStringOrDefault(dt(""), ""))
                ' When the font name column is empty, StyleName is reused as the font name.
                If kv.StyleFontName = "" Then kv.StyleFontName = kv.StyleName

                kv.StyleFontSize = CStr(AppHelpers.ToStringOrDefault(dt("候撼㊻㎧㓊㗪"), ""))

                kv.StyleFontStyle = CStr(AppHelpers.ToStringOrDefault(dt("貾撼㊻㎧㓊㗪"), ""))

                kv.StyleAlignment = CInt(AppHelpers.ToIntegerOrDefault(dt("佻琫就穩"), 0))

                kv.StyleColorWin32 = CInt(AppHelpers.ToIntegerOrDefault(dt("胏杭聳"), 0))

                ' FromWin32 reads the integer as a COLORREF with red in the low byte. For example,
                ' 255 gives pure red, and 0, the fallback for a null column, gives black.
                kv.StyleColor = ColorTranslator.FromWin32(kv.StyleColorWin32)

            End If

        Catch ex As Exception
            AppHelpers.LogException(ex)
        Finally
            If dt IsNot Nothing Then dt.Close()
            cm.Dispose()
            CN.Close()
            CN.Dispose()

        End Try
        LoadDisplayStyle = kv

    End Function

    ''' <summary>
    ''' Filled by LoadDisplayStyle, where StyleColor is derived from StyleColorWin32. Setting one
    ''' field without the other leaves them out of step.
    ''' </summary>
    Public Structure DisplayStyle
        Public StyleId As Integer
        Public StyleName As String
        Public StyleFontName As String
        Public StyleFontSize As String
        Public StyleFontStyle As String
        Public StyleAlignment As Integer
        Public StyleColorWin32 As Integer
        Public StyleColor As Color
    End Structure

    ''' <summary>
    ''' Picks one of two label strings from IsRegistered(年). Unless isSeireki is True, it then puts
    ''' 年 and a fixed separator in front; for example, 年=2016 with isSeireki False gives "2016", the
    ''' separator, then the label.
    ''' </summary>
    Public Function GetVersionLabel(Optional 年 As Integer = 2016, Optional isSeireki As Boolean = False) As String

        Dim monthFile As Boolean = IsRegistered(年)

        GetVersionLabel = If(monthFile, "辵桫ȥ鑖虱瀱剋", "ゅㅄ㊃㍆鍚蝵猵协ࠤ蚱捯祉")

        Const seirekiCount As Integer = 1

        ' seirekiCount is the constant 1, so only the Case Else branch runs and the outcome
        ' depends on isSeireki alone.
        Select Case seirekiCount
            Case 0
                Exit Function
            Case Else
                If (isSeireki = True) Then
                    Exit Function
                End If
        End Select

        GetVersionLabel = 年 & "幷獊ȡ" & GetVersionLabel

    End Function

    ''データの存在チェック
    Public Function InsertWithTransaction(ByVal 取引種類 As Byte) As Integer
        ' Declared outside Try so that Catch can reach it. It stays Nothing when Open or
        ' BeginTransaction fails, and the IsNothing check then skips Rollback.
        Dim DA As OleDb.OleDbTransaction

        ''データベースの接続を作成
        Dim CN As New OleDb.OleDbConnection(Database2.BuildConnectionString(2016, Nothing))
        Dim cm As New OleDb.OleDbCommand

        ' Returns 0 unless the scalar call below succeeds.
        InsertWithTransaction = 0

        Try
            ''データベースの接続を開く
            CN.Open()

            ''コマンドの設定
            cm.Connection = CN
            ''トランザクションを開始
            DA = CN.BeginTransaction
            ''トランザクション情報をコマンドに反映
            cm.Transaction = DA

            ''パラメータ付きの値を設定
            cm.CommandText = "SELECT 取引種類 FROM 臨時 WHERE 取引種類=?"
            With cm.Parameters
                .Add("", AppHelpers.ValueOrDbNull(取引種類))
            End With

            cm.ExecuteNonQuery()

            ' The result is whatever Database2.ExecuteScalar returns for this command, which still
            ' carries the transaction, and the 取引種類 text. It is converted to Integer with 0 as the
            ' fallback.
            InsertWithTransaction = AppHelpers.ToIntegerOrDefault(Database2.ExecuteScalar(cm, "", "掣瑫", "" & 取引種類.ToString() & ""), 0)

            ''コミット
            DA.Commit()

        Catch ex As Exception
            ''ロールバック
            If Not IsNothing(DA) Then
                ' Undoes the work done under DA before the failure. The function then returns its
                ' last assigned value, usually the 0 from above.
                DA.Rollback()
            End If
            AppHelpers.LogException(ex)
        Finally
            cm.Dispose()

            CN.Close()
            CN.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Starts from initialAmount and adds up two groups of condetail rows dated from stFirst to
    ''' stEnd. It then combines them with a sign chosen by the 取引種類 value stored for 対象月.
    ''' </summary>
    Public Function CalculateBalance(ByVal 日付 As Date, ByVal 対象月 As Integer) As Decimal

        Dim dt As OleDb.OleDbDataReader

        ''データベースの接続を作成
        Dim CN As New OleDb.OleDbConnection(Database2.BuildConnectionString(2016, Nothing))
        Dim cm As New OleDb.OleDbCommand

        Dim initialAmount As Decimal '' 当初金額
        Dim addedAmount As Decimal '' 追加金額(+) 
        Dim deductedAmount As Decimal '' 追加金額(-)
        Dim closingBalance As Decimal '' 締め残高

        ' All four amounts start at zero, so a query that is skipped or returns no rows
        ' contributes nothing to the result.
        closingBalance = 0D
        initialAmount = 0D
        addedAmount = 0D
        deductedAmount = 0D

        Try

            Dim sql As String

            ''データベースの接続を開く
            CN.Open()

            ''コマンドの設定
            cm.Connection = CN

            '当初金額.
            Dim wParams = cm.Parameters

            sql = "SELECT edmin FROM condetail WHERE kyutage='0'"
            wParams.Add("", AppHelpers.ValueOrDbNull(対象月))

            cm.CommandText = sql
            ' Only the first returned row supplies initialAmount.
            dt = cm.ExecuteReader

            If dt.Read() Then
                initialAmount = AppHelpers.ToDecimalOrDefault(dt("望颕榉駙"), 0D)
            End If

            ' The reader must be closed before the command is reused, because an OleDb connection
            ' allows one open reader at a time and the next ExecuteReader would fail.
            dt.Close()

            Dim stFirst, stEnd As Date

            stFirst = DateSerial(2016, 1, 1)
            stEnd = DateAdd("e", -1, 日付)

            ' The range queries run only when 日付 is later than stFirst. For earlier or equal
            ' dates, addedAmount and deductedAmount stay 0 and the result comes from initialAmount
            ' alone.
            If 日付 > stFirst Then

                ''手動 一般・明細 / 売掛金（主に仕入）
                '仕訳処理（手動）.
                sql = "SELECT Sum([cjkingak]) AS SumOfcjkingak, SUM([cmgenka]) AS SumOfcmgenka FROM [condetail] WHERE [sedate] between ? and ?  GROUP BY [syoridkbn], [cmdkbn], [kyutage], [cdkzkkbn]  HAVING ((([syoridkbn])='5' Or ([syoridkbn])='6') AND (([cmdkbn])='8' Or ([cmdkbn])='4') AND (([kyutage])='1' Or ([kyutage])='3') AND (([cdkzkkbn])=?))"
                ' Groups rows by the four code columns and keeps groups with syoridkbn 5 or 6,
                ' cmdkbn 8 or 4, kyutage 1 or 3, and cdkzkkbn equal to 対象月.
                cm.CommandText = sql

                With wParams
                    ' Clear removes the earlier parameters so that the three markers receive
                    ' exactly stFirst, stEnd and 対象月, in that order.
                    .Clear()
                    .Add("", AppHelpers.ValueOrDbNull(stFirst))
                    .Add("", AppHelpers.ValueOrDbNull(stEnd))
                    .Add("", AppHelpers.ValueOrDbNull(対象月))
                End With

                dt = cm.ExecuteReader
                ' GROUP BY can return several rows, so every group row is added in.
                Do While dt.Read
                    addedAmount += AppHelpers.ToDecimalOrDefault(dt("倛撺鏓魌"), 0D)
                Loop

                dt.Close()

                ''買掛金（主に売り上げ）.
                sql = "SELECT Sum([cjkingak]) AS SumOfcjkingak, SUM([cmgenka]) AS SumOfcmgenka FROM [condetail] WHERE [sedate] between ? and ? GROUP BY [syoridkbn], [cmdkbn], [kyutage], [cdkzkkbn]  HAVING ((([syoridkbn])='5' Or ([syoridkbn])='6') AND (([cmdkbn])='8' Or ([cmdkbn])='4') AND (([kyutage])='2' Or ([kyutage])='4') AND (([cdkzkkbn])=?))"
                ' Uses the same filters as the query above, except that kyutage is 2 or 4; its
                ' groups are added to deductedAmount.
                cm.CommandText = sql

                With wParams
                    .Clear()
                    .Add("", AppHelpers.ValueOrDbNull(stFirst))
                    .Add("", AppHelpers.ValueOrDbNull(stEnd))
                    .Add("", AppHelpers.ValueOrDbNull(対象月))
                End With

                dt = cm.ExecuteReader
                Do While dt.Read
                    deductedAmount += AppHelpers.ToDecimalOrDefault(dt("貼撺鏓魌"), 0D)
                Loop
                dt.Close()

            End If

            Dim 取引種類 As Byte
            取引種類 = AppHelpers.ToByteOrDefault(Database2.ExecuteScalar(cm, "秕短儸儇", "秓矯", "" & 対象月.ToString() & ""), 0)
            ' With initial 1000, added 300 and deducted 100, cases 1 and 4 give 1200 and cases 2
            ' and 3 give 800. Any other value, including the 0 fallback, leaves closingBalance at
            ' 0.
            Select Case 取引種類
                Case 1, 4

                    closingBalance = (initialAmount + addedAmount - deductedAmount)
                Case 2, 3

                    closingBalance = (initialAmount + deductedAmount - addedAmount)
            End Select

        Catch ex As Exception
            AppHelpers.LogException(ex)
        Finally
            If dt IsNot Nothing Then dt.Close()
            cm.Dispose()

            CN.Close()
            CN.Dispose()
        End Try

        ' closingBalance is only set at the end of Try, so any exception returns 0.
        CalculateBalance = closingBalance
    End Function

    ''締処理年の取得
    Public Function GetRecordCount(世代 As Integer) As Integer

        Dim dt As OleDb.OleDbDataReader

        ''データベースの接続を作成
        Dim CN As New OleDb.OleDbConnection(Database2.BuildConnectionString(2016, Nothing))
        Dim cm As New OleDb.OleDbCommand

        ' Returns 0 when no row matches 世代, when the conversion falls back, or when an exception
        ' is logged.
        GetRecordCount = 0

        Try
            ''データベースの接続を開く
            CN.Open()

            ''コマンドの設定
            cm.Connection = CN

            ''パラメータ付きの値を設定
            cm.CommandText = "SELECT 有 FROM 環境設定 WHERE 世代=?"

            With cm.Parameters
                .Add("", AppHelpers.ValueOrDbNull(世代))
            End With

            '' ExecuteReader： SELECT文の実行
            dt = cm.ExecuteReader

            If dt.Read Then

                GetRecordCount = AppHelpers.ToIntegerOrDefault(dt("有"), 0)

            End If

            dt.Close()

        Catch ex As Exception
            AppHelpers.LogException(ex)
        Finally
            If dt IsNot Nothing Then dt.Close()
            cm.Dispose()

            CN.Close()
            CN.Dispose()
        End Try
    End Function

    ''締処理年の更新
    Public Sub UpdateRecord([Byte] As Integer, 世代 As Integer)

        ''データベースの接続を作成
        Dim CN As New OleDb.OleDbConnection(Database2.BuildConnectionString(2016, Nothing))
        Dim cm As New OleDb.OleDbCommand

        Try
            ''データベースの接続を開く
            CN.Open()

            ''コマンドの設定
            cm.Connection = CN

            ''パラメータ付きの値を設定
            cm.CommandText = "UPDATE 環境設定 SET 有=? WHERE 世代=?"

            ' The parameters are added in SET-then-WHERE order to match the two markers.
            With cm.Parameters
                .Add("", AppHelpers.ValueOrDbNull([Byte]))
                .Add("", AppHelpers.ValueOrDbNull(世代))
            End With

            cm.ExecuteNonQuery()

        Catch ex As Exception
            AppHelpers.LogException(ex)
        Finally
            cm.Dispose()

            CN.Close()
            CN.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' With outFlg True, it shows the wait cursor on the parent, appends "・・・" to the text and
    ''' refreshes the parent so the text paints before UI-thread work starts. With False, it
    ''' restores the default cursor and plain text. The label must have a parent.
    ''' </summary>
    Public Sub SetLabelStatus(ByRef winControl As UserControl.myLabel, Optional ByVal 文字 As String = "", Optional outFlg As Boolean = False)
        With winControl
            If outFlg = True Then
                .Parent.Cursor = Cursors.WaitCursor
                .Text = 文字 & "・・・"
                .Parent.Refresh()

            Else
                .Parent.Cursor = Cursors.Default
                .Text = 文字
            End If
        End With
    End Sub

    ''' <summary>
    ''' The resource name is a fixed prefix followed by fn. GetManifestResourceStream returns
    ''' Nothing when no resource has that name, and the image and icon loaders then throw when they
    ''' are given that stream.
    ''' </summary>
    Private Function GetResourceStream(ByVal fn As String) As IO.Stream
        Dim myAssembly As Reflection.Assembly = _
            Reflection.Assembly.GetExecutingAssembly()
        Return myAssembly.GetManifestResourceStream( _
            "hťɪͬЯ" & fn)
    End Function

    Public Function LoadImageResource(ByVal fn As String) As Image
        Dim getImg As Image
        getImg = Image.FromStream(GetResourceStream(fn))
        Return getImg
    End Function

    Public Function LoadIconResource(ByVal fn As String) As Icon
        Dim getImg As Icon
        getImg = New Icon(GetResourceStream(fn))
        Return getImg
    End Function

    ''' <summary>
    ''' Produces the name that GetAppIcon and GetAppImage pass to the loaders. titleType True
    ''' returns at once; otherwise the choice follows IsRegistered(2016).
    ''' </summary>
    Private Function GetResourceName(Optional titleType As Boolean = False) As String
        Dim title As String

        If titleType Then
            Return ""
        End If

        Dim monthTable As Boolean = IsRegistered(2016)

        title = If(monthTable, "", "")

        GetResourceName = title

    End Function

    Private Structure RowCounter
        Dim Value As Integer
    End Structure

    ''' <summary>
    ''' Resolves the resource name, then loads it as an icon from the executing assembly.
    ''' </summary>
    Public Function GetAppIcon(Optional titleType As Boolean = False) As Icon
        GetAppIcon = LoadIconResource(GetResourceName(titleType))
    End Function


    Public Function GetAppImage(Optional titleType As Boolean = False) As Image
        GetAppImage = LoadImageResource(GetResourceName(titleType))
    End Function

    ''' <summary>
    ''' Returns True at once when activation passes. Otherwise it takes a limit from AppSettings by
    ''' かんすう, adds the count from Database2.ExecuteScalar to the grid's RowCount, and returns False
    ''' when the total reaches the limit. For example, a limit of 10 with 7 stored and 3 in the grid
    ''' gives False.
    ''' </summary>
    Public Function ValidateGridRows(かんすう As String, irowGrid As UserControl.myC1TrueDBGrid, Optional irowshift_add As Integer = 0, Optional irowshift_over As Integer = 0) As Boolean
        Dim rtn As Boolean = True


        ''出力可否
        If ActivationChecker.IsActivated(ActivationChecker.GetActivationKey()) = True Then
            Return True
        End If

        Dim asencnt As Integer
        Select Case かんすう
            Case "仑謰䴟穩"
                asencnt = AppSettings.gqm
            Case ""
                asencnt = AppSettings.gqn
            Case Else
                ' Any かんすう other than the two listed throws, so callers must pass one of those
                ' keys.
                Throw New Exception("")
        End Select


        Dim cString As String = "2ĿȰ"
        If irowshift_add <> 0 Then
            cString &= "" & irowshift_add
        Else
            cString &= ""
        End If

        ' The extra clauses are appended only when irowshift_over is nonzero and differs from
        ' AppSettings.gsb.
        If irowshift_over <> 0 Then
            If irowshift_over <> AppSettings.gsb Then
                cString = cString & "0ŮɠͩЬԣ嘕抰燙翩㪵㯹㳍ണ฿༡" & irowshift_over & "$Ŭɰ̡"
                cString = cString & "0įȮ̭Ьԫ課抰燙翩㪵㯹㳍ണ฿༡" & irowshift_over & "("
            Else
                cString &= ""
            End If
        End If

        Dim cnt As Integer = AppHelpers.ToIntegerOrDefault(Database2.ExecuteScalar("grid", かんすう, cString), 0)
        ' Rows still in the grid count toward the limit together with the stored ones.
        cnt += irowGrid.RowCount

        If cnt >= asencnt Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Uses the same かんすう switch as ValidateGridRows, so the limit shown is the one that was
    ''' checked. Unknown keys throw here too.
    ''' </summary>
    Public Sub ShowWarning(ByVal かんすう As String)
        ''定型メッセージ
        Dim cnt As Integer

        Dim kplace_str As String
        Dim msg As String

        Select Case かんすう
            Case "仑謰䴟穩"
                cnt = AppSettings.gqm
                msg = ""

            Case ""
                cnt = AppSettings.gqn
                msg = ""

            Case Else
                Throw New Exception("")
        End Select

        kplace_str = "佳鬌灖㍳尨儓㘛䧼䘓㥹帒唦畼㵸㹘㽕⁶ℎሃጇ䕩䞐♭❄⢃⥩⩩⭘Ⲉⵝ⺎ἡ" & cnt & "" & msg & ""

        ' The limit cnt is placed in the fixed text and shown with a warning icon.
        AppHelpers.ShowMessage(kplace_str, MessageBoxIcon.Warning)

    End Sub

    ''' <summary>
    ''' On a new row, it stops unless a visible column exists to the right of the current one in the
    ''' current split. It then resends the first navigation key found held down, with the current
    ''' modifiers, through KeyboardHelper.SendKey.
    ''' </summary>
    Public Sub MoveToNextEditableCell(ByVal p_grid As UserControl.myC1TrueDBGrid)

        '/* 新規行 */
        If p_grid.IsNewRow Then

            Dim hasNextColumn As Boolean = False

            '/* 右側に表示列があるか確認する */
            With p_grid.Splits(p_grid.SplitIndex)
                For i As Integer = p_grid.Col + 1 To .DisplayColumns.Count - 1
                    If .DisplayColumns(i).Visible Then
                        hasNextColumn = True
                        Exit For
                    End If
                Next
            End With

            If Not hasNextColumn Then
                Exit Sub
            End If
        End If

        ' New Keys(5) creates six elements, indices 0 to 5. They are checked in this order, and
        ' the first one held down wins.
        Dim myEscKeys As Keys() = New Keys(5) {}
        myEscKeys(0) = Keys.Up
        myEscKeys(1) = Keys.Down
        myEscKeys(2) = Keys.Left
        myEscKeys(3) = Keys.Right
        myEscKeys(4) = Keys.Return
        myEscKeys(5) = Keys.Tab

        Dim matchKey As Keys = 0

        For i As Integer = 0 To myEscKeys.Length - 1

            If KeyboardHelper.IsKeyDown(myEscKeys(i)) Then

                matchKey = myEscKeys(i)
                Exit For

            End If

        Next

        ' If none of the six keys is down, nothing is sent.
        If matchKey = 0 Then
            Exit Sub
        End If

        ' Or merges the key code with the modifier flags. For example, Tab pressed while Shift is
        ' held is resent as Shift+Tab.
        Dim padKeys As Keys = matchKey Or Control.ModifierKeys

        KeyboardHelper.SendKey(padKeys)

    End Sub

    ''' <summary>
    ''' Builds a path from Application.StartupPath and AppSettings.ConfigFileName and reports
    ''' whether File.Exists finds it.
    ''' </summary>
    Public Function ConfigFileExists() As Boolean

        Dim str As String = System.Windows.Forms.Application.StartupPath + "]" + AppSettings.ConfigFileName

        If System.IO.File.Exists(str) Then

            ConfigFileExists = True

            Exit Function
        End If

        ConfigFileExists = False

    End Function

    ''' <summary>
    ''' For 年 2016, an existing config file returns False without reading the registry. Otherwise it
    ''' opens the HKLM subkey named from 年 read-only and returns True only when the named value
    ''' converts to 1.
    ''' </summary>
    Public Function IsRegistered(Optional 年 As Integer = 2016) As Boolean

        Dim rk As Microsoft.Win32.RegistryKey

        Select Case 年
            Case 2016
                If ConfigFileExists() = True Then
                    Return False
                End If
        End Select

        ''2月世代対応
        Dim appName As String = "" & 年


        ''HKEY_LOCAL_MACHINE（HKLM）にサブキーを開く
        rk = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(appName, False)

        IsRegistered = False

        Dim DefStr As String = "LŇɌ"
        ' Exit While limits this loop to one pass, so it works as an If that reads the value and
        ' then closes the key. A missing subkey skips it and leaves False.
        While Not (rk Is Nothing)

            Dim datvalue As Object = rk.GetValue(DefStr)
            Dim defint As Integer = 0

            ' A stored 1 gives True. Any value that converts to something else leaves the False
            ' set above.
            Dim previousYear As Integer = AppHelpers.ToIntegerOrDefault(datvalue, defint)

            Select Case previousYear

                Case 1
                    IsRegistered = True
            End Select


            If Not (rk Is Nothing) Then
                rk.Close()
            End If

            Exit While
        End While
    End Function

    ''' <summary>
    ''' Works on the controls of one named section. It turns vistaColor lines, shape backs and label
    ''' text black, turns CaptionColor label text black, and hides shapes drawn in leftUnitColor or
    ''' operationColor. Color.Equals needs the exact FromArgb color, so a named color with the same
    ''' ARGB values does not match.
    ''' </summary>
    Public Sub ApplyBlackPrintColors(report As DataDynamics.ActiveReports.ActiveReport)
        Dim leftUnitColor As Color
        Dim operationColor As Color
        Dim vistaColor As Color
        Dim CaptionColor As Color

        leftUnitColor = Color.FromArgb(254, 179, 65)
        operationColor = Color.FromArgb(254, 217, 160)
        vistaColor = Color.FromArgb(31, 102, 172)
        CaptionColor = Color.FromArgb(240, 2, 127)
        For Each c As DataDynamics.ActiveReports.ARControl In report.Sections("").Controls

            Dim ctl_shape As DataDynamics.ActiveReports.Shape = TryCast(c, DataDynamics.ActiveReports.Shape)

            '' DETAILヘッダーの罫線色とボタンを修正（罫線、ボタンとも黒。）
            If Not ctl_shape Is Nothing Then

                With ctl_shape
                    If .LineColor.Equals(vistaColor) Then
                        .LineColor = System.Drawing.Color.Black
                    End If
                    If .BackColor.Equals(vistaColor) Then
                        .BackColor = System.Drawing.Color.Black
                    End If

                    ' This test runs after the line may have been set to black, so it only sees
                    ' shapes whose line was not vistaColor.
                    If .LineColor.Equals(leftUnitColor) Then
                        '' 非表示処理
                        .Visible = False

                    End If
                    If .BackColor.Equals(operationColor) Then
                        '' 非表示処理
                        .Visible = False

                    End If


                End With

                ' Skips the Line and Label casts once the control has matched as a Shape, acting
                ' as Continue For.
                GoTo ControlLoopContinue
            End If

            Dim ctl_line As DataDynamics.ActiveReports.Line = TryCast(c, DataDynamics.ActiveReports.Line)

            '' 左側縦線 修正
            If Not ctl_line Is Nothing Then

                With ctl_line
                    If .LineColor.Equals(vistaColor) Then
                        .LineColor = System.Drawing.Color.Black
                    End If
                End With

                GoTo ControlLoopContinue
            End If

            Dim ctl_label As DataDynamics.ActiveReports.Label = TryCast(c, DataDynamics.ActiveReports.Label)

            '' その他
            If Not ctl_label Is Nothing Then

                With ctl_label
                    If .ForeColor.Equals(vistaColor) Then
                        .ForeColor = System.Drawing.Color.Black
                    End If

                    If (.ForeColor.Equals(CaptionColor)) Then
                        .ForeColor = System.Drawing.Color.Black
                    End If

                End With

                GoTo ControlLoopContinue
            End If

ControlLoopContinue:
        Next
    End Sub

    ''' <summary>
    ''' Sets the line color of every Shape and Line, and the text color of every Label, in the
    ''' collection to vistaColor (31, 102, 172). Other control types are left as they are.
    ''' </summary>
    Public Sub ApplyControlColor(ByVal 集合体Controls As DataDynamics.ActiveReports.ControlCollection)
        Dim leftUnitColor As Color
        Dim operationColor As Color
        Dim vistaColor As Color
        Dim CaptionColor As Color

        leftUnitColor = Color.FromArgb(254, 179, 65)
        operationColor = Color.FromArgb(254, 217, 160)
        vistaColor = Color.FromArgb(31, 102, 172)
        CaptionColor = Color.FromArgb(240, 2, 127)
        For Each c As DataDynamics.ActiveReports.ARControl In 集合体Controls

            Dim ctl_shape As DataDynamics.ActiveReports.Shape = TryCast(c, DataDynamics.ActiveReports.Shape)

            If Not ctl_shape Is Nothing Then

                With ctl_shape
                    .LineColor = vistaColor
                End With

                ' Jumps to Next so a control handled as a Shape is not tested as a Line or Label.
                GoTo LoopContinue
            End If

            Dim ctl_line As DataDynamics.ActiveReports.Line = TryCast(c, DataDynamics.ActiveReports.Line)

            If ctl_line IsNot Nothing Then
                With ctl_line
                    .LineColor = vistaColor
                End With

                GoTo LoopContinue
            End If

            Dim ctl_label As DataDynamics.ActiveReports.Label = TryCast(c, DataDynamics.ActiveReports.Label)

            If ctl_label IsNot Nothing Then

                With ctl_label
                    .ForeColor = vistaColor
                End With

                GoTo LoopContinue
            End If

LoopContinue:
        Next
    End Sub

End Module
