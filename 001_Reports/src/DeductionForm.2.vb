' Handles the grid input on the deduction form. Three selection buttons each open an
' AccountSelectForm dialog, copy the SCD value of each chosen row into a key column of the
' matching grid, and refresh that grid's summaries. Edits in all four grids go through shared
' handlers that branch on the grid's Name. BeforeColUpdate checks a date column in GRD1,
' AfterColUpdate rounds numeric columns and, for GRD1, recomputes three derived columns of the
' current row, and AfterUpdate reloads summaries. Both the dialog path and the edit path set
' _dataLoaded, and BeforeColEdit and AfterColEdit toggle _columnEditing around each cell edit.
Imports C1.Win.C1TrueDBGrid
Imports UserControl

Partial Public Class DeductionForm
    Inherits System.Windows.Forms.Form

    '入力有無フラグ

#Region " データ取得・選択用 "

    ''' <summary>
    ''' Despite its name, this runs on the form's Load event, so MoveAllGridsLast runs once when the
    ''' form is first shown.
    ''' </summary>
    Private Sub OnReloadClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MoveAllGridsLast()
    End Sub

#Region " 対象者1の処理 "

    ''' <summary>
    ''' Opens the selector for grid 1. It differs from the other two buttons only in its KamokuCD,
    ''' in setting InvertSign to True, and in recomputing each row after the copy.
    ''' </summary>
    Private Sub OnLoadGrid1Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSel1.Click
        '==========================================
        '   変数定義＆初期処理
        '==========================================
        Dim furikae As New AccountSelectForm()

        '==========================================
        '   データグリッドの設定
        '==========================================
        furikae.KamokuCD = 11000

        '選択数を2行選択に設定
        furikae.SelectRows = 2
        ' The three selectors set ShowZyogai to False for grids 1 and 2 and to True for grid 3.
        furikae.ShowZyogai = False  '20051017 追加

        '20100324 符号を反転するためのフラグを設定 ''
        furikae.InvertSign = True

        '==========================================
        'データグリッドの表示
        '==========================================
        Dim dialogRes As DialogResult = furikae.ShowDialog(Me)

        '==========================================
        Dim i As Integer

        'OK ボタンクリック時の処理
        If (dialogRes = DialogResult.OK) Then
            '入力有りフラグ
            '------------------------------------------------------------------------
            Me._dataLoaded = True

            ' Row i of the dialog result goes to row i of the grid. Choosing two rows fills grid
            ' rows 0 and 1 and leaves the other rows as they were.
            With furikae.SelectRes
                For i = 0 To .Rows.Count - 1
                    AccountGrid1(i, "ﾗｲﾝNo") = furikae.SelectRes.Rows(i)("SCD")
                    ' Column values in C1TrueDBGrid refer to the current row. The current row is
                    ' moved to i before the handler is called so that its derived-column
                    ' arithmetic reads and writes row i.
                    AccountGrid1.Row = i
                    ' Setting the cell from code does not go through the edit path. The handler is
                    ' called directly so the rounding and the derived columns are updated as they
                    ' would be after a user edit.
                    OnGridColumnChanged(AccountGrid1, New myC1TrueDBGrid.ColEventArgs(AccountGrid1, "ﾗｲﾝNo"))
                Next
            End With
            ' Summaries are refreshed once, after every selected row has been copied, rather than
            ' once per row.
            Me.LoadGridSummaries(Me.AccountGrid1)
        End If


        ' The dialog is disposed whether it returned OK or was cancelled.
        furikae.Dispose()
        furikae = Nothing

    End Sub

#End Region

