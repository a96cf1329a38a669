''' <summary>
''' Shows this dialog on its own background thread. The shared entry point either starts that thread
''' or, if it is still running, restores and activates the existing window by marshalling calls onto
''' the thread that owns it.
''' </summary>
Public Class InfoForm

    Public Sub New()
        InitializeComponent()
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        画面初期処理()
    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                Me.btnCancel.ClickMe()
        End Select
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub


    Private Sub 画面初期処理()
        Me.Text = "朤彳倀僓宓㗸栙齌"


        Me.Icon = ReportHelpers.GetAppIcon(False)

        Me.ControlBox = True

        ' Esc also triggers btnCancel and closes the form.
        Me.CancelButton = btnCancel

    End Sub

    Private Shared gMdiChildForm As InfoForm = Nothing
    Public Shared Sub ShowOrActivate()

        Static aThread As Threading.Thread

        ' A new thread starts only on the first call or after the previous dialog's thread has
        ' stopped.
        If IsNothing(aThread) OrElse (aThread.ThreadState And Threading.ThreadState.Stopped) = Threading.ThreadState.Stopped Then
            aThread = New Threading.Thread(AddressOf ShowMessageProc)
            aThread.IsBackground = True
            aThread.Start()
        Else
            With CType(gMdiChildForm, InfoForm)
                If .WindowState = FormWindowState.Minimized Then
                    ' The form belongs to another thread, so changes go through Invoke,
                    ' un-minimizing before activating.
                    .Invoke(New SetStateDelegate(AddressOf .X_Set_WindowState), FormWindowState.Normal)
                End If
                .Invoke(New ActivateDelegate(AddressOf .Activate))
            End With
        End If

    End Sub
    Private Shared Sub ShowMessageProc()
        gMdiChildForm = New InfoForm
        ' ShowDialog runs a message loop on this thread until the form closes; the thread then
        ' disposes the form and ends.
        gMdiChildForm.ShowDialog()
        gMdiChildForm.Dispose()
    End Sub

    Private Delegate Sub SetStateDelegate(ByVal State As FormWindowState)
    Private Delegate Sub ActivateDelegate()

    Private Sub X_Set_WindowState(ByVal State As FormWindowState)
        Me.WindowState = State
    End Sub


End Class
