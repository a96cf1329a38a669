' Saves one grid column's width for the current mode, and loads and shapes the data behind the
' form's drop-down lists. SaveColumnWidth runs two commands on Database2's shared command inside
' one transaction, storing the width in character units rather than pixels. LoadDescriptions and
' LoadAccounts query by the form's KamokuCD. On first use they bind the result to a drop-down;
' after that they copy its rows into the drop-down's existing source table and then apply a
' filter. ClearMemoList gives drpMemo its one-column table, and FilterMemoList refills that table
' from grid and _dataTable rows whose key matches a given value. ConfigureDescriptionDropdown sets
' the description drop-down's captions, widths and binding fields.
Imports System.Data.OleDb

Partial Public Class LedgerForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 列幅をDBに保存する
    ''' </summary>
    Private Function SaveColumnWidth(ByVal iKey As String) As Boolean

        'カラムの幅とコントロール座標をDBに保存

        SaveColumnWidth = False

        ' tran stays Nothing until BeginTransaction succeeds, so the Catch only rolls back a
        ' transaction that was really started.
        Dim tran As OleDbTransaction = Nothing

        Try
            Database2.OpenConnection()
            ' The shared command must carry this transaction; OleDb refuses to execute a command
            ' on a connection with a pending local transaction unless the command is enlisted in
            ' it.
            tran = Database2.SharedConnection.BeginTransaction()
            Database2.SharedCommand.Transaction = tran

            Dim I As Integer
            Dim cols As C1.Win.C1TrueDBGrid.C1DisplayColumnCollection

            With Database2.SharedCommand.Parameters
                Database2.SharedCommand.CommandText = StringDecoder.Decode("")
                ' OleDb binds parameters by position, not by name, so the order of these Add calls
                ' must match the placeholders in the command text.
                .Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(Me.ModeID))
                .Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(iKey))

                ' The first statement runs before the width is read; if anything later fails, the
                ' rollback in the Catch undoes it.
                Database2.SharedCommand.ExecuteNonQuery()

                cols = CType(DataGrid, C1.Win.C1TrueDBGrid.C1TrueDBGrid).Splits(0).DisplayColumns

                Database2.SharedCommand.CommandText = StringDecoder.Decode("")

                ' A hidden column is stored as width 0 rather than its last pixel width.
                If cols.Item(iKey).Visible = False Then
                    I = 0
                Else
                    ' Width is in pixels; with ScaleX 1.5, a 100-pixel column becomes Floor(66.67)
                    ' = 66 after the conversion below.
                    I = cols.Item(iKey).Width
                End If

                'ｸﾞﾘｯﾄﾞｺﾝﾄﾛｰﾙ幅(Pixel)を文字単位に変換
                I = CInt(Math.Floor(I / AppSettings.ScaleX))

                ' Add appends, so without Clear the second statement would receive five
                ' parameters, and the first two would shift its positional binding.
                .Clear()
                .Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(Me.ModeID))
                .Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(iKey))
                .Add(StringDecoder.Decode(""), AppHelpers.ValueOrDbNull(I))

                Database2.SharedCommand.ExecuteNonQuery()
                ' Commit comes only after both statements succeed, and True is returned only after
                ' the commit.
                tran.Commit()

                SaveColumnWidth = True

            End With

        Catch ex As Exception
            If IsNothing(tran) = False Then
                ' Any failure leaves the function returning False; the exception is logged, not
                ' rethrown.
                tran.Rollback()
            End If
            AppHelpers.LogException(ex)
        Finally
            ' The connection is closed on both the success and the failure path.
            Database2.CloseConnection()
        End Try

    End Function


    ''' <summary>
    ''' Builds the description list for the display mode's alignment value and KamokuCD. It numbers
    ''' each row from its position in a second table, then binds or refills DescriptionDropdown.
    ''' </summary>
    Private Sub LoadDescriptions()


        ''ｺﾝﾎﾞ初期化
        Try

            Dim drp As UserControl.myC1TrueDBDropdown
            Dim oDa As OleDbDataAdapter = Nothing
            Dim oDs As DataSet = Nothing
            Dim oDt As DataTable
            Dim dDt As DataTable
            Dim oPr As OleDbParameterCollection
            Dim uRw, nRw As DataRow

            Dim sql As String
            Dim iKey As Integer
            Dim IX, IY As Integer

            Database2.OpenConnection()

            sql = StringDecoder.Decode("select *") & AppSettings.SqlLineBreak & StringDecoder.Decode("from cm_kamoku_zd where KAESHIZEI_HOHO = @PGKB AND KAMOKU_CD between @KAMOKU_CD1 and @KAMOKU_CD2 ")

            oPr = Database2.SharedCommand.Parameters
            ' KamokuCD is passed as both ends of the range, so the between clause matches only
            ' that one code.
            oPr.Add(StringDecoder.Decode("PGKB"), AppHelpers.ValueOrDbNull(_displayMode.StyleAlignment))
            oPr.Add(StringDecoder.Decode("KAMOKU_CD1"), AppHelpers.ValueOrDbNull(Me.KamokuCD))
            oPr.Add(StringDecoder.Decode("KAMOKU_CD2"), AppHelpers.ValueOrDbNull(Me.KamokuCD))

            oDa = New OleDbDataAdapter
            oDs = Database2.GetDataSet(Database2.SharedCommand, oDa, sql)
            oDt = oDs.Tables(0)
            ' The added integer column holds the group number computed below and starts as DBNull
            ' in every row.
            oDt.Columns.Add(StringDecoder.Decode("頿徥騄䱌"), GetType(System.Int32))


            '行No取得
            sql = StringDecoder.Decode("select *") & AppSettings.SqlLineBreak & StringDecoder.Decode("from cm_kamoku_zc ")

            ' The second table is read through the same shared command, and its row order drives
            ' the numbering.
            dDt = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)

            ' The primary key lets Rows.Find look up each row of the second table; duplicate key
            ' values in the first result would make this assignment throw.
            oDt.PrimaryKey = New DataColumn() {oDt.Columns(StringDecoder.Decode("摝袅㊰㏾㓈"))}

            ' IY grows whenever the grouping value differs from the last matched row's value. For
            ' example, matched values 5, 5, 7, 5 get numbers 1, 1, 2, 3. iKey starts at 0, so a
            ' first value of 0 (or a non-integer, read as 0) keeps number 0.
            For IX = 0 To dDt.Rows.Count - 1
                uRw = dDt.Rows(IX)
                nRw = oDt.Rows.Find(uRw(StringDecoder.Decode("摝袅㊰㏾㓈")))
                If IsNothing(nRw) = False Then
                    'ｺｰﾄﾞを数字に
                    If iKey <> AppHelpers.ToIntegerOrDefault(uRw(StringDecoder.Decode("佻琫哜晱")), 0) Then
                        IY = IY + 1
                        iKey = AppHelpers.ToIntegerOrDefault(uRw(StringDecoder.Decode("佻琫哜晱")), 0)
                    End If
                    nRw(StringDecoder.Decode("頿徥騄䱌")) = IY
                End If

            Next

            ' Rows with no match in the second table get a number one past the last assigned one.
            IY = IY + 1


            For IX = 0 To oDt.Rows.Count - 1
                nRw = oDt.Rows(IX)
                If IsDBNull(nRw(StringDecoder.Decode("頿徥騄䱌"))) = True Then
                    nRw(StringDecoder.Decode("頿徥騄䱌")) = IY
                End If
            Next

            'コンボデータソースセット

            drp = Me.DescriptionDropdown

            With drp
                ' On first load the table is bound directly. Later loads keep the bound table and
                ' copy values by column position, so the new result's column order must match it.
                If .DataSource Is Nothing Then
                    .SetDataBinding(oDt, StringDecoder.Decode(""))
                Else

                    dDt = CType(.SourceTable, DataTable)
                    dDt.Clear()

                    For II As Integer = 1 To oDt.Rows.Count
                        nRw = dDt.NewRow()
                        For IX = 1 To oDt.Columns.Count
                            nRw(IX - 1) = oDt.Rows(II - 1)(IX - 1)
                        Next
                        dDt.Rows.Add(nRw)
                    Next

                End If

            End With


            Me.ApplyTekiyouFilter(StringDecoder.Decode(""))


        Catch ex As Exception
            ' Errors are logged and swallowed, which can leave the drop-down empty or partly
            ' refilled.
            AppHelpers.LogException(ex)
        Finally
            Database2.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the rows for the form's KamokuCD into drpKamoku, using the same bind-or-copy pattern
    ''' as LoadDescriptions.
    ''' </summary>
    Private Sub LoadAccounts()


        ''コンボ初期化

        Try

            Dim drp As UserControl.myC1TrueDBDropdown
            Dim oDa As OleDbDataAdapter = Nothing
            Dim oDs As DataSet = Nothing
            Dim sql As String
            Dim oDt As DataTable
            Dim oPr As OleDbParameterCollection
            Dim dDt As DataTable
            Dim nRw As DataRow

            Dim IX As Integer

            Database2.OpenConnection()

            sql = StringDecoder.Decode("select *") & AppSettings.SqlLineBreak & StringDecoder.Decode("from cm_kamoku_zd where KAMOKU_CD = @KAMOKU_CD1")

            oPr = Database2.SharedCommand.Parameters
            oPr.Add(StringDecoder.Decode("KAMOKU_CD1"), AppHelpers.ValueOrDbNull(Me.KamokuCD))

            oDa = New OleDbDataAdapter
            oDs = Database2.GetDataSet(Database2.SharedCommand, oDa, sql)
            oDt = oDs.Tables(0)

            'コンボデータソースセット
            drp = Me.drpKamoku


            With drp
                If .DataSource Is Nothing Then
                    .SetDataBinding(oDt, StringDecoder.Decode(""))
                Else

                    ' Existing rows are cleared and replaced by position-wise copies, so the
                    ' drop-down keeps its original binding.
                    dDt = CType(.SourceTable, DataTable)
                    dDt.Clear()

                    For II As Integer = 1 To oDt.Rows.Count
                        nRw = dDt.NewRow()
                        For IX = 1 To oDt.Columns.Count
                            nRw(IX - 1) = oDt.Rows(II - 1)(IX - 1)
                        Next
                        dDt.Rows.Add(nRw)
                    Next
                End If
            End With

            Me.ApplyKamokuFilter(StringDecoder.Decode(""))


        Catch ex As Exception
            AppHelpers.LogException(ex)
        Finally
            Database2.CloseConnection()
        End Try
    End Sub


    ''' <summary>
    ''' On first call, gives drpMemo a one-column string table so FilterMemoList has a SourceTable
    ''' to clone; later calls only empty it.
    ''' </summary>
    Private Sub ClearMemoList()

        ''コンボ初期化

        Dim oDt As DataTable

        Dim drp As UserControl.myC1TrueDBDropdown

        oDt = New DataTable

        oDt.Columns.Add(StringDecoder.Decode("摜袂㋣㏣"), GetType(System.String))


        drp = Me.drpMemo

        If drp.DataSource Is Nothing Then
            drp.SetDataBinding(oDt, StringDecoder.Decode(""))
        Else
            drp.SourceTable.Clear()
        End If


    End Sub

    ''' <summary>
    ''' Rebuilds the memo list from grid rows and _dataTable rows whose key equals iPtr, collected
    ''' in that order.
    ''' </summary>
    Private Sub FilterMemoList(ByVal iPtr As Object, ByVal iRow As Object)

        Dim drp As UserControl.myC1TrueDBDropdown
        Dim oDt As DataTable

        Dim ix, iy As Integer
        Dim nRw As DataRow

        Dim sTkNO As String()
        Try

            ' Clone copies only the schema, so oDt starts empty with the drop-down's columns. If
            ' iPtr is DBNull, it stays empty and the list ends up cleared.
            oDt = drpMemo.SourceTable.Clone


            '選択済み科目コードより取引NO再設定
            If IsDBNull(iPtr) = False Then
                With DataGrid.SourceTable.DefaultView
                    For ix = 0 To .Count - 1
                        ' Grid rows with DBNull in either the key or the memo column are skipped.
                        If IsDBNull(.Item(ix).Item(StringDecoder.Decode("摝袅㊰㏾㓈"))) = False _
                           AndAlso IsDBNull(.Item(ix).Item(StringDecoder.Decode("摜袂㋣㏣"))) = False _
                            Then
                            ' Keys pass through ToIntegerOrDefault, so a non-numeric key counts as
                            ' 0 and matches when iPtr is 0.
                            If AppHelpers.ToIntegerOrDefault(.Item(ix).Item(StringDecoder.Decode("摝袅㊰㏾㓈")), 0) = CInt(iPtr) Then
                                oDt.Rows.Add(New Object() {.Item(ix).Item(StringDecoder.Decode("摜袂㋣㏣"))})
                            End If
                        End If
                    Next

                End With


                With _dataTable
                    For ix = 0 To .Rows.Count - 1
                        If CInt(.Rows(ix).Item(StringDecoder.Decode("摝袅㊰㏾㓈"))) = CInt(iPtr) Then
                            oDt.Rows.Add(New Object() {.Rows(ix).Item(StringDecoder.Decode("摜袂㋣㏣"))})
                        End If
                    Next
                End With


                sTkNO = New String() {StringDecoder.Decode("摜袂㋣㏣")}
                ' The combined rows pass through FilterDataTableByKeys keyed on the memo column,
                ' and its result replaces oDt before the copy.
                oDt = AppHelpers.FilterDataTableByKeys(oDt, sTkNO, StringDecoder.Decode(""))

            End If

            drp = Me.drpMemo

            With drp.SourceTable
                .Clear()
                ' Rows are copied by position into the existing bound table instead of rebinding,
                ' so the drop-down's binding and layout stay in place.
                For iy = 1 To oDt.Rows.Count
                    nRw = .NewRow()
                    For ix = 1 To oDt.Columns.Count
                        nRw(ix - 1) = oDt.Rows(iy - 1)(ix - 1)
                    Next
                    .Rows.Add(nRw)
                Next
            End With

            Return

        Catch ex As Exception
            AppHelpers.LogException(ex)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Captions are set by index up to 12, so the bound table needs at least 13 columns when this
    ''' runs.
    ''' </summary>
    Private Sub ConfigureDescriptionDropdown()
        Dim drp As UserControl.myC1TrueDBDropdown
        Dim SD As New OleDbDataAdapter
        Dim sDs As New DataSet

        drp = Me.DescriptionDropdown

        With drp

            .AllowColMove = False
            .AllowSort = True
            .AllowColSelect = False
            .Font = AppHelpers.CreateFont(13.0!, StringDecoder.Decode(""), FontStyle.Regular)
            .ColumnCaptionHeight = 20
            .ColumnFooters = False
            .RowHeight = 20
            .Style.VerticalAlignment = _
                C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            .AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None

            .Columns(0).Caption = StringDecoder.Decode("逡瑫")
            .Columns(1).Caption = StringDecoder.Decode("匸匇")
            .Columns(2).Caption = StringDecoder.Decode("摛袃嘌")
            .Columns(3).Caption = StringDecoder.Decode("椘簡枅塖")
            .Columns(4).Caption = StringDecoder.Decode("匸匇")
            .Columns(5).Caption = StringDecoder.Decode("秒矬嘌")
            .Columns(6).Caption = StringDecoder.Decode("亏桮偰圉")
            .Columns(7).Caption = StringDecoder.Decode("摜袂儸儇")
            .Columns(8).Caption = StringDecoder.Decode("秔矪㊰㏾㓈")
            .Columns(9).Caption = StringDecoder.Decode("秕短儸儇")
            .Columns(12).Caption = StringDecoder.Decode("頸徤騇")


            ' DataField names the column whose value is matched against the cell, and ListField
            ' the column shown in its place.
            .ValueTranslate = True
            .DataField = StringDecoder.Decode("摝袅㊰㏾㓈")
            .ListField = StringDecoder.Decode("摛袃嘌")

        End With

        Dim CL As C1.Win.C1TrueDBGrid.C1DisplayColumn

        ' Width and visibility are chosen per column by DataField; columns matching no case keep
        ' their default width and stay visible.
        For Each CL In drp.DisplayColumns
            With CL
                .HeadingStyle.HorizontalAlignment = _
                    C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                .HeadingStyle.BackColor = _
                    AppHelpers.FromRgb(241, 131, 134)
                .HeadingStyle.ForeColor = System.Drawing.Color.White
                Select Case .DataColumn.DataField
                    Case StringDecoder.Decode("摝袅儹億倌"), StringDecoder.Decode("秔矪儹億倌")
                        .Width = 44
                        .Style.HorizontalAlignment = _
                            C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                    Case StringDecoder.Decode("摛袃嘌")
                        .Width = 280
                    Case StringDecoder.Decode("摞袄㋑㏩㒮㗋")
                        .Width = 140
                    Case StringDecoder.Decode("秒矬嘌")
                        .Width = 200
                    Case StringDecoder.Decode("亏桮偰圉")
                        .Width = 80
                        .Style.Font = AppHelpers.CreateFont(14.0!, StringDecoder.Decode(""), FontStyle.Regular)
                    Case StringDecoder.Decode("頿徥騄䱌")
                        .Width = 65
                        .Style.Font = AppHelpers.CreateFont(14.0!, StringDecoder.Decode(""), FontStyle.Regular)
                    Case StringDecoder.Decode("逡瑫"), StringDecoder.Decode("摝袅㊰㏾㓈"), _
                         StringDecoder.Decode("摜袂儸儇"), StringDecoder.Decode("秔矪㊰㏾㓈"), _
                         StringDecoder.Decode("秕短儸儇"), StringDecoder.Decode("佻琫就穩")
                        ' Hidden columns also cannot be resized by the user.
                        .Visible = False
                        .AllowSizing = False
                End Select
            End With
        Next

        ' Scaling runs last so the fixed pixel widths above follow the same ScaleX factor that
        ' SaveColumnWidth divides by when storing widths.
        drp.ScaleRowCol(AppSettings.ScaleX, AppSettings.ScaleY)

    End Sub


End Class
