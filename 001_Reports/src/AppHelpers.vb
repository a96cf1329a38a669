' Shared helpers for a Windows Forms reporting program: captioned message boxes, conversions that
' turn Nothing, DBNull and empty text into defaults, DBNull-aware arithmetic and rounding,
' exception logging, COM release for Excel, DAO and JRO objects, registry lookups for an installed
' executable, a single-instance mutex, form sizing for screen DPI, DataTable filtering, and
' Japanese-calendar era conversion. Most members stand alone, but many route their input through
' ValueOrFallback, and the era date parsers feed ResolveEraYear, which relies on
' GetJapaneseEraYear and GetGregorianYearFromEra. LogException writes its file next to the path
' from GetOfficeExecutablePath. ScaleFormForDpi caches DPI ratios in AppSettings that
' SetClientSizeScaled later reads, so it must run first. TryAcquireAppMutex hands the caller a
' mutex that ReleaseAppMutex must later release.
Option Explicit On
Option Strict On

Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports Microsoft.Win32

''' <summary>
''' Holds no mutable state of its own; the only cached values written by its members are the DPI
''' ratios kept in AppSettings.
''' </summary>
Friend Module AppHelpers

    ' レジストリ・ミューテックス名（値は隠されている）
    Private Const cInsPath As String = ""
    ''' <summary>
    ''' Registry value name under the numbered key whose text, with Excel.exe appended, is the file
    ''' GetOfficeExecutablePath checks for.
    ''' </summary>
    Private Const cInsDivCap As String = ""
    ''' <summary>
    ''' Returned by GetOfficeRegistryValue in place of any registry read when 2016 is requested and
    ''' ReportHelpers.ConfigFileExists reports True.
    ''' </summary>
    Private Const cInsDirectory As String = ""
    ''' <summary>
    ''' Appended to cInsPath to form the first registry key IsOfficeInstalled opens.
    ''' </summary>
    Private Const cInsDataNau As String = ""
    ''' <summary>
    ''' Appended after the PATH value read by IsOfficeInstalled to form the second key it requires.
    ''' </summary>
    Private Const cOfficeCheck As String = ""
    ''' <summary>
    ''' Prefix of the mutex name; TryAcquireAppMutex appends the process id to it.
    ''' </summary>
    Private Const cAppInsName As String = ""

    ' 和暦（年号名は隠されている）
    Private Const cDateDot As String = "/"
    ''' <summary>
    ''' Custom format that yields the era name when the culture uses JapaneseCalendar;
    ''' GetJapaneseEraName relies on it.
    ''' </summary>
    Private Const cFmtGengo As String = "gg"
    ''' <summary>
    ''' Custom format that yields the year within the era under JapaneseCalendar; used both to
    ''' format in GetJapaneseEraYear and to parse in GetGregorianYearFromEra.
    ''' </summary>
    Private Const cFmtGengoY As String = "yy"
    ''' <summary>
    ''' Result of GetJapaneseEraName when formatting throws.
    ''' </summary>
    Private Const cErrGengo As String = ""
    ''' <summary>
    ''' Result of GetEraCode when the era name matches none of the four known names.
    ''' </summary>
    Private Const cErrGengoR As String = ""
    Private Const cGengoSL As String = ""
    Private Const cGengoSW As String = ""
    Private Const cGengoHW As String = ""
    Private Const cGengoTL As String = ""

    ' SQL特殊文字と全角の置換文字（隠されている）
    Private Const cSqlReplase1 As String = ""
    ''' <summary>
    ''' ToFullWidthSymbols replaces each cSqlReplaseN with the cxFontSqlReplaseN of the same number,
    ''' from 2 to 9; cSqlReplase1 has no partner here and is replaced by a Chr value instead.
    ''' </summary>
    Private Const cSqlReplase2 As String = ""
    Private Const cSqlReplase3 As String = ""
    Private Const cSqlReplase4 As String = ""
    Private Const cSqlReplase5 As String = ""
    Private Const cSqlReplase6 As String = ""
    Private Const cSqlReplase7 As String = ""
    Private Const cSqlReplase8 As String = ""
    Private Const cSqlReplase9 As String = ""
    Private Const cxFontSqlReplase2 As String = ""
    Private Const cxFontSqlReplase3 As String = ""
    Private Const cxFontSqlReplase4 As String = ""
    Private Const cxFontSqlReplase5 As String = ""
    Private Const cxFontSqlReplase6 As String = ""
    Private Const cxFontSqlReplase7 As String = ""
    Private Const cxFontSqlReplase8 As String = ""
    Private Const cxFontSqlReplase9 As String = ""

    ' 登録時のエラーメッセージ（隠されている）
    Public Const ErrorMsg_変換エラー As String = ""
    Public Const ErrorMsg_通信エラー As String = ""

    ''' <summary>
    ''' 選択メッセージボックス表示
    ''' </summary>
    ''' <param name="msg">表示するメッセージ文字列</param>
    ''' <param name="ic">メッセージ種別アイコン</param>
    ''' <returns>ダイアログ結果値</returns>
    ''' <remarks></remarks>
    Public Function ShowYesNoMessage(ByVal msg As String, _
                        Optional ByVal ic As MessageBoxIcon = MessageBoxIcon.Question) As DialogResult
        ' メッセージタイトル取得
        Dim cstrCap As String = String.Empty
        ' Every dialog helper takes its caption from the same ReportHelpers label, so all prompts
        ' share one title.
        cstrCap = ReportHelpers.GetVersionLabel(2016, False)

        ' Button1 makes Yes the default choice, so pressing Enter confirms.
        Return MessageBox.Show(msg, cstrCap, MessageBoxButtons.YesNo, ic, MessageBoxDefaultButton.Button1)
    End Function

    Public Function ShowYesNoMessageDefaultNo(ByVal msg As String, _
                    Optional ByVal ic As MessageBoxIcon = MessageBoxIcon.Question) As DialogResult
        ' メッセージタイトル取得
        Dim cstrCap As String = String.Empty
        ' Same caption source as ShowYesNoMessage; only the default button differs.
        cstrCap = ReportHelpers.GetVersionLabel(2016, False)

        ' Button2 makes No the focused choice, so pressing Enter declines.
        Return MessageBox.Show(msg, cstrCap, MessageBoxButtons.YesNo, ic, MessageBoxDefaultButton.Button2)
    End Function

    ''' <summary>
    ''' メッセージボックス表示
    ''' </summary>
    ''' <param name="msg">表示するメッセージ文字列</param>
    ''' <param name="ic">メッセージ種別アイコン</param>
    ''' <remarks></remarks>
    Public Sub ShowMessage(ByVal msg As String, _
                    ByVal ic As MessageBoxIcon)
        ' メッセージタイトル取得
        Dim cstrCap As String = String.Empty
        cstrCap = ReportHelpers.GetVersionLabel(2016, False)

        ' OK-only box; the caller gets no result back.
        MessageBox.Show(msg, cstrCap, MessageBoxButtons.OK, ic)
    End Sub

    ''' <summary>
    ''' 選択メッセージボックス表示
    ''' </summary>
    ''' <param name="msg">表示するメッセージ文字列</param>
    ''' <param name="ic">メッセージ種別アイコン</param>
    ''' <returns>ダイアログ結果値</returns>
    ''' <remarks></remarks>
    Public Function ShowYesNoCancelMessage(ByVal msg As String, _
                        Optional ByVal ic As MessageBoxIcon = MessageBoxIcon.Question) As DialogResult
        ' メッセージタイトル取得
        Dim cstrCap As String = String.Empty
        cstrCap = ReportHelpers.GetVersionLabel(2016, False)

        ' Yes is the default; Cancel is also returned when the user closes the box or presses Esc.
        Return MessageBox.Show(msg, cstrCap, MessageBoxButtons.YesNoCancel, ic, MessageBoxDefaultButton.Button1)
    End Function

    ''' <summary>
    ''' データをDBNull対応後返す、DBNull時にDBNullを返す
    ''' </summary>
    ''' <param name="pValue">戻り地（NULL含み得る）</param>
    ''' <returns>Objectにキャストされたデータ</returns>
    ''' <remarks></remarks>
    Public Function ValueOrDbNull(ByVal pValue As Object) As Object
        ' Nothing, DBNull and empty text all come back as DBNull.Value, so the result can be
        ' stored straight into a DataRow field.
        Return ValueOrFallback(pValue, DBNull.Value)

    End Function

    ''' <summary>
    ''' データをDBNull対応後返す、DBNull時にデフォルト値設定可
    ''' </summary>
    ''' <param name="pValue">戻り地（NULL含み得る）</param>
    ''' <param name="pDefaultValue">デフォルト値</param>
    ''' <returns>Objectにキャストされたデータ</returns>
    ''' <remarks></remarks>
    Public Function ValueOrFallback(ByVal pValue As Object, ByVal pDefaultValue As Object) As Object
        ' Checks run in this order so the String conversion below is reached only for a real
        ' value; for example Nothing, DBNull.Value and "" all return pDefaultValue, while 0 or "0"
        ' is returned unchanged.
        If IsNothing(pValue) Then
            Return pDefaultValue
        ElseIf IsDBNull(pValue) Then
            Return pDefaultValue
        ElseIf CType(pValue, String).Length = 0 Then
            Return pDefaultValue
        Else
            Return pValue
        End If

    End Function


    ''' <summary>
    ''' データをDBNull対応後返す（String):デフォルト空文字列
    ''' </summary>
    ''' <param name="pValue">戻り地（NULL含み得る）</param>
    ''' <returns>Objectにキャストされたデータ</returns>
    ''' <remarks></remarks>
    Public Function ToStringOrDefault(ByVal pValue As Object, Optional ByVal pDefaultValue As String = "") As String
        ' An empty string is replaced by the default too, so ToStringOrDefault(DBNull.Value) is ""
        ' unless another default is given.
        Return CType(ValueOrFallback(pValue, pDefaultValue), String)

    End Function

    ''' <summary>
    ''' データをDBNull対応後返す（Decimal):デフォルト0
    ''' </summary>
    ''' <param name="pValue">戻り地（NULL含み得る）</param>
    ''' <returns>Objectにキャストされたデータ</returns>
    ''' <remarks></remarks>
    Public Function ToDecimalOrDefault(ByVal pValue As Object, Optional ByVal pDefaultValue As Decimal = 0D) As Decimal
        ' A non-empty value is converted by CType, so text such as "1.5" becomes 1.5D; Nothing,
        ' DBNull or "" give pDefaultValue.
        Return CType(ValueOrFallback(pValue, pDefaultValue), Decimal)

    End Function

    ''' <summary>
    ''' データをDBNull対応後返す（Integer):デフォルト0
    ''' </summary>
    ''' <param name="pValue">戻り地（NULL含み得る）</param>
    ''' <returns>Objectにキャストされたデータ</returns>
    ''' <remarks></remarks>
    Public Function ToIntegerOrDefault(ByVal pValue As Object, Optional ByVal pDefaultValue As Integer = 0) As Integer
        ' ToIntegerOrDefault("12") gives 12 and ToIntegerOrDefault("", 5) gives 5; text that is
        ' not a number makes CType throw.
        Return CType(ValueOrFallback(pValue, pDefaultValue), Integer)

    End Function

    ''' <summary>
    ''' データをDBNull対応後返す（Byte):デフォルト0
    ''' </summary>
    ''' <param name="pValue">戻り地（NULL含み得る）</param>
    ''' <returns>Objectにキャストされたデータ</returns>
    ''' <remarks></remarks>
    Public Function ToByteOrDefault(ByVal pValue As Object, Optional ByVal pDefaultValue As Byte = 0) As Byte
        ' Byte conversion throws OverflowException outside 0 to 255, for example for 300.
        Return CType(ValueOrFallback(pValue, pDefaultValue), Byte)

    End Function

    ''' <summary>
    ''' データをDBNull対応後返す（Boolean):デフォルトFalse
    ''' </summary>
    ''' <param name="pValue">戻り地（NULL含み得る）</param>
    ''' <returns>Objectにキャストされたデータ</returns>
    ''' <remarks></remarks>
    Public Function ToBooleanOrDefault(ByVal pValue As Object, Optional ByVal pDefaultValue As Boolean = False) As Boolean
        ' CType to Boolean accepts Boolean values, "True" or "False" text, and numbers, where any
        ' nonzero number is True.
        Return CType(ValueOrFallback(pValue, pDefaultValue), Boolean)

    End Function

    ''' <summary>
    ''' データをDBNull対応後返す（Date):デフォルト日付型NULL値(0001/01/01)
    ''' </summary>
    ''' <param name="pValue">戻り地（NULL含み得る）</param>
    ''' <returns>Objectにキャストされたデータ</returns>
    ''' <remarks></remarks>
    Public Function ToDateOrDefault(ByVal pValue As Object, Optional ByVal pDefaultValue As Object = Nothing) As Date
        ' The default is typed Object so that Nothing can mean no default was given; it then
        ' becomes New Date(0), midnight on 0001/01/01, the same as Date.MinValue.
        If pDefaultValue Is Nothing Then
            Dim ld As New Date(0)
            pDefaultValue = ld
        End If
        Return CType(ValueOrFallback(pValue, pDefaultValue), Date)

    End Function


    ''' <summary>
    ''' 未処理スレッドの例外処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub HandleThreadException(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        ' The signature matches ThreadExceptionEventHandler, so this can be attached to
        ' Application.ThreadException; each such exception is then logged and shown.
        LogException(e.Exception)
    End Sub

    ''' <summary>
    ''' 例外の詳細をログファイルとエラーメッセージで出力
    ''' </summary>
    ''' <param name="ex">エラー対象の例外</param>
    ''' <remarks></remarks>
    Public Sub LogException(ByVal ex As Exception)
        'スタックトレースオブジェクトの生成
        Dim st As New StackTrace(ex, True)

        ' Collects the report text that is both appended to the log file and shown in the message
        ' box at the end.
        Dim sb As String = String.Empty

        '例外が発生したメソッドを特定する
        '特定できないときはFrameCount=0
        Dim i As Integer
        ' With no frames (FrameCount = 0) the loop body never runs, so the header with the message
        ' is never added and the log receives only the time stamp line while the box shows empty
        ' text.
        For i = 0 To st.FrameCount - 1
            'StackFrameオブジェクトの取得
            Dim sf As StackFrame = st.GetFrame(i)

            ' The exception header (message, source, target method name, type) is added once, just
            ' before the first frame's entry.
            If i = 0 Then

                'エラーの発生した原因となっているメソッドは、以下のオブジェクトに記録
                'exception.TargetSite.Name としてメソッド名を取得可能
                sb = sb & vbCrLf & ex.Message.ToString & vbCrLf

                sb = sb & "ソース:"
                sb = sb & vbCrLf & ex.Source.ToString & vbCrLf
                sb = sb & vbCrLf & ex.TargetSite.Name & vbCrLf
                sb = sb & vbCrLf & ex.GetType.ToString & vbCrLf
                sb = sb & "スタックトレース情報"
            End If

            'メソッドの取得
            sb = sb & vbCrLf & """" & sf.GetMethod.Name & ")"

            'パラメータの型を取得
            Dim prms As ParameterInfo() = sf.GetMethod.GetParameters()
            ' Parameter list for the current frame's method, built up with comma separators.
            Dim prmStr As String = String.Empty

            Dim prm As ParameterInfo
            For Each prm In prms
                ' Each parameter gets Optional when optional and Out when marked out, otherwise
                ' ByRef; for (a As String, Optional b As Integer) this gives "ByRef a As String,
                ' Optional ByRef b As Int32".
                prmStr = prmStr & CType(IIf(prmStr.Length > 0, ", ", ""), String) _
                        & CType(IIf(prm.IsOptional = True, "Optional ", ""), String) _
                        & CType(IIf(prm.IsOut = True, "Out ", "ByRef "), String) _
                        & prm.Name.ToString & " As " & prm.ParameterType.Name
            Next prm
            ''出力　パラメータ情報付加
            sb = sb & prmStr & "("

            'ソースコードの行番号、ファイル番号を取得するには、プロジェクトのビルドオプションで、
            '[コード最適化の実行]オプションを無効にすること
            'ただし、これは、実行速度やフットプリントに影響を及ぼす可能性あり
            If Not sf.GetFileName Is Nothing Then
                ' File name and line number are only known when debug symbols are available for
                ' the frame, so this block is skipped otherwise.
                sb = sb & vbCrLf & "ファイル:" & sf.GetFileName.ToString & vbCrLf
                sb = sb & "行数 :" & sf.GetFileLineNumber.ToString & vbCrLf
            End If
        Next i

        'ログファイルへの書き込み
        Dim strLogPath As String = GetOfficeInstallFolder(2016) & "\" & Path.GetFileNameWithoutExtension(GetOfficeExecutablePath(2016)) & "ERROR.log"
        Dim sw As StreamWriter
        ' Opened in append mode with Shift_JIS encoding; this runs before the Try, so a failure to
        ' open the file is not caught here.
        sw = New StreamWriter(strLogPath, True, System.Text.Encoding.GetEncoding("Shift_JIS"))

        ' Only write errors are swallowed; Finally still closes the writer so the file is not left
        ' open.
        Try
            sw.WriteLine(vbCrLf & Format(Now, "yyyy/MM/dd HH:mm:ss") & "＝＝＝")
            sw.WriteLine(sb)
        Catch ex2 As Exception
            'ログ書込み失敗時は無視
        Finally
            sw.Close()
        End Try

        ' Shown whether or not writing succeeded, and with an empty caption, unlike the other
        ' dialogs in this module.
        MessageBox.Show(sb, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    ''' <summary>
    ''' 全てのコントロールから指定名を持つコントロールを探す
    ''' </summary>
    ''' <param name="parent">探すコントロールを含み得る親コントロール</param>
    ''' <param name="name">探すコントロールの名前</param>
    ''' <returns>見つかったコントロールかNull</returns>
    ''' <remarks></remarks>
    Public Function FindControlByName(ByVal parent As Control, ByVal name As String) As Control
        ' Depth-first search: a child's descendants are searched before the child's own name is
        ' compared, and the first hit in that order is returned; Nothing means no control under
        ' parent has the name.
        Dim c As Control
        For Each child As Control In parent.Controls
            '子にコンテナコントロールがある場合
            If child.HasChildren Then
                '再帰呼び出し
                c = FindControlByName(child, name)
                ' Stops at the first match found in the subtree without looking at later siblings.
                If Not c Is Nothing Then
                    FindControlByName = c
                    Exit Function
                End If
            End If

            '名前が同じか調べる
            If child.Name = name Then
                FindControlByName = child
                Exit Function
            End If
        Next
        FindControlByName = Nothing
        Exit Function

    End Function

    ''' <summary>
    ''' 小数処理共通メソッド
    ''' </summary>
    ''' <param name="pValue">値</param>
    ''' <param name="pDecimal">端数位置:マイナス数字</param>
    ''' <param name="pFraction">端数処理</param>
    ''' <returns>処理後の値</returns>
    ''' <remarks></remarks>
    Public Function RoundNumber(ByVal pValue As Object, _
                        ByVal pDecimal As Integer, _
                        ByVal pFraction As Byte) As Object

        ' DBNull passes through unchanged; any other input must convert to Decimal.
        If IsDBNull(pValue) Then
            Return DBNull.Value
        End If

        ' Scale factor for the rounding position: pDecimal 2 gives 100 (hundredths), 0 gives 1,
        ' and -2 gives 0.01 (hundreds).
        Dim ldPow As Decimal = CType(10 ^ pDecimal, Decimal)
        Dim ldValue As Decimal = CType(pValue, Decimal)

        ' The value is made positive with Math.Sign before rounding and the sign is restored
        ' after, so every mode is symmetric about zero; a zero value yields 0 because its sign is
        ' 0.
        Select Case pFraction
            ' 四捨五入
            Case 1
                ' Round half away from zero: 2.345 with pDecimal 2 gives 234.5 + 0.5 = 235, Int
                ' 235, then / 100 = 2.35; -2.345 gives -2.35.
                Return Int(ldValue * Math.Sign(ldValue) * ldPow + 0.5) * Math.Sign(ldValue) / ldPow
            ' 切り捨て
            Case 2
                ' Truncate toward zero: 2.349 with pDecimal 2 gives Int(234.9) = 234, so 2.34;
                ' -2.349 gives -2.34.
                Return Int(ldValue * Math.Sign(ldValue) * ldPow) * Math.Sign(ldValue) / ldPow
            ' 切り上げ
            Case 3
                ' Round away from zero through -Int(-x): 2.341 with pDecimal 2 gives -Int(-234.1)
                ' = 235, so 2.35.
                Return -Int(-(ldValue * Math.Sign(ldValue) * ldPow)) * Math.Sign(ldValue) / ldPow
        End Select

        ' Any pFraction other than 1, 2 or 3 returns Nothing.
        Return Nothing
    End Function

    ''' <summary>
    ''' 金額処理共通メソッド
    ''' </summary>
    ''' <param name="pValue">値</param>
    ''' <param name="pDecimal">端数位置:プラス数字</param>
    ''' <param name="pFraction">端数処理</param>
    ''' <returns>処理後の値</returns>
    ''' <remarks></remarks>
    Public Function RoundToMultiple(ByVal pValue As Object, _
                        ByVal pDecimal As Integer, _
                        ByVal pFraction As Byte) As Object

        ' DBNull is the result for DBNull input, for a zero unit, and for any pFraction other than
        ' 1 or 2.
        Dim res As Object = DBNull.Value
        ' pDecimal is the unit to round to, such as 100; zero is rejected up front, so it is never
        ' used as a divisor.
        If IsDBNull(pValue) Or pDecimal = 0 Then
            Return res
        End If

        ' Nothing or empty text becomes 0 at this point.
        Dim wkDecVal As Decimal = ToDecimalOrDefault(pValue)
        Select Case pFraction
            ' 切り上げ
            Case 1
                Dim num1 As Decimal = wkDecVal
                Dim num2 As Decimal = pDecimal
                Dim ceilValue As Object = num1 / num2
                ' Divides by the unit, rounds away from zero with RoundNumber mode 3, and
                ' multiplies back: 1234 with unit 100 gives 12.34, then 13, then 1300; -1234 gives
                ' -1300.
                Return ToDecimalOrDefault(RoundNumber(ceilValue, 0, 3)) * pDecimal
            ' 切り捨て
            Case 2
                Dim pillValue As Object = CType(wkDecVal / pDecimal, Decimal)
                ' Truncates toward zero the same way with mode 2: 1234 with unit 100 gives 12 and
                ' then 1200; -1299 gives -1200.
                Return ToDecimalOrDefault(RoundNumber(pillValue, 0, 2)) * pDecimal
        End Select

        Return res
    End Function

    ''' <summary>
    ''' Color生成処理共通メソッド
    ''' </summary>
    ''' <param name="r">赤</param>
    ''' <param name="g">緑</param>
    ''' <param name="b">青</param>
    ''' <returns>処理後の値</returns>
    ''' <remarks></remarks>
    Public Function FromRgb(ByVal r As Byte, _
                        ByVal g As Byte, _
                        ByVal b As Byte) As Color
        ' This Color.FromArgb overload sets alpha to 255, so the color is opaque.
        Return Color.FromArgb(r, g, b)
    End Function

    ''' <summary>
    ''' 保存ダイアログ共通処理
    ''' 失敗時はNothing返し
    ''' </summary>
    ''' <param name="ofileName">ファイル名</param>
    ''' <param name="oDefExt">拡張子（デフォルト='csv'）</param>
    ''' <returns>ファイルパス</returns>
    ''' <remarks></remarks>
    Public Function ShowSaveFileDialog(ByVal ofileName As String, Optional ByVal oDefExt As String = "csv") As String

        ' Stays Nothing unless the user confirms with OK.
        Dim oFilePath As String = Nothing

        Dim sfd As SaveFileDialog = New SaveFileDialog()
        With sfd
            .Title = ofileName & "保存"
            .FileName = ofileName & "/" & oDefExt
            ' デフォルトの拡張子
            .DefaultExt = oDefExt
            ' [ファイルの種類]に表示される選択肢を指定する
            ' 例）"csvファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*"
            .Filter = String.Format("{0}ファイル(*.{0})|*.{0}|すべてのファイル(*.*)|*.*", oDefExt)
            '[ファイルの種類]ではじめに選択されるものを指定する
            .FilterIndex = 1
            '既に存在するファイル名を指定した時
            '上書き確認ダイアログを出す
            .OverwritePrompt = True
            '前回のフォルダが復元されるようにする
            .RestoreDirectory = True
            '初期表示
            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

            ' Only OK yields a path; Cancel or closing the dialog leaves Nothing.
            Select Case .ShowDialog()
                Case DialogResult.OK
                    oFilePath = .FileName.ToString()
            End Select
            ' The dialog is disposed before returning; only the chosen path string leaves the
            ' method.
            .Dispose()
        End With

        Return oFilePath
    End Function

    ''' <summary>
    ''' 開くダイアログ共通処理
    ''' 失敗時はNothing返し
    ''' </summary>
    ''' <param name="ofileName">ファイル名</param>
    ''' <param name="oDefExt">拡張子（デフォルト='csv'）</param>
    ''' <returns>ファイルパス</returns>
    ''' <remarks></remarks>
    Public Function ShowOpenFileDialog(ByVal ofileName As String, Optional ByVal oDefExt As String = "csv") As String

        Dim oFilePath As String = Nothing

        ' Same setup as ShowSaveFileDialog but without the overwrite prompt; OpenFileDialog's
        ' default CheckFileExists makes the user pick an existing file.
        Dim sfd As OpenFileDialog = New OpenFileDialog()
        With sfd
            .Title = ofileName & "保存"
            .FileName = ofileName & "/" & oDefExt
            ' デフォルトの拡張子
            .DefaultExt = oDefExt
            ' [ファイルの種類]に表示される選択肢を指定する
            ' 例）"csvファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*"
            .Filter = String.Format("{0}ファイル(*.{0})|*.{0}|すべてのファイル(*.*)|*.*", oDefExt)
            '[ファイルの種類]ではじめに選択されるものを指定する
            .FilterIndex = 1
            '前回のフォルダが復元されるようにする
            .RestoreDirectory = True
            '初期表示
            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

            ' Only OK yields a path; otherwise Nothing is returned.
            Select Case sfd.ShowDialog()
                Case DialogResult.OK
                    oFilePath = .FileName.ToString()
            End Select
            .Dispose()
        End With

        Return oFilePath
    End Function

#Region " ★Office解放 "

    ''' <summary>
    ''' 共通開放処理（解放エラー時)
    ''' </summary>
    ''' <param name="Obj">対象オブジェクト</param>
    ''' <remarks></remarks>
    Private Sub ReleaseComObject(ByRef Obj As Object)

        ' Any error from the release is ignored, and Finally clears the ByRef reference whether or
        ' not the release succeeded.
        Try
            'Excelオブジェクト解放
            Marshal.ReleaseComObject(Obj)

        Catch ex As System.Exception

        Finally
            'オブジェクトにNothingをセット
            Obj = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' 共通開放処理（オーバーロード）
    ''' </summary>
    ''' <param name="Obj">Excelオブジェクト</param>
    ''' <remarks></remarks>
    Public Sub ReleaseComObject(ByRef Obj As Excel.Application)
        ' Each typed overload forwards to the private Object version, so callers can release
        ' Excel, JRO and DAO objects with one method name.
        ReleaseComObject(CType(Obj, Object))
    End Sub
    Public Sub ReleaseComObject(ByRef Obj As Excel.Workbooks)
        ReleaseComObject(CType(Obj, Object))
    End Sub
    Public Sub ReleaseComObject(ByRef Obj As Excel.Workbook)
        ReleaseComObject(CType(Obj, Object))
    End Sub
    Public Sub ReleaseComObject(ByRef Obj As Excel.Sheets)
        ReleaseComObject(CType(Obj, Object))
    End Sub
    Public Sub ReleaseComObject(ByRef Obj As Excel.Worksheet)
        ReleaseComObject(CType(Obj, Object))
    End Sub
    Public Sub ReleaseComObject(ByRef Obj As Excel.Range)
        ReleaseComObject(CType(Obj, Object))
    End Sub

    Public Sub ReleaseComObject(ByRef Obj As JRO.JetEngine)
        ReleaseComObject(CType(Obj, Object))
    End Sub

    Public Sub ReleaseComObject(ByRef Obj As DAO.DBEngine)
        ReleaseComObject(CType(Obj, Object))
    End Sub

    Public Sub ReleaseComObject(ByRef Obj As DAO.Database)
        ReleaseComObject(CType(Obj, Object))
    End Sub

    Public Sub ReleaseComObject(ByRef Obj As DAO.TableDefs)
        ReleaseComObject(CType(Obj, Object))
    End Sub
    Public Sub ReleaseComObject(ByRef Obj As DAO.TableDef)
        ReleaseComObject(CType(Obj, Object))
    End Sub

    Public Sub ReleaseComObject(ByRef Obj As DAO.Recordset)
        ReleaseComObject(CType(Obj, Object))
    End Sub
    Public Sub ReleaseComObject(ByRef Obj As DAO.Field)
        ReleaseComObject(CType(Obj, Object))
    End Sub
    Public Sub ReleaseComObject(ByRef Obj As DAO.[Property])
        ReleaseComObject(CType(Obj, Object))
    End Sub

