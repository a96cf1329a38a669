' Copies the values shown in this form's controls into three worksheets of an Excel template and
' saves the result at the path the caller passes, returning an empty string on success or the
' exception text on failure. ExportWorkbook starts a hidden Excel instance with alerts and screen
' updating off and opens the template from the folder returned by
' AppHelpers.GetOfficeInstallFolder. It then fills the sheets named by AppSettings.Sheet5Name,
' Sheet6Name and Sheet7Name in that order, each from an anchor cell plus a running row offset.
' Company details are loaded once through ReportHelpers.LoadCompanyInfo and reused on every sheet.
' The workbook is saved as an .xls file whose format depends on comparing the running Excel's
' Version with 11; it is then closed unsaved, Excel is quit, and every COM reference is released
' in the Finally block. DialogLauncher.InitializePrintData runs first, and WritePrintData runs
' last on both the success and the failure path.
Option Strict Off
Option Explicit On

Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 入力内容EXCEL出力処理
    ''' </summary>
    ''' <param name="filePath"></param>
    ''' <remarks></remarks>
    Private Function ExportWorkbook(ByVal filePath As String) As String
        '印刷用データ
        Dim l_aosinCls As New DialogLauncher
        ' Each COM object is held in its own variable starting at Nothing, so the Finally block
        ' can close and release whatever was reached even when an early step throws.
        Dim l_appExcel As Excel.Application = Nothing 'excel application
        Dim l_xlBooks As Excel.Workbooks = Nothing 'エクセルワークブック集合
        Dim l_xlBook As Excel.Workbook = Nothing 'エクセルワークブック
        Dim l_xlSheets As Excel.Sheets = Nothing 'エクセルシート集合
        Dim l_xlSheet As Excel.Worksheet = Nothing 'エクセルシート
        ' Reused for every anchor range on every sheet; it is released after each block and passed
        ' to the release helper once more in Finally.
        Dim l_xlRange As Excel.Range = Nothing 'エクセルレンジ
        ' Stays empty when the export succeeds; the Catch block stores the exception message here,
        ' so a non-empty result signals failure.
        Dim rtn As String = String.Empty 'return value
        Try
            '印刷用のデータテーブルを初期化
            Call l_aosinCls.InitializePrintData()
            '/ Excel.Applicationオブジェクトの生成
            l_appExcel = New Excel.Application
            '/ メッセージを表示しない
            l_appExcel.DisplayAlerts = False
            '/ 画面描画の更新を止める
            l_appExcel.ScreenUpdating = False
            '/ Workbooks を取得
            '/ Excel を 非表示
            l_appExcel.Visible = False
            ' The Workbooks collection is kept in its own variable instead of being chained off
            ' the Application, so that reference can be released explicitly at the end.
            l_xlBooks = l_appExcel.Workbooks

            '/ ファイルのオープン
            l_xlBook = l_xlBooks.Open(AppHelpers.GetOfficeInstallFolder(2016) & StringDecoder.Decode("]") & AppSettings.TemplateFileName)
            '/ Sheets を取得
            l_xlSheets = l_xlBook.Worksheets

            'base clsの初期化
            Dim l_baseCls As ReportHelpers.CompanyInfo = ReportHelpers.LoadCompanyInfo()

            ' Indexing Sheets by name returns the worksheet; the name from AppSettings must match
            ' a tab in the template, otherwise the lookup throws and control passes to the Catch
            ' block.
            l_xlSheet = l_xlSheets(AppSettings.Sheet5Name)
            l_xlSheet.Select()
            With l_xlSheet
                '2016/01/01
                AppHelpers.SetRangeValue(.Range(StringDecoder.Decode("Dĵ")), DateSerial(2016, 1, 1))
                '2016/12/31
                AppHelpers.SetRangeValue(.Range(StringDecoder.Decode("Jĵ")), DateSerial(2016, 12, 31))
                ' The company name comes from the record loaded once above; the Sheet6 and Sheet7
                ' blocks reuse the same record.
                AppHelpers.SetRangeValue(.Range(StringDecoder.Decode("Iĵ")), l_baseCls.CompanyName)
                ' i starts at -1 so the first i += 1 lands on offset 0, the anchor row itself;
                ' each i += 0 keeps the row, so one row can take values in columns 0, 1 and 2 from
                ' the anchor.
                Dim i As Int32 = -1
                l_xlRange = .Range(StringDecoder.Decode("HĶ"))
                With l_xlRange
                    i += 1
                    ' Offset(i, c) shifts the anchor range by i rows and c columns, so
                    ' Section5Label01B goes into the anchor itself at (0,0).
                    AppHelpers.SetRangeValue(.Offset(i, 0), Section5Label01B.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), Section5Label01C.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 2), Section5Label01D.Value)
                    i += 1
                    ' Rows 1 to 7 are written in column 2 only: GroupFiveTextBoxD lands at offset
                    ' (1,2) and Section5Label00D at (7,2).
                    AppHelpers.SetRangeValue(.Offset(i, 2), GroupFiveTextBoxD.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 2), Section5Entry03D.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 2), Section5Label04D.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 2), Section5Label05D.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 2), Section5Entry06D.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 2), Section5Label07D.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 2), Section5Label00D.Value)
                    i += 1
                    ' Row 8 returns to the three-column pattern, which continues one row per group
                    ' through the Cell5_13 values on row 13.
                    AppHelpers.SetRangeValue(.Offset(i, 0), Section5Label08B.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), Section5Label08C.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 2), Cell5_08D.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), Cell5_09B.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), Cell5_09C.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 2), Cell5_09D.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), Section5Entry10B.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), Cell5_10C.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 2), Cell5_10D.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), Cell5_11B.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), Cell5_11C.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 2), Cell5_11D.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), Cell5_12B.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), Cell5_12C.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 2), Cell5_12D.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), Cell5_13B.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), Cell5_13C.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 2), Cell5_13D.Value)
                    ' Adding 2 leaves a row unwritten: i goes from 13 to 15, so the Cell5_20
                    ' values sit on row 15 and the Cell5_21 values on row 16.
                    i += 2
                    AppHelpers.SetRangeValue(.Offset(i, 0), Cell5_20B.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), Cell5_20C.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 2), Cell5_20D.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), Cell5_21B.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), Cell5_21C.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 2), Cell5_21D.Value)
                End With
                ' Released here because l_xlRange is reassigned for the next sheet, after which
                ' this reference could no longer be reached.
                AppHelpers.ReleaseComObject(l_xlRange)
            End With
            ' Released for the same reason, since l_xlSheet is reassigned to the next worksheet
            ' just below.
            AppHelpers.ReleaseComObject(l_xlSheet)

            ' Sheet6 uses the same anchor-and-offset scheme, starting from its own anchor address
            ' from StringDecoder.Decode.
            l_xlSheet = l_xlSheets(AppSettings.Sheet6Name)
            l_xlSheet.Select()
            With l_xlSheet
                '2016/01/01
                AppHelpers.SetRangeValue(.Range(StringDecoder.Decode("GĴ")), DateSerial(2016, 1, 1))
                '2016/12/31
                AppHelpers.SetRangeValue(.Range(StringDecoder.Decode("EĴ")), DateSerial(2016, 12, 31))
                AppHelpers.SetRangeValue(.Range(StringDecoder.Decode("HĴ")), l_baseCls.CompanyName)
                ' This i is declared inside this sheet's With block, so the row count restarts at
                ' -1 and the first step lands on offset 0.
                Dim i As Int32 = -1
                l_xlRange = .Range(StringDecoder.Decode("KĹ"))
                With l_xlRange
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), Section6Label01B.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), Section6Label01C.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 2), Section6Label01D.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), Section6Label02B.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), Section6Label02C.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 2), Section6Label02D.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), Section6Label03B.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), Section6Label03C.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 2), Section6Label03D.Value)
                    ' i goes from 2 to 4, leaving row 3 empty; the Section6Label04 values fill row
                    ' 4, and the 07, 08 and 09 groups fill rows 5 to 7.
                    i += 2
                    AppHelpers.SetRangeValue(.Offset(i, 0), Section6Label04B.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), Section6Label04C.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 2), Section6Label04D.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), Section6Label07B.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), Section6Label07C.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 2), Section6Label07D.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), Section6Label08B.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), Section6Label08C.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 2), Section6Label08D.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), Section6Label09B.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), Section6Label09C.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 2), Section6Label09D.Value)
                    i += 1
                    ' Row 8 gets only a column-2 value; the following i += 2 skips row 9, so the
                    ' 11 group lands on row 10.
                    AppHelpers.SetRangeValue(.Offset(i, 2), Section6Label10D.Value)
                    i += 2
                    AppHelpers.SetRangeValue(.Offset(i, 0), Section6Label11B.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), Section6Label11C.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 2), Section6Label11D.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), Section6Label12B.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), Section6Label12C.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 2), Section6Label12D.Value)
                    i += 1
                    ' Row 12 again takes only column 2; after another two-row step the 14 and 15
                    ' groups fill rows 14 and 15, and Section6Label16D ends at (16,2).
                    AppHelpers.SetRangeValue(.Offset(i, 2), Section6Label13D.Value)
                    i += 2
                    AppHelpers.SetRangeValue(.Offset(i, 0), Section6Label14B.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), Section6Label14C.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 2), Section6Label14D.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), Section6Label15B.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), Section6Label15C.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 2), Section6Label15D.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 2), Section6Label16D.Value)
                End With
                AppHelpers.ReleaseComObject(l_xlRange)
            End With
            AppHelpers.ReleaseComObject(l_xlSheet)

            ' Sheet7 receives the company phone, fax and name in three separate cells before its
            ' two date cells.
            l_xlSheet = l_xlSheets(AppSettings.Sheet7Name)
            l_xlSheet.Select()
            With l_xlSheet
                AppHelpers.SetRangeValue(.Range(StringDecoder.Decode("Fĳ")), l_baseCls.CompanyPhone)
                AppHelpers.SetRangeValue(.Range(StringDecoder.Decode("FĲ")), l_baseCls.CompanyFax)
                AppHelpers.SetRangeValue(.Range(StringDecoder.Decode("Fĵ")), l_baseCls.CompanyName)
                '2016/01/01
                AppHelpers.SetRangeValue(.Range(StringDecoder.Decode("@ķ")), DateSerial(2016, 1, 1))
                '2016/12/31
                AppHelpers.SetRangeValue(.Range(StringDecoder.Decode("@Ķ")), DateSerial(2016, 12, 31))
                ' Only column 0 is written in this first block, and steps of 2 and 3 leave rows
                ' empty: row 12 plus 3 puts GroupSevenLabelSeventeen on row 15, and the last
                ' value, Section7Label26, lands on row 24.
                Dim i As Int32 = -1
                l_xlRange = .Range(StringDecoder.Decode("Eĳȱ"))
                With l_xlRange
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), GroupSevenLabelOne.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), GroupSevenLabelTwo.Value)
                    i += 2
                    AppHelpers.SetRangeValue(.Offset(i, 0), GroupSevenLabelFour.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), GroupSevenLabelSeven.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), GroupSevenLabelEight.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), GroupSevenLabelNine.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), GroupSevenTextBoxTen.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), GroupSevenLabelEleven.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), GroupSevenLabelTwelve.Value)
                    i += 2
                    AppHelpers.SetRangeValue(.Offset(i, 0), GroupSevenLabelFifteen.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), GroupSevenLabelSixteen.Value)
                    i += 3
                    AppHelpers.SetRangeValue(.Offset(i, 0), GroupSevenLabelSeventeen.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), GroupSevenLabelEighteen.Value)
                    i += 2
                    AppHelpers.SetRangeValue(.Offset(i, 0), Section7Label19.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), Section7Label20.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), GroupSevenTextBoxTwentyOne.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), Section7Label22.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), Section7Label23.Value)
                    i += 2
                    AppHelpers.SetRangeValue(.Offset(i, 0), Section7Label26.Value)
                End With
                AppHelpers.ReleaseComObject(l_xlRange)
                ' i is still in scope within this With block, so it is reset instead of
                ' redeclared; at -1 the next step again lands on the anchor.
                i = -1
                ' This block writes one value, F7_EX1_00S, at the anchor itself.
                l_xlRange = .Range(StringDecoder.Decode("Nĳȷ"))
                With l_xlRange
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), F7_EX1_00S.Value)
                End With
                AppHelpers.ReleaseComObject(l_xlRange)
                i = -1
                ' Rows 0 and 1 each take a key in column 0 and a start value in column 1; i += 4
                ' then jumps from 1 to 5, so the two ExtraLabel3 values fill rows 5 and 6 in
                ' column 0.
                l_xlRange = .Range(StringDecoder.Decode("Hİȱ"))
                With l_xlRange
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), ExtraLabel2Key40.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), ExtraLabel2Start40.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), ExtraLabel2Key63.Value)
                    i += 0
                    AppHelpers.SetRangeValue(.Offset(i, 1), ExtraLabel2Start63.Value)
                    i += 4
                    AppHelpers.SetRangeValue(.Offset(i, 0), ExtraLabel3Start40.Value)
                    i += 1
                    AppHelpers.SetRangeValue(.Offset(i, 0), ExtraLabel3Start63.Value)
                End With
                AppHelpers.ReleaseComObject(l_xlRange)
            End With
            ' The workbook is saved after this; because DisplayAlerts is off, SaveAs replaces an
            ' existing file at filePath without a prompt.
            AppHelpers.ReleaseComObject(l_xlSheet)

            '/ ブックの保存
            If CDec(l_appExcel.Version) > 11 Then
                'Excel 2007以降：97-2003形式
                l_xlBook.SaveAs(filePath, _
                        FileFormat:=Excel.XlFileFormat.xlExcel8, _
                        AccessMode:=Excel.XlSaveAsAccessMode.xlNoChange)
            Else
                'Excel 2003以前：95/97形式
                l_xlBook.SaveAs(filePath, _
                        FileFormat:=Excel.XlFileFormat.xlExcel9795, _
                        AccessMode:=Excel.XlSaveAsAccessMode.xlNoChange)
            End If

            '印刷用のデータをテーブルに書き込み
            Call l_aosinCls.WritePrintData()

        Catch ex As Exception
            ' WritePrintData also runs here, so the print-data step happens even when the export
            ' fails; if this call throws, that exception leaves the function after Finally runs
            ' and no message is returned.
            Call l_aosinCls.WritePrintData()
            rtn = ex.Message
        Finally
            ' On success SaveAs has already written the file, so closing without saving loses
            ' nothing; on failure the partly filled template is discarded without a prompt.
            If Not l_xlBook Is Nothing Then
                '/ Workbookインスタンスのクロース
                l_xlBook.Close(SaveChanges:=False)
            End If
            ' Quit follows the workbook close; the Excel process can remain until the references
            ' below are released.
            If Not l_appExcel Is Nothing Then
                '/ Excel の 終了
                l_appExcel.Quit()
            End If
            '/ オブジェクトの解放
            AppHelpers.ReleaseComObject(l_xlRange)
            ' The references are released from the worksheet level outward to the Application,
            ' whichever step the export reached.
            AppHelpers.ReleaseComObject(l_xlSheet)
            AppHelpers.ReleaseComObject(l_xlSheets)
            AppHelpers.ReleaseComObject(l_xlBook)
            AppHelpers.ReleaseComObject(l_xlBooks)
            AppHelpers.ReleaseComObject(l_appExcel)
        End Try
        Return rtn
    End Function

End Class
