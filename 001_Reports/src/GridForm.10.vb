' Finds the first grid row whose trade-name cell holds one of two fixed values, whose first three
' decimal columns are nonzero and whose last four are zero. ValidateRow tests one row and
' ValidateGrid stops at the first match. On a match it switches the containing MainForm3 to
' TabPage3, moves the grid cursor to that row's trade-name column and shows a warning.
Partial Public Class GridForm
    Inherits System.Windows.Forms.Form

    Private Function ValidateRow(ByVal row As Integer) As Boolean

        With Grid
            Dim tradeName As String = AppHelpers.ToStringOrDefault(.Item(row, C_col.GRD1_col_取引名), "")
            ' Rows with any other trade name never match, whatever their numeric cells hold.
            If tradeName <> "旤媘驌" AndAlso tradeName <> "旤媘熆" Then Return False
            If AppHelpers.ToDecimalOrDefault(.Item(row, "商品名"), 0D) <> 0D _
       AndAlso AppHelpers.ToDecimalOrDefault(.Item(row, "在庫金物_ＮＯ"), 0D) <> 0D _
       AndAlso AppHelpers.ToDecimalOrDefault(.Item(row, "棚番号"), 0D) <> 0D _
       AndAlso AppHelpers.ToDecimalOrDefault(.Item(row, "棚名称"), 0D) = 0D _
       AndAlso AppHelpers.ToDecimalOrDefault(.Item(row, "明細_規格"), 0D) = 0D _
       AndAlso AppHelpers.ToDecimalOrDefault(.Item(row, "明細_単位"), 0D) = 0D _
       AndAlso AppHelpers.ToDecimalOrDefault(.Item(row, "明細_検収"), 0D) = 0D Then
                Return True
            Else
                Return False
            End If
        End With

    End Function

    Public Sub ValidateGrid()
        Dim f As Boolean
        Dim i As Integer
        With Grid
            f = False

            For i = 0 To .RowCount - 1
                If ValidateRow(i) = True Then
                    f = True
                    ' Exit For leaves i on the matching row, which is later used to position the
                    ' cursor.
                    Exit For
                End If
            Next

            If f = True Then
                ' The grid must sit exactly three parents below a MainForm3, or CType throws.
                With CType(Me.Parent.Parent.Parent, MainForm3)
                    .tabTab1.SelectedTab = .TabPage3
                End With

                .Focus()
                .Row = i
                .Col = .Columns.IndexOf(.Columns(C_col.GRD1_col_取引名))
                AppHelpers.ShowMessage("物品金物の登録がされていません", MessageBoxIcon.Exclamation)
            End If
        End With
    End Sub
End Class
