' Exports database rows into a copy of an Excel template, and imports a filled-in workbook back
' into the database after checking it. Export runs btnExport_Click and then copyExcelFile, which
' drives Excel through COM and writes a query result into the copied sheet. Import runs three
' steps in a fixed order. getImportData stages the sheet's rows into a temp table, ImportCsvData
' checks the staged rows and writes any problems into txtLog, and deleteData runs only when no
' problems were found. Every step uses the one shared connection and command from Database2, so
' each step sets its own command text, parameters and transaction before it runs. The Imported
' property tells code holding the form whether all three import steps finished.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Text.RegularExpressions


Public Class ImportForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True only in btnImport_Click, after all three import steps succeed; export and cancel
    ''' leave it False.
    ''' </summary>
    Private mmblnImported As Boolean = False

    Public ReadOnly Property Imported() As Boolean
        Get
            Return mmblnImported
        End Get
    End Property

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' Runs after InitializeComponent so that the designer-created controls exist when the form
        ' is scaled.
        Call AppHelpers.ScaleFormForDpi(Me)
    End Sub

    Private Sub ImportForm2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Call Set_Msg()

    End Sub

    ''' <summary>
    ''' F3, F4 and F12 run the export, import and cancel button handlers, so keyboard use takes the
    ''' same paths as clicking.
    ''' </summary>
    Private Sub ImportForm2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case eventArgs.KeyCode
            Case Keys.F3
                btnExport.ClickMe()
            Case Keys.F4
                btnImport.ClickMe()
            Case Keys.F12
                btnCancel.ClickMe()
        End Select
    End Sub

    Private Sub btnExport_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles btnExport.Click

        ' All three buttons stay disabled for the whole export and are enabled again at the end,
        ' even after Me.Close has run on success.
        Call Enable_Switch(False)

        ' A null or non-numeric scalar becomes 0 through ToIntegerOrDefault, so the export is
        ' refused in that case as well as when the count is really zero.
        Dim intCount As Integer = AppHelpers.ToIntegerOrDefault(Database2.ExecuteScalar("0", "摚袀", ""), 0)

        If intCount = 0 Then

            Call AppHelpers.ShowMessage("X", MessageBoxIcon.Exclamation)

        Else

            Dim argstrFname As String

            ' An empty return is treated as no file chosen, and nothing is written.
            argstrFname = AppHelpers.ShowSaveFileDialog("摜袂拇嬰", "{Ůɲ")

            If argstrFname <> String.Empty Then

                Call ReportHelpers.SetLabelStatus(HDR_MSG, "凿原䰮㍥㑘", True)

                ' copyExcelFile returns String.Empty on success, or the exception message when any
                ' Excel step fails.
                Dim retMessage As String = copyExcelFile(argstrFname)

                Call ReportHelpers.SetLabelStatus(HDR_MSG, "", False)

                If Not IsNothing(retMessage) Then

                    If retMessage.Length = 0 Then

                        Call AppHelpers.ShowMessage("X", MessageBoxIcon.Information)
                        ' The form closes only after a successful save; on failure it stays open
                        ' so the user can try again.
                        Me.Close()

                    Else

                        Call AppHelpers.ShowMessage("" & retMessage, MessageBoxIcon.Exclamation)

                    End If

                End If

            End If

        End If

        Call Enable_Switch(True)

    End Sub

    Private Sub btnImport_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles btnImport.Click

        Call Enable_Switch(False)

        Dim blnRet As Boolean

        Dim argstrFname As String = AppHelpers.ShowOpenFileDialog("摜袂拇嬰", "{Ůɲ")

        If argstrFname <> String.Empty Then

            Call ReportHelpers.SetLabelStatus(HDR_MSG, "叓躸䰮㍥㑘", True)

            ' A False result here means reading or staging failed and the exception was logged; no
            ' message box is shown for that case.
            blnRet = getImportData(argstrFname)

            If blnRet Then

                ' ImportCsvData returns True only when it wrote nothing to txtLog; a False result
                ' also covers a rolled-back exception.
                blnRet = ImportCsvData()

                If blnRet Then
                    ' deleteData runs only after validation passes, and its result alone decides
                    ' whether the import counts as done.
                    blnRet = deleteData()
                Else
                    ' The client height grows from the 78 set in Set_Msg to 448, and only when
                    ' validation fails, so the form stays open with room for the messages in
                    ' txtLog.
                    Call AppHelpers.SetClientSizeScaled(Me, -1, 448)
                    Call AppHelpers.ShowMessage("KȳĘϼέ", MessageBoxIcon.Exclamation)
                End If

            End If

            Call ReportHelpers.SetLabelStatus(HDR_MSG, "", False)

            ' At this point blnRet is True only if getImportData, ImportCsvData and deleteData all
            ' returned True in turn.
            If blnRet Then

                Call AppHelpers.ShowMessage("SYS023", MessageBoxIcon.Information)
                Me.mmblnImported = True
                Me.Close()

            End If

        End If

        Call Enable_Switch(True)

    End Sub

    Private Sub btnCancel_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles btnCancel.Click

        Call Me.Close()

    End Sub


    Private Sub Set_Msg()

        Me.Text = ""

        If 1 Then

            Me.Text = Me.Text & "#įȡ" & Now.ToString("")

        End If

        ' Enter triggers export and Esc triggers cancel while the form has focus.
        AcceptButton = btnExport
        CancelButton = btnCancel

        ' The form starts with a client height of 78; btnImport_Click enlarges it when validation
        ' reports problems.
        Call AppHelpers.SetClientSizeScaled(Me, -1, 78)

    End Sub


    '* PARAM IN  : swtAvoid
    '*     OUT   : None
    Private Sub Enable_Switch(ByVal swtAvoid As Boolean)

        ' All three buttons are switched together, which stops a second export or import from
        ' starting while one is running, including during the DoEvents calls in getImportData.
        btnExport.Enabled = swtAvoid
        btnImport.Enabled = swtAvoid
        btnCancel.Enabled = swtAvoid

    End Sub

    ''' <summary>
    ''' Returns String.Empty on success or the exception's message on failure. Whatever the outcome,
    ''' the Finally block closes the template, quits Excel and releases every COM reference.
    ''' </summary>
    Private Function copyExcelFile(ByVal argstrFname As String) As String

        Dim appExcel As Excel.Application
        Dim rng As Excel.Range
        Dim bounds As Excel.Range
        Dim sheets As Excel.Sheets
        Dim booXls As Excel.Workbook
        Dim booXlss As Excel.Workbooks
        Dim shtData As Excel.Worksheet


        Try
            appExcel = New Excel.ApplicationClass

            appExcel.DisplayAlerts = False
            appExcel.ScreenUpdating = False
            appExcel.Visible = False

            booXlss = appExcel.Workbooks

            ' The template path is the Office install folder joined with the configured file name.
            ' The workbook is opened only to copy one sheet from it.
            booXls = booXlss.Open(AppHelpers.GetOfficeInstallFolder(2016) & "\" & AppSettings.TemplateFileName)

            sheets = booXls.Worksheets
            shtData = sheets.Item(AppSettings.TemplateSheetName)
            ' Worksheet.Copy with no arguments puts the copy into a new workbook, which becomes
            ' active. The template workbook is never modified and is closed without saving.
            shtData.Copy()
            ' This releases the template's sheet. The variable is then reused for the copied sheet
            ' taken from ActiveSheet.
            Call AppHelpers.ReleaseComObject(shtData)

            shtData = appExcel.ActiveSheet

            Dim strSQL As String = ""
            Dim ds As DataSet
            Dim dt As DataTable

            ds = Database2.GetDataSet(strSQL)
            dt = ds.Tables(0)

            ' The 2-D array lets one Value assignment write the whole block in a single COM call.
            ' For example, 3 rows by 5 columns gives outputVal(2, 4), which fills C4:G6.
            Dim outputVal(dt.Rows.Count - 1, dt.Columns.Count - 1) As Object
            Dim rowIdx As Integer
            Dim colIdx As Integer

            For rowIdx = 1 To dt.Rows.Count

                For colIdx = 1 To dt.Columns.Count

                    ' The loop counters are 1-based and are shifted down by one for both the array
                    ' and the DataTable, which are 0-based.
                    outputVal(rowIdx - 1, colIdx - 1) = dt.Rows(rowIdx - 1)(colIdx - 1)

                Next

            Next

            rng = shtData.Range("C4")
            bounds = rng.Resize(dt.Rows.Count, dt.Columns.Count)
            bounds.Value = outputVal

            ' Version is a string such as "16.0" and is parsed with CDec. Versions above 11 save
            ' as format 56 (xlExcel8), and older ones save as 43 (xlExcel9795).
            If CDec(appExcel.Version) > 11 Then

                shtData.SaveAs(argstrFname, FileFormat:=56)

            Else

                shtData.SaveAs(argstrFname, FileFormat:=43)

            End If

        Catch ex As Exception

            Return ex.Message

        Finally

            ' The new workbook made by Copy is not closed on its own. Quit ends it, and
            ' DisplayAlerts = False stops any save prompt.
            If Not booXls Is Nothing Then
                booXls.Close(SaveChanges:=False)
            End If
            If Not appExcel Is Nothing Then
                appExcel.Quit()
            End If

            Call AppHelpers.ReleaseComObject(bounds)
            Call AppHelpers.ReleaseComObject(rng)

            Call AppHelpers.ReleaseComObject(shtData)
            Call AppHelpers.ReleaseComObject(sheets)
            Call AppHelpers.ReleaseComObject(booXls)
            Call AppHelpers.ReleaseComObject(booXlss)
            Call AppHelpers.ReleaseComObject(appExcel)

        End Try

        Return String.Empty

    End Function

    ''' <summary>
    ''' Stages rows from the first worksheet into a temp table on the shared command. It returns
    ''' True once a row with an empty first cell ends the loop, and False after logging an
    ''' exception.
    ''' </summary>
    Private Function getImportData(ByVal argstrFname As String) As Boolean

        Dim rng As Excel.Range
        Dim appExcel As Excel.Application
        Dim bounds As Excel.Range
        Dim sheets As Excel.Sheets
        Dim booXls As Excel.Workbook
        Dim booXlss As Excel.Workbooks
        Dim shtData As Excel.Worksheet

        Dim blnRet As Boolean = False

        Try

            Call Database2.OpenConnection()
            ' This statement runs on the shared command before any row is inserted.
            Call Database2.ExecuteSql(Database2.SharedCommand, "Pōɚ杜趂囔覽")

            Dim prmc As OleDbParameterCollection

            ' The same parameter collection is cleared and refilled for each inserted row.
            prmc = Database2.SharedCommand.Parameters

            appExcel = New Excel.ApplicationClass

            appExcel.DisplayAlerts = False
            appExcel.ScreenUpdating = False
            appExcel.Visible = False

            booXlss = appExcel.Workbooks
            booXls = booXlss.Open(argstrFname)
            sheets = booXls.Worksheets
            ' The first sheet is read whatever its name. Reading starts at row 4, the same row
            ' where copyExcelFile starts writing.
            shtData = sheets.Item(1)
            rng = shtData.Cells
            Dim rowIdx As Integer = 4
            Dim colIdx As Integer
            Dim idx As Integer

            Do
                ' DoEvents lets the window repaint during a long read; Enable_Switch has already
                ' disabled the buttons.
                Application.DoEvents()

                ' Holds columns 1 to 6 of the current row, using indexes 0 to 5.
                Dim val(5) As String

                For colIdx = 1 To 6

                    ' Cells(row, column) is resolved late-bound under Option Strict Off. Each
                    ' single-cell Range is released as soon as its value has been read.
                    bounds = rng(rowIdx, colIdx)

                    val(colIdx - 1) = AppHelpers.ToStringOrDefault(bounds.Value, "")

                    Call AppHelpers.ReleaseComObject(bounds)

                    ' The sixth column must be an integer from 0 to 100, or empty. Otherwise it is
                    ' replaced by "*". For example, "85" is kept, and "120" or "abc" become "*".
                    ' "100.4" is kept as typed because CInt rounds it to 100.
                    If colIdx = 6 AndAlso val(colIdx - 1).Length <> 0 Then

                        If IsNumeric(val(colIdx - 1)) Then

                            If CInt(val(colIdx - 1)) < 0 Or CInt(val(colIdx - 1)) > 100 Then

                                val(colIdx - 1) = "*"

                            End If

                        Else

                            val(colIdx - 1) = "*"

                        End If

                    End If

                Next

                ' The first row whose column A is empty ends the import, so any rows below a blank
                ' row are never read.
                If (val(0) = String.Empty) Then

                    Exit Do

                End If

                ' There are seven placeholders: the six cell values and the sheet row number.
                Database2.SharedCommand.CommandText = "INSERT INTO M_SUBJECT_SCORE_TEMP VALUES (?, ?, ?, ?, ?, ?, ?)"
                prmc.Clear()

                For idx = LBound(val) To UBound(val)

                    prmc.Add("@p" & idx, AppHelpers.ValueOrDbNull(val(idx)))

                Next
                ' After the For loop, idx is 6, so this parameter is named "@p6". OleDb binds
                ' placeholders by position, not by name.
                prmc.Add("@p" & idx, AppHelpers.ValueOrDbNull(rowIdx))

                Database2.SharedCommand.ExecuteNonQuery()

                rowIdx = rowIdx + 1
            Loop

            blnRet = True

        Catch ex As Exception

            ' The connection is closed here only on failure. When the loop succeeds it stays as it
            ' is for the next step.
            Call AppHelpers.LogException(ex)
            Call Database2.CloseConnection()

        Finally

            If Not booXls Is Nothing Then
                booXls.Close(SaveChanges:=False)
            End If
            If Not appExcel Is Nothing Then
                appExcel.Quit()
            End If

            Call AppHelpers.ReleaseComObject(bounds)
            Call AppHelpers.ReleaseComObject(rng)
            Call AppHelpers.ReleaseComObject(shtData)
            Call AppHelpers.ReleaseComObject(sheets)
            Call AppHelpers.ReleaseComObject(booXls)
            Call AppHelpers.ReleaseComObject(booXlss)
            Call AppHelpers.ReleaseComObject(appExcel)

        End Try

        Return blnRet

    End Function


    ''' <summary>
    ''' Checks the staged rows inside one transaction. Each problem found is appended to txtLog, led
    ''' by the row's quoted key. The first group of checks can record several messages for one row,
    ''' and each later group runs only while the row still has none. Returns True only when nothing
    ''' was logged, and returns False after a rollback.
    ''' </summary>
    Private Function ImportCsvData() As Boolean
        Dim trans As OleDbTransaction = Nothing
        Dim ds As DataSet
        Dim dt As DataTable
        Dim strSQL As String
        Dim strValues As String
        Dim readData As String
        Dim workTable() As String
        Dim rowIdx As Integer
        Dim idx As Integer
        Dim intCount As Integer
        Dim blnExists As Boolean
        Dim strCode As String

        ' Clearing the log first makes the return value reflect only this run.
        txtLog.Text = String.Empty

        Try

            Call Database2.OpenConnection()

            trans = Database2.SharedConnection.BeginTransaction()

            ' OleDb requires the command's Transaction to match the transaction pending on its
            ' connection, so it is set before any statement runs.
            Database2.SharedCommand.Transaction = trans

            ' Both work tables are emptied inside the transaction, so a rollback restores what
            ' they held before.
            Database2.SharedCommand.CommandText = "DELETE from MS_IMPORT_WORK"
            Database2.SharedCommand.ExecuteNonQuery()

            Database2.SharedCommand.CommandText = "DELETE from MS_IMPORT_WORK_RESULT"
            Database2.SharedCommand.ExecuteNonQuery()

            strSQL = ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & "$ģȢ̩"
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""
            strSQL = strSQL & ""

            ds = Database2.GetDataSet(Database2.SharedCommand, strSQL)
            dt = ds.Tables(0)

            ' Each piece from this split is parsed with CInt further down. A piece that is not an
            ' integer throws, which rolls back the transaction and returns False.
            workTable = Regex.Split(AppSettings.ExcludedCodes, "%Įȯ̢Ы")

            For rowIdx = 1 To dt.Rows.Count

                Dim importrow As DataRow = dt.Rows(rowIdx - 1)

                ' This is the prefix of every message for the row. For example, a key of 123 gives
                ' "123", with the quotes and the comma.
                readData = String.Format("""{0}"",", importrow("衏瑨凶"))

                strValues = String.Empty

                ' Each of the four required fields adds its own message when empty, so a row
                ' missing two of them gets two lines.
                If AppHelpers.ToStringOrDefault(importrow("佺琬尰穪倌"), "").Length = 0 Then
                    strValues = strValues & readData & """ͮȨ̌˰˥ˋИϵϻ""," & ""
                End If
                If AppHelpers.ToStringOrDefault(importrow("摝袅儹億倌"), "").Length = 0 Then
                    strValues = strValues & readData & """ͮȨ̌˰˥ˋИϵϻ""," & ""
                End If
                If AppHelpers.ToStringOrDefault(importrow("摛袃嘌"), "").Length = 0 Then
                    strValues = strValues & readData & """ͮȨ̌˰˥ˋИϵϻ""," & ""
                End If
                If AppHelpers.ToStringOrDefault(importrow("秒矬嘌"), "").Length = 0 Then
                    strValues = strValues & readData & """ͮȨ̌˰˥ˋИϵϻ""," & ""
                End If

                If strValues.Length = 0 Then

                    ' Only the first failing check in this ElseIf chain is recorded. A non-numeric
                    ' value converts to the default 0, not -1, so the last test does not catch it.
                    If AppHelpers.ToStringOrDefault(importrow("佻琫就穩"), "").Length = 0 Then
                        strValues = strValues & readData & "刎饙㉊爤嚽㕤㙛㜃" & ""
                    ElseIf AppHelpers.ToStringOrDefault(importrow("摜袂儸儇"), "").Length = 0 Then
                        strValues = strValues & readData & "匲匁㉊爤嚽㕤㙛㜃" & ""
                    ElseIf AppHelpers.ToStringOrDefault(importrow("秔矪㊰㏾㓈"), "").Length = 0 Then
                        strValues = strValues & readData & "秘矦嘊㍊甤垽㙤㝛㠃" & ""
                    ElseIf AppHelpers.ToIntegerOrDefault(importrow("亏桮偰圉"), 0) = -1 Then
                        strValues = strValues & readData & "亁桤偺圏㑊琤咽㝤㡛㤃" & ""
                    End If

                End If

                If strValues.Length = 0 Then

                    ' The consistency checks run only when this field has a value. Both sides are
                    ' compared as integers, and an unparsable value counts as 0.
                    If AppHelpers.ToStringOrDefault(importrow("珸磔瓪㎰㓾㗈"), "").Length <> 0 Then

                        If AppHelpers.ToIntegerOrDefault(importrow("珸磔瓪㎰㓾㗈"), 0) <> AppHelpers.ToIntegerOrDefault(importrow("秔矪㊰㏾㓈"), 0) Then
                            strValues = strValues & readData & "佪琼㉆㎞㑷㕔㚄捖膌㥢珚緤㱦吁棳㽡⁈ⅺ≘⎑␃" & ""
                        ElseIf AppHelpers.ToIntegerOrDefault(importrow("珻敜讂倸嘇"), 0) <> AppHelpers.ToIntegerOrDefault(importrow("摜袂儸儇"), 0) Then
                            strValues = strValues & readData & "佪琼㉆㎞㑷㕔㚄捖膌㥢失夌㱦吁棳㽡⁈ⅺ≘⎑␃" & ""
                        End If

                    End If

                End If

                If strValues.Length = 0 Then

                    ' The first excluded code that matches adds one message and stops the search.
                    For idx = 0 To workTable.Length - 1

                        If AppHelpers.ToIntegerOrDefault(importrow("秔矪㊰㏾㓈"), 0) = CInt(workTable(idx)) Then
                            strValues = strValues & readData & "" & ""
                            Exit For
                        End If

                    Next

                End If

                If strValues.Length = 0 Then

                    ' Values outside 1 to 4, including unparsable ones that become 0, match no
                    ' Case, and this check is skipped.
                    Select Case AppHelpers.ToIntegerOrDefault(importrow("佻琫就穩"), 0)

                        Case 1, 2

                            If AppHelpers.ToIntegerOrDefault(importrow("摜袂儸儇"), 0) = 1 Then

                                If AppHelpers.ToIntegerOrDefault(importrow("秕短儸儇"), 0) = 4 Then
                                    strValues = strValues & readData & """˶̱ŵƑĕɺҢӦ""," & ""
                                End If

                            Else

                                If AppHelpers.ToIntegerOrDefault(importrow("秕短儸儇"), 0) = 3 OrElse AppHelpers.ToIntegerOrDefault(importrow("秔矪㊰㏾㓈"), 0) = 11000 Then
                                    strValues = strValues & readData & """˶̱ŴÞĴƯƑ""," & ""
                                End If

                            End If

                        Case 3

                            If AppHelpers.ToIntegerOrDefault(importrow("摜袂儸儇"), 0) = 1 Then

                                ' The empty branches mark accepted combinations, and everything
                                ' else adds a message. For example, in Case 3 with the first field
                                ' equal to 1, a second field of 3 passes, a code of 11000 passes,
                                ' and anything else is logged.
                                If AppHelpers.ToIntegerOrDefault(importrow("秕短儸儇"), 0) = 3 Then

                                ElseIf AppHelpers.ToIntegerOrDefault(importrow("秔矪㊰㏾㓈"), 0) = 11000 Then

                                Else
                                    strValues = strValues & readData & """˶̱ŴÞĴƯƑ""," & ""
                                End If

                            Else

                                ' A row passes if the second field is 1 with a code below 10500,
                                ' if the code is exactly 12400, or if the second field is 4.
                                If AppHelpers.ToIntegerOrDefault(importrow("秕短儸儇"), 0) = 1 AndAlso AppHelpers.ToIntegerOrDefault(importrow("秔矪㊰㏾㓈"), 0) < 10500 Then

                                ElseIf AppHelpers.ToIntegerOrDefault(importrow("秔矪㊰㏾㓈"), 0) = 12400 Then

                                ElseIf AppHelpers.ToIntegerOrDefault(importrow("秕短儸儇"), 0) = 4 Then

                                Else
                                    strValues = strValues & readData & """˶̱ŴÞĴƯƑ""," & ""
                                End If

                            End If

                        Case 4

                            If AppHelpers.ToIntegerOrDefault(importrow("摜袂儸儇"), 0) = 1 Then

                                ' A row passes if the second field is 1 with a code below 10500,
                                ' or if the code is 21500 or 30100; anything else is logged.
                                If AppHelpers.ToIntegerOrDefault(importrow("秕短儸儇"), 0) = 1 AndAlso AppHelpers.ToIntegerOrDefault(importrow("秔矪㊰㏾㓈"), 0) < 10500 Then

                                ElseIf AppHelpers.ToIntegerOrDefault(importrow("秔矪㊰㏾㓈"), 0) = 21500 Then

                                ElseIf AppHelpers.ToIntegerOrDefault(importrow("秔矪㊰㏾㓈"), 0) = 30100 Then

                                Else
                                    strValues = strValues & readData & """˶̱ŴÞĴƯƑ""," & ""
                                End If

                            Else

                                If AppHelpers.ToIntegerOrDefault(importrow("秕短儸儇"), 0) = 4 Then

                                Else
                                    strValues = strValues & readData & """˶̱ŴÞĴƯƑ""," & ""
                                End If

                            End If

                    End Select

                End If

                If strValues.Length = 0 Then

                    ' The range check below runs only when this lookup finds no match. An
                    ' unconvertible result counts as False.
                    blnExists = AppHelpers.ToBooleanOrDefault(Database2.ExecuteScalar(Database2.SharedCommand, "", "佻琫就穩", "" & AppHelpers.ToStringOrDefault(importrow("佻琫就穩"), "") & ""), False)

                    If Not blnExists Then

                        intCount = AppHelpers.ToIntegerOrDefault(Database2.ExecuteScalar(Database2.SharedCommand, "秗矫㊴㏨㓾㗖", "佻琫就穩", "" & AppHelpers.ToStringOrDefault(importrow("佻琫就穩"), "") & ""), 0)
                        strCode = AppHelpers.ToStringOrDefault(importrow("秔矪㊰㏾㓈"), "")

                        ' This compares strings, not numbers, so order goes character by
                        ' character; for example, "9" sorts after "10".
                        If strCode >= intCount.ToString() & "2ı" AndAlso strCode <= intCount.ToString() & ";ĸ" Then
                            strValues = strValues & readData & "" & ""
                        End If

                    End If

                End If

                If strValues.Length <> 0 Then
                    txtLog.Text &= strValues
                End If

                importrow = Nothing

            Next

            strSQL = ""
            ' Every row this query returns adds a line to txtLog. CStr on a DBNull field throws,
            ' which rolls back the transaction.
            ds = Database2.GetDataSet(Database2.SharedCommand, strSQL)
            dt = ds.Tables(0)

            strValues = String.Empty

            For rowIdx = 1 To dt.Rows.Count

                Dim importrow As DataRow = dt.Rows(rowIdx - 1)

                readData = String.Format("""{0}"",", importrow("衏瑨凶"))

                strValues = strValues & readData & "刅饜ﴛ" & CStr(importrow("佺琬尰穪倌")) & """ġ" & "摜袂嘏ﰛ" & CStr(importrow("摛袃嘌")) & ""

                importrow = Nothing

            Next

            ' The header is added only when the second query returned at least one row.
            If strValues.Length <> 0 Then
                txtLog.Text &= "吘ㅋ倔魏喕㕤扖躌封㥇鯇舎㱟㵡㹂㽻⁝℁ሏጋ" & strValues & ""
            End If

            ' The commit happens even when problems were logged. The caller tells success from
            ' failure through the return value, not through the transaction.
            trans.Commit()

        Catch ex As Exception

            If Not IsNothing(trans) Then
                trans.Rollback()
            End If
            Call AppHelpers.LogException(ex)
            Return False

        Finally

            Call Database2.CloseConnection()

        End Try

        ' This runs after the Finally block has closed the connection. An empty log means every
        ' row passed.
        Return txtLog.Text.Length = 0

    End Function

    ''' <summary>
    ''' Runs several statements in one transaction. It assigns new sequential numbers, one to each
    ''' row the query returns, starting above the larger of two scalar values, then commits. Returns
    ''' False after a rollback on any exception.
    ''' </summary>
    Private Function deleteData() As Boolean

        Dim trans As OleDbTransaction = Nothing
        Dim ds As DataSet
        Dim dt As DataTable
        Dim prmc As OleDbParameterCollection
        Dim intJUKENBANGOU As Integer
        Dim intFR_JUKENBANGOU As Integer
        Dim intTO_JUKENBANGOU As Integer
        Dim rowIdx As Integer

        Dim blnReturn As Boolean = False

        Try
            Call Database2.OpenConnection()

            trans = Database2.SharedConnection.BeginTransaction()

            Database2.SharedCommand.Transaction = trans

            Database2.SharedCommand.CommandText = ""
            Database2.SharedCommand.ExecuteNonQuery()

            ' Unconvertible scalars become 0, so numbering starts at 1 when both sources are empty
            ' or null.
            intFR_JUKENBANGOU = AppHelpers.ToIntegerOrDefault(Database2.ExecuteScalar(Database2.SharedCommand, "GŨɰ̯恞貄㚷㟿㣋न", "摚袀", ""), 0)
            intTO_JUKENBANGOU = AppHelpers.ToIntegerOrDefault(Database2.ExecuteScalar(Database2.SharedCommand, "GŨɰ̯恞貄㚷㟿㣋न", "Pōɚ杜趂囔覽", ""), 0)

            ' The start is the larger of the two values. For example, 120 and 150 start at 150,
            ' and the first row gets 151.
            intJUKENBANGOU = intFR_JUKENBANGOU
            If intFR_JUKENBANGOU < intTO_JUKENBANGOU Then
                intJUKENBANGOU = intTO_JUKENBANGOU
            End If

            ds = Database2.GetDataSet(Database2.SharedCommand, "")
            dt = ds.Tables(0)

            prmc = Database2.SharedCommand.Parameters
            Database2.SharedCommand.CommandText = ""

            ' Numbers are handed out in the order the query returns its rows, one per row.
            For rowIdx = 1 To dt.Rows.Count

                intJUKENBANGOU = intJUKENBANGOU + 1
                prmc.Clear()
                ' The parameters have no names and are bound by position: the new number first,
                ' then the row's key.
                prmc.Add("", AppHelpers.ValueOrDbNull(intJUKENBANGOU))
                prmc.Add("", AppHelpers.ValueOrDbNull(dt.Rows(rowIdx - 1)("衏瑨凶")))
                Database2.SharedCommand.ExecuteNonQuery()

            Next

            Database2.SharedCommand.CommandText = ""
            Database2.SharedCommand.ExecuteNonQuery()

            Database2.SharedCommand.CommandText = ""
            Database2.SharedCommand.ExecuteNonQuery()

            Database2.SharedCommand.CommandText = ""
            Database2.SharedCommand.ExecuteNonQuery()

            ' The three statements above and the numbering updates commit together. If any of them
            ' fails, none of them take effect.
            trans.Commit()

            blnReturn = True

        Catch ex As Exception

            If Not IsNothing(trans) Then
                trans.Rollback()
            End If
            Call AppHelpers.LogException(ex)

        Finally

            Call Database2.CloseConnection()

        End Try

        Return blnReturn

    End Function

End Class
