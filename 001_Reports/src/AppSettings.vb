' The application's settings that the code reads (NOTES decision 3): values hidden in the first commit are "".
Public NotInheritable Class AppSettings

#Region "foundation (issue 2)"
#End Region

#Region "reports (issue 3)"
#End Region

#Region "ledgers (issue 4)"
#End Region

#Region "data entry (issue 5)"
#End Region

#Region "statement (issue 6)"
#End Region

#Region "tax forms (issue 7)"
#End Region

#Region "start (issue 8)"
#End Region

End Class
