' Produces the account report in two ways. InsertReportRow adds one row to a print-data table
' through a caller-supplied OleDb command, and skips the row when all three amounts are DBNull.
' ExportWorkbook starts a hidden Excel instance and copies a template sheet into a new workbook.
' It then runs the monthly close, reads a summary table and a detail table, and lays the detail
' rows out group by group with a running balance and a subtotal line. Finally it saves the sheet
' and always shuts Excel down in its Finally block.
Option Strict On

Imports C1.Win.C1TrueDBGrid
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Partial Public Class AccountReportForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' OleDb matches "?" placeholders by position, not by name, so the parameters must be added in
    ''' the same order as the column list. The caller owns the command's connection and any
    ''' transaction.
    ''' </summary>
    Private Sub InsertReportRow(ByVal OleDbComm As OleDbCommand, ByVal SerNum As Integer, ByVal sDate As Date, ByVal DenKubun As Integer, ByVal DenNum As String, ByVal DenLine As Integer, ByVal KamokuCode As String, ByVal ShiireTax As Object, ByVal ShouhiTax As Object, Optional ByVal ShiireNonTax As Object = Nothing)

        Dim strSet As String = String.Empty
        Dim prmSet As OleDbParameterCollection = OleDbComm.Parameters

        ' Turns an omitted non-taxable amount into DBNull so the check below treats it as absent.
        ' The two tax amounts are not converted, so passing Nothing for either of them does not
        ' count as empty.
        If IsNothing(ShiireNonTax) = True Then ShiireNonTax = DBNull.Value
        ' Only when all three amounts are DBNull does the method return without inserting
        ' anything.
        If IsDBNull(ShiireTax) = True Then
            If IsDBNull(ShouhiTax) = True Then
                If IsDBNull(ShiireNonTax) = True Then
                    Exit Sub
                End If
            End If
        End If

        ' The ten columns listed here pair one-to-one with the ten placeholders and the ten
        ' parameters below.
        strSet = "INSERT INTO 印刷用データテーブル ( "
        strSet += "シリアル番号, "      '1 番号
        strSet += "入力区分, "          '2 番号
        strSet += "取引日付, "          '3 日付
        strSet += "伝票区分, "          '4 番号
        strSet += "伝票番号, "          '5 文字
        strSet += "伝票行, "            '6 番号
        strSet += "勘定科目コード, "    '7 文字
        strSet += "課税仕入込金額, "    '8 番号
        strSet += "課税消費税額, "      '9 番号
        strSet += "非課税仕入金額 "     '10 番号
        strSet += ") VALUES ( "
        strSet += "?, "     '1
        strSet += "?, "     '2
        strSet += "?, "     '3
        strSet += "?, "     '4
        strSet += "?, "     '5
        strSet += "?, "     '6
        strSet += "?, "     '7
        strSet += "?, "     '8
        strSet += "?, "     '9
        strSet += "? "      '10
        strSet += ")"

        With prmSet
            ' Clearing first lets one command be reused across calls without keeping parameters
            ' from the previous row.
            .Clear()

            .Add("シリアル番号", AppHelpers.ValueOrDbNull(SerNum))
            ' The input category is always written as 0.
            .Add("入力区分", AppHelpers.ValueOrDbNull(0))
            .Add("取引日付", AppHelpers.ValueOrDbNull(sDate))
            .Add("伝票区分", AppHelpers.ValueOrDbNull(DenKubun))
            .Add("伝票番号", AppHelpers.ValueOrDbNull(DenNum))
            .Add("伝票行", AppHelpers.ValueOrDbNull(DenLine))
            .Add("勘定科目コード", AppHelpers.ValueOrDbNull(KamokuCode))
            .Add("課税仕入込金額", AppHelpers.ValueOrDbNull(ShiireTax))
            .Add("課税消費税額", AppHelpers.ValueOrDbNull(ShouhiTax))
            .Add("非課税仕入金額", AppHelpers.ValueOrDbNull(ShiireNonTax))

        End With

        OleDbComm.CommandText = strSet
        OleDbComm.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' The return value tells the caller what happened: Nothing if the monthly close fails, the
    ''' exception message on an error, and an empty string on success.
    ''' </summary>
    Private Function ExportWorkbook(ByVal filePath As String) As String

        Dim xlApp As Excel.Application = Nothing
        Dim xlRange As Excel.Range = Nothing, xlResize As Excel.Range = Nothing
        Dim xlSheets As Excel.Sheets = Nothing
        Dim xlBook As Excel.Workbook = Nothing
        Dim xlBooks As Excel.Workbooks = Nothing
        Dim xlSheet As Excel.Worksheet = Nothing
        Dim balance As Decimal
        Dim rowIndex As Integer

        Try
            Dim values(,) As Object
            Dim detailTable As DataTable, summaryTable As DataTable
            Dim detailSql As String, summarySql As String
            Dim i, j, k, m As Integer

            xlApp = New Excel.Application
            ' With alerts off, SaveAs does not stop to ask about overwriting, and nothing is shown
            ' on screen.
            xlApp.DisplayAlerts = False
            xlApp.ScreenUpdating = False
            xlApp.Visible = False
            xlBooks = xlApp.Workbooks
            xlBook = xlBooks.Open(AppHelpers.GetOfficeInstallFolder(2016) & StringDecoder.Decode("]") & AppSettings.TemplateFileName)
            xlSheets = xlBook.Worksheets
            xlSheet = CType(xlSheets(AppSettings.TemplateSheetName), Excel.Worksheet)
            ' Copy with no arguments puts the sheet into a new workbook, which becomes active, so
            ' the template stays unchanged. The old reference is released before the variable is
            ' reassigned.
            xlSheet.Copy()
            AppHelpers.ReleaseComObject(xlSheet)
            xlSheet = CType(xlApp.ActiveSheet, Excel.Worksheet)

            ' When the close fails the method returns Nothing, and Finally still quits Excel.
            If ExecuteMonthlyClose() = False Then Return Nothing

            detailSql = String.Empty
            detailSql += StringDecoder.Decode("")
            detailSql += StringDecoder.Decode("/Įȭ̬ЫԪةܤࡥन珔緪弹弄娌")
            detailSql += StringDecoder.Decode("")
            detailSql += StringDecoder.Decode("")
            detailSql += StringDecoder.Decode("")
            detailSql += StringDecoder.Decode("/Įȭ̬ЫԪةܤࡦन糽楏痒篬娌")
            detailSql += StringDecoder.Decode(".ĭȬ̫Ъԩبܫࡧफ娛溺鷓镌")
            detailSql += StringDecoder.Decode(".ĭȬ̫Ъԩبܫࡧफ蚼溺鷓镌")
            detailSql += StringDecoder.Decode("")
            detailSql += StringDecoder.Decode("")
            detailSql += StringDecoder.Decode(".ĭȬ̫Ъԩبܫࡧफ珕緭弸弇")
            detailSql += StringDecoder.Decode("1Ŷɽ͡ѠԬٜ݁ࡖ烙糩夣楱礂倰༢ၠ")
            detailSql += StringDecoder.Decode("")
            detailSql += StringDecoder.Decode("")
            detailSql += StringDecoder.Decode("")

            summarySql = String.Empty
            summarySql += StringDecoder.Decode("")
            summarySql += StringDecoder.Decode("")
            summarySql += StringDecoder.Decode("")
            summarySql += StringDecoder.Decode("1Ŷɽ͡ѠԬٜ݁ࡖ烙糩夣楱礂倰༢ၠ")
            summarySql += StringDecoder.Decode("")
            summarySql += StringDecoder.Decode("")
            summarySql += StringDecoder.Decode("")
            summarySql += StringDecoder.Decode("")
            summarySql += StringDecoder.Decode("")

            summaryTable = Database2.GetDataSet(summarySql).Tables(0)
            detailTable = Database2.GetDataSet(detailSql).Tables(0)

            ' Each detail row takes one line and each summary row takes two: a subtotal line and a
            ' blank line. For example, 5 detail rows and 2 summary rows give 9 rows, indexed 0 to
            ' 8. Column 8 is written below, so the detail query needs at least nine columns.
            ReDim values(detailTable.Rows.Count + summaryTable.Rows.Count * 2 - 1, detailTable.Columns.Count - 1)

            For i = 0 To summaryTable.Rows.Count - 1
                For j = 0 To detailTable.Rows.Count - 1
                    If AppHelpers.ToIntegerOrDefault(summaryTable.Rows(i)(StringDecoder.Decode("秔矪㊰㏾㓈")), 0) = AppHelpers.ToIntegerOrDefault(detailTable.Rows(j)(StringDecoder.Decode("秔矪㊰㏾㓈")), 0) Then
                        ' The first two columns are filled only on the first row of a run of equal
                        ' keys in detail order. Keys that are not contiguous therefore repeat
                        ' them.
                        If j = 0 OrElse AppHelpers.ToIntegerOrDefault(detailTable.Rows(j)(StringDecoder.Decode("秔矪㊰㏾㓈")), 0) <> AppHelpers.ToIntegerOrDefault(detailTable.Rows(j - 1)(StringDecoder.Decode("秔矪㊰㏾㓈")), 0) Then
                            For k = 0 To 1
                                values(rowIndex, k) = detailTable.Rows(j)(k)
                            Next
                        End If

                        ' This copies every column except the first two and the last three. With
                        ' 12 columns it copies 2 to 8, and column 8 is then overwritten with the
                        ' balance.
                        For m = 2 To detailTable.Columns.Count - 1 - 3
                            values(rowIndex, m) = detailTable.Rows(j)(m)
                        Next

                        ' When this column is null, the balance moves by the two amount columns
                        ' according to the category. Categories 1 and 4 add the first amount and
                        ' subtract the second, categories 2 and 3 do the reverse, and any other
                        ' value leaves it unchanged. For example, a balance of 100 in category 1
                        ' with amounts 30 and 10 becomes 120. A non-null value replaces the
                        ' balance outright.
                        If IsDBNull(detailTable.Rows(j)(StringDecoder.Decode("殉鯙"))) Then
                            Select Case AppHelpers.ToIntegerOrDefault(detailTable.Rows(j)(StringDecoder.Decode("秕短儸儇")), 0)
                                Case 1, 4
                                    balance += AppHelpers.ToDecimalOrDefault(detailTable.Rows(j)(StringDecoder.Decode("倛撺鏓魌")), 0D)
                                    balance -= AppHelpers.ToDecimalOrDefault(detailTable.Rows(j)(StringDecoder.Decode("貼撺鏓魌")), 0D)
                                Case 2, 3
                                    balance -= AppHelpers.ToDecimalOrDefault(detailTable.Rows(j)(StringDecoder.Decode("倛撺鏓魌")), 0D)
                                    balance += AppHelpers.ToDecimalOrDefault(detailTable.Rows(j)(StringDecoder.Decode("貼撺鏓魌")), 0D)
                            End Select
                        Else
                            balance = AppHelpers.ToDecimalOrDefault(detailTable.Rows(j)(StringDecoder.Decode("殉鯙")), 0D)
                        End If

                        values(rowIndex, 8) = balance
                        rowIndex += 1
                    End If
                Next

                ' This fills the group's subtotal line, resets the balance for the next group and
                ' skips one blank line.
                values(rowIndex, 5) = StringDecoder.Decode("")
                values(rowIndex, 6) = summaryTable.Rows(i)(StringDecoder.Decode("倛撺鏓魌"))
                values(rowIndex, 7) = summaryTable.Rows(i)(StringDecoder.Decode("貼撺鏓魌"))
                balance = 0D
                rowIndex += 2
            Next

            xlRange = xlSheet.Range(StringDecoder.Decode("Cĵ"))
            ' When there are no detail rows, no range is written. Otherwise the range is resized
            ' to exactly the array's dimensions.
            If detailTable.Rows.Count <> 0 Then
                xlResize = xlRange.Resize(detailTable.Rows.Count + summaryTable.Rows.Count * 2, detailTable.Columns.Count)
                xlResize.Value = values
            End If

            ' The file-format code passed to SaveAs depends on whether the Excel version is above
            ' 11.
            If CDec(xlApp.Version) > 11D Then
                xlSheet.SaveAs(filePath, 56)
            Else
                xlSheet.SaveAs(filePath, 43)
            End If

        Catch ex As Exception
            Return ex.Message
        Finally
            ' The book is closed without saving and Excel is quit before every COM reference is
            ' released, whatever path the method took.
            If Not xlBook Is Nothing Then
                xlBook.Close(False)
            End If
            If Not xlApp Is Nothing Then
                xlApp.Quit()
            End If
            AppHelpers.ReleaseComObject(xlResize)
            AppHelpers.ReleaseComObject(xlRange)
            AppHelpers.ReleaseComObject(xlSheet)
            AppHelpers.ReleaseComObject(xlSheets)
            AppHelpers.ReleaseComObject(xlBook)
            AppHelpers.ReleaseComObject(xlBooks)
            AppHelpers.ReleaseComObject(xlApp)
        End Try

        ' The empty string is the success signal.
        Return String.Empty

    End Function

End Class