#End Region

#Region "★Office共通"

    ''' <summary>
    ''' 共通インストールパス取得
    ''' </summary>
    ''' <param name="OfficeVer">バージョン名</param>
    ''' <returns>共通インストールパス</returns>
    ''' <remarks></remarks>
    Public Function GetOfficeExecutablePath(Optional ByVal OfficeVer As Integer = 2016) As String
        Dim drv As RegistryKey = Nothing

        Dim FilePath As String

        ' For 2016, when ReportHelpers.ConfigFileExists is True, the registry is skipped and this
        ' application's own executable path is returned.
        If OfficeVer = 2016 AndAlso ReportHelpers.ConfigFileExists() Then
            FilePath = Application.ExecutablePath
        Else
            Dim Path As String = cInsPath & OfficeVer
            ' Opens the HKLM subkey built from cInsPath and the number, read-only; a missing key
            ' leaves the result empty.
            drv = Registry.LocalMachine.OpenSubKey(Path, False)

            FilePath = String.Empty

            If drv IsNot Nothing Then
                ' The key's default value must equal 1; a missing value counts as 0, so the key is
                ' then ignored.
                If ToIntegerOrDefault(drv.GetValue(""), 0) = 1 Then
                    Dim AppName As String = ToStringOrDefault(drv.GetValue(cInsDivCap), "")

                    ' The stored text is joined directly to Excel.exe, so it must already end with
                    ' a path separator, and the path is returned only if that file exists.
                    If AppName.Length <> 0 Then
                        AppName = AppName & "Excel.exe"
                        If File.Exists(AppName) Then
                            FilePath = AppName
                        End If
                    End If
                End If
            End If
        End If

        ' drv stays Nothing on the config-file branch, so only a key that was actually opened is
        ' closed.
        If drv IsNot Nothing Then
            drv.Close()
        End If

        Return FilePath
    End Function

    ''' <summary>
    ''' Office共通インストールディレクトリパス取得
    ''' </summary>
    ''' <param name="OfficeVer">バージョン名</param>
    ''' <returns>共通インストールパス</returns>
    ''' <remarks></remarks>
    Public Function GetOfficeInstallFolder(Optional ByVal OfficeVer As Integer = 2016) As String
        ' Directory part of whatever GetOfficeExecutablePath returns for the same number.
        Return Path.GetDirectoryName(GetOfficeExecutablePath(OfficeVer))
    End Function

    ''' <summary>
    ''' Officeインストールディレクトリ取得
    ''' </summary>
    ''' <param name="OfficeVer">バージョン名</param>
    ''' <returns>実行モジュールパス</returns>
    ''' <remarks></remarks>
    Public Function GetOfficeRegistryValue(ByVal OfficeVer As Integer) As String
        Dim drv As RegistryKey = Nothing
        ' Name of the registry value read on the registry branch.
        Dim strPath As String = "InstallPath"

        Dim FilePath As String

        If OfficeVer = 2016 AndAlso ReportHelpers.ConfigFileExists() Then
            ' Config-file branch: the fixed directory in cInsDirectory is returned without
            ' touching the registry.
            FilePath = cInsDirectory
        Else
            Dim Path As String = cInsPath & OfficeVer
            drv = Registry.LocalMachine.OpenSubKey(Path, False)

            FilePath = String.Empty
            If Not drv Is Nothing Then
                ' Same gate as GetOfficeExecutablePath, where the default value must equal 1;
                ' otherwise the result stays empty.
                If ToIntegerOrDefault(drv.GetValue(""), 0) = 1 Then
                    FilePath = ToStringOrDefault(drv.GetValue(strPath), "")
                End If
            End If
        End If

        If Not drv Is Nothing Then
            drv.Close()
        End If

        Return FilePath
    End Function

    ''' <summary>
    ''' バージョン比較
    ''' version1 > version2 なら 1を返し、
    ''' version1 = version2 なら 0を返し、
    ''' version1 < version2 なら -1を返す
    ''' </summary>
    ''' <param name="version1">バージョン１</param>
    ''' <param name="version2">バージョン２</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CompareVersionStrings(ByVal version1 As String, ByVal version2 As String) As Integer
        Dim v1 As String = version1
        Dim v2 As String = version2
        ' Parts are split on dots and compared numerically from left to right; every part must be
        ' an integer, or CInt throws.
        Dim ver1() As String = v1.Split(".".ToCharArray)
        Dim ver2() As String = v2.Split(".".ToCharArray)

        Dim p As Integer
        ' Parts of version1 past the end of version2 are compared against 0, so "1.2.1" against
        ' "1.2" returns 1 at the third part.
        For p = 0 To ver1.Length - 1
            Dim iv1 As Integer = 0
            Dim iv2 As Integer = 0

            iv1 = CInt(ver1(p))
            If p < ver2.Length Then
                iv2 = CInt(ver2(p))
            End If

            If iv1 < iv2 Then
                Return -1
            End If
            If iv1 > iv2 Then
                Return 1
            End If
        Next

        ' After the first loop p equals the number of parts in version1, so this checks only the
        ' extra parts of version2: "1.2" against "1.2.0" gives 0, and against "1.2.3" gives -1.
        For p = p To ver2.Length - 1
            If CInt(ver2(p)) <> 0 Then
                Return -1
            End If
        Next

        Return 0
    End Function

    ''' <summary>
    ''' 二重起動阻止(Mutexオブジェクトを作成する)
    ''' </summary>
    ''' <param name="mutex">[IN]Mutexオブジェクト(アプリケーション起動時に作成したオブジェクト)</param>
    ''' <param name="process_id">[IN]プロセスID</param>
    ''' <returns>True:二重起動無し、False:二重起動</returns>
    ''' <remarks></remarks>
    Public Function TryAcquireAppMutex(ByRef mutex As System.Threading.Mutex, ByVal process_id As Integer) As Boolean
        ' The mutex is created without initial ownership and claimed with WaitOne(0), which
        ' returns at once: True if this thread now owns it, False if another holder already does.
        ' It is handed back ByRef even on False, so the caller keeps it and later passes it to
        ' ReleaseAppMutex.
        Dim is_own_mutex_locked As Boolean
        ' The name is cAppInsName followed by the process id as text, so for id 1234 the prefix is
        ' followed by "1234".
        Dim mutex_name As String = cAppInsName + CType(process_id, String)

        ' ミューテックスを作成する
        mutex = New System.Threading.Mutex(False, mutex_name)

        ' ミューテックスの所有権を要求する
        is_own_mutex_locked = mutex.WaitOne(0, False)

        ' ミューテックスの所有権を得たか調べる
        TryAcquireAppMutex = is_own_mutex_locked
    End Function

    ''' <summary>
    ''' 二重起動阻止(Mutexオブジェクトを解放する)
    ''' </summary>
    ''' <param name="mutex">[IN]Mutexオブジェクト(アプリケーション起動時に作成したオブジェクト)</param>
    ''' <remarks></remarks>
    Public Sub ReleaseAppMutex(ByRef mutex As System.Threading.Mutex)
        ' Does nothing for Nothing; otherwise it releases ownership if a WaitOne(0) probe reports
        ' this thread holds the mutex, then closes it and clears the caller's reference.
        If mutex Is Nothing = False Then
            '終了処理でミューテックスを持った状態で終了していた場合を考慮
            'Mutex オブジェクトを所有している場合 True。そうでない場合は False。
            Dim chk As Boolean = mutex.WaitOne(0, False)
            ' Release only after the probe returned True, because ReleaseMutex without ownership
            ' throws ApplicationException.
            If chk = True Then
                mutex.ReleaseMutex()
            End If
            mutex.Close()

            mutex = Nothing
        End If
    End Sub

    ''' <summary>
    ''' SQL特殊文字に対応する処理
    ''' </summary>
    ''' <param name="orgStr">変換前文字列</param>
    ''' <returns>変換後文字列</returns>
    ''' <remarks></remarks>
    Public Function ToFullWidthSymbols(ByVal orgStr As String) As String
        ' Replacements run in order, each on the output of the previous one, so replacement text
        ' that contains a later search pattern would be changed again.
        Dim repStr As String = orgStr.Replace(cSqlReplase1, Chr(33128)) _
                                     .Replace(cSqlReplase2, cxFontSqlReplase2) _
                                     .Replace(cSqlReplase3, cxFontSqlReplase3) _
                                     .Replace(cSqlReplase4, cxFontSqlReplase4) _
                                     .Replace(cSqlReplase5, cxFontSqlReplase5) _
                                     .Replace(cSqlReplase6, cxFontSqlReplase6) _
                                     .Replace(cSqlReplase7, cxFontSqlReplase7) _
                                     .Replace(cSqlReplase8, cxFontSqlReplase8) _
                                     .Replace(cSqlReplase9, cxFontSqlReplase9)
        Return repStr
    End Function

    ''' <summary>
    ''' 連動されているか
    ''' </summary>
    ''' <returns>連動状況</returns>
    ''' <remarks></remarks>
    Public Function IsOfficeInstalled() As Boolean
        ' Two-stage check: the first key must carry a non-empty PATH value, and that value is used
        ' to build the second key, which must also carry a non-empty PATH.
        Dim Path As String = cInsPath & cInsDataNau
        Dim drv As Microsoft.Win32.RegistryKey = Registry.LocalMachine.OpenSubKey(Path)

        If IsNothing(drv) = True Then
            ' インストールされていない
            Return False
        End If

        Dim CheckFileInstount As String
        ' ToStringOrDefault turns a missing value into "", so absence and empty text are treated
        ' the same.
        CheckFileInstount = ToStringOrDefault(drv.GetValue("PATH"))
        If (CheckFileInstount = String.Empty) = True Then
            ' インストールされていない
            Return False
        End If

        ' The second key's path is cInsPath, then the PATH text just read, then cOfficeCheck.
        Path = cInsPath & CheckFileInstount & cOfficeCheck
        drv = Registry.LocalMachine.OpenSubKey(Path)

        If IsNothing(drv) = True Then
            ' 連動されていない
            Return False
        End If

        Dim CheckFileRegCO As String
        CheckFileRegCO = ToStringOrDefault(drv.GetValue("PATH"))
        If (CheckFileRegCO = String.Empty) = True Then
            ' 連動されていない
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' DataViewの行をDataTableに変換
    ''' </summary>
    ''' <param name="dv">DataView</param>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Function DataViewToTable(ByVal dv As DataView) As DataTable
        ' Nothing in gives Nothing out.
        If IsNothing(dv) = True Then
            Return Nothing
        End If

        Dim dt1 As DataTable
        ' Clone copies the schema, columns and constraints, but no rows.
        dt1 = dv.Table.Clone

        Dim r As Integer
        ' Rows are copied in the view's current sort order and filter, as new rows that hold
        ' copies of the ItemArray values rather than the source DataRow objects.
        For r = 0 To dv.Count - 1
            dt1.Rows.Add(dv(r).Row.ItemArray)
        Next

        Return dt1
    End Function

    ''' <summary>
    ''' 年号を取得する
    ''' </summary>
    ''' <param name="d">日付</param>
    ''' <returns>年号</returns>
    ''' <remarks></remarks>
    Public Function GetJapaneseEra(ByVal d As Date) As Integer
        ' JapaneseCalendar.GetEra throws for dates outside its supported range; that case returns
        ' 0.
        Dim jpDate As New System.Globalization.JapaneseCalendar

        'GetEra(Date)を使って元号を取り出す
        Try
            Return jpDate.GetEra(d)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' 年号を取得する
    ''' </summary>
    ''' <param name="d">西暦年</param>
    ''' <returns>年号</returns>
    ''' <remarks></remarks>
    Public Function GetJapaneseEra(ByVal d As Integer) As Integer
        'Convertする日付を作る
        Try
            ' The year becomes January 1 of that year, so the era returned is the one in force on
            ' that day; a year DateSerial cannot build returns 0.
            Dim dt As Date = DateSerial(d, 1, 1)
            Return GetJapaneseEra(dt)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' 年号を取得する
    ''' </summary>
    ''' <param name="d">日付</param>
    ''' <returns>年号</returns>
    ''' <remarks></remarks>
    Public Function GetJapaneseEraName(ByVal d As Date) As String
        Dim en As String
        ' A ja-JP culture with JapaneseCalendar set makes the era format yield the era name
        ' instead of Gregorian text.
        Dim ci As New CultureInfo("ja-JP", True)
        ci.DateTimeFormat.Calendar = New JapaneseCalendar()
        Try
            en = d.ToString(cFmtGengo, ci)
        Catch ex As Exception
            en = cErrGengo
        End Try
        Return en
    End Function

    ''' <summary>
    ''' 年号を取得する
    ''' </summary>
    ''' <param name="d">西暦年</param>
    ''' <returns>年号</returns>
    ''' <remarks></remarks>
    Public Function GetJapaneseEraName(ByVal d As Integer) As String
        'Convertする日付を作る
        Try
            ' January 1 of the year decides the era name; a year DateSerial cannot build returns
            ' cErrGengo.
            Dim dt As Date = DateSerial(d, 1, 1)
            Return GetJapaneseEraName(dt)
        Catch ex As Exception
            Return cErrGengo
        End Try
    End Function

    ''' <summary>
    ''' 年号略称を取得する
    ''' </summary>
    ''' <param name="d">日付</param>
    ''' <returns>年号略称</returns>
    ''' <remarks></remarks>
    Public Function GetEraCode(ByVal d As Date) As String
        ' Maps the era name from GetJapaneseEraName to a one-letter code; GetGregorianYearFromEra
        ' reverses the same mapping.
        Dim en As String = GetJapaneseEraName(d)
        Select Case en
            Case cGengoSL
                Return "L"
            Case cGengoSW
                Return "U"
            Case cGengoHW
                Return "R"
            Case cGengoTL
                Return "I"
            Case Else
                Return cErrGengoR
        End Select
    End Function

    ''' <summary>
    ''' 年号略称を取得する
    ''' </summary>
    ''' <param name="d">西暦年</param>
    ''' <returns>年号略称</returns>
    ''' <remarks></remarks>
    Public Function GetEraCode(ByVal d As Integer) As String
        'Convertする日付を作る
        Try
            ' As with the other year overloads, January 1 of the year is used, and a failure
            ' returns cErrGengoR.
            Dim dt As Date = DateSerial(d, 1, 1)
            Return GetEraCode(dt)
        Catch ex As Exception
            Return cErrGengoR
        End Try
    End Function

    ''' <summary>
    ''' 年号の年を取得する
    ''' </summary>
    ''' <param name="d">日付</param>
    ''' <returns>年号の年</returns>
    ''' <remarks></remarks>
    Public Function GetJapaneseEraYear(ByVal d As Date) As Integer
        Dim ty As Integer
        Dim ci As New CultureInfo("ja-JP", True)
        ci.DateTimeFormat.Calendar = New JapaneseCalendar()
        Try
            ' The era-year format gives two-digit text such as "05", which converts to 5; any
            ' failure gives 0.
            ty = CType(d.ToString(cFmtGengoY, ci), Integer)
        Catch ex As Exception
            ty = 0
        End Try
        Return ty
    End Function

    ''' <summary>
    ''' 年号の年を取得する
    ''' </summary>
    ''' <param name="d">西暦年</param>
    ''' <returns>年号の年</returns>
    ''' <remarks></remarks>
    Public Function GetJapaneseEraYear(ByVal d As Integer) As Integer
        'Convertする日付を作る
        Try
            Dim dt As Date = DateSerial(d, 1, 1)
            ' January 1 of the Gregorian year decides which era year is returned.
            Return GetJapaneseEraYear(dt)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' 年号と年から西暦年を作る
    ''' </summary>
    ''' <param name="en">年号</param>
    ''' <param name="ty">年号の年</param>
    ''' <returns>西暦年</returns>
    ''' <remarks></remarks>
    Public Function GetGregorianYearFromEra(ByVal en As String, ByVal ty As Integer) As Integer
        ' Letter codes are matched case-insensitively and turned back into era names; any other
        ' text is used as given.
        Select Case en.ToUpper
            Case "L"
                en = cGengoSL
            Case "U"
                en = cGengoSW
            Case "R"
                en = cGengoHW
            Case "I"
                en = cGengoTL
        End Select
        Dim ci As New CultureInfo("ja-JP", True)
        ci.DateTimeFormat.Calendar = New JapaneseCalendar()
        Dim dt As Date
        Try
            ' Era and year are joined without a separator and parsed with the era-year format
            ' under JapaneseCalendar; the Gregorian year of the parsed date is returned, and a
            ' parse failure falls through to 0.
            dt = Date.ParseExact(en & ty, cFmtGengoY, ci)
            Return dt.Year
        Catch ex As Exception

        End Try
        Return 0
    End Function

    ''' <summary>
    ''' 画面サイズ変更対応
    ''' </summary>
    ''' <param name="poForm">対象フォーム</param>
    ''' <remarks></remarks>
    Public Sub ScaleFormForDpi(ByVal poForm As Form)
        Dim w, h As Integer

        With poForm
            ' Limits are taken from the working area of the screen showing the form, and the form
            ' is first shrunk to fit it.
            w = Windows.Forms.Screen.GetWorkingArea(poForm).Width
            h = Windows.Forms.Screen.GetWorkingArea(poForm).Height

            If .Width > w Then
                .Width = w
            End If
            If .Height > h Then
                .Height = h
            End If

            ' Forms with AutoScale off are only clamped, never scaled.
            If .AutoScale = False Then Exit Sub

            ' Both ratios at zero means they were never measured; a temporary form's Graphics
            ' reports the current DPI, which is divided by the base DPI kept in AppSettings, and
            ' the ratios are cached for every later call. For example a DPI of 144 against a base
            ' of 96 gives 1.5.
            If AppSettings.DpiScaleX = 0.0! And AppSettings.DpiScaleY = 0.0! Then
                Dim bg As Graphics
                Dim f As New Form

                bg = f.CreateGraphics()

                AppSettings.DpiScaleX = (bg.DpiX / AppSettings.BaseDpiX)
                AppSettings.DpiScaleY = (bg.DpiY / AppSettings.BaseDpiY)
                bg = Nothing
                f.Dispose()
            End If

            ' At a ratio of 1 in both directions no scaling is needed.
            If AppSettings.DpiScaleX = 1.0! And AppSettings.DpiScaleY = 1.0! Then Exit Sub

            ' The size limits are scaled before Scale so the new size is not clamped by the old
            ' limits; at ratio 1.5 a MaximumSize of 800 x 600 becomes 1200 x 900, while 0 x 0 (no
            ' limit) stays 0 x 0.
            .MaximumSize = New Size(CInt(Math.Floor(.MaximumSize.Width * AppSettings.DpiScaleX)), CInt(Math.Floor(.MaximumSize.Height * AppSettings.DpiScaleY)))
            .MinimumSize = New Size(CInt(Math.Floor(.MinimumSize.Width * AppSettings.DpiScaleX)), CInt(Math.Floor(.MinimumSize.Height * AppSettings.DpiScaleY)))
            .AutoScrollMinSize = New Size(CInt(Math.Floor(.AutoScrollMinSize.Width * AppSettings.DpiScaleX)), CInt(Math.Floor(.AutoScrollMinSize.Height * AppSettings.DpiScaleY)))
            ' Scale resizes the form and its child controls by the cached ratios.
            .Scale(AppSettings.DpiScaleX, AppSettings.DpiScaleY)
        End With

    End Sub

    ''' <summary>
    ''' リサイズブロック
    ''' </summary>
    ''' <param name="poForm">対象フォーム</param>
    ''' <param name="pnWidth">幅</param>
    ''' <param name="pnHeight">高さ</param>
    ''' <remarks></remarks>
    Public Sub SetClientSizeScaled(ByVal poForm As Form, Optional ByVal pnWidth As Integer = -1, _
                    Optional ByVal pnHeight As Integer = -1)

        With poForm
            'Initial Size
            Dim csz As Size = .ClientSize()
            ' A negative size keeps the current client dimension; a given one is multiplied by the
            ' ratio cached by ScaleFormForDpi, so 400 at ratio 1.5 becomes 600. The ratios stay 0
            ' until ScaleFormForDpi has measured them, so that call must come first or given sizes
            ' become 0.
            If pnWidth < 0 Then
                pnWidth = csz.Width
            Else
                pnWidth = CInt(pnWidth * AppSettings.DpiScaleX)
            End If
            If pnHeight < 0 Then
                pnHeight = csz.Height
            Else
                pnHeight = CInt(pnHeight * AppSettings.DpiScaleY)
            End If

            .ClientSize = New Size(pnWidth, pnHeight)
        End With

    End Sub

    ''' <summary>
    ''' データテーブル重複行削除
    ''' </summary>
    ''' <param name="dt">削除元データテーブル</param>
    ''' <param name="keyList">キーリスト</param>
    ''' <param name="filter">フィルター</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FilterDataTableByKeys(ByVal dt As DataTable, ByVal keyList() As String, Optional ByVal filter As String = "") As DataTable
        ' 戻り値
        Dim tdt As New DataTable

        ' Arrays sized to the key list: kv holds one row's key values and ca the new key columns.
        Dim kv(UBound(keyList)) As Object
        Dim ca(UBound(keyList)) As DataColumn

        For i As Integer = LBound(keyList) To UBound(keyList)
            With dt.Columns(keyList(i))
                ' The result table gets only the key columns, with the same names and data types
                ' as in dt.
                ca(i) = tdt.Columns.Add(.ColumnName, .DataType)
            End With
        Next

        ' A temporary primary key on all key columns lets Rows.Find detect a combination already
        ' added; primary key columns reject DBNull, so key values in the kept rows must not be
        ' null.
        tdt.PrimaryKey = ca

        ' The view applies the optional row filter, where empty means all rows, to current rows in
        ' the table's own order.
        Dim tdv As New DataView(dt, filter, String.Empty, DataViewRowState.CurrentRows)

        Dim tdr As DataRow
        For r As Integer = 0 To tdv.Count - 1
            tdr = tdv.Item(r).Row
            For c As Integer = LBound(keyList) To UBound(keyList)
                kv(c) = tdr(keyList(c))
            Next
            ' Only the first row with each key combination is added, in view order; with one key K
            ' and rows A, B, A the result is A, B.
            Dim fn As DataRow = tdt.Rows.Find(kv)
            If fn Is Nothing Then
                ' Rows.Add copies kv's values into a new row, so kv can be refilled for the next
                ' source row.
                tdt.Rows.Add(kv)
            End If
        Next
        ' The key is removed before returning so callers get a plain table without the constraint.
        tdt.PrimaryKey = Nothing

        Return tdt
    End Function

    ''' <summary>
    ''' フォームの位置を自動調整する
    ''' </summary>
    ''' <param name="frm">開きたいフォーム</param>
    ''' <param name="rect">もう一方のフォームのDesktopBounds</param>
    ''' <remarks></remarks>
    Public Sub PositionFormNearRect(ByVal frm As Form, ByVal rect As Rectangle)
        ' A manual start position makes the Top and Left set below take effect when the form is
        ' shown.
        With DirectCast(frm, Form)
            .StartPosition = FormStartPosition.Manual

            '作業領域のサイズを取得
            Dim workingArea As Rectangle = Screen.PrimaryScreen.WorkingArea

            ' Prefers a spot below the rectangle, then above it, else below anyway even if the
            ' form then runs past the primary screen's working area. With the working area bottom
            ' at 1040, rect.Bottom at 900 and a form 200 high, 140 is too little room below, so
            ' the form goes above if rect.Top leaves 200.
            If workingArea.Bottom - rect.Bottom >= .Height Then
                '下側の余白に縦に表示できる時は下側に表示する
                .Top = rect.Bottom
            ElseIf rect.Top - workingArea.Top >= .Height Then
                '上側の余白に縦に表示できる時は上側に表示する
                .Top = rect.Top - .Height
            Else
                .Top = rect.Bottom
            End If

            '横幅を調べて、ウィンドウが表示しきれない時は左に寄せる
            If workingArea.Right - rect.Left >= .Width Then
                ' The left edges align when the form fits to the right; otherwise its right edge
                ' is placed on the working area's right edge.
                .Left = rect.Left
            Else
                .Left = workingArea.Right - .Width
            End If
        End With

    End Sub

    ''' <summary>
    ''' 加算共通処理
    ''' </summary>
    ''' <param name="ovRet">返し値</param>
    ''' <param name="ovChange">目安</param>
    ''' <returns>結果値</returns>
    ''' <remarks></remarks>
    Public Function SumValues(ByVal ovRet As Object, ByVal ParamArray ovChange() As Object) As Object
        ' DBNull operands are skipped rather than propagated; the sum starts at 0 when ovRet is
        ' DBNull, and the result is DBNull only when every argument is DBNull. For example
        ' SumValues(DBNull.Value, 3, DBNull.Value, 4) gives 7.
        Dim ld As Decimal
        Dim lb As Boolean = False
        If IsDBNull(ovRet) = True Then
            For Each vv As Object In ovChange
                If IsDBNull(vv) = False Then
                    ' CDec of Nothing is 0, so Nothing adds nothing yet still counts as a value,
                    ' unlike DBNull.
                    ld += CDec(vv)
                    lb = True
                End If
            Next
        Else
            ld = CDec(ovRet)
            lb = True
            For Each vv As Object In ovChange
                If IsDBNull(vv) = False Then
                    ld += CDec(vv)
                    lb = True
                End If
            Next
        End If
        If lb = True Then
            SumValues = ld
        Else
            SumValues = DBNull.Value
        End If
    End Function

    ''' <summary>
    ''' 減算共通処理
    ''' </summary>
    ''' <param name="ovRet">返し値</param>
    ''' <param name="ovChange">目安</param>
    ''' <returns>結果値</returns>
    ''' <remarks></remarks>
    Public Function SubtractValues(ByVal ovRet As Object, ByVal ParamArray ovChange() As Object) As Object
        ' Same rules as SumValues, but each non-DBNull operand is subtracted; with ovRet DBNull
        ' the start is 0, so SubtractValues(DBNull.Value, 5) gives -5.
        Dim ld As Decimal
        Dim lb As Boolean = False
        If IsDBNull(ovRet) = True Then
            For Each vv As Object In ovChange
                If IsDBNull(vv) = False Then
                    ld -= CDec(vv)
                    lb = True
                End If
            Next
        Else
            ld = CDec(ovRet)
            lb = True
            For Each vv As Object In ovChange
                If IsDBNull(vv) = False Then
                    ld -= CDec(vv)
                    lb = True
                End If
            Next
        End If
        If lb = True Then
            SubtractValues = ld
        Else
            SubtractValues = DBNull.Value
        End If
    End Function

    ''' <summary>
    ''' 掛け共通処理
    ''' </summary>
    ''' <param name="ovRet">返し値</param>
    ''' <param name="ovChange">目安</param>
    ''' <returns>結果値</returns>
    ''' <remarks></remarks>
    Public Function MultiplyValues(ByVal ovRet As Object, ByVal ParamArray ovChange() As Object) As Object
        ' Unlike the sum and difference, any DBNull among the operands makes the whole product
        ' DBNull.
        If IsDBNull(ovRet) = True Then
            Return DBNull.Value
        Else
            Dim ld As Decimal = CDec(ovRet)
            For Each vv As Object In ovChange
                If IsDBNull(vv) = True Then
                    Return DBNull.Value
                Else
                    ' MultiplyValues(2, 3, 4) gives 24; a product beyond the Decimal range throws
                    ' OverflowException.
                    ld *= CDec(vv)
                End If
            Next
            Return ld
        End If
    End Function

    ''' <summary>
    ''' 割り共通処理
    ''' </summary>
    ''' <param name="ovRet">返し値</param>
    ''' <param name="ovChange">目安</param>
    ''' <returns>結果値</returns>
    ''' <remarks></remarks>
    Public Function DivideValues(ByVal ovRet As Object, ByVal ParamArray ovChange() As Object) As Object
        ' Any DBNull operand or zero divisor yields DBNull instead of an exception;
        ' DivideValues(100, 4, 5) gives 5.
        If IsDBNull(ovRet) = True Then
            Return DBNull.Value
        Else
            Dim ld As Decimal = CDec(ovRet)
            For Each ov As Object In ovChange
                If IsDBNull(ov) = True Then
                    Return DBNull.Value
                ElseIf CDec(ov) = 0 Then
                    Return DBNull.Value
                End If
                ld /= CDec(ov)
            Next
            Return ld
        End If
    End Function

    ''' <summary>
    ''' 値設置共通処理(EXCEL)
    ''' </summary>
    ''' <param name="orng">対象レンジ</param>
    ''' <param name="ovChange">目安</param>
    ''' <remarks></remarks>
    Public Sub SetRangeValue(ByVal orng As Excel.Range, ByVal ovChange As Object)
        ' The range is released right after the write, so the caller must not use orng again after
        ' this call.
        orng.Value = ovChange
        ReleaseComObject(orng)
    End Sub

    ''' <summary>
    ''' 帳票用フォント取得
    ''' </summary>
    ''' <param name="psize">大きさ</param>
    ''' <param name="pname">フォント名</param>
    ''' <param name="pstyle">スタイル</param>
    ''' <returns>フォント</returns>
    ''' <remarks></remarks>
    Public Function CreateFont(ByVal psize As Single, Optional ByVal pname As String = "", Optional ByVal pstyle As FontStyle = FontStyle.Regular) As Font
        Dim fname As String

        ' "msm" is a shorthand for MS Mincho; any other name, including empty, is passed to Font
        ' as given.
        If pname = "msm" Then
            fname = "MS Mincho"
        Else
            fname = pname
        End If

        ' Size is in points, and the last argument is the GDI character set passed to the Font
        ' constructor.
        Return New Font(fname, psize, pstyle, GraphicsUnit.Point, CType(128, Byte))
    End Function

    '用紙設定借用
    Public Function GetPrintableArea(ByVal prepage As DataDynamics.ActiveReports.PageSettings) As System.Drawing.RectangleF
        ' Returns the area inside the margins: the origin sits at the left and top margins, and
        ' the size is the paper size for the chosen orientation minus both margins on each axis.
        Dim csz As SizeF
        Dim dsz As SizeF
        Dim zpage As New System.Drawing.Printing.PageSettings
        Dim landflg As Boolean

        With prepage
            If .DefaultPaperSize = True Then
                ' The default printer's PaperSize is in hundredths of an inch, so dividing by 100
                ' gives inches; a page of 827 x 1169 becomes 8.27 x 11.69.
                csz.Height = zpage.PaperSize.Height / 100.0! '左右逆転時100
                csz.Width = zpage.PaperSize.Width / 100.0! '左右逆転時100
            Else
                csz.Height = .PaperHeight    '縦サイズ（ポイント）
                csz.Width = .PaperWidth '横サイズ（ポイント）
            End If

            ' An orientation other than Portrait or Landscape falls back to the Landscape flag of
            ' the default printer page settings.
            Select Case .Orientation
                Case DataDynamics.ActiveReports.PageOrientation.Portrait
                    landflg = False
                Case DataDynamics.ActiveReports.PageOrientation.Landscape
                    landflg = True
                Case Else
                    landflg = zpage.Landscape
            End Select

            ' Landscape swaps width and height, so 8.27 x 11.69 becomes 11.69 x 8.27.
            If landflg = True Then
                dsz.Width = csz.Height
                dsz.Height = csz.Width
            Else
                dsz.Width = csz.Width
                dsz.Height = csz.Height
            End If

            ' With 11.69 x 8.27 and margins of 1 on every side the result is (1, 1, 9.69, 6.27).
            Return New System.Drawing.RectangleF(.Margins.Left, .Margins.Top, dsz.Width - (.Margins.Left + .Margins.Right), dsz.Height - (.Margins.Top + .Margins.Bottom))
        End With
    End Function

