' Stand-in for the ActiveReports document model (DataDynamics.ActiveReports.Document: Document, Page,
' PagesCollection, PageOrientation). A plain page model written from the callers: each page holds,
' in print order, the texts of the controls of the sections printed on it, so that a caller can read
' what a report printed. Printing to a device is a no-op.
Namespace DataDynamics.ActiveReports.Document

    Public Enum PageOrientation
        [Default] = 0
        Portrait = 1
        Landscape = 2
    End Enum

    ' 印刷された 1 コントロール分の内容
    Public Class PageItem
        Public Property Name As String
        Public Property Text As String

        Public Sub New(ByVal name As String, ByVal text As String)
            Me.Name = name
            Me.Text = text
        End Sub
    End Class

    Partial Public Class Page
        Public ReadOnly Property Items As New List(Of PageItem)

        ' このページに印刷された文字列（印刷順）
        Public ReadOnly Property Texts As List(Of String)
            Get
                Return Items.ConvertAll(Function(i) i.Text)
            End Get
        End Property
    End Class

    Partial Public Class PagesCollection
        Inherits System.Collections.ObjectModel.Collection(Of Page)
    End Class

    Partial Public Class Document
        Private _printer As System.Drawing.Printing.PrintDocument

        Public Property Name As String = ""
        Public ReadOnly Property Pages As New PagesCollection

        Public ReadOnly Property Printer As System.Drawing.Printing.PrintDocument
            Get
                If _printer Is Nothing Then _printer = New System.Drawing.Printing.PrintDocument()
                Return _printer
            End Get
        End Property

        ' 印刷（装置への出力はしない）
        Public Sub Print(ByVal showPrintDialog As Boolean, ByVal showStatusDialog As Boolean)
        End Sub
    End Class

End Namespace
