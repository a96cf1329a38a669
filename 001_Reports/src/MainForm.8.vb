' Saves the form's input controls as name/value rows in the TegataMeisai table, then runs a chosen
' report for preview or printing. PreviewOrPrintReport drives the flow: when _isDirty is set, it
' asks for confirmation, validates the inputs and calls SaveEntries, which gathers a fixed list of
' controls and passes them to the shared SaveControls. SaveControls replaces the TegataKbn = 2
' rows inside one transaction on Database2's shared connection and command. The report choice
' dialog opens only after a successful save, or when nothing was dirty, and the selected report
' goes to ShowReportInViewer. BuildDelimitedText separately appends a caption/detail segment to a
' running text when a value has changed.
Imports System.Data.OleDb

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    '制御用フラグ

    Private Sub BuildDelimitedText(ByRef text As String, ByVal newValue As Object, ByVal oldValue As Object, ByVal caption As String, ByVal detail As String)
        ' Both values are compared as decimals with a default of 0, so a null and a 0 count as
        ' equal and nothing is appended; for example, new 5 against old 0 appends one segment.
        If AppHelpers.ToDecimalOrDefault(newValue, 0) <> AppHelpers.ToDecimalOrDefault(oldValue, 0) Then
            ' A full-width space goes only between segments, so the first segment has no leading
            ' separator.
            If text.Length <> 0 Then
                text += "　"
            End If
            text += "カンマ" & caption & "セミコロン" & detail
        End If
    End Sub

    Private Function IsReadyToPrint() As Boolean
        ' Always returns True, so the print step is never skipped at this check.
        Return True
    End Function

    'データ更新
    Private Function SaveEntries() As Boolean
        ' The order of this list is the row insert order in SaveControls, and each control is
        ' stored under its Name, so a control added here is saved under that name.
        Dim controls As New ArrayList()
        controls.Add(Section1Row01UpperLabelA)
        controls.Add(FifthLabel)
        controls.Add(FourthLabel)
        controls.Add(Page1Line01A)
        controls.Add(Page1Line01B)
        controls.Add(NoteLabel01C)
        controls.Add(FirstLabel2)
        controls.Add(Page1UpperLabelB)
        controls.Add(Page1UpperLabelC)
        controls.Add(FirstTextBox)
        controls.Add(Page1Line021B)
        controls.Add(NoteLabel021C)
        controls.Add(Page2UpperLabelA)
        controls.Add(Page2UpperLabelB)
        controls.Add(Page2UpperLabelC)
        controls.Add(Page1Line022A)
        controls.Add(Page1Line022B)
        controls.Add(NoteLabel022C)
        controls.Add(Page3UpperLabelA)
        controls.Add(Page3UpperLabelB)
        controls.Add(Page3UpperLabelC)
        controls.Add(Page1Line03A)
        controls.Add(Page1Line03B)
        controls.Add(NoteLabel03C)
        controls.Add(Page0UpperLabelA)
        controls.Add(Page0UpperLabelB)
        controls.Add(Page0UpperLabelC)
        controls.Add(Page0LowerTextA)
        controls.Add(Page0LowerTextB)
        controls.Add(NoteLabel00C)
        controls.Add(Section1Row05UpperLabelK)
        controls.Add(Section1Row06UpperLabelK)
        controls.Add(Page3Row12B)
        controls.Add(Page3Row12C)
        controls.Add(FirstTextBox2)
        controls.Add(Section4Row01ColumnB)
        controls.Add(Section4Row01ColumnC)
        controls.Add(Section4Row02ColumnB)
        controls.Add(Section4Row02ColumnC)
        controls.Add(Page4Row04B)
        controls.Add(Page4Row04C)
        controls.Add(Page4Row05B)
        controls.Add(Page4Row05C)
        controls.Add(Page4Row06B)
        controls.Add(Page4Row06C)
        controls.Add(Page4Row07B)
        controls.Add(Page4Row07C)
        controls.Add(Page4Row08B)
        controls.Add(Page4Row08C)
        controls.Add(Page4Row09B)
        controls.Add(Page4Row09C)
        controls.Add(OptionRadio)
        controls.Add(ModeRadio)
        controls.Add(Section4Option13)
        controls.Add(Group7TextBox10)
        controls.Add(ExampleTextBox100)
        controls.Add(Group7TextBox21)
        Return SaveControls(controls)
    End Function

    ' 各項目を、名前と値で TegataMeisai に保存する（MainForm2 の保存と共通）
    Friend Shared Function SaveControls(ByVal controls As IEnumerable) As Boolean
        Dim trans As OleDb.OleDbTransaction = Nothing
        Dim result As Boolean = False
        Try

            Dim sql As String
            Dim params As OleDb.OleDbParameterCollection
            Dim ctl As Control

            Database2.OpenConnection()

            ' The transaction ties the delete and every insert together. The shared command must
            ' be enlisted, because OleDb refuses to execute a command without its Transaction set
            ' while the connection has a pending transaction.
            trans = Database2.SharedConnection.BeginTransaction()
            Database2.SharedCommand.Transaction = trans

            params = Database2.SharedCommand.Parameters

            sql = ""
            ' All existing rows with TegataKbn = 2 are removed before the loop re-inserts one row
            ' per control.
            sql = sql & " DELETE * "
            sql = sql & " FROM    TegataMeisai "
            sql = sql & " WHERE    TegataKbn = 2 "

            Database2.SharedCommand.CommandText = sql
            Database2.SharedCommand.ExecuteNonQuery()

            sql = ""
            sql = sql & " INSERT INTO TegataMeisai ("
            sql = sql & "     MotaraiKanyuKbn,"
            sql = sql & "     SurPlusFusokuKbn,"
            sql = sql & "     ItemCode"
            sql = sql & " ) "
            sql = sql & " VALUES ("
            sql = sql & "  ?,"
            sql = sql & "  ?,"
            sql = sql & "  ? "
            sql = sql & " ) "

            ' OleDb binds ? placeholders by position, not by name, so parameters must be added in
            ' the column order MotaraiKanyuKbn, SurPlusFusokuKbn, ItemCode.
            Database2.SharedCommand.CommandText = sql
            For Each ctl In controls

                ' The same command and parameter collection are reused for every row, so clearing
                ' stops earlier rows' values from accumulating.
                params.Clear()

                params.Add("@MotaraiKanyuKbn", AppHelpers.ValueOrDbNull(ctl.Name))

                ' Only the text before the first underscore is tested. For example, "F3_Total"
                ' gives "F3" and the value 3, while a name with no underscore is tested whole and
                ' usually falls through to 2.
                Select Case ctl.Name.Split("_"c)(0)
                    Case "F1", "F3", "F4"
                        params.Add("@SurPlusFusokuKbn", 3)

                    Case Else
                        params.Add("@SurPlusFusokuKbn", 2)

                End Select

                If TypeOf ctl Is Global.UserControl.myTextBox Then
                    ' For myTextBox and myLabel, the control's Value is stored, converted through
                    ' ValueOrDbNull.
                    params.Add("@ItemCode", AppHelpers.ValueOrDbNull(CType(ctl, Global.UserControl.myTextBox).Value))

                ElseIf TypeOf ctl Is Global.UserControl.myLabel Then
                    params.Add("@ItemCode", AppHelpers.ValueOrDbNull(CType(ctl, Global.UserControl.myLabel).Value))

                ElseIf TypeOf ctl Is RadioButton Then
                    ' A checked radio button stores "0", and an unchecked one stores NULL.
                    params.Add("@ItemCode", IIf(CType(ctl, RadioButton).Checked, "0", DBNull.Value))

                End If

                Database2.SharedCommand.ExecuteNonQuery()
            Next

            trans.Commit()
            result = True

        Catch ex As Exception
            ' trans is still Nothing if opening the connection or beginning the transaction
            ' failed, so a rollback is attempted only once a transaction exists.
            If IsNothing(trans) = False Then
                trans.Rollback()
            End If

            AppHelpers.LogException(ex)

        Finally
            ' Runs on success and failure alike, so the shared connection is always closed after
            ' the attempt.
            Database2.CloseConnection()

        End Try

        Return result

    End Function

    '印刷系処理
    Private Sub PreviewOrPrintReport(ByVal isPreview As Boolean)

        ' Starts as True, so when nothing is dirty the save is skipped and printing goes ahead.
        Dim saved As Boolean = True
        '====================================================================================================
        '   データ更新
        '====================================================================================================
        If _isDirty = True Then
            ' Answering No, or failing validation, leaves _isDirty set and stops before anything
            ' is saved or printed.
            If AppHelpers.ShowYesNoMessage("年度が更新されていないデータを変更するとこれまでの計算結果の（ IKOU_h、TabaCode_D ）は失われます。",
                MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
            If ValidateInputs() = False Then
                Exit Sub
            End If
            'データ更新実処理
            ReportHelpers.SetLabelStatus(Me.HDR_MSG, "データ更新中", True)
            saved = SaveEntries()
            If saved = True Then
                ' The dirty flag is cleared only on success, so a failed save shows the error
                ' message below and the save is tried again on the next print request.
                _isDirty = False
            End If
            ReportHelpers.SetLabelStatus(Me.HDR_MSG, "", False)
        End If
        '====================================================================================================
        '   帳票印刷
        '====================================================================================================
        If saved = True Then
            If IsReadyToPrint() = False Then
                Exit Sub
            End If

            Dim report As DataDynamics.ActiveReports.ActiveReport = Nothing

            Dim choiceForm As ReportChoiceForm
            choiceForm = New ReportChoiceForm()

            choiceForm.Gensoku = False
            choiceForm.Preview = isPreview

            choiceForm.ShowDialog(Me)        ' 選択画面Open

            ' SelectRQ picks LayoutReport, otherwise SectionedReport. Cancelling leaves report as
            ' Nothing, and the method exits after the dialog is disposed.
            If choiceForm.DialogResult = System.Windows.Forms.DialogResult.OK Then
                If choiceForm.SelectRQ = True Then
                    report = New LayoutReport(Me)
                Else
                    report = New SectionedReport(Me)
                End If
            End If

            ' The dialog's properties have already been read, so it can be disposed before the
            ' report is checked.
            choiceForm.Dispose()

            If IsNothing(report) = True Then
                Exit Sub
            End If

            Call ShowReportInViewer(report, isPreview, Me)
        Else
            AppHelpers.ShowMessage("データが更新されていないため中止しました",
                    MessageBoxIcon.Error)
        End If

    End Sub

    ' 帳票を実行してプレビュー画面に表示、または印刷する（MainForm2 の印刷と共通）
    Friend Shared Sub ShowReportInViewer(ByVal report As DataDynamics.ActiveReports.ActiveReport, ByVal isPreview As Boolean, ByVal parent As Form)
        Dim Owner As DialogLauncher = New DialogLauncher()
        Try

            'プレビュー画面起動前処理
            Owner.PrepareForPreview()

            ' Run generates the pages before the document is attached to the viewer.
            report.Run()

            Dim frm As ReportViewerForm = New ReportViewerForm()
            frm.ReportClassName = ""
            frm.Report = report
            frm.Text = "レセプト表示"

            frm.rptViewer.Document = report.Document
            frm.rptViewer.ReportViewer.Zoom = -1.0F

            frm.Text += "(" + Now.ToString("")

            'プレビュー画面起動後処理
            Owner.FinishPreview()

            ' FinishPreview has already run here, pairing with PrepareForPreview. In print mode,
            ' the viewer form is used only for PrintReport and is never shown.
            If isPreview = True Then
                frm.Show()
            Else
                If frm.PrintReport(parent) = False Then Exit Sub
            End If

        Catch ex As Exception
            'プレビュー画面起動後処理
            Owner.FinishPreview()
            ' Errors from Run or printing are shown to the user and not rethrown, so the caller
            ' receives no failure signal.
            AppHelpers.ShowMessage(ex.Message, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
