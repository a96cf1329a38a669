' Prints or previews an account report built from the grid's rows. ShowReport counts the rows of
' the grid's source table and stops with a warning when there are none. Otherwise it shows a
' progress message while ExecuteMonthlyClose prepares the data, then runs InvoiceReport and passes
' its document to a ReportViewerForm. The progress message is closed on the early-exit, normal and
' error paths.
Partial Public Class AccountReportForm
    Inherits System.Windows.Forms.Form

#Region "関数；帳票用"

    ''' <summary>
    ''' When isDirect is False the finished report goes to PrintReport; when it is True the viewer
    ''' window opens instead.
    ''' </summary>
    Private Sub ShowReport(ByVal isDirect As Boolean)

        Dim Dtb As DataTable

        Dtb = DataGrid.SourceTable

        '変数設定
        Dim xPNM01 As DialogLauncher
        Dim xPFL01 As String = ""
        Dim wSU1 As Integer

        If Dtb.DefaultView.RowFilter <> "" Then
            xPFL01 += "且つ(" & Dtb.DefaultView.RowFilter & "("
        End If
        ' A count that cannot be converted falls back to 0, so it is handled the same as an empty
        ' grid.
        wSU1 = AppHelpers.ToIntegerOrDefault(Dtb.Compute("Count(" & "X" & ")", xPFL01), 0)
        If wSU1 = 0 Then
            AppHelpers.ShowMessage("印刷対象がゼロです。", MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        xPNM01 = New DialogLauncher

        Dim rpt As InvoiceReport

        Try
            'メッセージ表示
            xPNM01.Message_form()

            '印刷用データ作成
            If ExecuteMonthlyClose() = False Then
                ' The message must be closed here because Exit Sub skips the close further down.
                xPNM01.Message_form_end()
                Exit Sub
            End If

            'レポート インスタンス生成
            rpt = New InvoiceReport

            'パラメータ設定
            rpt.Kaipage = chkKaipage.Checked

            'ドキュメントの作成
            rpt.Run()

            '************************************************
            'CR帳票の画面表示を ActiveReports 用に変換する。
            '************************************************
            '呼び出すフォームは、ActiveReports 用に変換されています
            Dim frm As ReportViewerForm
            frm = New ReportViewerForm
            '変数に値をセット
            frm.ReportClassName = ""
            frm.Report = rpt
            frm.Text = "買掛帳　資金繰表"
            frm.rptViewer.Document = rpt.Document
            frm.rptViewer.ReportViewer.Zoom = -1.0F
            '印刷日時をタイトルに追加
            If 1 = 1 Then
                frm.Text &= "　印刷日時 " & Now.ToString("")
            End If

            'メッセージ非表示
            xPNM01.Message_form_end()

            If isDirect = False Then
                '選択から実行の場合
                If frm.PrintReport(Me) = True Then Exit Sub
            Else
                frm.Show()
            End If

        Catch exc As Exception
            'メッセージ非表示
            xPNM01.Message_form_end()

            ' Failures in data preparation, the report run or viewer setup are shown in an error
            ' box and are not rethrown.
            AppHelpers.ShowMessage(exc.Message, MessageBoxIcon.Error)

        End Try

    End Sub

#End Region


End Class