#End Region

#Region "★マスタ取込専用"

    ''' <summary>
    ''' 日付文字列⇒YYYY/MM/DD変換
    ''' </summary>
    ''' <param name="gengoDate">日付文字列</param>
    ''' <param name="baseYYYY">西暦年</param>
    ''' <param name="oadddate">月の既定値</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ParseEraDate(ByVal gengoDate As String, ByVal baseYYYY As Integer, ByVal oadddate As Integer) As Date
        Dim M As Integer   '月
        Dim D As Integer   '日

        '和暦年月日の正規表現
        Dim pat As String = String.Empty
        ' Pattern: an era letter, a one- or two-digit year, an optional .month.day pair, then
        ' anything; it is not anchored, so it may match anywhere in the text.
        pat = pat & "(?<Yf>[H|S|T|L])"
        pat = pat & "(?<Ym>\d{1,2})"
        pat = pat & "(\.(?<Md>\d{1,2})\.(?<Dd>\d{1,2})){0,1}"
        pat = pat & "(.*?){0,}"
        If Regex.IsMatch(gengoDate, pat) = False Then
            Return Nothing
        End If

        Dim result As Match = Regex.Match(gengoDate, pat)

        ' The era letter and year are matched but not used, since the year is always baseYYYY; a
        ' missing month takes oadddate and a missing day becomes 0.
        M = ToIntegerOrDefault(result.Groups("Md").Value, oadddate)
        D = ToIntegerOrDefault(result.Groups("Dd").Value, 0)
        result = Nothing

        ' Built as year/month/day, so "H5.4.1" with baseYYYY 1993 gives "1993/4/1"; with no day
        ' the text ends in "/0", fails IsDate, and the function returns Nothing, which as a Date
        ' is 0001/01/01.
        gengoDate = baseYYYY & cDateDot & M & cDateDot & D

        If (IsDate(gengoDate)) = False Then
            Return Nothing
        End If
        ' CType from text parses the date with the current culture.
        ParseEraDate = CType(gengoDate, Date)
    End Function

    ''' <summary>
    ''' "Ｈ.Ｎ"⇒YYYY/MM変換
    ''' </summary>
    ''' <param name="gengoDate">日付文字列（Ｈ.Ｎ）</param>
    ''' <param name="baseYYYY">西暦年（この時代のN年、L年）</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ParseEraDateFromCode(ByVal gengoDate As String, ByVal baseYYYY As Integer) As Date
        Dim E As String
        Dim Y As Integer   '年
        Dim M As Integer   '月
        Dim D As Integer   '日

        '和暦年月日の正規表現
        Dim pat As String = String.Empty
        ' Here the era letter and year are both used, the optional number after a dot is the
        ' month, and the day is always 1.
        pat = pat & "(?<Yf>[H|S|T|L])"
        pat = pat & "(?<Ym>\d{1,2})"
        pat = pat & "(\.(?<Dd>\d{1,2})){0,1}"
        If Regex.IsMatch(gengoDate, pat) = False Then
            Return Nothing
        End If

        Dim result As Match = Regex.Match(gengoDate, pat)
        E = ToStringOrDefault(result.Groups("Yf").Value)
        Y = ToIntegerOrDefault(result.Groups("Ym").Value, -1)
        ' An absent month becomes 0, so the built date fails IsDate and Nothing is returned;
        ' "H5.4" yields era H, year 5 and month 4.
        M = ToIntegerOrDefault(result.Groups("Dd").Value)
        D = 1
        result = Nothing

        '年号と年から西暦年を求める
        Y = ResolveEraYear(E, Y, baseYYYY)

        ' ResolveEraYear returns 0 for anything it cannot turn into a year from 1900 to 9999.
        If Y = 0 Then
            Return Nothing
        End If

        gengoDate = Y & cDateDot & M & cDateDot & D

        If (IsDate(gengoDate)) = False Then
            Return Nothing
        End If
        ParseEraDateFromCode = CType(gengoDate, Date)
    End Function

    ''' <summary>
    ''' "Ｈ.Ｎ"⇒YYYY/MM変換
    ''' </summary>
    ''' <param name="gengoDate">日付文字列（Ｈ.Ｎ）</param>
    ''' <param name="baseYYYY">西暦年（この時代のN年、L年）</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ParseEraDateUsingToday(ByVal gengoDate As String, ByVal baseYYYY As Integer) As Date
        Dim E As String
        Dim Y As Integer   '年
        Dim M As Integer   '月
        Dim D As Integer   '日

        '和暦年月日の正規表現
        Dim pat As String = String.Empty
        pat = pat & "(?<Yf>[H|S|T|L])"
        pat = pat & "(?<Ym>\d{1,2})"
        ' After the year, the first dotted number is the month (group Dd) and the second is the
        ' day (group Md).
        pat = pat & "(\.(?<Dd>\d{1,2})){0,1}(\.(?<Md>\d{1,2})){0,1}"
        If Regex.IsMatch(gengoDate, pat) = False Then
            Return Nothing
        End If

        Dim result As Match = Regex.Match(gengoDate, pat)
        E = ToStringOrDefault(result.Groups("Yf").Value)
        Y = ToIntegerOrDefault(result.Groups("Ym").Value, -1)
        ' An absent month takes the current month from Today and an absent day becomes 0, which
        ' fails IsDate; "H5.4.1" yields era H, year 5, month 4 and day 1.
        M = ToIntegerOrDefault(result.Groups("Dd").Value, Today.Month)
        D = ToIntegerOrDefault(result.Groups("Md").Value, 0)
        result = Nothing

        '年号と年から西暦年を求める
        Y = ResolveEraYear(E, Y, baseYYYY)

        If Y = 0 Then
            Return Nothing
        End If

        gengoDate = Y & cDateDot & M & cDateDot & D

        If (IsDate(gengoDate)) = False Then
            Return Nothing
        End If
        ParseEraDateUsingToday = CType(gengoDate, Date)
    End Function

    ''' <summary>
    ''' 時代調整共通処理
    ''' </summary>
    ''' <param name="e">年号</param>
    ''' <param name="pYear">年号の年</param>
    ''' <param name="qYear">既定の西暦年</param>
    ''' <returns>西暦年（YYYY）、変換できない時は0</returns>
    ''' <remarks></remarks>
    Private Function ResolveEraYear(ByVal e As String, ByVal pYear As Integer, ByVal qYear As Integer) As Integer
        ' Without an era letter the year alone decides: -1 means no year and takes qYear as-is
        ' with no era conversion; a year up to one past the era year of 1 January 2016 is read as
        ' era I; then up to 64 as era R; then up to 99 as 19xx. The first bound that fits wins, so
        ' 80 becomes 1980, while 150 is left unchanged and later rejected.
        If e = "" Then
            If pYear = -1 Then
                pYear = qYear
            ElseIf pYear <= GetJapaneseEraYear(2016) + 1 Then
                e = "I"
            ElseIf pYear <= 64 Then
                e = "R"
            ElseIf pYear <= 99 Then
                pYear = pYear + 1900
            End If
        End If

        If e <> "" Then
            ' A letter code or era name is turned into a Gregorian year; a failed conversion gives
            ' 0, which the range check below rejects.
            pYear = GetGregorianYearFromEra(e, pYear)
        End If

        '１９００年より小さいなら0
        If pYear < 1900 Then
            ' Years before 1900 or after 9999 are rejected with 0.
            Return 0
        End If
        '９９９９年より大きいなら0
        If pYear > 9999 Then
            Return 0
        End If

        ' Last, the year is rejected when its era year, taken on 1 January, is greater than 99.
        If GetJapaneseEraYear(pYear) > 99 Then
            Return 0
        End If

        Return pYear
    End Function

#End Region

End Module
