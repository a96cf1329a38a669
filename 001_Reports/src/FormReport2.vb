' Fills the group header on each format: an era date label for a fixed year, the company name, and
' labels whose text is copied from matching labels on _FokaRyo.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Partial Public Class FormReport2

#Region "Private Sub GroupHeader1_Format"
  ''' <summary>
  ''' Runs on every header format, so company data is reloaded each time and the copied texts
  ''' reflect _FokaRyo at that moment.
  ''' </summary>
  Private Sub GroupHeader1_Format(ByVal sender As Object,
                                 ByVal e As System.EventArgs) Handles GroupHeader.Format
    Dim company As ReportHelpers.CompanyInfo = ReportHelpers.LoadCompanyInfo()
    Dim gengo As String = AppHelpers.GetEraCode(2016)
    ' The year is fixed at 2016, so this text never follows report data.
    Dim wareki As String = gengo & CStr(AppHelpers.GetJapaneseEraYear(2016))
    Label14_02_E.Text = wareki & "Ο" & wareki & "Ο"

    Label14_04_C.Text = company.CompanyName

    ' Rows 01, 02, 04, 07, 09, 12 and 15 copy columns B to D; rows 10, 13 and 16 copy D only.
    With _FokaRyo
      label_F6_01_B.Text = .Group6Label01B.Text
      label_F6_01_C.Text = .Group6Label01C.Text
      label_F6_01_D.Text = .Group6Label01D.Text

      label_F6_02_B.Text = .Group6Label02B.Text
      label_F6_02_C.Text = .Group6Label02C.Text
      label_F6_02_D.Text = .Group6Label02D.Text

      label_F6_04_B.Text = .Group6Label04B.Text
      label_F6_04_C.Text = .Group6Label04C.Text
      label_F6_04_D.Text = .Group6Label04D.Text

      label_F6_07_B.Text = .Group6Label07B.Text
      label_F6_07_C.Text = .Group6Label07C.Text
      label_F6_07_D.Text = .Group6Label07D.Text

      label_F6_09_B.Text = .Group6Label09B.Text
      label_F6_09_C.Text = .Group6Label09C.Text
      label_F6_09_D.Text = .Group6Label09D.Text

      label_F6_10_D.Text = .Group6Label10D.Text

      label_F6_12_B.Text = .Group6Label12B.Text
      label_F6_12_C.Text = .Group6Label12C.Text
      label_F6_12_D.Text = .Group6Label12D.Text

      label_F6_13_D.Text = .Group6Label13D.Text

      label_F6_15_B.Text = .Group6Label15B.Text
      label_F6_15_C.Text = .Group6Label15C.Text
      label_F6_15_D.Text = .Group6Label15D.Text

      ' Row 16 reads SyncedLabelMain, not a Group6Label16D counterpart.
      label_F6_16_D.Text = .SyncedLabelMain.Text

    End With
  End Sub

#End Region


End Class
