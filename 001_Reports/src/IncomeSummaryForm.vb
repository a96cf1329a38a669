' Shows a warning dialog made of up to eight section panels, stacked vertically according to the
' _sectionEnabled flags, then sized and centred on its parent. Load runs SetupForm, which sets the
' title, icon and default button, calls ArrangeSections and then plays the warning beep. The
' Closed handler replaces any result other than Ignore with OK.
Option Strict On
Option Explicit On 
Imports System.Runtime.InteropServices

Public Class IncomeSummaryForm

    <DllImport("user32.dll", EntryPoint:="MessageBeep")> Public Shared Function MessageBeep(ByVal uType As BeepType) As Boolean : End Function
    ''' <summary>
    ''' One flag per panel, in the same order as the ctls array in ArrangeSections. Set it before
    ''' the form loads, because layout reads it only once, during Load.
    ''' </summary>
    Public _sectionEnabled() As Boolean = {True, True, True, True, True, True, True, True}

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

    Private Sub IncomeSummaryForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetupForm()
    End Sub

    Private Sub IncomeSummaryForm_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Ignore is kept only when btnIgnore set it, so every other way of closing reports OK.
        If Not Me.DialogResult = Windows.Forms.DialogResult.Ignore Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    '判断に誤りのある場合の判断無視
    Private Sub btnIgnore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIgnore.Click
        Dim msgx As String = "確定申告書に記載すると青色申告の承認が取り消されます。"
        ' Ignore is set only on a Yes answer, and the prompt's default button is No, so Enter
        ' leaves the result unchanged.
        If (AppHelpers.ShowYesNoMessageDefaultNo(msgx, MessageBoxIcon.Error)) = System.Windows.Forms.DialogResult.Yes Then Me.DialogResult = Windows.Forms.DialogResult.Ignore
    End Sub

    Private Sub picIcon_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picIcon.Paint
        e.Graphics.DrawIcon(Drawing.SystemIcons.Warning, New Rectangle(0, 0, picIcon.Width, picIcon.Height))
    End Sub

    Private Sub MyLabel6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyLabel6.Click
        InfoForm.ShowOrActivate()
    End Sub

    Private Sub SetupForm()
        Me.Text = TextTransformer.TransformAndIntern("凶簆尹㍡喍輴㙨匍舌䜎䐂諵")
        Me.Icon = ReportHelpers.GetAppIcon(False)
        Me.ControlBox = True
        Me.AcceptButton = btnOK
        ArrangeSections()
        ' The return value is discarded, so a failed beep has no effect on the dialog.
        MessageBeep(BeepType.Warning)
    End Sub

    Private Sub ArrangeSections()
        Dim mn As Integer
        Dim wx As Integer
        Dim wy As Integer
        Dim wg As System.Drawing.Size
        Dim i As Integer
        Dim ctls() As Panel = {pnl事業消費, pnl雑収入, pnl雇人費, pnl専従者給与, pnl本年度取得, pnl育成中果樹収入, pnl地代賃借料, pnl利子割引料}
        mn = 10
        wg = MinimumSize()
        wx = wg.Width - (Me.Width - ClientSize.Width)
        wg = MinimumSize()
        wy = wg.Height - (Me.Height - ClientSize.Height)
        ' Top-left anchoring during layout keeps pnlBase from stretching when ClientSize changes
        ' further down.
        pnlBase.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        pnlBase.AutoScrollMargin = New Size(mn, mn)
        Dim w As Integer = 0
        ' w becomes the widest enabled panel, and hidden panels do not widen the layout.
        For i = LBound(ctls) To UBound(ctls)
            With ctls(i)
                If _sectionEnabled(i) Then w = Math.Max(w, .Width)
            End With
        Next
        Dim y1 As Integer = mn
        Dim i1 As Integer = wx - mn * 4
        ' For example, with wx=300 the floor is 260, so enabled panels 200 and 240 wide both
        ' become 260.
        w = Math.Max(w, i1)
        For i = LBound(ctls) To UBound(ctls)
            With ctls(i)
                If _sectionEnabled(i) Then
                    .Left = mn
                    .Top = y1
                    .Width = w
                    ' For example, heights 50 and 60 give tops 10 and 70 and leave y1 at 140.
                    y1 = y1 + .Height + mn
                Else
                    .Visible = False
                End If
            End With
        Next
        With pnlBase
            .Left = mn
            .Width = mn * 2 + w
            ' The height is only ever reduced, here to 142 in that example, so a shorter pnlBase
            ' keeps its height and scrolls instead.
            .Height = System.Math.Min(.Height, y1 + 2)
            If .Height < y1 + 2 Then
                With pnlBase
                    ' The extra width leaves room for the vertical scrollbar so it does not cover
                    ' the panels.
                    .Width = .Width + System.Windows.Forms.SystemInformation.VerticalScrollBarWidth
                End With
                With pnlBase
                    .Width = .Width + 2
                End With
            End If
        End With
        ClientSize = New System.Drawing.Size(mn * 2 + pnlBase.Width, pnlBase.Top + pnlBase.Height + mn)
        CenterToParent()
        ' Once sized, pnlBase and the panels stretch with the form when the user resizes it.
        pnlBase.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right Or AnchorStyles.Left
        Dim j As Integer
        For j = LBound(ctls) To UBound(ctls)
            ctls(j).Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Next
    End Sub

    ''' <summary>
    ''' The values match the Win32 MessageBeep sound types, with -1 giving the simple beep. Several
    ''' names share a value.
    ''' </summary>
    Public Enum BeepType As Integer
        Unknown = -1
        None = 0
        [Error] = 16
        Question = 32
        Warning = 48
        Information = 64
        Caution = 48
        [Stop] = 16
        Asterisk = 64
        Hand = 16
    End Enum

End Class
