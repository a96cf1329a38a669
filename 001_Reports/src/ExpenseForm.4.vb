' Loads stored expense amounts and their column headings onto the form and saves the amounts back.
' LoadExpenseLabels builds a single query from resource fragments, reads its first row and copies
' each column into the control whose name matches TXT_NAME. The column name is the control name
' with FLD_NAME_KFN inserted after the first character. It then fills the heading labels from two
' more queries. SaveValues walks the same controls with the same name mapping to build command
' parameters and runs them in one transaction. Both methods open and close the shared connection
' and command of Database2, and LoadForm runs loading, then tooltips, then sets _initializedFlag.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports UserControl
Imports System.Text.RegularExpressions
Partial Public Class ExpenseForm
    Inherits System.Windows.Forms.Form

#Region "データ表示関数"
    ''' <summary>
    ''' データ表示関数
    ''' </summary>
    ''' <returns>True=指定データ表示，False=指定データ無し</returns>
    ''' <remarks></remarks>
    Private Function LoadExpenseLabels() As Boolean
        Dim result As Boolean = False
        Dim sqlStr As String = String.Empty

        Try
            Database2.OpenConnection()

            ' The fragments are joined in a fixed order into one select, and its columns must
            ' include every field name derived from the form's matching controls, because dr.Item
            ' on an absent column throws and aborts the whole load.
            sqlStr = My.Resources.CFSelect
            sqlStr += My.Resources.CFSelect2
            sqlStr += My.Resources.VCSelect
            sqlStr += My.Resources.CDSelect
            sqlStr += My.Resources.SSSelect
            sqlStr += My.Resources.S1Select
            sqlStr += My.Resources.S2Select
            sqlStr += My.Resources.S3Select
            sqlStr += My.Resources.S4Select
            sqlStr += My.Resources.HOSelect
            sqlStr += My.Resources.TRSelect
            sqlStr += My.Resources.NJSelect
            sqlStr += My.Resources.NHSelect
            sqlStr += My.Resources.STSelect
            sqlStr += My.Resources.ICJSelect
            sqlStr += My.Resources.FCZSelect
            sqlStr += My.Resources.FCSSelect
            sqlStr += My.Resources.TSSelect
            sqlStr += My.Resources.SSSelect2
            sqlStr += My.Resources.S1Select2
            sqlStr += My.Resources.S2Select2
            sqlStr += My.Resources.S3Select2
            sqlStr += My.Resources.S4Select2
            sqlStr += My.Resources.HOSelect2
            sqlStr += My.Resources.TRSelect2
            sqlStr += My.Resources.NJSelect2
            sqlStr += My.Resources.NHSelect2
            sqlStr += My.Resources.STSelect2
            sqlStr += My.Resources.ICJSelect2
            sqlStr += My.Resources.FCZSelect2
            sqlStr += My.Resources.FCSSelect2
            sqlStr += My.Resources.TSSelect2
            sqlStr += My.Resources.S1SKafKei
            sqlStr += My.Resources.S2SKafKei
            sqlStr += My.Resources.S3SKafKei
            sqlStr += My.Resources.S4SKafKei
            sqlStr += My.Resources.HOSKafKei
            sqlStr += My.Resources.TRSKafKei
            sqlStr += My.Resources.NJSKafKei
            sqlStr += My.Resources.NHSKafKei
            sqlStr += My.Resources.STSKafKei
            sqlStr += My.Resources.ICJSKafKei
            sqlStr += My.Resources.FCZSKafKei
            sqlStr += My.Resources.FCSSKafKei
            sqlStr += My.Resources.TSSKafKei
            sqlStr += ""
            sqlStr += ""
            sqlStr += ""
            sqlStr += ""
            sqlStr += ""
            sqlStr += ""
            sqlStr += My.Resources.CHSelect
            sqlStr += My.Resources.VCOrder

            Database2.SharedCommand.CommandText = sqlStr 'SQL

            '検索データ取得
            Dim da As OleDbDataAdapter = New OleDbDataAdapter(Database2.SharedCommand)
            Dim ds As DataSet = Database2.GetDataSet(Database2.SharedCommand, da, sqlStr)
            Dim dt As DataTable = ds.Tables(0)
            ' Only the first row is read; if the query returns no rows, Rows(0) throws, the
            ' exception is logged and the method returns False with the form unchanged.
            Dim dr As DataRow = dt.Rows(0)

            '画面クリア
            For Each ctl As Control In Me.Controls
                ' Me.Controls holds only the form's direct children, so matching controls placed
                ' inside a container are not filled here and are not saved below either.
                If Regex.IsMatch(ctl.Name, TXT_NAME) = False Then Continue For
                ' For example, a control named A12 maps to the column A followed by FLD_NAME_KFN
                ' followed by 12, because the text is inserted at index 1.
                Dim FieldName As String = ctl.Name.Insert(1, FLD_NAME_KFN)

                ' A null column blanks the control's text instead of showing 0.
                If IsDBNull(dr.Item(FieldName)) = True Then
                    ctl.Text = String.Empty
                    Continue For
                End If

                Dim tmpTxt As myTextBox = TryCast(ctl, myTextBox)
                ' The value is converted to Decimal with 0 as the fallback, and Continue For skips
                ' the label check; a control that is neither type keeps its old text when the
                ' column is not null.
                If tmpTxt IsNot Nothing Then tmpTxt.intValue = AppHelpers.ToDecimalOrDefault(dr.Item(FieldName), 0) : Continue For

                Dim tmpLbl As myLabel = TryCast(ctl, myLabel)
                If tmpLbl IsNot Nothing Then tmpLbl.intValue = AppHelpers.ToDecimalOrDefault(dr.Item(FieldName), 0)
            Next

            '一段目費目ヘッダ
            sqlStr = My.Resources.CHSelect & My.Resources.CHOrder
            Database2.SharedCommand.CommandText = sqlStr
            ' This overload is called without a data adapter, unlike the first query.
            ds = Database2.GetDataSet(Database2.SharedCommand, sqlStr)
            dt = ds.Tables(0)
            ' Rows are assigned by position in CHOrder order to lblKeihi01 through lblKeihi23.
            ' Rows beyond the 23rd are ignored, and if fewer rows come back, the remaining labels
            ' keep their current text.
            For i As Integer = 1 To dt.Rows.Count
                '対象の行
                Dim tmpStr As String = AppHelpers.ToStringOrDefault(dt.Rows(i - 1)(FLD_NAME_NAME), FLD_NAME_KFM)
                ' tmpStr comes from the name column, with FLD_NAME_KFM passed to ToStringOrDefault
                ' as the fallback.
                Select Case i
                    Case 1
                        lblKeihi01.Text = tmpStr
                    Case 2
                        lblKeihi02.Text = tmpStr
                    Case 3
                        lblKeihi03.Text = tmpStr
                    Case 4
                        lblKeihi04.Text = tmpStr
                    Case 5
                        lblKeihi05.Text = tmpStr
                    Case 6
                        lblKeihi06.Text = tmpStr
                    Case 7
                        lblKeihi07.Text = tmpStr
                    Case 8
                        lblKeihi08.Text = tmpStr
                    Case 9
                        lblKeihi09.Text = tmpStr
                    Case 10
                        lblKeihi10.Text = tmpStr
                    Case 11
                        lblKeihi11.Text = tmpStr
                    Case 12
                        lblKeihi12.Text = tmpStr
                    Case 13
                        lblKeihi13.Text = tmpStr
                    Case 14
                        lblKeihi14.Text = tmpStr
                    Case 15
                        lblKeihi15.Text = tmpStr
                    Case 16
                        lblKeihi16.Text = tmpStr
                    Case 17
                        lblKeihi17.Text = tmpStr
                    Case 18
                        lblKeihi18.Text = tmpStr
                    Case 19
                        lblKeihi19.Text = tmpStr
                    Case 20
                        lblKeihi20.Text = tmpStr
                    Case 21
                        lblKeihi21.Text = tmpStr
                    Case 22
                        lblKeihi22.Text = tmpStr
                    Case 23
                        lblKeihi23.Text = tmpStr
                End Select
            Next

            '二段目項目ヘッダ
            ds = Database2.GetDataSet("SELECT * FROM " & FLD_NAME_KHR)
            For i As Integer = 1 To ds.Tables(0).Rows.Count
                '対象の行
                Dim row As DataRow = ds.Tables(0).Rows(i - 1)
                '科目名取得
                Dim tmpStr As String = AppHelpers.ToStringOrDefault(row(FLD_NAME_NAME), FLD_NAME_KFM)
                ' Here rows are matched by their FLD_NAME_KBN value rather than by position: 38,
                ' 39, 43 and 44 fill Kamoku05 to Kamoku08, any other value is ignored, and if a
                ' value repeats, the later row wins.
                Select Case row(FLD_NAME_KBN)
                    Case 38
                        Kamoku05.Text = tmpStr
                    Case 39
                        Kamoku06.Text = tmpStr
                    Case 43
                        Kamoku07.Text = tmpStr
                    Case 44
                        Kamoku08.Text = tmpStr
                End Select
                row = Nothing
            Next i

            ' True is reached only after all three queries and the filling have completed without
            ' an exception.
            result = True
        Catch ex As Exception
            AppHelpers.LogException(ex)
        Finally
            ' The connection is closed on both success and failure, so each method here opens its
            ' own.
            Database2.CloseConnection()
        End Try
        Return result
    End Function

#End Region

#Region "初期処理・保存"
    ''' <summary>
    ''' 初期処理(データ表示とツールチップの設定)
    ''' </summary>
    Public Sub LoadForm()
        ' The Boolean from LoadExpenseLabels is not checked, so tooltips and _initializedFlag are
        ' set even when loading returned False.
        LoadExpenseLabels()
        InitializeTooltips()
        _initializedFlag = True
    End Sub

    ''' <summary>
    ''' 表の保存(金額コントロールの値をDBの項目名で書き込む。SQLは伏せられている)
    ''' </summary>
    ''' <returns>True=保存済み</returns>
    Public Function SaveValues() As Boolean
        Dim result As Boolean = False
        Dim trn As OleDbTransaction = Nothing
        Try
            Database2.OpenConnection()
            ' The transaction is attached to the shared command so that ExecuteNonQuery runs
            ' inside it.
            trn = Database2.SharedConnection.BeginTransaction()
            Database2.SharedCommand.Transaction = trn
            Dim prm As OleDbParameterCollection = Database2.SharedCommand.Parameters
            Database2.SharedCommand.CommandText = ""
            ' OleDb binds parameters by position, not by name, so clearing removes leftovers from
            ' earlier use, and the order of Me.Controls decides which value fills which
            ' placeholder.
            prm.Clear()
            For Each ctl As Control In Me.Controls
                If Regex.IsMatch(ctl.Name, TXT_NAME) = False Then Continue For
                ' The raw Text is sent through ValueOrDbNull, not the intValue used when loading,
                ' under the same derived column name.
                prm.Add(ctl.Name.Insert(1, FLD_NAME_KFN), AppHelpers.ValueOrDbNull(ctl.Text))
            Next
            Database2.SharedCommand.ExecuteNonQuery()
            trn.Commit()
            result = True
        Catch ex As Exception
            ' trn is still Nothing if opening the connection or beginning the transaction failed,
            ' so rollback is attempted only when a transaction exists.
            If Not IsNothing(trn) Then trn.Rollback()
            AppHelpers.LogException(ex)
        Finally
            ' The connection is closed after a commit or a rollback, and the method returns False
            ' on any failure.
            Database2.CloseConnection()
        End Try
        Return result
    End Function
#End Region

End Class
