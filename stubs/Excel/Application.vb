' Stand-in for Microsoft Excel's Application object (Microsoft.Office.Interop.Excel.Application
' and ApplicationClass): a plain host that holds workbooks and their cell values in memory.
' There is no Excel here; the stand-in answers as Excel 2016 (version 16.0), the version the
' program looks for.

Namespace Microsoft.Office.Interop.Excel

    <ProgId("Excel.Application")>
    Public Class Application

        Friend Active As Worksheet

        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub

        Public Property DisplayAlerts As Boolean = True
        Public Property ScreenUpdating As Boolean = True
        Public Property Visible As Boolean

        Public ReadOnly Property Workbooks As Workbooks

        Public ReadOnly Property Version As String
            Get
                Return "16.0"
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Worksheet
            Get
                Return Active
            End Get
        End Property

        ' Closes every workbook without saving.
        Public Sub Quit()
            Workbooks.Items.Clear()
            Active = Nothing
        End Sub

    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Enum XlFileFormat
        xlExcel9795 = 43
        xlExcel8 = 56
    End Enum

    Public Enum XlSaveAsAccessMode
        xlNoChange
    End Enum

End Namespace
