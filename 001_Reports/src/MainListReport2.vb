' MainReport2 のサブレポート（DetailReport2 における ListReport2 と同じ役割）
Public Class MainListReport2
    Inherits DataDynamics.ActiveReports.ActiveReport

    Public Sub New()
        MyBase.New()
        Me.LoadLayout(Me.GetType, "")
    End Sub

    Private Sub ActiveReports_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' データセット取得
        Dim ds As DataSet = Database2.GetDataSet("")
        Me.DataSource = ds.Tables(0)
    End Sub

End Class
