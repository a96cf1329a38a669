Partial Public Class ExpenseForm
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナーで必要です。"

#End Region


End Class
