' Builds a banded report from a saved layout, binds it at report start to the first table of a
' fetched data set, and varies what rows show. The constructor loads the layout and wires the
' fields to sections and controls by position, then stores the empty flag. ReportStart binds the
' data and hides every detail and footer text box unless the parent SalesReport is on its first
' page. When the flag is set, ReportStart also recolors the header and detail controls.
' Detail_Format uses blnFirst, which ReportStart sets to True, to mark only the first formatted
' row.
Imports da = DataDynamics.ActiveReports

Public Class AlignedReport
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents ReportHeader As DataDynamics.ActiveReports.ReportHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents ReportFooter As DataDynamics.ActiveReports.ReportFooter = Nothing
    ''' <summary>
    ''' Stored by the constructor; when True, ReportStart passes the header and detail controls to
    ''' ReportHelpers.ApplyControlColor.
    ''' </summary>
    Private m_Empty As Boolean
    ''' <summary>
    ''' True until the first Detail Format event, then False for the rest of the run.
    ''' </summary>
    Private blnFirst As Boolean
    Private Label1 As DataDynamics.ActiveReports.Label = Nothing
    Private Shape2 As DataDynamics.ActiveReports.Shape = Nothing
    Private Label21 As DataDynamics.ActiveReports.Label = Nothing
    Private Label22 As DataDynamics.ActiveReports.Label = Nothing
    Private Label23 As DataDynamics.ActiveReports.Label = Nothing
    Private Label24 As DataDynamics.ActiveReports.Label = Nothing
    Private Shape24 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape4 As DataDynamics.ActiveReports.Shape = Nothing
    Private Line17 As DataDynamics.ActiveReports.Shape = Nothing
    Private txt生徒名 As DataDynamics.ActiveReports.TextBox = Nothing
    Private txt性別 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape14 As DataDynamics.ActiveReports.Shape = Nothing
    Private txt生年月日 As DataDynamics.ActiveReports.TextBox = Nothing
    Private txt電話番号 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Shape22 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape23 As DataDynamics.ActiveReports.Shape = Nothing
    Private Label18 As DataDynamics.ActiveReports.Label = Nothing
    Private Shape26 As DataDynamics.ActiveReports.Shape = Nothing

    ''' <summary>
    ''' Wires the layout before storing the flag, so all fields are set before the engine raises any
    ''' event; the flag is read only in ReportStart.
    ''' </summary>
    Public Sub New(ByVal blnEmpty As Boolean)
        InitializeAlignedLayout()

        m_Empty = blnEmpty
    End Sub

    Public Sub InitializeAlignedLayout()
        ' Sections and controls exist only after this call, so every lookup below depends on it.
        LoadLayout(Me.GetType(), TextTransformer.TransformAndIntern("NewName.rpx"))

        ' Initialize the controls on your bands and other sections.
        Me.ReportHeader = CType(Me.Sections(TextTransformer.TransformAndIntern("ReportHeader")), DataDynamics.ActiveReports.ReportHeader)
        Me.Detail = CType(Me.Sections(TextTransformer.TransformAndIntern("Detail")), DataDynamics.ActiveReports.Detail)
        Me.ReportFooter = CType(Me.Sections(TextTransformer.TransformAndIntern("ReportFooter")), DataDynamics.ActiveReports.ReportFooter)
        ' Controls are taken by index and cast with CType, so the layout's saved order must match:
        ' header 0 and 2 to 5 are labels, 1 and 6 to 8 shapes. A reordered layout throws
        ' InvalidCastException or wires the wrong control.
        Me.Label1 = CType(Me.ReportHeader.Controls(0), DataDynamics.ActiveReports.Label)
        Me.Shape2 = CType(Me.ReportHeader.Controls(1), DataDynamics.ActiveReports.Shape)
        Me.Label21 = CType(Me.ReportHeader.Controls(2), DataDynamics.ActiveReports.Label)
        Me.Label22 = CType(Me.ReportHeader.Controls(3), DataDynamics.ActiveReports.Label)
        Me.Label23 = CType(Me.ReportHeader.Controls(4), DataDynamics.ActiveReports.Label)
        Me.Label24 = CType(Me.ReportHeader.Controls(5), DataDynamics.ActiveReports.Label)
        Me.Shape24 = CType(Me.ReportHeader.Controls(6), DataDynamics.ActiveReports.Shape)
        Me.Shape4 = CType(Me.ReportHeader.Controls(7), DataDynamics.ActiveReports.Shape)
        Me.Line17 = CType(Me.ReportHeader.Controls(8), DataDynamics.ActiveReports.Shape)
        ' Detail order: 0, 1, 3 and 4 are text boxes, 7 is a label, 2, 5, 6 and 8 are shapes.
        Me.txt生徒名 = CType(Me.Detail.Controls(0), DataDynamics.ActiveReports.TextBox)
        Me.txt性別 = CType(Me.Detail.Controls(1), DataDynamics.ActiveReports.TextBox)
        Me.Shape14 = CType(Me.Detail.Controls(2), DataDynamics.ActiveReports.Shape)
        Me.txt生年月日 = CType(Me.Detail.Controls(3), DataDynamics.ActiveReports.TextBox)
        Me.txt電話番号 = CType(Me.Detail.Controls(4), DataDynamics.ActiveReports.TextBox)
        Me.Shape22 = CType(Me.Detail.Controls(5), DataDynamics.ActiveReports.Shape)
        Me.Shape23 = CType(Me.Detail.Controls(6), DataDynamics.ActiveReports.Shape)
        Me.Label18 = CType(Me.Detail.Controls(7), DataDynamics.ActiveReports.Label)
        Me.Shape26 = CType(Me.Detail.Controls(8), DataDynamics.ActiveReports.Shape)
    End Sub

    Private Sub ActiveReport1_ReportStart(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles MyBase.ReportStart
        Dim first As Boolean

        Dim strSQL As String = TextTransformer.TransformAndIntern("")

        ' Only the first table of the returned data set is bound; any other tables are ignored.
        Dim dsDataSet As DataSet = Database2.GetDataSet(strSQL)

        Me.DataSource = dsDataSet.Tables(0)

        Me.blnFirst = True

        ' Needs a SalesReport parent: CType throws InvalidCastException for another type, and with
        ' no parent reading IsFirstPage throws NullReferenceException.
        If CType(Me.ParentReport, SalesReport).IsFirstPage = True Then
            first = True
        Else
            first = False
        End If

        ' Only text boxes are toggled; labels and shapes keep the visibility the layout gave them.
        For Each ctrl As da.ARControl In Me.Detail.Controls
            Dim txt As DataDynamics.ActiveReports.TextBox = TryCast(ctrl, DataDynamics.ActiveReports.TextBox)
            If txt IsNot Nothing Then
                ctrl.Visible = first
            End If
        Next

        For Each ctrl As da.ARControl In Me.ReportFooter.Controls
            Dim txt As DataDynamics.ActiveReports.TextBox = TryCast(ctrl, da.TextBox)
            If txt IsNot Nothing Then
                ctrl.Visible = first
            End If
        Next

        If Me.m_Empty = True Then
            ReportHelpers.ApplyControlColor(Me.ReportHeader.Controls)
            ReportHelpers.ApplyControlColor(Me.Detail.Controls)
        End If

    End Sub

    ''' <summary>
    ''' With three rows, the first shows Label18 and a bottom-aligned txt生徒名; the second and third
    ''' hide Label18 and center it vertically.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles Detail.Format
        If Me.blnFirst = True Then
            Me.Label18.Visible = True
            Me.txt生徒名.VerticalAlignment = da.VerticalTextAlignment.Bottom
        Else
            Me.Label18.Visible = False
            Me.txt生徒名.VerticalAlignment = da.VerticalTextAlignment.Middle
        End If

        ' Cleared on every call, so only the first Format after ReportStart takes the first
        ' branch.
        Me.blnFirst = False

    End Sub

End Class
