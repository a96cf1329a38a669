' 起動・ログイン・保守・登録・ライセンス確認（issue 8）のテスト
Public Class StartTests

    ' 表示されたメッセージボックスの本文を記録し、answer で閉じる
    Private NotInheritable Class MessageWatcher
        Implements IDisposable

        Public ReadOnly Texts As New List(Of String)
        Private ReadOnly answer As DialogResult
        Private WithEvents tmr As New Timer With {.Interval = 50}

        Public Sub New(Optional ByVal answer As DialogResult = DialogResult.OK)
            Me.answer = answer
            tmr.Start()
        End Sub

        Private Sub tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmr.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                    Texts.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                    f.DialogResult = answer
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            tmr.Dispose()
        End Sub
    End Class

    <Xunit.Fact>
    Public Sub Main_StopsAtTheFolderCheckOnAMachineWithoutTheInstall()
        Using w As New MessageWatcher()
            Reports.Startup.Main()
            Xunit.Assert.Equal(1, w.Texts.Count)
            Xunit.Assert.StartsWith("現在、青色申告システムは別のフォルダで運用されています。", w.Texts(0))
        End Using
        Dim open As Form() = Application.OpenForms.Cast(Of Form)().ToArray()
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
    Public Sub LoginForm_AcceptsTheStoredPasswordOnlyAndTellsTheUserOtherwise()
        Using f As New Reports.LoginForm, w As New MessageWatcher()
            f.Nendo = 2016
            f.Password = "abc"
            f.Show()
            f.txtPassword.Text = "abd"
            f.btnOK.PerformClick()
            Xunit.Assert.False(f.Logined)
            Xunit.Assert.Equal(1, w.Texts.Count)
            Xunit.Assert.True(f.Visible)

            f.txtPassword.Text = "abc"
            f.btnOK.PerformClick()
            Xunit.Assert.True(f.Logined)
            Xunit.Assert.Equal(1, w.Texts.Count)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub SelectionDialog2_ProductButtonIsRefusedByTheLicence()
        Using f As New Reports.SelectionDialog2
            f.Show()
            f.btnSeihin.PerformClick()
            Xunit.Assert.Equal(DialogResult.None, f.DialogResult)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub MaintenanceForm_CarryoverStopsAtTheLicenceCheck()
        Using owner As New Form, f As New Reports.MaintenanceForm, w As New MessageWatcher()
            owner.Show()
            f.DataCarryover = True
            f.ShowDialog(owner)
            Xunit.Assert.False(f.DataCarryovered)
            Xunit.Assert.Empty(w.Texts)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub ProcessLauncherForm_ClosesWhenTheLaunchedProcessExits()
        Dim watchdog As New Timer With {.Interval = 10000}
        Dim timedOut As Boolean = False
        AddHandler watchdog.Tick, Sub()
                                      timedOut = True
                                      For Each f As Form In Application.OpenForms.OfType(Of Reports.ProcessLauncherForm)().ToArray()
                                          f.Close()
                                      Next
                                  End Sub
        watchdog.Start()
        Reports.ProcessLauncherForm.LaunchProcess("/bin/true", "")
        watchdog.Dispose()
        Xunit.Assert.False(timedOut)
    End Sub

End Class
