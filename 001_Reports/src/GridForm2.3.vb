' Keeps the derived cell values of five grids (GRD1, DetailGrid, SecondaryGrid, DetailGrid4,
' DetailGrid5) consistent and formatted while the user edits them, by routing each grid's
' column-update, row-update, cell-style and edit begin/end events into shared handlers that branch
' on the sending grid's Name. After a column update the edited value is normalized, chosen fields
' are rounded, and in three of the name branches a total column is rebuilt from two source
' columns. Styling is handed to one styling method per grid name, and each row update re-runs
' ApplyGridFormats. _gridEditFlag is shared by all five grids and is true only between
' BeforeColEdit and AfterColEdit, and Initialize sets _initedFlag only after formatting and label
' loading have both run.
Partial Public Class GridForm2
    Inherits System.Windows.Forms.Form

    Private Sub HandleColumnValueChanged(ByVal sender As Object, ByVal e As UserControl.myC1TrueDBGrid.ColEventArgs) _
   Handles GRD1.AfterColUpdate, DetailGrid.AfterColUpdate, SecondaryGrid.AfterColUpdate, DetailGrid4.AfterColUpdate, DetailGrid5.AfterColUpdate
        _isCellChanging = True
        Dim keta As UserControl.myC1TrueDBGrid
        keta = sender
        ' The edited value is passed through AppHelpers.ValueOrDbNull before any other step, so
        ' the rounding and the IsDBNull tests below all see that normalized value rather than the
        ' raw entry.
        keta.Columns(e.ColIndex).Value = _
                AppHelpers.ValueOrDbNull(keta.Columns(e.ColIndex).Value)
        Select Case keta.Name
            Case TextTransformer.TransformAndIntern("CőɆ̰")
                Select Case keta.Columns(e.ColIndex).DataField
                    Case TextTransformer.TransformAndIntern("佘俛镠剉"), TextTransformer.TransformAndIntern("反筩鏎")
                        ' For these two fields only rows 13 to 15 are rounded, and
                        ' HandleFormatText also gives rows 13 to 15 of the same two fields their
                        ' own display format; other rows keep the value as entered.
                        Select Case keta.Row
                            Case 13, 14, 15
                                keta.Columns(e.ColIndex).Value = AppHelpers.RoundNumber(keta.Columns(e.ColIndex).Value, 0, 1)
                        End Select
                End Select

                Select Case keta.Columns(e.ColIndex).DataField
                    Case TextTransformer.TransformAndIntern("望颕鏓魌"), TextTransformer.TransformAndIntern("宲侈澊辺"), TextTransformer.TransformAndIntern("亏桮澊辺"), TextTransformer.TransformAndIntern("望昨鏓魌")
                        keta.Columns(e.ColIndex).Value = AppHelpers.RoundNumber(keta.Columns(e.ColIndex).Value, 0, 1)
                End Select

                ' This block runs after the rounding blocks above, so the total is built from the
                ' already rounded source values.
                Select Case keta.Columns(e.ColIndex).DataField
                    Case TextTransformer.TransformAndIntern("宲侈澊辺"), TextTransformer.TransformAndIntern("亏桮澊辺")
                        ' When both source columns are DBNull the total is set to DBNull instead
                        ' of 0, and Exit Select leaves only this inner Select, skipping the sum.
                        If IsDBNull(keta.Columns(TextTransformer.TransformAndIntern("宲侈澊辺")).Value) _
                               AndAlso IsDBNull(keta.Columns(TextTransformer.TransformAndIntern("亏桮澊辺")).Value) Then
                            keta.Columns(TextTransformer.TransformAndIntern("涌趸嘊褉")).Value = DBNull.Value
                            Exit Select
                        End If
                        ' Each source is converted by AppHelpers.ToDecimalOrDefault with a
                        ' fallback of 0, so a single empty side still yields a total: sources 5
                        ' and DBNull give 5 + 0 = 5.
                        keta.Columns(TextTransformer.TransformAndIntern("涌趸嘊褉")).Value = AppHelpers.ToDecimalOrDefault(keta.Columns(TextTransformer.TransformAndIntern("宲侈澊辺")).Value, 0) + AppHelpers.ToDecimalOrDefault(keta.Columns(TextTransformer.TransformAndIntern("亏桮澊辺")).Value, 0)
                End Select

            Case TextTransformer.TransformAndIntern("CőɆ̳")
                Select Case keta.Columns(e.ColIndex).DataField
                    Case TextTransformer.TransformAndIntern("珼郐"), TextTransformer.TransformAndIntern("珼獨"), TextTransformer.TransformAndIntern("溔淊嶶像")
                        keta.Columns(e.ColIndex).Value = AppHelpers.RoundNumber(keta.Columns(e.ColIndex).Value, 0, 1)
                End Select

                ' Same rule as the first grid branch, applied to this grid's pair of source fields
                ' and its own total column.
                Select Case keta.Columns(e.ColIndex).DataField
                    Case TextTransformer.TransformAndIntern("珼郐"), TextTransformer.TransformAndIntern("珼獨")
                        If IsDBNull(keta.Columns(TextTransformer.TransformAndIntern("珼郐")).Value) _
                               AndAlso IsDBNull(keta.Columns(TextTransformer.TransformAndIntern("珼獨")).Value) Then
                            keta.Columns(TextTransformer.TransformAndIntern("吊謉")).Value = DBNull.Value
                            Exit Select
                        End If
                        keta.Columns(TextTransformer.TransformAndIntern("吊謉")).Value = _
                             AppHelpers.ToDecimalOrDefault(keta.Columns(TextTransformer.TransformAndIntern("珼郐")).Value, 0) + AppHelpers.ToDecimalOrDefault(keta.Columns(TextTransformer.TransformAndIntern("珼獨")).Value, 0)
                End Select

            Case TextTransformer.TransformAndIntern("CőɆ̲")
                Select Case keta.Columns(e.ColIndex).DataField
                    Case TextTransformer.TransformAndIntern("釓饌")
                        keta.Columns(e.ColIndex).Value = AppHelpers.RoundNumber(keta.Columns(e.ColIndex).Value, 0, 1)
                End Select

            Case TextTransformer.TransformAndIntern("CőɆ̵")
                Select Case keta.Columns(e.ColIndex).DataField
                    Case TextTransformer.TransformAndIntern("望颕鏓魌"), TextTransformer.TransformAndIntern("望昨鏓魌")
                        keta.Columns(e.ColIndex).Value = AppHelpers.RoundNumber(keta.Columns(e.ColIndex).Value, 0, 1)
                End Select

            Case TextTransformer.TransformAndIntern("CőɆ̴")
                Select Case keta.Columns(e.ColIndex).DataField
                    Case TextTransformer.TransformAndIntern("絤撘"), TextTransformer.TransformAndIntern("賜伏"), TextTransformer.TransformAndIntern("溔淊嶶像")
                        keta.Columns(e.ColIndex).Value = AppHelpers.RoundNumber(keta.Columns(e.ColIndex).Value, 0, 1)
                End Select

                ' Same two-source total as above, built from this grid's own pair of fields and
                ' written to the same total field name as the previous sum.
                Select Case keta.Columns(e.ColIndex).DataField
                    Case TextTransformer.TransformAndIntern("絤撘"), TextTransformer.TransformAndIntern("賜伏")
                        If IsDBNull(keta.Columns(TextTransformer.TransformAndIntern("絤撘")).Value) _
                               AndAlso IsDBNull(keta.Columns(TextTransformer.TransformAndIntern("賜伏")).Value) Then
                            keta.Columns(TextTransformer.TransformAndIntern("吊謉")).Value = DBNull.Value
                            Exit Select
                        End If
                        keta.Columns(TextTransformer.TransformAndIntern("吊謉")).Value = _
                             AppHelpers.ToDecimalOrDefault(keta.Columns(TextTransformer.TransformAndIntern("絤撘")).Value, 0) + AppHelpers.ToDecimalOrDefault(keta.Columns(TextTransformer.TransformAndIntern("賜伏")).Value, 0)
                End Select
        End Select
        keta = Nothing
    End Sub

    ''' <summary>
    ''' Runs after a whole row is committed on any of the five grids, so formatting is reapplied to
    ''' the grid that raised the event.
    ''' </summary>
    Private Sub HandleGridRefresh(ByVal sender As Object, ByVal e As EventArgs) _
   Handles GRD1.AfterUpdate, DetailGrid.AfterUpdate, SecondaryGrid.AfterUpdate, DetailGrid4.AfterUpdate, DetailGrid5.AfterUpdate
        Dim drv As UserControl.myC1TrueDBGrid
        drv = sender
        ApplyGridFormats(drv)
    End Sub

    ''' <summary>
    ''' Calls exactly one styling method per grid name; a grid whose name matches none of the five
    ''' keys gets no extra styling here.
    ''' </summary>
    Private Sub HandleFetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) _
   Handles GRD1.FetchCellStyle, DetailGrid.FetchCellStyle, SecondaryGrid.FetchCellStyle, DetailGrid4.FetchCellStyle, DetailGrid5.FetchCellStyle
        Dim drv As UserControl.myC1TrueDBGrid
        Select Case CType(sender, UserControl.myC1TrueDBGrid).Name
            Case TextTransformer.TransformAndIntern("CőɆ̰")
                drv = sender
                ApplyPrimaryCellStyle(drv, e)
            Case TextTransformer.TransformAndIntern("CőɆ̳")
                drv = sender
                ApplySecondaryCellStyle(drv, e)
            Case TextTransformer.TransformAndIntern("CőɆ̲")
                drv = sender
                FormatGrid3Cell(drv, e)
            Case TextTransformer.TransformAndIntern("CőɆ̵")
                drv = sender
                FormatGrid4Cell(drv, e)
            Case TextTransformer.TransformAndIntern("CőɆ̴")
                drv = sender
                OnFetchCellStyle(drv, e)
        End Select
    End Sub

    ''' <summary>
    ''' Handles GRD1 only and changes the displayed text of just two fields; all other columns show
    ''' their default text.
    ''' </summary>
    Private Sub HandleFormatText(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FormatTextEventArgs) _
   Handles GRD1.FormatText
        Dim Nisu As Object
        Dim Gyo As Integer
        Select Case e.Column.DataField
            Case TextTransformer.TransformAndIntern("佘俛镠剉"), TextTransformer.TransformAndIntern("反筩鏎")
                ' Reads the stored cell value through the grid indexer, so the format is chosen
                ' from the underlying value, not from the current text.
                Nisu = CType(sender, UserControl.myC1TrueDBGrid)(e.Row, e.ColIndex)
                If IsDBNull(Nisu) Then
                    e.Value = String.Empty
                Else
                    Gyo = e.Row
                    ' Rows up to 12 and rows 13 to 15 get different format strings; for rows above
                    ' 15 e.Value is left untouched.
                    Select Case Gyo
                        Case Is <= 12
                            e.Value = Format(Nisu, TextTransformer.TransformAndIntern(""))
                        Case 13 To 15
                            e.Value = Format(Nisu, TextTransformer.TransformAndIntern("&ĨȠ̡б"))
                    End Select
                End If
        End Select
    End Sub

    Private Sub OnColumnEditEnded(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) _
   Handles GRD1.AfterColEdit, DetailGrid.AfterColEdit, SecondaryGrid.AfterColEdit, DetailGrid4.AfterColEdit, DetailGrid5.AfterColEdit
        _gridEditFlag = False
    End Sub

    ''' <summary>
    ''' Together with OnColumnEditEnded this keeps _gridEditFlag true only while a cell editor is
    ''' open on any of the five grids.
    ''' </summary>
    Private Sub OnBeforeColumnEdit(ByVal sender As Object, ByVal e As UserControl.myC1TrueDBGrid.BeforeColEditEventArgs) _
   Handles GRD1.BeforeColEdit, DetailGrid.BeforeColEdit, SecondaryGrid.BeforeColEdit, DetailGrid4.BeforeColEdit, DetailGrid5.BeforeColEdit
        _gridEditFlag = True
    End Sub

    ''' <summary>
    ''' Handled for DetailGrid only, so reading DetailGrid directly inside the block refers to the
    ''' same grid as sender.
    ''' </summary>
    Private Sub HandleRowColChange(ByVal sender As Object, ByVal e As UserControl.myC1TrueDBGrid.RowColChangeEventArgs) Handles DetailGrid.RowColChange
        Dim keta As UserControl.myC1TrueDBGrid
        keta = sender
        With keta
            Select Case .Columns(.Col).DataField
                Case TextTransformer.TransformAndIntern("吏磱")
                    ' Only row 3 of this field opens txtNinbun; the box is filled with the cell's
                    ' displayed text, made visible and focused, leaving editing to the text box.
                    Select Case .Row
                        Case 3
                            txtNinbun.Text = DetailGrid.Columns(TextTransformer.TransformAndIntern("吏磱")).Text
                            txtNinbun.Visible = True
                            txtNinbun.Focus()
                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' The order matters: _initedFlag is set last, so it stays unset if SUB_Formatting or
    ''' LoadSubjectLabels throws.
    ''' </summary>
    Public Sub Initialize()
        SUB_Formatting()
        LoadSubjectLabels()
        _initedFlag = True
    End Sub

End Class