#Region " 対象者2の処理 "

    ''' <summary>
    ''' Grid 2's selector copies SCD into the "材料番号" column. It does not call OnGridColumnChanged,
    ''' so that column is not rounded on this path.
    ''' </summary>
    Private Sub OnLoadGrid2Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSel2.Click
        '==========================================
        '   変数定義＆初期処理
        '==========================================
        Dim furikae As New AccountSelectForm()

        '==========================================
        '   データグリッドの設定
        '==========================================
        furikae.KamokuCD = 41600

        '選択数を2行選択に設定
        furikae.SelectRows = 2
        furikae.ShowZyogai = False  '20051017 追加

        '20100324 符号を反転するためのフラグを設定 ''
        furikae.InvertSign = False

        '==========================================
        'データグリッドの表示
        '==========================================
        Dim dialogRes As DialogResult = furikae.ShowDialog(Me)

        '==========================================
        Dim i As Integer

        'OK ボタンクリック時の処理
        If (dialogRes = DialogResult.OK) Then
            '入力有りフラグ
            '------------------------------------------------------------------------
            Me._dataLoaded = True

            With furikae.SelectRes
                For i = 0 To .Rows.Count - 1
                    ' Writing by row index leaves the grid's current row unchanged.
                    AccountGrid2(i, "材料番号") = furikae.SelectRes.Rows(i)("SCD")
                Next
            End With
            Me.LoadGridSummaries(Me.AccountGrid2)
        End If


        furikae.Dispose()
        furikae = Nothing

    End Sub

#End Region

#Region " 対象者3の処理 "

    ''' <summary>
    ''' Grid 3's selector copies SCD into the "品名" column and, like grid 2, calls no column-change
    ''' handler per row.
    ''' </summary>
    Private Sub OnLoadGrid3Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSel3.Click
        '==========================================
        '   変数定義＆初期処理
        '==========================================
        Dim furikae As New AccountSelectForm()

        '==========================================
        '   データグリッドの設定
        '==========================================
        furikae.KamokuCD = 41500

        '選択数を2行選択に設定
        furikae.SelectRows = 2
        furikae.ShowZyogai = True  '20051017 追加

        '20100324 符号を反転するためのフラグを設定 ''
        furikae.InvertSign = False

        '==========================================
        'データグリッドの表示
        '==========================================
        Dim dialogRes As DialogResult = furikae.ShowDialog(Me)

        '==========================================
        Dim i As Integer

        'OK ボタンクリック時の処理
        If (dialogRes = DialogResult.OK) Then
            '入力有りフラグ
            '------------------------------------------------------------------------
            Me._dataLoaded = True

            With furikae.SelectRes
                For i = 0 To .Rows.Count - 1
                    AccountGrid3(i, "品名") = furikae.SelectRes.Rows(i)("SCD")
                Next
            End With
            Me.LoadGridSummaries(Me.AccountGrid3)
        End If
        ' Disposal happens on both the OK and the cancel path, as in the other two selectors.
        furikae.Dispose()
        furikae = Nothing
    End Sub

#End Region

#End Region

