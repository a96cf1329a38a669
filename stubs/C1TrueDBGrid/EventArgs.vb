' Stands in for the ComponentOne TrueDBGrid control (C1.Win.C1TrueDBGrid), which can't be had here.
' This file: the arguments of the grid's events, as the forms and myC1TrueDBGrid read them.
Option Strict Off
Option Explicit On

Namespace C1.Win.C1TrueDBGrid

    Partial Public Class RowColChangeEventArgs
        Inherits System.EventArgs
        Public Sub New(ByVal lastRow As Integer, ByVal lastCol As Integer)
            Me.LastRow = lastRow
            Me.LastCol = lastCol
        End Sub
        Public ReadOnly Property LastRow As Integer
        Public ReadOnly Property LastCol As Integer
    End Class

    Partial Public Class ColEventArgs
        Inherits System.EventArgs
        Public Sub New(ByVal colIndex As Integer, ByVal column As C1DisplayColumn)
            Me.ColIndex = colIndex
            Me.Column = column
        End Sub
        Public ReadOnly Property ColIndex As Integer
        Public ReadOnly Property Column As C1DisplayColumn
    End Class

    Partial Public Class CancelEventArgs
        Inherits System.EventArgs
        Public Property Cancel As Boolean
    End Class

    Partial Public Class BeforeColEditEventArgs
        Inherits CancelEventArgs
        Public Sub New(ByVal colIndex As Integer, ByVal column As C1DisplayColumn, ByVal keyChar As Char)
            Me.ColIndex = colIndex
            Me.Column = column
            Me.KeyChar = keyChar
        End Sub
        Public ReadOnly Property ColIndex As Integer
        Public ReadOnly Property Column As C1DisplayColumn
        Public ReadOnly Property KeyChar As Char
    End Class

    Partial Public Class BeforeColUpdateEventArgs
        Inherits CancelEventArgs
        Public Sub New(ByVal colIndex As Integer, ByVal column As C1DisplayColumn, ByVal oldValue As Object)
            Me.ColIndex = colIndex
            Me.Column = column
            Me.OldValue = oldValue
        End Sub
        Public ReadOnly Property ColIndex As Integer
        Public ReadOnly Property Column As C1DisplayColumn
        Public Property OldValue As Object
    End Class

    Partial Public Class ColResizeEventArgs
        Inherits CancelEventArgs
        Public Sub New(ByVal colIndex As Integer, ByVal column As C1DisplayColumn)
            Me.ColIndex = colIndex
            Me.Column = column
        End Sub
        Public ReadOnly Property ColIndex As Integer
        Public ReadOnly Property Column As C1DisplayColumn
    End Class

    Partial Public Class ErrorEventArgs
        Inherits System.EventArgs
        Public Sub New(ByVal exception As Exception)
            Me.Exception = exception
        End Sub
        Public ReadOnly Property Exception As Exception
        ''' <summary>
        ''' The grid in this stub never reads Handled after raising Error, so an error left
        ''' unhandled shows no message. TrueDBGrid shows its error message unless a handler sets
        ''' Handled to True.
        ''' </summary>
        Public Property Handled As Boolean
    End Class

    ''' <summary>Asks for the style of one cell before it is shown.</summary>
    Partial Public Class FetchCellStyleEventArgs
        Inherits System.EventArgs
        Public Sub New(ByVal row As Integer, ByVal col As Integer, ByVal column As C1DisplayColumn, ByVal cellStyle As Style)
            Me.Row = row
            Me.Col = col
            Me.Column = column
            Me.CellStyle = cellStyle
        End Sub
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Col As Integer
        Public ReadOnly Property Column As C1DisplayColumn
        Public ReadOnly Property CellStyle As Style
    End Class

    ''' <summary>Lets the form replace the text shown for one cell.</summary>
    Partial Public Class FormatTextEventArgs
        Inherits System.EventArgs
        Public Sub New(ByVal row As Integer, ByVal colIndex As Integer, ByVal column As C1DataColumn, ByVal value As String)
            Me.Row = row
            Me.ColIndex = colIndex
            Me.Column = column
            Me.Value = value
        End Sub
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property ColIndex As Integer
        Public ReadOnly Property Column As C1DataColumn
        Public Property Value As String
    End Class

    ''' <summary>Sort and filter: Condition names the sorted column's DataField.</summary>
    Partial Public Class FilterEventArgs
        Inherits System.EventArgs
        Public Sub New(ByVal condition As String)
            Me.Condition = condition
        End Sub
        Public ReadOnly Property Condition As String
    End Class

    ''' <summary>Hands a cell to the form to draw.</summary>
    Partial Public Class OwnerDrawCellEventArgs
        Inherits System.EventArgs
        Public Sub New(ByVal row As Integer, ByVal col As Integer, ByVal graphics As Graphics, ByVal cellRect As Rectangle, ByVal style As Style, ByVal text As String)
            Me.Row = row
            Me.Col = col
            Me.Graphics = graphics
            Me.CellRect = cellRect
            Me.Style = style
            Me.Text = text
        End Sub
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Col As Integer
        Public ReadOnly Property Graphics As Graphics
        Public ReadOnly Property CellRect As Rectangle
        Public ReadOnly Property Style As Style
        Public Property Text As String
        Public Property Handled As Boolean
    End Class

End Namespace
