' 複数の帳票を順に実行し、そのページを 1 つの文書にまとめる帳票（PrintOptionsForm, PrintOptionsForm3）
Public Class ReportDocument2
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Either the array or any of its entries may be Nothing; both are skipped when the pages are
    ''' merged.
    ''' </summary>
    Private _reports As DataDynamics.ActiveReports.ActiveReport()

    Public Property Reports() As DataDynamics.ActiveReports.ActiveReport()
        Get
            Return _reports
        End Get
        Set(ByVal Value As DataDynamics.ActiveReports.ActiveReport())
            _reports = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs when this report itself ends. Its own pages are cleared and replaced by the pages of
    ''' each non-null report in array order; for example, reports of 2 and 3 pages give 5 pages.
    ''' </summary>
    Private Sub ReportDocument2_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        Me.Document.Pages.Clear()
        If _reports Is Nothing Then Exit Sub
        For Each rpt As DataDynamics.ActiveReports.ActiveReport In _reports
            If rpt Is Nothing Then Continue For
            '用紙設定はまとめた文書のものを使う
            rpt.PageSettings = Me.PageSettings
            rpt.Run()
            For Each pg As DataDynamics.ActiveReports.Document.Page In rpt.Document.Pages
                Me.Document.Pages.Add(pg)
            Next
        Next
    End Sub

End Class