#Region " データグリッドでのキー入力 "

    ''' <summary>
    ''' All four grids share this handler, and the Select below branches on the grid's Name. Grids
    ''' whose name matches no Case get only the value pass-through and the _dataLoaded flag.
    ''' </summary>
    Private Sub OnGridColumnChanged(ByVal sender As System.Object, ByVal e As myC1TrueDBGrid.ColEventArgs) Handles AccountGrid1.AfterColUpdate, AccountGrid2.AfterColUpdate, AccountGrid3.AfterColUpdate, DetailGrid.AfterColUpdate

        Me._dataLoaded = True

        Dim MyFlextGr As myC1TrueDBGrid = DirectCast(sender, myC1TrueDBGrid)

        ' Every edited value, in any grid, goes through AppHelpers.ValueOrDbNull before the
        ' grid-specific rounding.
        MyFlextGr.Columns(e.ColIndex).Value = AppHelpers.ValueOrDbNull(MyFlextGr.Columns(e.ColIndex).Value)

        Dim sGrName As String = MyFlextGr.Name

        Dim strTargetName As String   '対象項目名

        'データグリッドの種別を判断
        Select Case sGrName

            Case "GRD1"
                Select Case MyFlextGr.Columns(e.ColIndex).DataField
                    ' In GRD1 these five columns are rounded first, so the derived sums below use
                    ' the rounded value.
                    Case TextTransformer.TransformAndIntern("剈彰米躈鱌"), _
                         TextTransformer.TransformAndIntern("肷挔躸瘪а"), _
                         TextTransformer.TransformAndIntern("肷挔躸瘪г"), _
                         "ﾗｲﾝNo", _
                         TextTransformer.TransformAndIntern("叒应䶣欽")
                        ' The same RoundNumber arguments are used for every rounded column in all
                        ' four grids.
                        MyFlextGr.Columns(e.ColIndex).Value = AppHelpers.RoundNumber(MyFlextGr.Columns(e.ColIndex).Value, 0, 1)
                End Select

                'グリッドのカラムから変更された項目の名称を取得
                strTargetName = MyFlextGr.Columns(e.ColIndex).DataField

                ' The same five columns that trigger rounding also trigger a recompute of three
                ' derived columns. The order matters: the sum is written first, then the
                ' difference reads it, then the final total reads the difference.
                Select Case strTargetName
                    Case TextTransformer.TransformAndIntern("剈彰米躈鱌"), _
                         TextTransformer.TransformAndIntern("肷挔躸瘪а"), _
                         TextTransformer.TransformAndIntern("肷挔躸瘪г"), _
                         "ﾗｲﾝNo", _
                         TextTransformer.TransformAndIntern("叒应䶣欽")

                        ' The sum becomes DBNull only when both inputs are DBNull; otherwise a
                        ' missing input counts as 0. Example: DBNull and 50 give 50, and 100 and
                        ' 50 give 150.
                        If IsDBNull(MyFlextGr.Columns(TextTransformer.TransformAndIntern("肷挔躸瘪а")).Value) AndAlso _
                           IsDBNull(MyFlextGr.Columns(TextTransformer.TransformAndIntern("肷挔躸瘪г")).Value) Then
                            'ヌル値をセット
                            MyFlextGr.Columns(TextTransformer.TransformAndIntern("對謉")).Value = DBNull.Value
                        Else
                            MyFlextGr.Columns(TextTransformer.TransformAndIntern("對謉")).Value = _
                                AppHelpers.ToDecimalOrDefault(MyFlextGr.Columns(TextTransformer.TransformAndIntern("肷挔躸瘪а")).Value, 0D) + _
                                AppHelpers.ToDecimalOrDefault(MyFlextGr.Columns(TextTransformer.TransformAndIntern("肷挔躸瘪г")).Value, 0D)
                        End If

                        ' This subtracts "ﾗｲﾝNo" from the sum just written. Example: a sum of 150
                        ' with ﾗｲﾝNo 30 gives 120, and a DBNull sum with ﾗｲﾝNo 30 gives -30.
                        If IsDBNull(MyFlextGr.Columns(TextTransformer.TransformAndIntern("對謉")).Value) AndAlso _
                           IsDBNull(MyFlextGr.Columns("ﾗｲﾝNo").Value) Then
                            'ヌル値をセット
                            MyFlextGr.Columns(TextTransformer.TransformAndIntern("肷挔躸瘪е")).Value = DBNull.Value
                        Else
                            MyFlextGr.Columns(TextTransformer.TransformAndIntern("肷挔躸瘪е")).Value = _
                                AppHelpers.ToDecimalOrDefault(MyFlextGr.Columns(TextTransformer.TransformAndIntern("對謉")).Value, 0D) - _
                                AppHelpers.ToDecimalOrDefault(MyFlextGr.Columns("ﾗｲﾝNo").Value, 0D)
                        End If

                        ' The final total is the first column plus the difference minus the last
                        ' column, and it is DBNull only when all three are DBNull. Example: 200 +
                        ' 120 - 20 = 300.
                        If IsDBNull(MyFlextGr.Columns(TextTransformer.TransformAndIntern("剈彰米躈鱌")).Value) AndAlso _
                           IsDBNull(MyFlextGr.Columns(TextTransformer.TransformAndIntern("肷挔躸瘪е")).Value) AndAlso _
                           IsDBNull(MyFlextGr.Columns(TextTransformer.TransformAndIntern("叒应䶣欽")).Value) Then
                            'ヌル値をセット
                            MyFlextGr.Columns(TextTransformer.TransformAndIntern("翉彰米躈鱌")).Value = DBNull.Value
                        Else
                            MyFlextGr.Columns(TextTransformer.TransformAndIntern("翉彰米躈鱌")).Value = _
                                AppHelpers.ToDecimalOrDefault(MyFlextGr.Columns(TextTransformer.TransformAndIntern("剈彰米躈鱌")).Value, 0D) + _
                                AppHelpers.ToDecimalOrDefault(MyFlextGr.Columns(TextTransformer.TransformAndIntern("肷挔躸瘪е")).Value, 0D) - _
                                AppHelpers.ToDecimalOrDefault(MyFlextGr.Columns(TextTransformer.TransformAndIntern("叒应䶣欽")).Value, 0D)
                        End If
                End Select

            ' The other grid names are also matched against MyFlextGr.Name. These branches only
            ' round the listed columns and derive nothing.
            Case TextTransformer.TransformAndIntern("CőɆ̳")
                Select Case MyFlextGr.Columns(e.ColIndex).DataField
                    Case "材料番号"
                        MyFlextGr.Columns(e.ColIndex).Value = AppHelpers.RoundNumber(MyFlextGr.Columns(e.ColIndex).Value, 0, 1)
                End Select

            Case TextTransformer.TransformAndIntern("CőɆ̲")
                Select Case MyFlextGr.Columns(e.ColIndex).DataField
                    Case TextTransformer.TransformAndIntern("朜昩驌"), _
                         TextTransformer.TransformAndIntern("剱帗枘"), _
                         "品名"
                        MyFlextGr.Columns(e.ColIndex).Value = AppHelpers.RoundNumber(MyFlextGr.Columns(e.ColIndex).Value, 0, 1)
                End Select

            Case TextTransformer.TransformAndIntern("CőɆ̵")
                Select Case MyFlextGr.Columns(e.ColIndex).DataField
                    Case TextTransformer.TransformAndIntern("堲遮驌"), _
                         "品名", _
                         TextTransformer.TransformAndIntern("準淌嶰働縌鵌")
                        MyFlextGr.Columns(e.ColIndex).Value = AppHelpers.RoundNumber(MyFlextGr.Columns(e.ColIndex).Value, 0, 1)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' C1TrueDBGrid 入力しているセルの内容が変更された場合の処理です。
    ''' </summary>
    ''' <param name="sender">イベントを呼び出したコントロール</param>
    ''' <param name="e">イベント時の情報を提供する System.EventArgs クラス</param>
    ''' <remarks></remarks>
    Private Sub OnGridCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccountGrid1.AfterUpdate, AccountGrid2.AfterUpdate, AccountGrid3.AfterUpdate, DetailGrid.AfterUpdate

        ' AfterUpdate fires once the row edit is committed, so summaries refresh after each
        ' committed change in any of the four grids.
        Dim MyFlextGr As myC1TrueDBGrid = DirectCast(sender, myC1TrueDBGrid)

        Me.LoadGridSummaries(MyFlextGr)

    End Sub

