' Stands in for the ComponentOne TrueDBGrid control (C1.Win.C1TrueDBGrid), which can't be had here.
' This file: the columns (C1DataColumn: the bound field and its value in each row; C1DisplayColumn:
' its look in a split), the splits and the value items. A column reads and writes the cell values
' through the grid that owns it, that is through the grid's bound list.
Option Strict Off
Option Explicit On

Namespace C1.Win.C1TrueDBGrid

    ''' <summary>A bound field of the grid.</summary>
    Partial Public Class C1DataColumn
        Friend Owner As BaseGrid
        Friend DisplayColumn As C1DisplayColumn

        Friend Sub New(ByVal dataField As String)
            Me.DataField = dataField
            Me.Caption = dataField
        End Sub

        Public Property DataField As String = ""
        Public Property NumberFormat As String = ""
        Public Property FooterText As String = ""
        Public ReadOnly Property ValueItems As New ValueItems
        Public Property DropDown As C1TrueDBDropdown
        Public Property ButtonPicture As Image
        Public Property SortDirection As SortDirEnum
        ''' <summary>The control that edits the column's cells in place of the grid's own editor.</summary>
        Public Property Editor As Control

        Private _caption As String = ""
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = value
                If Owner IsNot Nothing Then Owner.SyncViewColumn(Me)
            End Set
        End Property

        ''' <summary>The value in the current row (while the cell is edited, the edited text).</summary>
        Public Property Value As Object
            Get
                If Owner Is Nothing Then Return DBNull.Value
                If Owner.IsEditing(Me) Then Return Owner.EditText
                Return CellValue(Owner.Row)
            End Get
            Set(ByVal value As Object)
                If Owner Is Nothing Then Exit Property
                If Owner.IsEditing(Me) Then
                    Owner.EditText = If(value Is Nothing, "", value.ToString())
                Else
                    Owner.SetCellValue(Owner.Row, Me, value)
                End If
            End Set
        End Property

        ''' <summary>The text shown in the current row (while the cell is edited, the edited text).</summary>
        Public Property Text As String
            Get
                If Owner Is Nothing Then Return ""
                If Owner.IsEditing(Me) Then Return Owner.EditText
                Return CellText(Owner.Row)
            End Get
            Set(ByVal value As String)
                Me.Value = value
            End Set
        End Property

        Public Function CellValue(ByVal row As Integer) As Object
            If Owner Is Nothing Then Return DBNull.Value
            Return Owner.GetCellValue(row, Me)
        End Function

        ''' <summary>The cell's value as shown: through the value items and NumberFormat.</summary>
        Public Function CellText(ByVal row As Integer) As String
            Return FormatValue(CellValue(row))
        End Function

        Friend Function FormatValue(ByVal v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If ValueItems.Translate Then
                For Each vi As ValueItem In ValueItems.Values
                    If Object.Equals(vi.Value, v) OrElse CStr(vi.Value) = v.ToString() Then Return CStr(vi.DisplayValue)
                Next
            End If
            If DropDown IsNot Nothing AndAlso DropDown.ValueTranslate Then
                Dim shown As Object = DropDown.Lookup(DropDown.DataField, v, DropDown.ListField)
                If shown IsNot Nothing Then Return shown.ToString()
            End If
            If NumberFormat.Length <> 0 AndAlso (IsNumeric(v) OrElse TypeOf v Is Date) Then
                Return Microsoft.VisualBasic.Format(v, NumberFormat)
            End If
            Return v.ToString()
        End Function

        ''' <summary>
        ''' The value for a text typed into a cell: back through the value items or the drop-down when
        ''' they translate, else the text converted to the field's type ("" is DBNull).
        ''' </summary>
        Friend Function ParseText(ByVal text As String) As Object
            If text.Length = 0 Then Return DBNull.Value
            If ValueItems.Translate Then
                For Each vi As ValueItem In ValueItems.Values
                    If CStr(vi.DisplayValue) = text Then Return vi.Value
                Next
            End If
            If DropDown IsNot Nothing AndAlso DropDown.ValueTranslate Then
                Dim v As Object = DropDown.Lookup(DropDown.ListField, text, DropDown.DataField)
                If v IsNot Nothing Then Return v
            End If
            Dim t As Type = Owner.FieldType(Me)
            Return Convert.ChangeType(text, If(Nullable.GetUnderlyingType(t), t))
        End Function
    End Class

    ''' <summary>The grid's columns, by index or by name (DataField, else Caption).</summary>
    Partial Public Class C1DataColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of C1DataColumn)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As C1DataColumn
            Get
                Dim c As C1DataColumn = Find(name)
                If c Is Nothing Then Throw New ArgumentException("No column named " & name)
                Return c
            End Get
        End Property

        Friend Function Find(ByVal name As String) As C1DataColumn
            For Each c As C1DataColumn In Me
                If String.Equals(c.DataField, name, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            For Each c As C1DataColumn In Me
                If String.Equals(c.Caption, name, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function
    End Class

    ''' <summary>How a column is shown in a split.</summary>
    Partial Public Class C1DisplayColumn
        Friend Sub New(ByVal dataColumn As C1DataColumn)
            Me.DataColumn = dataColumn
        End Sub

        Public ReadOnly Property DataColumn As C1DataColumn
        Public ReadOnly Property Style As New Style
        Public ReadOnly Property HeadingStyle As New Style
        Public ReadOnly Property FooterStyle As New Style
        Public Property Locked As Boolean
        Public Property AutoDropDown As Boolean
        Public Property AutoComplete As Boolean
        Public Property OwnerDraw As Boolean
        Public Property AllowFocus As Boolean = True
        Public Property AllowSizing As Boolean = True
        Public Property FetchStyle As Boolean
        Public ReadOnly Property ColumnDivider As New GridLines
        Public Property HeaderDivider As Boolean
        Public Property FooterDivider As Boolean
        Public Property DropDownList As Boolean
        Public Property Button As Boolean
        Public Property ButtonAlways As Boolean

        Public ReadOnly Property Name As String
            Get
                Return DataColumn.Caption
            End Get
        End Property

        Private _visible As Boolean = True
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                If DataColumn.Owner IsNot Nothing Then DataColumn.Owner.SyncViewColumn(DataColumn)
            End Set
        End Property

        Private _width As Integer = 100
        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(ByVal value As Integer)
                _width = value
                If DataColumn.Owner IsNot Nothing Then DataColumn.Owner.SyncViewColumn(DataColumn)
            End Set
        End Property
    End Class

    ''' <summary>The display columns of a split, by index or by name.</summary>
    Partial Public Class C1DisplayColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of C1DisplayColumn)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As C1DisplayColumn
            Get
                Return Me.Item(IndexOfName(name))
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal column As C1DataColumn) As C1DisplayColumn
            Get
                Return column.DisplayColumn
            End Get
        End Property

        Private Function IndexOfName(ByVal name As String) As Integer
            For i As Integer = 0 To Count - 1
                If String.Equals(Me(i).DataColumn.DataField, name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            For i As Integer = 0 To Count - 1
                If String.Equals(Me(i).Name, name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Throw New ArgumentException("No column named " & name)
        End Function
    End Class

    ''' <summary>The rows of a split (their count: the bound rows, and the add-new row when allowed).</summary>
    Partial Public Class SplitRows
        Private ReadOnly _grid As BaseGrid
        Friend Sub New(ByVal grid As BaseGrid)
            _grid = grid
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return _grid.ListCount + If(_grid.AddNewRowShown, 1, 0)
            End Get
        End Property
    End Class

    ''' <summary>A vertical part of the grid with its own display columns.</summary>
    Partial Public Class Split
        Private ReadOnly _grid As BaseGrid
        Friend Sub New(ByVal grid As BaseGrid)
            _grid = grid
            Rows = New SplitRows(grid)
        End Sub

        Public ReadOnly Property DisplayColumns As New C1DisplayColumnCollection
        Public ReadOnly Property Rows As SplitRows
        Public Property ColumnCaptionHeight As Integer = 17
        Public Property ColumnFooterHeight As Integer = 17
        Public ReadOnly Property FooterStyle As New Style
        Public Property SplitSizeMode As SizeModeEnum
        Public Property SplitSize As Integer
        Public Property RecordSelectors As Boolean = True
        Public Property ExtendRightColumn As Boolean
        Public Property AllowHorizontalSizing As Boolean = True

        ''' <summary>
        ''' Makes one display column per data column, keeping those the split had. The display columns
        ''' of the last split are the ones the grid shows (a split inserted before it holds its own).
        ''' </summary>
        Friend Sub MakeDisplayColumns(ByVal columns As C1DataColumnCollection)
            Dim old As New List(Of C1DisplayColumn)(DisplayColumns)
            DisplayColumns.Clear()
            For Each c As C1DataColumn In columns
                Dim dc As C1DisplayColumn = old.Find(Function(x) x.DataColumn Is c)
                If dc Is Nothing Then dc = New C1DisplayColumn(c)
                DisplayColumns.Add(dc)
                If _grid.Splits.IndexOf(Me) = _grid.Splits.Count - 1 Then c.DisplayColumn = dc
            Next
        End Sub

        ''' <summary>The cell's rectangle in the grid's client coordinates.</summary>
        Public Function GetCellBounds(ByVal row As Integer, ByVal col As Integer) As Rectangle
            Return _grid.CellBounds(row, col)
        End Function
    End Class

    Partial Public Class SplitCollection
        Inherits System.Collections.ObjectModel.Collection(Of Split)
    End Class

    ''' <summary>A value and the text shown for it.</summary>
    Partial Public Class ValueItem
        Public Sub New(ByVal value As Object, ByVal displayValue As Object)
            Me.Value = value
            Me.DisplayValue = displayValue
        End Sub
        Public Property Value As Object
        Public Property DisplayValue As Object
    End Class

    Partial Public Class ValueItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of ValueItem)
    End Class

    ''' <summary>A column's value items: with Translate, the cell shows DisplayValue for Value.</summary>
    Partial Public Class ValueItems
        Public ReadOnly Property Values As New ValueItemCollection
        Public Property Translate As Boolean
        Public Property Validate As Boolean
        Public Property Presentation As PresentationEnum
        Public Property MaxComboItems As Integer = 5
    End Class

End Namespace
