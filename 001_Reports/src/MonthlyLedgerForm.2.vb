' Sets up the form's ledger detail grid, keeps per-mode column widths in the database, fills the
' account drop-down and writes the grid's rows back through transactions. InitializeGrid sets grid
' behaviour and column styles, then calls ApplyColumnLayout, which applies default widths and
' overrides them with the widths stored for the current ModeID. Widths are stored unscaled: they
' are multiplied by AppConstants.G_SKL_ScaleW when loaded and divided by it when saved. Every
' database method opens and closes the shared Database2 connection itself and uses the shared
' command, so calls must not overlap. Writes run inside an OleDb transaction that is rolled back
' on error, and errors are logged rather than rethrown.
Imports System.Math
Imports System.Data.OleDb
Imports C1.Win.C1TrueDBGrid
Imports UserControl

Partial Public Class MonthlyLedgerForm
    Inherits System.Windows.Forms.Form

#Region "初期処理"

    ''' <summary>
    ''' Must run before ApplyColumnLayout's stored widths matter, because it ends by calling
    ''' ApplyColumnLayout(False), which reads the saved widths for ModeID.
    ''' </summary>
    Private Sub InitializeGrid()
        With DataGrid
            .AllowAddNew = True         ' 追加可
            .AllowDelete = True         ' 削除可
            .AllowColMove = False       ' 列移動 不可
            .AllowSort = False          ' Sort 不可
            .AllowColSelect = False     ' 列選択 不可
            .AllowHorizontalSplit = False   ' 水平分割不可
            .AllowVerticalSplit = False     ' 垂直分割不可
            .WrapCellPointer = True     ' セル選択後のEnter時改行
            .TabAction = TabActionEnum.GridNavigation ' Tab動作
            .FlatStyle = FlatModeEnum.System
            .Font = AppHelpers.CreateFont(13.0F, "ＭＳ Ｐゴシック", FontStyle.Regular)   ' 表サイズ
            .Splits(0).ColumnCaptionHeight = 20     ' ヘッダー枠の高さ
            .ColumnFooters = False                 ' フッダー枠の表示
            .Splits(0).ColumnFooterHeight = 20      ' フッダー枠の高さ
            .RowHeight = 20                         ' 行の高さ
            .Style.VerticalAlignment = AlignVertEnum.Center     ' 行の縦方向配置（中央）
            .AllowRowSizing = RowSizingEnum.None                ' 行高さの変更不可
            ' Captions are assigned by position for columns 0 to 14, so this block assumes the
            ' grid already has at least fifteen columns bound in this order.
            .Columns(0).Caption = TextTransformer.TransformAndIntern("逡瑫")
            .Columns(1).Caption = TextTransformer.TransformAndIntern("W彷攊曤")
            .Columns(2).Caption = TextTransformer.TransformAndIntern("严ㅱ騇")
            .Columns(3).Caption = TextTransformer.TransformAndIntern("旧俙")
            .Columns(4).Caption = TextTransformer.TransformAndIntern("曝")
            .Columns(5).Caption = TextTransformer.TransformAndIntern("倛撺篓痯")
            .Columns(6).Caption = TextTransformer.TransformAndIntern("ャ㇣")
            .Columns(7).Caption = TextTransformer.TransformAndIntern("貼撺篓痯")
            .Columns(8).Caption = TextTransformer.TransformAndIntern("釓饌")
            .Columns(9).Caption = TextTransformer.TransformAndIntern("伙硫睨僶")
            .Columns(10).Caption = TextTransformer.TransformAndIntern("幷昊柤")
            .Columns(11).Caption = TextTransformer.TransformAndIntern("貽撽篒痬倌")
            .Columns(12).Caption = TextTransformer.TransformAndIntern("摝袅㊰㏾㓈")
            .Columns(13).Caption = TextTransformer.TransformAndIntern("倚撽篒痬倌")
            .Columns(14).Caption = TextTransformer.TransformAndIntern("挩柺䴙穫圸圇")
            .Columns(TextTransformer.TransformAndIntern("兣厞眬嵷挊惤")).NumberFormat = TextTransformer.TransformAndIntern("Nĭɥ")
            .Columns(TextTransformer.TransformAndIntern("衭砾眫旞懤")).NumberFormat = TextTransformer.TransformAndIntern("gŦɥ")
            .Columns(TextTransformer.TransformAndIntern("釓饌")).NumberFormat = TextTransformer.TransformAndIntern("&ĨȠ̡б")

            ' IME input is switched off for the four numeric and code-like columns so that typed
            ' digits go straight into the cell, while one text column opens in hiragana mode.
            .CellImeMode(TextTransformer.TransformAndIntern("兣厞眬嵷挊惤")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(TextTransformer.TransformAndIntern("倘撿篔痪㒰㗾㛈")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(TextTransformer.TransformAndIntern("貿撿篔痪㒰㗾㛈")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(TextTransformer.TransformAndIntern("釓饌")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(TextTransformer.TransformAndIntern("摜袂㋣㏣")) = System.Windows.Forms.ImeMode.Hiragana

            ' Both drop-down columns share the single drpKamoku list, so whatever
            ' LoadAccountDropdown loads is offered in both.
            .Columns(TextTransformer.TransformAndIntern("倘撿篔痪㒰㗾㛈")).DropDown = drpKamoku
            .Columns(TextTransformer.TransformAndIntern("貿撿篔痪㒰㗾㛈")).DropDown = drpKamoku
            ' With Translate on, the cell shows the drop-down's display value for the stored
            ' value. With Validate off, a value that is not in the list is still accepted rather
            ' than rejected.
            .Columns(TextTransformer.TransformAndIntern("倘撿篔痪㒰㗾㛈")).ValueItems.Translate = True
            .Columns(TextTransformer.TransformAndIntern("貿撿篔痪㒰㗾㛈")).ValueItems.Translate = True
            .Columns(TextTransformer.TransformAndIntern("倘撿篔痪㒰㗾㛈")).ValueItems.Validate = False
            .Columns(TextTransformer.TransformAndIntern("貿撿篔痪㒰㗾㛈")).ValueItems.Validate = False

            .Columns(TextTransformer.TransformAndIntern("兣厞眬嵷挊惤")).ButtonPicture =
                ReportHelpers.LoadImageResource("Main\Sonota\Images\CALENDAR.BMP")
            .Columns(TextTransformer.TransformAndIntern("釓饌")).ButtonPicture =
                ReportHelpers.LoadImageResource("Main\Sonota\Images\CALCULATOR.BMP")

        End With

        For Each dc1 As C1.Win.C1TrueDBGrid.C1DisplayColumn In DataGrid.Splits(0).DisplayColumns
            With dc1
                .HeadingStyle.HorizontalAlignment = AlignHorzEnum.Center
                .HeadingStyle.BackColor = AppHelpers.FromRgb(102, 102, 153)
                .HeadingStyle.ForeColor = Color.White

                ' The nine keys in the first case are kept in the data source, for example for
                ' AddRowParameters, but are hidden and cannot be resized. Only the six keys
                ' handled in ApplyColumnLayout stay on screen.
                Select Case .DataColumn.DataField
                    Case TextTransformer.TransformAndIntern("逡瑫"), TextTransformer.TransformAndIntern("W彷攊曤"), TextTransformer.TransformAndIntern("严ㅱ騇"), TextTransformer.TransformAndIntern("伙硫睨僶"), TextTransformer.TransformAndIntern("幷昊柤"), TextTransformer.TransformAndIntern("貽撽篒痬倌"), TextTransformer.TransformAndIntern("摝袅㊰㏾㓈"), TextTransformer.TransformAndIntern("倚撽篒痬倌"), TextTransformer.TransformAndIntern("挩柺䴙穫圸圇")
                        .Visible = False
                        .AllowSizing = False
                    Case TextTransformer.TransformAndIntern("兣厞眬嵷挊惤")
                        .Style.HorizontalAlignment = AlignHorzEnum.Center
                        .Button = True
                        .ButtonAlways = True
                    ' This column is locked and skipped by focus, so the user can see it but never
                    ' edit or tab into it.
                    Case TextTransformer.TransformAndIntern("衭砾眫旞懤")
                        .Style.HorizontalAlignment = AlignHorzEnum.Center
                        .Locked = True          ' 変更不可
                        .AllowFocus = False
                    Case TextTransformer.TransformAndIntern("倘撿篔痪㒰㗾㛈")
                        .Style.HorizontalAlignment = AlignHorzEnum.General
                        .AutoDropDown = True
                        .AutoComplete = True
                        .DropDownList = False
                    ' This key has an empty case on purpose, so it keeps the default display
                    ' style.
                    Case TextTransformer.TransformAndIntern("摜袂㋣㏣")
                    Case TextTransformer.TransformAndIntern("貿撿篔痪㒰㗾㛈")
                        .Style.HorizontalAlignment = AlignHorzEnum.General
                        .AutoDropDown = True
                        .AutoComplete = True
                        .DropDownList = False
                    Case TextTransformer.TransformAndIntern("釓饌")
                        .Style.Font = AppHelpers.CreateFont(14.0F, "ＭＳ Ｐゴシック", FontStyle.Regular)
                        .Button = True
                End Select
            End With
        Next

        ' FetchStyle is turned on for every display column in every split, so the grid raises its
        ' per-cell style event for each cell it paints, not just the ones in split 0.
        For Each dd1 As C1.Win.C1TrueDBGrid.Split In DataGrid.Splits
            For Each dc2 As C1.Win.C1TrueDBGrid.C1DisplayColumn In dd1.DisplayColumns
                dc2.FetchStyle = True
            Next
        Next

        DataGrid.Refresh()
        ' The row and column scaling is applied after Refresh so that it works on the finished
        ' layout. The width scaling in ApplyColumnLayout uses the same G_SKL_ScaleW factor.
        DataGrid.ScaleRowCol(AppConstants.G_SKL_ScaleW, AppConstants.G_SKL_ScaleH)

        ApplyColumnLayout(False)
    End Sub

    ''' <summary>
    ''' When ini is True, the scaled default widths are written back as the stored settings and
    ''' nothing is read. When it is False, the defaults are set first and then overwritten by any
    ''' stored widths, so a failed or empty query leaves the defaults in place.
    ''' </summary>
    Private Sub ApplyColumnLayout(ByVal ini As Boolean)
        With DataGrid.Splits(0).DisplayColumns

            ' Base widths are in unscaled units and rounded up. For example, 70 at a scale of 1.25
            ' gives Ceiling(87.5) = 88 pixels.
            .Item(TextTransformer.TransformAndIntern("兣厞眬嵷挊惤")).Width = CInt(Ceiling(70 * AppConstants.G_SKL_ScaleW))
            .Item(TextTransformer.TransformAndIntern("衭砾眫旞懤")).Width = CInt(Ceiling(24 * AppConstants.G_SKL_ScaleW))
            .Item(TextTransformer.TransformAndIntern("倘撿篔痪㒰㗾㛈")).Width = CInt(Ceiling(190 * AppConstants.G_SKL_ScaleW))
            .Item(TextTransformer.TransformAndIntern("摜袂㋣㏣")).Width = CInt(Ceiling(286 * AppConstants.G_SKL_ScaleW))
            .Item(TextTransformer.TransformAndIntern("貿撿篔痪㒰㗾㛈")).Width = CInt(Ceiling(190 * AppConstants.G_SKL_ScaleW))
            .Item(TextTransformer.TransformAndIntern("釓饌")).Width = CInt(Ceiling(100 * AppConstants.G_SKL_ScaleW))

            .Item(TextTransformer.TransformAndIntern("兣厞眬嵷挊惤")).Visible = True
            .Item(TextTransformer.TransformAndIntern("衭砾眫旞懤")).Visible = True
            .Item(TextTransformer.TransformAndIntern("倘撿篔痪㒰㗾㛈")).Visible = True
            .Item(TextTransformer.TransformAndIntern("摜袂㋣㏣")).Visible = True
            .Item(TextTransformer.TransformAndIntern("貿撿篔痪㒰㗾㛈")).Visible = True
            .Item(TextTransformer.TransformAndIntern("釓饌")).Visible = True

            ' The reset path saves all six columns one by one, and each save commits its own
            ' transaction. It exits before the load below, so the widths just set stay on screen.
            ' Failures from SaveColumnSettings are ignored here.
            If ini = True Then
                SaveColumnSettings(TextTransformer.TransformAndIntern("兣厞眬嵷挊惤"))
                SaveColumnSettings(TextTransformer.TransformAndIntern("衭砾眫旞懤"))
                SaveColumnSettings(TextTransformer.TransformAndIntern("倘撿篔痪㒰㗾㛈"))
                SaveColumnSettings(TextTransformer.TransformAndIntern("摜袂㋣㏣"))
                SaveColumnSettings(TextTransformer.TransformAndIntern("貿撿篔痪㒰㗾㛈"))
                SaveColumnSettings(TextTransformer.TransformAndIntern("釓饌"))
                Exit Sub
            End If

            Try

                Call Database2.OpenConnection()

                Dim Sql As String
                Dim colType As String
                Dim wwidth As Integer

                With Database2.SharedCommand.Parameters
                    Sql = ""
                    ' The query is filtered by the current ModeID, so each mode keeps its own set
                    ' of widths.
                    .Add("@menubango", AppHelpers.ValueOrDbNull(ModeID))
                End With

                Dim dtCOLUMN As DataTable = Database2.GetDataSet(Database2.SharedCommand, Sql).Tables(0)

                For ii As Integer = 0 To dtCOLUMN.Rows.Count - 1 Step 1
                    Dim rowCOLUMN As DataRow = dtCOLUMN.Rows(ii)
                    colType = CStr(rowCOLUMN.Item(TextTransformer.TransformAndIntern("刕唌")))
                    ' A missing or non-numeric width becomes 0, and Max then raises it to 20. So
                    ' every stored column is at least 20 units before scaling: 10 at a scale of
                    ' 1.5 becomes 20, then 30 pixels.
                    wwidth = AppHelpers.ToIntegerOrDefault(rowCOLUMN.Item(TextTransformer.TransformAndIntern("幄")), 0)
                    wwidth = Math.Max(wwidth, 20)   '####520 条件に幅20以上を追加 20160225修正

                    wwidth = CInt(Ceiling(wwidth * AppConstants.G_SKL_ScaleW))

                    Select Case colType
                        ' Only the six known column keys are applied. Rows for any other key are
                        ' skipped, so an unknown key in the table cannot throw on .Item.
                        Case TextTransformer.TransformAndIntern("兣厞眬嵷挊惤"), TextTransformer.TransformAndIntern("衭砾眫旞懤"), TextTransformer.TransformAndIntern("倘撿篔痪㒰㗾㛈"), TextTransformer.TransformAndIntern("摜袂㋣㏣"), TextTransformer.TransformAndIntern("貿撿篔痪㒰㗾㛈"), TextTransformer.TransformAndIntern("釓饌")
                            .Item(colType).Width = wwidth
                    End Select
                Next

            Catch ex As Exception
                ' Any failure, including a row whose type cannot be cast to String, stops the
                ' loop. Widths already applied stay, and the rest keep their defaults.
                Call AppHelpers.LogException(ex)
            Finally
                Call Database2.CloseConnection()
            End Try

        End With
    End Sub

    ''' <summary>
    ''' Returns True only after both statements commit. The two statements run in one transaction,
    ''' so the row for this mode and column is never left half updated.
    ''' </summary>
    Private Function SaveColumnSettings(ByVal colmName As String) As Boolean
        Dim wwWidth As Integer
        Dim ret As Boolean = False

        Dim dbTrans As OleDbTransaction = Nothing

        Try
            Database2.OpenConnection()

            '作業トランザクション開始
            dbTrans = Database2.SharedConnection.BeginTransaction
            Database2.SharedCommand.Transaction = dbTrans

            With Database2.SharedCommand.Parameters
                Database2.SharedCommand.CommandText = ""

                ' The first statement is keyed by mode and column name only. The second then
                ' supplies the width, with the parameters cleared and rebuilt in the order the
                ' statement expects.
                .Add("@menubango", AppHelpers.ValueOrDbNull(ModeID))
                .Add("@name", AppHelpers.ValueOrDbNull(colmName))
                Database2.SharedCommand.ExecuteNonQuery()
            End With

            With DataGrid.Splits(0).DisplayColumns

                Database2.SharedCommand.CommandText = ""
                ' A hidden column is stored as width 0 whatever its actual width is.
                If .Item(colmName).Visible = False Then
                    wwWidth = 0
                Else
                    wwWidth = .Item(colmName).Width
                End If
                ' Dividing by the scale and rounding down reverses the load's scale and round-up.
                ' For example, 88 / 1.25 = 70.4 gives 70, the original base width.
                wwWidth = CInt(Floor(wwWidth / AppConstants.G_SKL_ScaleW))

                Database2.SharedCommand.Parameters.Clear()
                Database2.SharedCommand.Parameters.Add("@menubango", AppHelpers.ValueOrDbNull(ModeID))
                Database2.SharedCommand.Parameters.Add("@name", AppHelpers.ValueOrDbNull(colmName))
                Database2.SharedCommand.Parameters.Add("@length", AppHelpers.ValueOrDbNull(wwWidth))

                Database2.SharedCommand.ExecuteNonQuery()

            End With

            dbTrans.Commit()
            ret = True

        Catch ex As Exception
            ' dbTrans is still Nothing if the failure happened in OpenConnection or
            ' BeginTransaction, and then there is nothing to roll back.
            If IsNothing(dbTrans) = False Then dbTrans.Rollback()
            AppHelpers.LogException(ex)

        Finally
            Database2.CloseConnection()
        End Try

        Return ret
    End Function

    Private Sub LoadAccountDropdown()
        Try
            Call Database2.OpenConnection()
            Dim Sql As String = "" & AppConstants.G_JET_SOUMU & ""
            Dim dcom As New OleDbDataAdapter
            Dim ds As DataSet = Database2.GetDataSet(Database2.SharedCommand, dcom, Sql)
            Dim dt As DataTable = ds.Tables(0)

            With drpKamoku
                ' On the first load the table is bound directly. On later loads the existing
                ' SourceTable is emptied and refilled, so the drop-down keeps its binding and the
                ' grid columns that use it stay attached.
                If .DataSource Is Nothing Then
                    .SetDataBinding(dt, "生コン")
                Else
                    Dim dtp As DataTable = .SourceTable

                    dtp.Clear()
                    ' Values are copied by column position, so this relies on the new result
                    ' having the same columns, in the same order, as the table first bound.
                    For rc As Integer = 1 To dt.Rows.Count
                        Dim dr1 As DataRow = dtp.NewRow
                        For cc As Integer = 1 To dt.Columns.Count
                            dr1(cc - 1) = dt.Rows(rc - 1)(cc - 1)
                        Next
                        dtp.Rows.Add(dr1)
                    Next
                End If
            End With
            ' The list refresh runs after the drop-down data is replaced, so it works on the rows
            ' just loaded.
            Call RefreshAccountList("")

        Catch ex As Exception
            AppHelpers.LogException(ex)
        Finally
            Call Database2.CloseConnection()
        End Try

    End Sub

#End Region

#Region "更新処理"

    ''' <summary>
    ''' 明細の各行を登録する（削除行を除く）
    ''' </summary>
    Private Sub AddRowParameters(ByRef command As OleDbCommand)
        ' ByRef is not needed for the method to work, because it only changes the passed command's
        ' properties and parameters. The caller supplies the transaction already attached to the
        ' command.
        Dim prm As OleDbParameterCollection = command.Parameters

        '作業テーブルの初期化と明細の登録（SQLは隠されている）
        Database2.ExecuteSql(command, "")
        command.CommandText = ""

        ' Deleted rows are skipped, because reading a field of a row in the Deleted state throws.
        For Each dr As DataRow In _dataSet.Tables(0).Rows
            If dr.RowState <> DataRowState.Deleted Then
                prm.Clear()
                ' OleDb binds parameters by position, not by name, so the order of these thirteen
                ' keys must match the placeholder order of the insert statement. Each value goes
                ' through ValueOrDbNull so that empty cells are sent as database nulls.
                For Each col As String In New String() {"W彷攊曤", "严ㅱ騇", "伙硫睨僶", "兣厞眬嵷挊惤", "幷昊柤", "倘撿篔痪㒰㗾㛈", "倚撽篒痬倌", "貿撿篔痪㒰㗾㛈", "貽撽篒痬倌", "摝袅㊰㏾㓈", "摜袂㋣㏣", "釓饌", "挩柺䴙穫圸圇"}
                    prm.Add("", AppHelpers.ValueOrDbNull(dr(TextTransformer.TransformAndIntern(col))))
                Next
                command.ExecuteNonQuery()
            End If
        Next

        ' The parameters are cleared at the end, so the next caller of the shared command does not
        ' inherit the last row's values.
        prm.Clear()
    End Sub

    ''' <summary>
    ''' 明細を登録する（トランザクション）
    ''' </summary>
    Private Function ReloadAllData() As Boolean
        Dim dbTrans As OleDbTransaction = Nothing
        Try
            Database2.OpenConnection()
            dbTrans = Database2.SharedConnection.BeginTransaction
            Database2.SharedCommand.Transaction = dbTrans

            ' The initial statement and every row insert share this one transaction. A failure on
            ' any row rolls back the whole set, including the reset of the work table.
            Call AddRowParameters(Database2.SharedCommand)

            dbTrans.Commit()
            Return True
        Catch ex As Exception
            If IsNothing(dbTrans) = False Then dbTrans.Rollback()
            AppHelpers.LogException(ex)
        Finally
            Database2.CloseConnection()
        End Try
        ' Reached only after an exception has been logged and the transaction rolled back.
        Return False
    End Function

    ''' <summary>
    ''' 対象月（全ては1～12月）の明細を作業テーブルに作り直す（SQLは隠されている）
    ''' </summary>
    Private Function RebuildMonthData() As Boolean
        Dim startMonth As Integer
        Dim endMonth As Integer

        ' A value outside 1 to 12 selects the whole year. CInt of Nothing is 0, so an empty
        ' selection also rebuilds months 1 to 12.
        Select Case CInt(MonthComboBox.SelectedValue)
            Case Is < 1, Is > 12
                startMonth = 1
                endMonth = 12
            Case Else
                startMonth = CInt(MonthComboBox.SelectedValue)
                endMonth = startMonth
        End Select

        ' Day 0 of month endMonth+1 rolls back to the last day of endMonth. For endMonth 12, month
        ' 13 rolls into the last day of month 12 of the same year, so both bounds fall in the
        ' fixed year 2016.
        Return ExecuteClearCommand(DateSerial(2016, startMonth, 1), DateSerial(2016, endMonth + 1, 0))
    End Function

    ''' <summary>
    ''' 隠されたSQL（作業テーブルの初期化・作り直し）を実行する。値はパラメーターとして渡す
    ''' </summary>
    Private Function ExecuteClearCommand(ByVal ParamArray values() As Object) As Boolean
        Dim dbTrans As OleDbTransaction = Nothing
        Try
            Database2.OpenConnection()
            dbTrans = Database2.SharedConnection.BeginTransaction
            Database2.SharedCommand.Transaction = dbTrans

            ' The values are added in argument order as positional parameters, so callers must
            ' pass them in the order the statement's placeholders expect.
            For Each v As Object In values
                Database2.SharedCommand.Parameters.Add("", AppHelpers.ValueOrDbNull(v))
            Next
            Database2.SharedCommand.CommandText = ""
            Database2.SharedCommand.ExecuteNonQuery()

            dbTrans.Commit()
            Return True
        Catch ex As Exception
            If IsNothing(dbTrans) = False Then dbTrans.Rollback()
            AppHelpers.LogException(ex)
        Finally
            Database2.CloseConnection()
        End Try
        Return False
    End Function

    ''' <summary>
    ''' 明細をExcelへ出力する。String.Empty 成功 / エラーメッセージ
    ''' </summary>
    Private Function ExportToExcel(ByVal fileName As String) As String
        ' Returns whatever LedgerForm.ExportGridToExcel reports for this grid and file name,
        ' without changing it.
        Return LedgerForm.ExportGridToExcel(DataGrid, fileName, StringDecoder.Decode("挫柼䴟穩"))
    End Function

#End Region

End Class
