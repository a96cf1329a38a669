' Stands in for the ComponentOne TrueDBGrid control (C1.Win.C1TrueDBGrid), which can't be had here.
' This file: the style holders (Style, its borders, the row divider, the print preview settings) and
' the enumerations the forms set. They hold what the code writes; the hosted DataGridView takes the
' colours and fonts of FetchCellStyle from them.
Option Strict Off
Option Explicit On

Namespace C1.Win.C1TrueDBGrid

    Public Enum AlignHorzEnum
        General
        Near
        Center
        Far
    End Enum

    Public Enum AlignVertEnum
        Top
        Center
        Bottom
    End Enum

    Public Enum LineStyleEnum
        None
        [Single]
    End Enum

    Public Enum BorderTypeEnum
        None
        Flat
    End Enum

    Public Enum MarqueeEnum
        DottedCellBorder
        HighlightRow
    End Enum

    Public Enum RowSizingEnum
        None
        AllRows
        IndividualRows
    End Enum

    Public Enum ScrollBarStyleEnum
        None
        Automatic
    End Enum

    Public Enum FlatModeEnum
        System
        Popup
    End Enum

    Public Enum TabActionEnum
        ColumnNavigation
        GridNavigation
    End Enum

    Public Enum SortDirEnum
        None
    End Enum

    Public Enum SizeModeEnum
        NumberOfColumns
    End Enum

    Public Enum PresentationEnum
        Normal
        ComboBox
    End Enum

    Public Enum CellStyleFlag
        CurrentCell = 1
    End Enum

    ''' <summary>What lies under a point of the grid (PointAt).</summary>
    Public Enum PointAtEnum
        NotInGrid
        AtColumnHeader
        AtDataArea
        AtColumnFooter
    End Enum

    ''' <summary>Borders of a cell style.</summary>
    Partial Public Class GridBorder
        Public Property Color As Color = Color.Black
        Public Property BorderType As BorderTypeEnum
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer

        Friend Function Copy() As GridBorder
            Return CType(Me.MemberwiseClone(), GridBorder)
        End Function
    End Class

    ''' <summary>The look of cells: colours, font, alignment, borders.</summary>
    Partial Public Class Style
        Public Property BackColor As Color = Color.White
        Public Property ForeColor As Color = Color.Black
        Public Property Font As Font
        Public Property HorizontalAlignment As AlignHorzEnum = AlignHorzEnum.General
        Public Property VerticalAlignment As AlignVertEnum = AlignVertEnum.Top
        Public Property Locked As Boolean
        Public ReadOnly Property Borders As New GridBorder

        Friend Function Copy() As Style
            Dim st As Style = CType(Me.MemberwiseClone(), Style)
            st._Borders = Me.Borders.Copy()
            Return st
        End Function
    End Class

    ''' <summary>The line drawn between rows.</summary>
    Partial Public Class GridLines
        Public Property Color As Color = Color.DarkGray
        Public Property Style As LineStyleEnum = LineStyleEnum.Single
    End Class

    ''' <summary>A scroll bar's setting.</summary>
    Partial Public Class GridScrollBar
        Public Property Style As ScrollBarStyleEnum = ScrollBarStyleEnum.Automatic
    End Class

    ''' <summary>Print preview settings (designer only).</summary>
    Partial Public Class PrintInfo
        Public Property Caption As String = ""
        Public Property Location As Point
        Public Property Size As Size
        Public Property ZoomFactor As Double = 75.0R
    End Class

End Namespace
