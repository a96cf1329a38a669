' 起動・ログイン・保守・登録・ライセンス確認のテスト
Public Class StartTests

    ' 表示されたダイアログ（メッセージボックスはその本文、ほかの画面は型名）を記録し、answer で閉じる
    Private NotInheritable Class DialogWatcher
        Implements IDisposable

        ''' <summary>
        ''' Each entry is a message box's text, or the type name of another dialog, in the order
        ''' seen.
        ''' </summary>
        Public ReadOnly Shown As New List(Of String)
        Private ReadOnly answer As DialogResult
        ''' <summary>
        ''' A WinForms Timer ticks on the UI thread, and a modal dialog's message loop keeps
        ''' dispatching its ticks, so the watcher can answer dialogs opened by the code under test.
        ''' </summary>
        Private WithEvents tmr As New Timer With {.Interval = 50}

        Public Sub New(Optional ByVal answer As DialogResult = DialogResult.OK)
            Me.answer = answer
            tmr.Start()
        End Sub

        Private Sub tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmr.Tick
            ' OpenForms is copied first, since answering a dialog can close forms while the loop
            ' runs.
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                If f.Modal AndAlso f.Visible Then
                    ' Message boxes keep their text in a private msgbox_text field; a form without
                    ' it is recorded by type name.
                    Dim text As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    Shown.Add(If(text Is Nothing, f.GetType().Name, CStr(text.GetValue(f))))
                    ' Setting DialogResult on a modal form ends its ShowDialog with this answer.
                    f.DialogResult = answer
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Disposing stops the timer, so it cannot answer dialogs of later tests.
            tmr.Dispose()
        End Sub
    End Class

    ' Load stops at the database on this machine; with the exception ignored the form is shown all the same
    Private Shared Sub IgnoringThreadExceptions(ByVal body As Action)
        Dim ignore As Threading.ThreadExceptionEventHandler = Sub(s, e)
                                                              End Sub
        ' While a ThreadException handler is attached, unhandled exceptions on the UI thread go to
        ' it instead of the default error dialog, which would block the test.
        AddHandler Application.ThreadException, ignore
        Try
            body()
        Finally
            ' Removed in Finally, so later tests get the default handling back even if body
            ' throws.
            RemoveHandler Application.ThreadException, ignore
        End Try
    End Sub

    <Xunit.Fact>
    Public Sub Main_StopsAtTheFolderCheckOnAMachineWithoutTheInstall()
        Using w As New DialogWatcher()
            ' Main returns after its single folder message is answered.
            Reports.Startup.Main()
            Xunit.Assert.Equal(1, w.Shown.Count)
            Xunit.Assert.StartsWith("現在、青色申告システムは別のフォルダで運用されています。", w.Shown(0))
        End Using
        Dim open As Form() = Application.OpenForms.Cast(Of Form)().ToArray()
        ' No MainForm5 may be open; the forms that remain are disposed so they do not carry into
        ' later tests.
        Xunit.Assert.DoesNotContain(open, Function(f) TypeOf f Is Reports.MainForm5)
        For Each f As Form In open
            f.Dispose()
        Next
    End Sub

    <Xunit.Fact>
    Public Sub ValidateArguments_AcceptsEveryFileWhileTheDataPatternIsHidden()
        Xunit.Assert.True(Reports.Startup.ValidateArguments(New String() {"Reports.exe", "data.mdb", "x.+"}))
    End Sub

    <Xunit.Fact>
    Public Sub InitializeEnvironment_StopsAtTheDatabaseOnThisMachine()
        ' Database2 can't start: the install folder comes from a hidden registry path
        Xunit.Assert.Throws(Of TypeInitializationException)(Function() Reports.Startup.InitializeEnvironment())
    End Sub

    <Xunit.Fact>
    Public Sub LoginForm_AcceptsTheStoredPasswordOnlyAndTellsTheUserOtherwise()
        Using f As New Reports.LoginForm, w As New DialogWatcher()
            f.Nendo = 2016
            f.Password = "abc"
            f.Show()
            f.txtPassword.Text = "abd"
            ' A wrong password leaves Logined False, shows one message and keeps the form open.
            f.btnOK.PerformClick()
            Xunit.Assert.False(f.Logined)
            Xunit.Assert.Equal(1, w.Shown.Count)
            Xunit.Assert.True(f.Visible)

            f.txtPassword.Text = "abc"
            ' The stored password sets Logined and shows no further message, as the count stays at
            ' 1.
            f.btnOK.PerformClick()
            Xunit.Assert.True(f.Logined)
            Xunit.Assert.Equal(1, w.Shown.Count)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub RegistrationForm2_AsksForTheContractorsNameBeforeSaving()
        IgnoringThreadExceptions(Sub()
                                     Using f As New Reports.RegistrationForm2, w As New DialogWatcher()
                                         f.Show()
                                         ' With the contractor name left empty, OK shows only that
                                         ' message and nothing is registered.
                                         f.btnOK.PerformClick()
                                         Xunit.Assert.Equal(New String() {"ご契約者名が入力されていません"}, w.Shown.ToArray())
                                         Xunit.Assert.False(f.Registed)
                                     End Using
                                 End Sub)
    End Sub

    <Xunit.Fact>
    Public Sub RegistrationForm2_SerialButtonShowsLicenseFormWhichRefusesTheSerial()
        IgnoringThreadExceptions(Sub()
                                     Using f As New Reports.RegistrationForm2
                                         f.Show()
                                         Dim shown As New List(Of String)
                                         Dim licenceOpenAfterRefusal As Boolean
                                         ' This test runs its own timer instead of DialogWatcher
                                         ' because it must act inside LicenseForm; the count of
                                         ' entries in shown serves as the step.
                                         Dim tmr As New Timer With {.Interval = 50}
                                         AddHandler tmr.Tick, Sub()
                                                                  For Each m As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                                                      If Not m.Modal OrElse Not m.Visible Then Continue For
                                                                      Dim lic As Reports.LicenseForm = TryCast(m, Reports.LicenseForm)
                                                                      If lic Is Nothing Then
                                                                          shown.Add(CStr(m.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(m)))
                                                                          m.DialogResult = DialogResult.OK
                                                                      ElseIf shown.Count = 0 Then
                                                                          shown.Add("LicenseForm")
                                                                          lic.txtSerialNo.Text = "AB12-CD34"
                                                                          ' BeginInvoke queues the click, so this tick returns
                                                                          ' before the click runs and opens its own message
                                                                          ' box under the timer's watch.
                                                                          lic.BeginInvoke(New MethodInvoker(AddressOf lic.btnOK.PerformClick))
                                                                      ElseIf shown.Count = 2 Then
                                                                          licenceOpenAfterRefusal = True
                                                                          GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lic, {New KeyEventArgs(Keys.F12)})
                                                                      End If
                                                                  Next
                                                              End Sub
                                         tmr.Start()
                                         ' The product button opens LicenseForm, which the timer
                                         ' drives through the steps above.
                                         f.btnSeihin.PerformClick()
                                         tmr.Dispose()
                                         Xunit.Assert.Equal(New String() {"LicenseForm", "入力されたPKは既に存在しています。内容を確認してください。"}, shown.ToArray())
                                         Xunit.Assert.True(licenceOpenAfterRefusal)
                                         Xunit.Assert.Empty(Application.OpenForms.OfType(Of Reports.LicenseForm)())
                                         ' After the refusal and the closing, the product button
                                         ' is still enabled.
                                         Xunit.Assert.True(f.btnSeihin.Enabled)
                                     End Using
                                 End Sub)
    End Sub

    <Xunit.Fact>
    Public Sub SelectionDialog2_ProductButtonIsRefusedByTheLicence()
        Using f As New Reports.SelectionDialog2
            f.Show()
            f.btnSeihin.PerformClick()
            ' DialogResult None means the button did not close the dialog with a result.
            Xunit.Assert.Equal(DialogResult.None, f.DialogResult)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub MaintenanceForm_CarryoverStopsAtTheLicenceCheck()
        Using owner As New Form, f As New Reports.MaintenanceForm, w As New DialogWatcher()
            ' The owner is shown so ShowDialog has a visible owner window.
            owner.Show()
            f.DataCarryover = True
            ' ShowDialog blocks until the form closes; with DataCarryover set the form acts on its
            ' own, and the watcher may also answer it.
            f.ShowDialog(owner)
            Xunit.Assert.False(f.DataCarryovered)
            Xunit.Assert.Empty(w.Shown.Where(Function(shown) shown <> NameOf(Reports.MaintenanceForm)))   ' the form itself may show before it closes
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub MaintenanceForm_DataClearAsksFirstAndDoesNothingOnNo()
        Using f As New Reports.MaintenanceForm, w As New DialogWatcher(DialogResult.No)
            f.Show()
            ' The watcher answers No to the single question, and nothing further is shown.
            f.btnDataClear.PerformClick()
            Xunit.Assert.Equal(1, w.Shown.Count)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub MainForm3_ETaxShowsTheNoticeInsteadOfStartingWithoutALicence()
        IgnoringThreadExceptions(Sub()
                                     Using f As New Reports.MainForm3
                                         f.Show()
                                         ' The watcher starts after Show, so only dialogs raised
                                         ' by the e-Tax button are recorded: exactly NoticeForm.
                                         Using w As New DialogWatcher()
                                             f.btnETax.PerformClick()
                                             Xunit.Assert.Equal(New String() {"NoticeForm"}, w.Shown.ToArray())
                                         End Using
                                     End Using
                                 End Sub)
    End Sub

    <Xunit.Fact>
    Public Sub ProcessLauncherForm_ClosesWhenTheLaunchedProcessExits()
        ' Xvfb has no window manager to activate the window, so the test raises Activated itself (once),
        ' and closes the form after 10 s if it is still open.
        Dim ticks As Integer = 0
        ' ticks counts every tick, whether a launcher form is open or not.
        Dim tmr As New Timer With {.Interval = 200}
        AddHandler tmr.Tick, Sub()
                                 ticks += 1
                                 For Each f As Form In Application.OpenForms.OfType(Of Reports.ProcessLauncherForm)().ToArray()
                                     If ticks = 1 Then
                                         ' OnActivated is Protected on Form, so it is called by
                                         ' reflection.
                                         GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {EventArgs.Empty})
                                     ElseIf ticks = 50 Then
                                         f.Close()
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        ' LaunchProcess returns once its form closes; /bin/true exits at once.
        Reports.ProcessLauncherForm.LaunchProcess("/bin/true", "")
        tmr.Dispose()
        ' A count from 1 to 49 means Activated was raised and the form closed on the process exit
        ' before the fallback close on tick 50.
        Xunit.Assert.InRange(ticks, 1, 49)
    End Sub

End Class
