' Stands in for the ComponentOne TrueDBGrid control's drop-down list (C1.Win.C1TrueDBGrid.C1TrueDBDropdown),
' which can't be had here. It is a BaseGrid (bound rows shown in a hosted DataGridView) that a grid
' column names as its DropDown: it opens under the column's cell (DropDownOpen), and picking a row
' puts the row's DataField value into the cell and closes it (DropDownClose).
Option Strict Off
Option Explicit On

Namespace C1.Win.C1TrueDBGrid

    Partial Public Class C1TrueDBDropdown
        Inherits BaseGrid

        Public Event DropDownOpen(ByVal sender As Object, ByVal e As EventArgs)
        Public Event DropDownClose(ByVal sender As Object, ByVal e As EventArgs)

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>The field whose value goes into the grid's cell.</summary>
        Public Property DataField As String = ""
        ''' <summary>The field shown for the value.</summary>
        Public Property ListField As String = ""
        Public Property ValueTranslate As Boolean

        Public ReadOnly Property DisplayColumns As C1DisplayColumnCollection
            Get
                Return Splits(0).DisplayColumns
            End Get
        End Property

        Public Property ColumnCaptionHeight As Integer
            Get
                Return Splits(0).ColumnCaptionHeight
            End Get
            Set(ByVal value As Integer)
                Splits(0).ColumnCaptionHeight = value
            End Set
        End Property

        Public Property ColumnFooterHeight As Integer
            Get
                Return Splits(0).ColumnFooterHeight
            End Get
            Set(ByVal value As Integer)
                Splits(0).ColumnFooterHeight = value
            End Set
        End Property

        Private _grid As C1TrueDBGrid
        Private _column As C1DataColumn

        ''' <summary>Shows the list under the grid's current cell.</summary>
        Friend Sub Open(ByVal grid As C1TrueDBGrid, ByVal column As C1DataColumn)
            _grid = grid
            _column = column
            If Parent IsNot Nothing Then
                Dim r As Rectangle = grid.CellBounds(grid.Row, grid.Col)
                Location = Parent.PointToClient(grid.PointToScreen(New Point(r.Left, r.Bottom)))
            End If
            Visible = True
            BringToFront()
            RaiseEvent DropDownOpen(Me, EventArgs.Empty)
            View.Focus()
        End Sub

        ''' <summary>Hides the list; with pick, the current row's DataField value goes into the grid's cell.</summary>
        Friend Sub Close(ByVal pick As Boolean)
            If _grid Is Nothing Then Exit Sub
            Dim grid As C1TrueDBGrid = _grid
            _grid = Nothing
            Visible = False
            If pick AndAlso Row >= 0 AndAlso Row < ListCount AndAlso Columns.Find(DataField) IsNot Nothing Then
                grid.UpdateCell(_column, Columns(DataField).CellValue(Row))
            End If
            RaiseEvent DropDownClose(Me, EventArgs.Empty)
            grid.Focus()
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Select Case e.KeyCode
                Case Keys.Enter
                    Close(True)
                    e.Handled = True
                Case Keys.Escape
                    Close(False)
                    e.Handled = True
            End Select
        End Sub

        Private Sub View_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles View.CellDoubleClick
            If e.RowIndex >= 0 Then Close(True)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            Close(False)
            MyBase.OnLeave(e)
        End Sub

    End Class

End Namespace
