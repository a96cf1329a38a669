' Fills a prebuilt Excel report template with values from this form's controls and from a company
' record, then saves the result in the legacy .xls format at a path the caller chooses.
' GenerateReport starts a hidden Excel instance through COM, opens the template, and works through
' three worksheets in turn. On each sheet it writes header cells, then writes control values at
' row and column offsets from an anchor cell, using a running row counter to lay them out. The COM
' objects live in local variables so the Finally block can close, quit and release them whether or
' not a step failed.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' str is the full path for the saved workbook. The return value is the only error signal:
    ''' String.Empty after a successful save, or the message of the exception that stopped the run,
    ''' so callers must test for a non-empty result.
    ''' </summary>
    Private Function GenerateReport(ByVal str As String) As String

        ' Every COM reference is declared outside the Try and starts as Nothing so the Finally
        ' block can reach each one, including those that were never assigned because of an early
        ' failure.
        Dim oXls As Excel.Application = Nothing
        Dim oXlsBook As Excel.Workbook = Nothing
        Dim oXlsBooks As Excel.Workbooks = Nothing
        Dim oXlsSheet As Excel.Worksheet = Nothing
        Dim oXlsSheets As Excel.Sheets = Nothing
        Dim oXlsRange As Excel.Range = Nothing

        Dim rowCnt As Integer

        ' Its StartExc call runs before Excel is created, and DisposeXls runs on both the success
        ' path and the error path.
        Dim aClsFncExc As New DialogLauncher

        Try
            ' EXCEL起動
            aClsFncExc.StartExc()

            ' This creates a separate Excel instance rather than attaching to an existing one, so
            ' the Quit call in Finally shuts down only this instance.
            oXls = New Excel.ApplicationClass
            ' With alerts off, Excel takes the default answer instead of showing a dialog, so
            ' SaveAs replaces an existing file at str and no hidden prompt can block the process.
            oXls.DisplayAlerts = False
            ' Turning off screen updating and visibility stops the many cell writes from redrawing
            ' and keeps the instance out of the user's view.
            oXls.ScreenUpdating = False

            oXls.Visible = False

            ' 帳票ブックを開く
            oXlsBooks = oXls.Workbooks
            ' The template path is built from the folder returned for 2016, a separator from
            ' TextTransformer, and the file name from AppSettings. If the file is missing, Open
            ' throws and the method returns that exception's message.
            oXlsBook = oXlsBooks.Open(AppHelpers.GetOfficeInstallFolder(2016) & TextTransformer.TransformAndIntern("]") & AppSettings.YUTOUHYO_EXCEL_DEF)

            '------------------------------------------------------------
            '入力シート
            '------------------------------------------------------------
            oXlsSheets = oXlsBook.Worksheets

            ' 印刷情報レコード取得
            Dim aRec As ReportHelpers.CompanyInfo = ReportHelpers.LoadCompanyInfo()

            '選択シートの取得
            oXlsSheet = oXlsSheets(AppSettings.YUTO_APPSHEET_NAME)
            ' The writes below go through the explicit oXlsSheet reference rather than relying on
            ' the active sheet.
            oXlsSheet.Select()

            '対象期間
            AppHelpers.SetRangeValue(oXlsSheet.Range(TextTransformer.TransformAndIntern("Gĵ")), DateSerial(2016, 1, 1))
            ' The period bounds are fixed DateSerial values and do not come from the form. The
            ' same pair is written again on the second and third sheets, so changing the period
            ' means editing all three places.
            AppHelpers.SetRangeValue(oXlsSheet.Range(TextTransformer.TransformAndIntern("Eĵ")), DateSerial(2016, 12, 31))

            ' The company name comes from the CompanyInfo record loaded once above, and that
            ' record is reused on all three sheets.
            AppHelpers.SetRangeValue(oXlsSheet.Range(TextTransformer.TransformAndIntern("Hĵ")), aRec.CompanyName)

            ' rowCnt is the row offset from the anchor. Starting it at -1 makes the first "+1"
            ' step land on offset 0, which is the anchor row itself.
            rowCnt = -1
            ' This is the anchor cell for this sheet's table, and its address comes from
            ' TextTransformer at runtime. Every write in the With block is an Offset from this
            ' cell, so moving the table in the template only requires changing this address.
            oXlsRange = oXlsSheet.Range(TextTransformer.TransformAndIntern("Kĸ"))
            With oXlsRange
                ' In each group the first line advances rowCnt, and the following "+0" lines stay
                ' on the same row while the column offset moves through 0, 1, 2, and 3 where a
                ' fourth value exists.
                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Slot5Label01B.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Slot5Label01C.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Slot5Label01D.Value)

                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group5Item04Badge.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Group5Item04Caption.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Group5Item04Display.Value)

                ' Increments larger than one skip template rows that the form does not fill.
                ' Traced from -1, the groups land at row offsets 0, 1, 6, 12 through 18, 23
                ' through 29, 35, 41 and 46.
                rowCnt = rowCnt + 5 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group5Item05Badge.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Group5Item05Caption.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Group5Item05Display.Value)

                rowCnt = rowCnt + 6 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group5Item06Badge.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Group5Item06Caption.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Group5Item06Display.Value)

                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group5Item07Badge.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Group5Item07Caption.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Group5Item07Display.Value)
                ' Only the rows at offsets 13 through 18 carry a fourth value in column offset 3;
                ' the other rows on this sheet fill columns 0 to 2.
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 3), Group5Item07Primary.Value)

                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group5Item08Badge.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Group5Item08Caption.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Group5Item08Display.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 3), Group5Item08Primary.Value)

                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group5Item09Badge.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Group5Item09Caption.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Group5Item09Display.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 3), Group5Item09Primary.Value)

                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group5Item10Badge.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Group5Item10Caption.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Group5Item10Display.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 3), Group5Item10Primary.Value)

                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group5Item11Badge.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Group5Item11Caption.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Group5Item11Display.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 3), Group5Item11Primary.Value)

                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Row12NameLabel.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Row12CodeLabel.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Row12DescLabel.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 3), Row12PriceLabel.Value)

                rowCnt = rowCnt + 5 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Row13NameLabel.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Row13CodeLabel.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Row13DescLabel.Value)

                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Row14NameLabel.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Row14CodeLabel.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Row14DescLabel.Value)

                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Row15NameLabel.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Row15CodeLabel.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Row15DescLabel.Value)

                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Row16NameLabel.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Row16CodeLabel.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Row16DescLabel.Value)

                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Row17NameLabel.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Row17CodeLabel.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Row17DescLabel.Value)

                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Row18NameLabel.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Row18CodeLabel.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Row18DescLabel.Value)

                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Row19NameLabel.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Row19CodeLabel.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Row19DescLabel.Value)

                ' Each position is the sum of all earlier increments. Adding or removing a step
                ' anywhere above therefore shifts this group and every group after it.
                rowCnt = rowCnt + 6 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group5Item20Badge.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Group5Item20Caption.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Group5Item20Display.Value)

                rowCnt = rowCnt + 6 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), StatusLabelB.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), StatusLabelC.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Group5Item21Display.Value)

                rowCnt = rowCnt + 5 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), DetailLabelB.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), DetailLabelC.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), DetailLabelD.Value)
            End With
            ' The range and sheet are released here, before the variables are reassigned to the
            ' next sheet, so the earlier COM objects are not left behind without their only
            ' reference.
            AppHelpers.ReleaseComObject(oXlsRange)
            AppHelpers.ReleaseComObject(oXlsSheet)

            '------------------------------------------------------------
            '２頁目
            '------------------------------------------------------------
            '選択シートの取得
            oXlsSheet = oXlsSheets(AppSettings.YUTO_APPSHEET_SHEETNAME2)
            oXlsSheet.Select()
            With oXlsSheet
                ' The same period bounds and company name as on the first sheet are written to
                ' this sheet's own header cells.
                AppHelpers.SetRangeValue(.Range(TextTransformer.TransformAndIntern("FĴ")), DateSerial(2016, 1, 1))
                AppHelpers.SetRangeValue(.Range(TextTransformer.TransformAndIntern("DĴ")), DateSerial(2016, 12, 31))
                AppHelpers.SetRangeValue(.Range(TextTransformer.TransformAndIntern("KĴ")), aRec.CompanyName)
            End With

            ' Counting restarts from a new anchor on this sheet. Traced, the groups land at row
            ' offsets 0, 1, 3, 4, 5, 6, 8, 9, 11 and 12.
            rowCnt = -1
            oXlsRange = oXlsSheet.Range(TextTransformer.TransformAndIntern("JĹ"))
            With oXlsRange
                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group6Label01B.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Group6Label01C.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Group6Label01D.Value)

                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group6Label02B.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Group6Label02C.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Group6Label02D.Value)

                rowCnt = rowCnt + 2 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group6Label04B.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Group6Label04C.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Group6Label04D.Value)

                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group6Label07B.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Group6Label07C.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Group6Label07D.Value)

                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group6Label09B.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Group6Label09C.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Group6Label09D.Value)

                ' The rows at offsets 6, 9 and 12 take a single value in column offset 2, so their
                ' columns 0 and 1 keep whatever the template holds.
                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Group6Label10D.Value)

                rowCnt = rowCnt + 2 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group6Label12B.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Group6Label12C.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Group6Label12D.Value)

                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Group6Label13D.Value)

                rowCnt = rowCnt + 2 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group6Label15B.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Group6Label15C.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), Group6Label15D.Value)

                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), SyncedLabelMain.Value)
            End With
            AppHelpers.ReleaseComObject(oXlsRange)
            AppHelpers.ReleaseComObject(oXlsSheet)

            '------------------------------------------------------------
            '３頁目
            '------------------------------------------------------------
            '選択シートの取得
            oXlsSheet = oXlsSheets(AppSettings.YUTO_APPSHEET_SHEETNAME3)
            oXlsSheet.Select()
            With oXlsSheet
                ' The header takes phone, fax and company name from the same CompanyInfo record,
                ' followed by the period bounds.
                AppHelpers.SetRangeValue(.Range(TextTransformer.TransformAndIntern("Fĳ")), aRec.CompanyPhone)
                AppHelpers.SetRangeValue(.Range(TextTransformer.TransformAndIntern("FĲ")), aRec.CompanyFax)
                AppHelpers.SetRangeValue(.Range(TextTransformer.TransformAndIntern("Fĵ")), aRec.CompanyName)
                AppHelpers.SetRangeValue(.Range(TextTransformer.TransformAndIntern("@ķ")), DateSerial(2016, 1, 1))
                AppHelpers.SetRangeValue(.Range(TextTransformer.TransformAndIntern("@Ķ")), DateSerial(2016, 12, 31))
            End With

            rowCnt = -1
            ' The first of two anchors on this sheet. It writes a single column, offset 0, at rows
            ' 0, 1, 3, 4, 5 through 10, 13, 15 through 18, and 20.
            oXlsRange = oXlsSheet.Range(TextTransformer.TransformAndIntern("Eĳȱ"))
            With oXlsRange
                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group7Label01.Value)
                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group7Label02.Value)

                rowCnt = rowCnt + 2 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group7Label04.Value)

                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group7Label07.Value)

                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group7Label09.Value)
                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group7TextBox10.Value)
                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group7Label11.Value)
                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group7Label12.Value)

                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group7Label15.Value)
                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), ExampleTextBox100.Value)

                rowCnt = rowCnt + 3 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group7Label18.Value)

                rowCnt = rowCnt + 2 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group7Label20.Value)
                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group7TextBox21.Value)
                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group7Label22.Value)
                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group7Label23.Value)

                rowCnt = rowCnt + 2 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), Group7Label26.Value)
            End With
            AppHelpers.ReleaseComObject(oXlsRange)

            rowCnt = -1
            ' rowCnt is reset here, so positions in this second block are measured from this
            ' anchor and do not continue from the first block.
            oXlsRange = oXlsSheet.Range(TextTransformer.TransformAndIntern("Hĳȵ"))
            With oXlsRange
                ' The rows at offsets 0 to 5 each take a pair of values side by side, in column
                ' offsets 0 and 1.
                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), ExampleLabel201K.Value) : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), ExampleLabel201P.Value)
                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), ExampleLabel202K.Value) : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), ExampleLabel202P.Value)
                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), ExampleLabel203K.Value) : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), ExampleLabel203P.Value)
                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), ExampleLabel204K.Value) : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), ExampleLabel204P.Value)
                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), ExampleLabel205K.Value) : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), ExampleLabel205P.Value)
                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), ExampleLabel206K.Value) : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), Ex2Row06PriceLabel.Value)

                ' Row offset 6 takes two values at column offsets 2 and 4, leaving column offset 3
                ' as it is.
                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 2), ExampleLabel301E.Value)
                rowCnt = rowCnt + 0 : AppHelpers.SetRangeValue(.Offset(rowCnt, 4), ExampleLabel301D.Value)

                ' Pairs follow at rows 11 and 12, then single values in column 0 at rows 15 and
                ' 16.
                rowCnt = rowCnt + 5 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), ExampleLabel440K.Value) : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), ExampleLabel440S.Value)
                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), ExampleLabel463K.Value) : AppHelpers.SetRangeValue(.Offset(rowCnt, 1), ExampleLabel463S.Value)

                rowCnt = rowCnt + 3 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), ExampleLabel540S.Value)
                rowCnt = rowCnt + 1 : AppHelpers.SetRangeValue(.Offset(rowCnt, 0), ExampleLabel563S.Value)
            End With
            AppHelpers.ReleaseComObject(oXlsRange)
            AppHelpers.ReleaseComObject(oXlsSheet)

            ' oXls.Version is a string that CDec turns into a number. For example, "16.0" gives
            ' 16, which is above 11, so the Else branch saves as xlExcel8; "11.0" or lower takes
            ' the xlExcel9795 branch.
            If CDec(oXls.Version) <= 11 Then
                '名前をつけてxls保存
                oXlsBook.SaveAs(str, Excel.XlFileFormat.xlExcel9795, , , , , Excel.XlSaveAsAccessMode.xlNoChange)
            Else
                '2007以降は互換性モードとする
                oXlsBook.SaveAs(str, Excel.XlFileFormat.xlExcel8, , , , , Excel.XlSaveAsAccessMode.xlNoChange)
            End If

            ' DisposeXls is called here on success and in the Catch block on failure. In both
            ' cases it runs before Finally closes the book and quits Excel.
            aClsFncExc.DisposeXls()
        Catch ex As Exception
            aClsFncExc.DisposeXls()
            ' Returning from Catch still runs Finally, so the cleanup below finishes before the
            ' caller receives the message.
            Return ex.Message
        Finally
            ' Close(False) closes without saving again, which leaves the file written by SaveAs as
            ' it is. If Open never succeeded, oXlsBook is still Nothing and this step is skipped.
            If Not oXlsBook Is Nothing Then
                oXlsBook.Close(False)
            End If

            ' Quit comes after Close, so the workbook is already closed when the application shuts
            ' down.
            If Not oXls Is Nothing Then
                oXls.Quit()
            End If

            ' References are released from the innermost, the range, out to the application, and
            ' this runs on both the success and the failure path.
            AppHelpers.ReleaseComObject(oXlsRange)
            AppHelpers.ReleaseComObject(oXlsSheet)
            AppHelpers.ReleaseComObject(oXlsSheets)
            AppHelpers.ReleaseComObject(oXlsBook)
            AppHelpers.ReleaseComObject(oXlsBooks)
            AppHelpers.ReleaseComObject(oXls)

        End Try


        ' This line is reached only when no exception was thrown, and the empty string tells the
        ' caller the save succeeded.
        Return String.Empty

    End Function

End Class
