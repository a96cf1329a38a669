' Handles a form whose account-selection buttons each open a modal AccountSelectForm and copy the
' chosen rows into one of three grids, indexed row for row. For two of those grids each copied row
' is split against a second column, and a third column is refilled with their sum. Every
' successful import sets _isCellChanging to True and then reapplies grid formats through
' ApplyGridFormats. The txtNinbun text box hands chosen navigation keys to DetailGrid, and when it
' is validated its text is written into row 3 of that grid.
Partial Public Class GridForm2
    Inherits System.Windows.Forms.Form

    '履行確定フラグ

    Private Sub OnRefreshClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs on the form's Load event, not on a click.
        MOVE_LAST()
    End Sub

    ''' <summary>
    ''' 現金雑収入科目選択ボタン押下
    ''' </summary>
    Private Sub ImportDetailClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSel2.Click

        '選択画面に渡す
        Dim frm As New AccountSelectForm
        ' Each button sets up the dialog differently before showing it: this one passes 41400 with
        ' 4 rows, the next 30100 with 3, and the last 42400 with 4.
        frm.KamokuCD = 41400
        'データ取得件数
        frm.SelectRows = 4
        '除外度数
        frm.ShowZyogai = False
        'マイナス度数
        frm.InvertSign = False

        Dim res As System.Windows.Forms.DialogResult
        ' ShowDialog is modal, so the lines below run only after the user closes the selection
        ' form.
        res = frm.ShowDialog(Me)

        ' Any result other than OK leaves the grid unchanged, but the dialog is still disposed
        ' below.
        If res = System.Windows.Forms.DialogResult.OK Then

            '履行確定フラグ True
            _isCellChanging = True

            Dim grd As UserControl.myC1TrueDBGrid
            Dim row As Integer

            '科目、科目名を転送
            For row = 0 To frm.SelectRes.Rows.Count - 1
                ' Selection row n is written into grid row n, so results land from the top of the
                ' grid in selection order.
                Me.DetailGrid.Item(row, TextTransformer.TransformAndIntern("珼郐")) = frm.SelectRes.Rows(row).Item(TextTransformer.TransformAndIntern("釓饌"))
                ' This column is cleared first so that it stays DBNull when neither column below
                ' has a value.
                Me.DetailGrid.Item(row, TextTransformer.TransformAndIntern("吊謉")) = DBNull.Value

                ' When the second column has a value, it is subtracted from the imported one. For
                ' example, an import of 500 with 200 already present leaves 300 in the first
                ' column.
                If IsDBNull(Me.DetailGrid.Item(row, TextTransformer.TransformAndIntern("珼獨"))) Then
                Else
                    Me.DetailGrid.Item(row, TextTransformer.TransformAndIntern("珼郐")) = AppHelpers.ToDecimalOrDefault(Me.DetailGrid.Item(row, TextTransformer.TransformAndIntern("珼郐")), 0) - AppHelpers.ToDecimalOrDefault(Me.DetailGrid.Item(row, TextTransformer.TransformAndIntern("珼獨")), 0)
                End If

                ' The sum column is refilled if either column is non-null. With the numbers above,
                ' 300 + 200 = 500, so the sum restores the imported amount.
                If Not IsDBNull(Me.DetailGrid.Item(row, TextTransformer.TransformAndIntern("珼郐"))) OrElse Not IsDBNull(Me.DetailGrid.Item(row, TextTransformer.TransformAndIntern("珼獨"))) Then
                    Me.DetailGrid.Item(row, TextTransformer.TransformAndIntern("吊謉")) = AppHelpers.ToDecimalOrDefault(Me.DetailGrid.Item(row, TextTransformer.TransformAndIntern("珼郐")), 0) + AppHelpers.ToDecimalOrDefault(Me.DetailGrid.Item(row, TextTransformer.TransformAndIntern("珼獨")), 0)
                End If

            Next

            '再表示用にグリッドを保持
            grd = Me.DetailGrid
            ' The grid reference is formatted and then assigned back to the property so the
            ' display refreshes.
            Call Me.ApplyGridFormats(grd)
            Me.DetailGrid = grd

        End If

        ' Disposal happens on both the OK and cancel paths.
        frm.Dispose()
        frm = Nothing

    End Sub

    ''' <summary>
    ''' 未払金科目選択ボタン押下
    ''' </summary>
    Private Sub ImportSecondaryClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSel3.Click

        '選択画面に渡す
        Dim frm As New AccountSelectForm
        frm.KamokuCD = 30100
        'データ取得件数
        frm.SelectRows = 3
        '除外度数
        frm.ShowZyogai = False
        'マイナス度数
        frm.InvertSign = False

        Dim res As System.Windows.Forms.DialogResult
        res = frm.ShowDialog(Me)

        If res = System.Windows.Forms.DialogResult.OK Then

            '履行確定フラグ True
            _isCellChanging = True

            Dim grd As UserControl.myC1TrueDBGrid
            Dim row As Integer

            '科目、科目名を転送
            For row = 0 To frm.SelectRes.Rows.Count - 1
                ' Only one column is copied for this grid, and nothing is recalculated, unlike the
                ' other two imports.
                Me.SecondaryGrid.Item(row, TextTransformer.TransformAndIntern("釓饌")) = frm.SelectRes.Rows(row).Item(TextTransformer.TransformAndIntern("釓饌"))
            Next


            '再表示用にグリッドを保持
            grd = Me.SecondaryGrid
            Call Me.ApplyGridFormats(grd)
            Me.SecondaryGrid = grd

        End If

        frm.Dispose()
        frm = Nothing

    End Sub

    ''' <summary>
    ''' 雑給科目選択ボタン押下
    ''' </summary>
    Private Sub ImportTotalClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSel5.Click

        '選択画面に渡す
        Dim frm As New AccountSelectForm
        frm.KamokuCD = 42400
        'データ取得件数
        frm.SelectRows = 4
        '除外度数
        frm.ShowZyogai = False
        'マイナス度数
        frm.InvertSign = False

        Dim res As System.Windows.Forms.DialogResult
        res = frm.ShowDialog(Me)

        If res = System.Windows.Forms.DialogResult.OK Then

            '履行確定フラグ True
            _isCellChanging = True

            Dim grd As UserControl.myC1TrueDBGrid
            Dim row As Integer

            '科目、科目名を転送
            For row = 0 To frm.SelectRes.Rows.Count - 1
                ' Same split-and-sum as the first import, using this grid's own column keys.
                Me.DetailGrid5.Item(row, TextTransformer.TransformAndIntern("絤撘")) = frm.SelectRes.Rows(row).Item(TextTransformer.TransformAndIntern("釓饌"))
                Me.DetailGrid5.Item(row, TextTransformer.TransformAndIntern("吊謉")) = DBNull.Value

                If IsDBNull(Me.DetailGrid5.Item(row, TextTransformer.TransformAndIntern("賜伏"))) Then
                Else
                    Me.DetailGrid5.Item(row, TextTransformer.TransformAndIntern("絤撘")) = AppHelpers.ToDecimalOrDefault(Me.DetailGrid5.Item(row, TextTransformer.TransformAndIntern("絤撘")), 0) - AppHelpers.ToDecimalOrDefault(Me.DetailGrid5.Item(row, TextTransformer.TransformAndIntern("賜伏")), 0)
                End If

                If Not IsDBNull(Me.DetailGrid5.Item(row, TextTransformer.TransformAndIntern("絤撘"))) OrElse Not IsDBNull(Me.DetailGrid5.Item(row, TextTransformer.TransformAndIntern("賜伏"))) Then
                    Me.DetailGrid5.Item(row, TextTransformer.TransformAndIntern("吊謉")) = AppHelpers.ToDecimalOrDefault(Me.DetailGrid5.Item(row, TextTransformer.TransformAndIntern("絤撘")), 0) + AppHelpers.ToDecimalOrDefault(Me.DetailGrid5.Item(row, TextTransformer.TransformAndIntern("賜伏")), 0)
                End If

            Next

            '再表示用にグリッドを保持
            grd = Me.DetailGrid5
            Call Me.ApplyGridFormats(grd)
            Me.DetailGrid5 = grd

        End If

        frm.Dispose()
        frm = Nothing

    End Sub

    ''' <summary>
    ''' Decides which keys leave the text box for DetailGrid and which stay as ordinary editing
    ''' keys.
    ''' </summary>
    Private Sub HandleTextKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNinbun.KeyDown
        Dim Key_Ctrl As Boolean     'Ctrlキー(左右)が押されているか

        ' Ctrl or Alt combinations are left entirely to the text box.
        Key_Ctrl = e.Control               'Ctrl(左右)キー押下チェック
        If Key_Ctrl = True Then
            Exit Sub
        End If

        If e.Alt = True Then
            Exit Sub
        End If

        With txtNinbun
            Select Case e.KeyCode
                Case Keys.Left
                    ' Left leaves the box only when all text is selected, or when the caret sits
                    ' at position 0 with no selection. Otherwise it just moves the caret.
                    If .SelectionLength = (.Text.Length) Then
                    Else
                        If Not .SelectionLength = 0 Then Exit Sub
                        If Not .SelectionStart = 0 Then Exit Sub
                    End If
                Case Keys.Right
                    ' Right follows the same rule, with the caret at the end of the text.
                    If .SelectionLength = (.Text.Length) Then
                    Else
                        If Not .SelectionLength = 0 Then Exit Sub
                        If Not .SelectionStart = (.Text.Length) Then Exit Sub
                    End If

                ' These keys always move on to the grid.
                Case Keys.Tab, Keys.Enter, Keys.Up, Keys.Down

                Case Else
                    Exit Sub

            End Select
        End With

        ' The key data is passed to KeyboardHelper.To10 only if the grid actually accepted focus.
        If Me.DetailGrid.Focus() Then
            '数字キーを上段キーに送る
            KeyboardHelper.To10(e.KeyData)
        End If

        ' The key is marked handled even when focusing the grid failed.
        e.Handled = True

    End Sub

    ''' <summary>
    ''' 行決定
    ''' </summary>
    Private Sub CommitNinbunText(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNinbun.Validated

        ' Fires after validation passes. The text always goes to row 3 of DetailGrid, the box is
        ' hidden, and the flag marks the change.
        Me.DetailGrid.Item(3, TextTransformer.TransformAndIntern("吏磱")) = Me.txtNinbun.Text
        Me.txtNinbun.Visible = False
        Me._isCellChanging = True

    End Sub

End Class
