' ActiveReports report class that holds two Single offset constants, zero and 0.006.
Partial Public Class DataReport
    Inherits DataDynamics.ActiveReports.ActiveReport

    'アクティブ帳票処理用変数/定数 ----------------
    Private Const ZeroOffset As Single = 0
    Private Const LineOffset As Single = 0.006















End Class
