' The reports, their layouts, ReportDocument2, the viewer form and the wait dialog.
' No database can be reached here (its connection string is hidden), so a report runs until its own code
' asks for data; a report whose layout name is hidden stops at LoadLayout.

Public Class ReportTests

    Private Shared Function Layout(ByVal xml As String) As System.IO.Stream
        ' LoadLayout reads the layout XML from this UTF-8 stream.
        Return New System.IO.MemoryStream(System.Text.Encoding.UTF8.GetBytes(xml))
    End Function

    Private Shared Function TextOf(ByVal rpt As DataDynamics.ActiveReports.ActiveReport, ByVal section As String, ByVal name As String) As String
        ' The cast fails if the named control is not a TextBox.
        Return CType(rpt.Sections(section).Controls(name), DataDynamics.ActiveReports.TextBox).Text
    End Function

    <Fact>
    Public Sub DataListingReport_FormatsItsHeaderTextsThenStopsAtTheDatabase()
        Dim rpt As New DataListingReport()
        rpt.TitleText = "会社"
        rpt.SubtitleText = "所属"
        ' Run fails at the database, yet the header text boxes already hold the titles set above,
        ' so they are filled before any data is asked for.
        Assert.Throws(Of TypeInitializationException)(Sub() rpt.Run())
        Assert.Equal("会社", TextOf(rpt, "Detail", "TextBox1808"))
        Assert.Equal("所属", TextOf(rpt, "Detail", "TextBox1807"))
    End Sub

    <Fact>
    Public Sub PageReport_LoadsItsLayoutAndStopsAtTheDatabase()
        Dim rpt As New PageReport()
        Assert.Throws(Of TypeInitializationException)(Sub() rpt.Run())
    End Sub

    <Fact>
    Public Sub HiddenLayoutNames_StopAtLoadLayout()
        ' Here the failure comes from the constructor, before any Run.
        Assert.Throws(Of ArgumentException)(Function() New SalesReport())
        ' MainReport3's own layout loads; its second subreport's layout name is hidden
        Dim rpt As New MainReport3()
        Assert.Throws(Of ArgumentException)(Sub() rpt.Run())
        ' The document name is set before the failing subreport layout is reached.
        Assert.Equal("あおばねんきん保険料", rpt.Document.Name)
    End Sub

    <Fact>
    Public Sub ReportDocument2_JoinsThePagesOfItsReportsInOrder()
        Dim a As New DataDynamics.ActiveReports.ActiveReport()
        a.LoadLayout(Layout("<Layout><Section Type=""Detail"" Name=""Detail""><Label Name=""L"" Text=""A"" /></Section></Layout>"))
        Dim b As New DataDynamics.ActiveReports.ActiveReport()
        b.LoadLayout(Layout("<Layout><Section Type=""Detail"" Name=""Detail""><Label Name=""L"" Text=""B"" /><PageBreak /><Label Name=""M"" Text=""C"" /></Section></Layout>"))
        Dim doc As New ReportDocument2()
        ' The Nothing entry adds no page: a gives one page and b two through its PageBreak, three
        ' in all, with the last showing "C".
        doc.Reports = New DataDynamics.ActiveReports.ActiveReport() {a, Nothing, b}
        doc.PageSettings.Orientation = DataDynamics.ActiveReports.PageOrientation.Landscape
        doc.Run()
        Assert.Equal(3, doc.Document.Pages.Count)
        Assert.Equal({"A"}, doc.Document.Pages(0).Texts)
        Assert.Equal({"C"}, doc.Document.Pages(2).Texts)
        ' The landscape setting made on the document is carried into b's own page settings.
        Assert.Equal(DataDynamics.ActiveReports.PageOrientation.Landscape, b.PageSettings.Orientation)
    End Sub

    <Fact>
    Public Sub ReportViewerForm_AddsItsPreviewAndPageSetupTools()
        Dim doc As New ReportDocument2()
        doc.Run()
        Using frm As New ReportViewerForm()
            frm.Report = doc
            frm.rptViewer.Document = doc.Document
            frm.Show()
            Dim ids = frm.rptViewer.Toolbar.Tools.Select(Function(t) t.Id).ToArray()
            ' Exactly these four tool ids, in this order, are present after Show.
            Assert.Equal({0, 1, &H14D, &H1388}, ids)
        End Using
    End Sub

    <Fact>
    Public Sub DialogLauncher_ShowsTheWaitDialogUntilStopped()
        Dim wait As New DialogLauncher()
        wait.Start()
        ' The dialog may appear after Start returns, so the test polls for up to 5 seconds.
        Assert.True(System.Threading.SpinWait.SpinUntil(Function() Application.OpenForms.OfType(Of WaitDialog)().Any(), 5000))
        wait.Stop_()
        ' A second Stop_ must not throw.
        wait.Stop_()
        Assert.Empty(Application.OpenForms.OfType(Of WaitDialog)())
    End Sub

End Class
