' サービスセンターFAX用紙（RegistrationForm2 の FAX 登録で作成し、ReportViewerForm に表示する帳票）。
' 用紙のレイアウトはツリーにないため、実行しても空の文書になる。
Public Class ReportDocument
    Inherits DataDynamics.ActiveReports.ActiveReport
End Class