#End Region

#Region " データグリッド項目バリデート "

    ''' <summary>
    ''' GRD1のセル入力時にチェック処理を行います。
    ''' </summary>
    ''' <param name="sender">イベントを呼び出したコントロール</param>
    ''' <param name="e">イベント時の情報を提供する System.EventArgs クラス</param>
    ''' <remarks></remarks>
    Private Sub OnBeforeGridColumnUpdate(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.BeforeColUpdateEventArgs) Handles AccountGrid1.BeforeColUpdate, AccountGrid2.BeforeColUpdate, AccountGrid3.BeforeColUpdate, DetailGrid.BeforeColUpdate
        ' Only GRD1 has a check here; edits in the other grids are never cancelled by this
        ' handler.
        Dim MyFlextGr As myC1TrueDBGrid = DirectCast(sender, myC1TrueDBGrid)

        Select Case MyFlextGr.Name
            Case "GRD1"
                ' A blank or whitespace-only entry in this date column is stored as an empty
                ' string and accepted without parsing.
                If e.Column.DataColumn.DataField = "リ－スアップ" Then
                    If Trim(AccountGrid1.Columns.Item(e.ColIndex).Text) = "" Then
                        AccountGrid1.Columns.Item(e.ColIndex).Text = ""
                        Exit Sub
                    Else
                        ' The trimmed text is parsed with the current year passed as the default
                        ' year.
                        Dim DO1 As DateTime = AppHelpers.ParseEraDateUsingToday(Trim(AccountGrid1.Columns(e.ColIndex).Text), Today.Year)
                        ' A DateTime compared with Nothing tests for its default value, so that
                        ' value is taken as a failed parse. The update is then cancelled, a
                        ' message is shown, and an Escape key is sent.
                        If DO1 = Nothing Then
                            AppHelpers.ShowMessage(myMessageBoxText.DBErr, MessageBoxIcon.Exclamation)
                            e.Cancel = True
                            KeyboardHelper.SendKey(Keys.Escape)
                            Exit Sub
                        Else
                            ' On success the cell text is rewritten in the
                            ' myMessageBoxText.DO_Date format, so the stored text is always in
                            ' that one format.
                            AccountGrid1.Columns.Item(e.ColIndex).Text = DO1.ToString(myMessageBoxText.DO_Date)
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Styling is handed to a separate routine for each grid name. A grid whose name matches no
    ''' Case gets no custom style.
    ''' </summary>
    Private Sub OnFetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles AccountGrid1.FetchCellStyle, AccountGrid2.FetchCellStyle, AccountGrid3.FetchCellStyle, DetailGrid.FetchCellStyle
        Dim MyFlextGr As myC1TrueDBGrid = DirectCast(sender, myC1TrueDBGrid)

        Select Case MyFlextGr.Name

            Case "GRD1"
                Me.ApplyCellStyle(DirectCast(sender, myC1TrueDBGrid), e)

            Case TextTransformer.TransformAndIntern("CőɆ̳")
                Me.FetchPrimaryCellStyle(DirectCast(sender, myC1TrueDBGrid), e)

            Case TextTransformer.TransformAndIntern("CőɆ̲")
                Me.FetchSecondaryCellStyle(DirectCast(sender, myC1TrueDBGrid), e)

            Case TextTransformer.TransformAndIntern("CőɆ̵")
                Me.ApplyFetchedCellStyle(DirectCast(sender, myC1TrueDBGrid), e)

        End Select
    End Sub

    Private Sub OnColumnEditEnded(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles AccountGrid1.AfterColEdit, AccountGrid2.AfterColEdit, AccountGrid3.AfterColEdit, DetailGrid.AfterColEdit
        ' _columnEditing is True only between BeforeColEdit and AfterColEdit of the same cell,
        ' which lets other code tell whether a cell editor is open.
        Me._columnEditing = False
    End Sub

    Private Sub OnBeforeColumnEdit(ByVal sender As Object, ByVal e As myC1TrueDBGrid.BeforeColEditEventArgs) Handles AccountGrid1.BeforeColEdit, AccountGrid2.BeforeColEdit, AccountGrid3.BeforeColEdit, DetailGrid.BeforeColEdit
        Me._columnEditing = True
    End Sub

#End Region

End Class
