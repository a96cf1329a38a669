Public Class DialogLauncher
	Private thd As Threading.Thread
	Private dialogForm As dp
	Delegate Sub DialogCallback()
	Private Sub ShowDialog()
		Me.dialogForm = New dp
		Me.dialogForm.ShowDialog()
		Me.dialogForm.Dispose()
	End Sub
End Class
