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

    End Class

End Namespace
