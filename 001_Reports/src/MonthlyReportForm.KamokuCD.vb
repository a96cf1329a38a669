' 科目別の帳簿（LedgerForm の印刷）から開くときの科目コード
Partial Public Class MonthlyReportForm
    Inherits System.Windows.Forms.Form

    Public Property KamokuCD As Integer

End Class
