' Implements the entry form's recalculation, loading and saving. LoadData builds the grids (each
' dataset is loaded, its grid is configured, and the first three rows of every grid get totals),
' sets IME modes, and then marks the form as initialised. When an edited amount box is left,
' RecalculateOnLeave rounds or clamps the value, refreshes the derived labels, and may route
' through OnDeductionChanged to Recalculate. SaveAll writes the flagged rows of the four datasets
' and one row built from the form fields inside a single OleDb transaction on Database2's shared
' connection and command.
Imports System.Math
Imports System.Data.OleDb

Partial Public Class DeductionForm
    Inherits System.Windows.Forms.Form

    '///////////////////////////////////////////////////////////////////////////////
    '	プライベート変数
    '///////////////////////////////////////////////////////////////////////////////

    '///////////////////////////////////////////////////////////////////////////////
    '	イベントプロシージャ定義
    '///////////////////////////////////////////////////////////////////////////////

    '*******************************************************************************
    '	機能　： 桁数チェック 計算処理
    '	関数名： RecalculateOnLeave
    '*******************************************************************************
    Private Sub RecalculateOnLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTokusyu.Validated, AmountTextBox1.Validated, AmountTextBox2.Validated, AllowanceText.Validated, BaseAmountBox.Validated, AdjustmentBox.Validated
        Dim textBox As UserControl.myTextBox = CType(sender, UserControl.myTextBox)
        ' Modified is cleared at the end of this block, so leaving a box again without editing it
        ' skips all recalculation.
        If textBox.Modified Then
            Select Case textBox.Name
                ' The four names in this list are rounded to zero decimal places using rounding
                ' mode 1 before any derived value is computed from them.
                Case StringDecoder.Decode("HĲȰ"), StringDecoder.Decode("HĲȳ"), StringDecoder.Decode("HĲȵ"), StringDecoder.Decode("HĲȷ")
                    textBox.intValue = AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(textBox.intValue, 0, 1), 0)
            End Select

            ' This second branch runs after rounding, so derived labels always use the rounded
            ' value. A name that matches no case is only rounded and flagged.
            Select Case textBox.Name
                Case StringDecoder.Decode("HĲȰ"), StringDecoder.Decode("HĲȵ")
                    ' Both of these names refresh the same sum. For example, 1000 and 200 give
                    ' 1200, whichever of the two boxes was edited.
                    TotalLabel.intValue = AmountTextBox1.intValue + AllowanceText.intValue
                Case StringDecoder.Decode("HĲȳ")
                    ' The factor is 0.055 and the rounding mode comes from
                    ' AppSettings.TaxRoundingMode. For example, 12345 × 0.055 = 678.975, which is
                    ' then rounded to a whole number under that mode.
                    BasisLabel.intValue = AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(CDbl(AmountTextBox2.intValue) * 0.055, 0, CByte(AppSettings.TaxRoundingMode)), 0)
                Case StringDecoder.Decode("HĲȷ")
                    ' Negative input is clamped to zero before the deduction is recalculated, so
                    ' Recalculate never sees a value below zero here.
                    If BaseAmountBox.intValue < 0 Then
                        BaseAmountBox.intValue = 0
                    End If
                    ' The handler is called directly with the first radio button as sender, so the
                    ' same recalculation runs as when that button's checked state changes.
                    OnDeductionChanged(DeductionOption1Radio, New EventArgs())
                Case StringDecoder.Decode("Hĳȳ")
                    If AdjustmentBox.intValue < 0 Then
                        AdjustmentBox.intValue = 0
                    End If
                    Me.OnDeductionChanged(Me.DeductionOption1Radio, New EventArgs())
            End Select

            ' This sets the form's _dataLoaded flag after any edited box has been processed, even
            ' when no case matched.
            _dataLoaded = True
            textBox.Modified = False
        End If
    End Sub

    '******************************************************************************
    '機能　：計算方法変更
    '関数名：OnDeductionChanged
    '******************************************************************************
    Private Sub OnDeductionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeductionOption1Radio.CheckedChanged
        ' The handler also runs when called from RecalculateOnLeave, so it must not depend on the
        ' radio button's actual checked state.
        Recalculate()
        _dataLoaded = True
        ' Both radio buttons are taken out of the tab order after any recalculation through this
        ' handler.
        DeductionOption1Radio.TabStop = False
        DeductionNoRadio.TabStop = False
    End Sub

    '*******************************************************************************
    '	機能　：	起動処理
    '	関数名：	LoadData
    '*******************************************************************************
    Public Sub LoadData()
        ' The grids and their datasets must exist before the later steps run. _inited is set last,
        ' so it is true only once all three steps have returned.
        InitializeGrids()
        Me.ConfigureTabImeModes()
        LoadData3()
        _inited = True
    End Sub

    '******************************************************************************
    '関数名：SaveAll
    '機能：データベースに対する更新処理
    '******************************************************************************
    Public Function SaveAll() As Boolean
        ' The transaction starts as Nothing so the Catch block can tell whether BeginTransaction
        ' was reached before rolling back.
        Dim transaction As OleDbTransaction = Nothing
        Dim table As DataTable = Nothing
        Dim result As Boolean = False

        ' Update is called on every grid before the connection is opened and the tables are read.
        AccountGrid1.Update()
        AccountGrid2.Update()
        AccountGrid3.Update()
        DetailGrid.Update()

        Try
            Dim parameters As OleDbParameterCollection
            Dim tableIndex As Integer
            Dim rowIndex As Integer
            Dim columnIndex As Integer

            Database2.OpenConnection()
            ' Every statement below, including the final form-field write, runs in this one
            ' transaction, so a failure anywhere leaves no partial save.
            transaction = Database2.SharedConnection.BeginTransaction()
            Database2.SharedCommand.Transaction = transaction
            parameters = Database2.SharedCommand.Parameters

            For tableIndex = 1 To 4
                Select Case tableIndex
                    Case 1
                        ' Each pass runs a setup statement and then sets the command text that is
                        ' reused for every row written from that pass's table.
                        Database2.ExecuteSql(Database2.SharedCommand, StringDecoder.Decode("^Ńɘ潼羒揼ِݝ࠹"))
                        Database2.SharedCommand.CommandText = StringDecoder.Decode("")
                        table = _calculationData.Tables(0)
                        ' Row 0 must exist here. An empty table throws, which rolls back the whole
                        ' save.
                        table.Rows(0)(StringDecoder.Decode("訌窔枻濔")) = txtKeisanhouhou.Text
                    Case 2
                        Database2.ExecuteSql(Database2.SharedCommand, StringDecoder.Decode(""))
                        Database2.SharedCommand.CommandText = StringDecoder.Decode("")
                        table = _dataSet.Tables(0)
                    Case 3
                        Database2.ExecuteSql(Database2.SharedCommand, StringDecoder.Decode(""))
                        Database2.SharedCommand.CommandText = StringDecoder.Decode("")
                        table = _dataSet3.Tables(0)
                    Case 4
                        Database2.ExecuteSql(Database2.SharedCommand, StringDecoder.Decode(""))
                        Database2.SharedCommand.CommandText = StringDecoder.Decode("")
                        table = _dataSet4.Tables(0)
                End Select

                For rowIndex = 1 To table.Rows.Count
                    ' Only rows whose flag column equals 1 are written. LoadDataSets gives its
                    ' added row the value 2, so that row is skipped.
                    If AppHelpers.ToDecimalOrDefault(table.Rows(rowIndex - 1)(StringDecoder.Decode("リㆶ㋸㏊圸圇")), 0) = 1 Then
                        parameters.Clear()
                        For columnIndex = 1 To table.Columns.Count
                            ' The flag column and any column whose name matches the Like pattern
                            ' are left out. OleDb binds parameters by position, so the remaining
                            ' columns must match the statement's placeholders in order.
                            If table.Columns(columnIndex - 1).ColumnName <> StringDecoder.Decode("リㆶ㋸㏊圸圇") AndAlso Not (table.Columns(columnIndex - 1).ColumnName Like StringDecoder.Decode(".Ŝ党䱌")) Then
                                parameters.Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(table.Rows(rowIndex - 1)(columnIndex - 1)))
                            End If
                        Next
                        Database2.SharedCommand.ExecuteNonQuery()
                    End If
                Next
            Next

            ' After the four tables, one more statement writes the form's amount fields. The
            ' parameter order below is the placeholder order of that statement.
            Database2.ExecuteSql(Database2.SharedCommand, StringDecoder.Decode("^Ńɘ潼羒揼ِݝ࠸"))
            Database2.SharedCommand.CommandText = StringDecoder.Decode("")
            parameters.Clear()
            parameters.Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(1))
            parameters.Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(AmountTextBox1.Text))
            parameters.Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(AmountTextBox2.Text))
            parameters.Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(BasisLabel.Text))
            parameters.Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(AllowanceText.Text))
            parameters.Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(TotalLabel.Text))
            parameters.Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(BaseAmountBox.Text))
            parameters.Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(AvailableAmountLabel.Text))
            parameters.Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(FirstBracketLabel.Text))
            parameters.Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(FirstBracketRemainderLabel.Text))
            parameters.Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(NoteLabel3.Text))
            parameters.Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(FeeLabel.Text))
            parameters.Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(AdjustmentBox.Text))
            parameters.Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(txtTokusyu.Text))
            Database2.SharedCommand.ExecuteNonQuery()

            ' Changes are accepted before Commit. If Commit throws, the datasets already show no
            ' pending changes even though the transaction is rolled back.
            _calculationData.AcceptChanges()
            _dataSet.AcceptChanges()
            _dataSet3.AcceptChanges()
            _dataSet4.AcceptChanges()
            transaction.Commit()
            result = True
        Catch ex As Exception
            If Not IsNothing(transaction) Then
                transaction.Rollback()
            End If
            AppHelpers.LogException(ex)
        Finally
            ' The connection is closed on every path, including after a rollback.
            Database2.CloseConnection()
        End Try

        Return result
    End Function

    '******************************************************************************
    '関数名：MoveAllGridsLast
    '機能：グリッドの最終レコードへ移動する
    '******************************************************************************
    Private Sub MoveAllGridsLast()
        ' Moves all four grids to their last record.
        AccountGrid1.MoveLast()
        AccountGrid2.MoveLast()
        AccountGrid3.MoveLast()
        DetailGrid.MoveLast()
    End Sub

    '*******************************************************************************
    '	機能　：	初期処理
    '	関数名：	InitializeGrids
    '*******************************************************************************
    Private Sub InitializeGrids()
        ' Each dataset is loaded before its grid is configured. The totals are computed last so
        ' they see the loaded and formatted data.
        LoadDataSets()
        Me.ConfigureGrid()
        LoadData2()
        ConfigurePrimaryGrid()
        LoadSecondaryData()
        ConfigureSecondaryGrid()
        LoadTertiaryData()
        FormatGridColumns()
        LoadGridSummaries(AccountGrid1)
        LoadGridSummaries(AccountGrid2)
        LoadGridSummaries(AccountGrid3)
        LoadGridSummaries(DetailGrid)
    End Sub

    '*******************************************************************************
    '	機能　：	データセットの設定処理
    '	関数名：	LoadDataSets
    '*******************************************************************************
    Private Sub LoadDataSets()
        ' If anything here throws, the error is only logged and _dataAdapter and _calculationData
        ' keep their earlier values.
        Try
            Database2.OpenConnection()
            Dim adapter As OleDbDataAdapter
            Dim loadedData As DataSet
            Dim table As DataTable
            Dim row As DataRow
            Dim sql As String = StringDecoder.Decode("")

            adapter = New OleDbDataAdapter()
            loadedData = Database2.GetDataSet(Database2.SharedCommand, adapter, sql)
            table = loadedData.Tables(0)

            ' An extra row is added in memory with flag value 2, which SaveAll's flag test
            ' excludes from writes.
            row = table.NewRow()
            row(StringDecoder.Decode("リㆶ㋸㏊圸圇")) = 2
            row(StringDecoder.Decode("严ㅱ騇")) = StringDecoder.Decode("3")
            row(StringDecoder.Decode("吏磱")) = StringDecoder.Decode("訉")
            table.Rows.Add(row)

            ' AccountGrid1 is bound to the table's default view, so the filter and sort apply to
            ' what the grid shows but not to the table that SaveAll reads.
            table.DefaultView.RowFilter = StringDecoder.Decode("")
            table.DefaultView.Sort = StringDecoder.Decode("")
            AccountGrid1.SetDataBinding(table.DefaultView, StringDecoder.Decode(""))

            ' The adapter and dataset are kept in fields only after loading succeeded. SaveAll
            ' later reads _calculationData.
            _dataAdapter = adapter
            _calculationData = loadedData
        Catch ex As Exception
            AppHelpers.LogException(ex)
        Finally
            Database2.CloseConnection()
        End Try
    End Sub

    '*******************************************************************************
    '	機能　：	合計行(3行目)に明細行(1～2行目)の金額を集計する
    '	関数名：	LoadGridSummaries
    '*******************************************************************************
    Private Sub LoadGridSummaries(ByVal grid As UserControl.myC1TrueDBGrid)
        Dim total As Decimal
        ' Only Decimal columns are summed. Other columns of row 2 are left as they are.
        For Each column As DataColumn In grid.SourceTable.Columns
            If column.DataType IsNot GetType(Decimal) Then Continue For
            total = 0D
            For row As Integer = 0 To 1
                ' Empty or non-numeric cells count as 0. For example, 100 and an empty cell give
                ' 100, and 100 and 250 give 350. The grid must have at least three rows.
                total += AppHelpers.ToDecimalOrDefault(grid(row, column.ColumnName), 0D)
            Next
            grid(2, column.ColumnName) = total
        Next
    End Sub

    '*******************************************************************************
    '	機能　：	計算タブの金額入力欄のIMEモード設定
    '	関数名：	ConfigureTabImeModes
    '*******************************************************************************
    Private Sub ConfigureTabImeModes()
        ' Only the direct children of the second tab page are visited, so text boxes nested inside
        ' containers keep their IME mode.
        For Each c As Control In tabTab1.TabPages(1).Controls
            ' txtTokusyu is the only myTextBox on that page whose IME is left enabled.
            If TypeOf c Is UserControl.myTextBox AndAlso c IsNot txtTokusyu Then
                c.ImeMode = ImeMode.Disable
            End If
        Next
    End Sub
End Class
