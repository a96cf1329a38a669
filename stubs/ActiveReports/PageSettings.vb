' Stand-in for the ActiveReports page settings (DataDynamics.ActiveReports: PageSettings, Margins,
' PageOrientation). Written from the callers (ReportViewerForm, AppHelpers.GetPrintableArea, the print
' dialogs): sizes and margins in inches.

Namespace DataDynamics.ActiveReports

    ' DataDynamics.ActiveReports.PageOrientation（値は Document.PageOrientation と同じ）。モジュールに置くのは、
    ' 両方の名前空間を Imports するファイルで PageOrientation が Document.PageOrientation を指すようにするため
    Public Module PageOrientationHolder
        Public Enum PageOrientation
            [Default] = Document.PageOrientation.Default
            Portrait = Document.PageOrientation.Portrait
            Landscape = Document.PageOrientation.Landscape
        End Enum
    End Module

    Partial Public Class Margins
        Public Property Top As Single = 1.0!
        Public Property Bottom As Single = 1.0!
        Public Property Left As Single = 1.0!
        Public Property Right As Single = 1.0!
    End Class

    Partial Public Class PageSettings
        Public Property Margins As New Margins
        Public Property Orientation As PageOrientation = PageOrientation.Default
        Public Property DefaultPaperSize As Boolean = True
        Public Property PaperKind As PaperKind = PaperKind.A4
        Public Property PaperName As String = ""
        ' 用紙の大きさ（インチ、A4 縦）
        Public Property PaperWidth As Single = 8.27!
        Public Property PaperHeight As Single = 11.69!
        Public Property DefaultPaperSource As Boolean = True
        Public Property PaperSource As PaperSourceKind = PaperSourceKind.AutomaticFeed
        Public Property PaperSourceName As String = ""
    End Class

End Namespace
