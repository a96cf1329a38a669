' A ComboBox subclass that moves focus to the next or previous control with Enter, Down and Up
' while its list is closed, and tints its background while focused. It can open its list and
' auto-complete from the items as letters or digits are typed. The protected fields hold the
' option flags and the last text seen, read back through the my-prefixed properties. CurrentValue
' is refreshed on focus, click and committed selection.
Imports Interop

Namespace UserControl
#Region "myComboBox"
Partial Public Class myComboBox

#Region " Variable "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandler Me.KeyUp, AddressOf myComboBox_KeyUp
    End Sub

    Protected AutoDropDownState As Boolean = False
    Public Property myAutoDropDown() As Boolean
        Get
            Return AutoDropDownState
        End Get
        Set(ByVal Value As Boolean)
            AutoDropDownState = Value
        End Set
    End Property

    Protected AutoCompleteState As Boolean = False
    Public Property myAutoComplete() As Boolean
        Get
            Return AutoCompleteState
        End Get
        Set(ByVal Value As Boolean)
            AutoCompleteState = Value
        End Set
    End Property

    Protected CurrentValue As String
    Public Property myValue() As String
        Get
            Return CurrentValue
        End Get
        Set(ByVal Value As String)
            CurrentValue = Value
        End Set
    End Property

#End Region

#Region " Event "

    Private Sub myComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down, Keys.Up
                ' When the list is open, these keys keep their normal item-navigation behaviour.
                If Me.DroppedDown = False Then
                    Dim parentControl As Control = Me.Parent
                    ' The loop relies on a Form being among the ancestors.
                    While Not TypeOf parentControl Is Form
                        parentControl = parentControl.Parent
                    End While
                    ' Up moves backward and Enter or Down move forward, stopping at the last
                    ' control rather than wrapping.
                    TryCast(parentControl, Form).SelectNextControl(Me, (e.KeyCode <> Keys.Up), True, True, False)
                    e.Handled = True
                End If
        End Select
    End Sub

    Private Sub myComboBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        Me.SelectAll()

        If Not Me.DesignMode Then
            Me.BackColor = GraphicsConstants.GC_BackColorFucus
        End If
        CurrentValue = Me.Text
    End Sub

    Private Sub myComboBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        Me.BackColor = System.Drawing.Color.Empty
    End Sub

    Private Sub myComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SelectionChangeCommitted
        ' An empty commit leaves CurrentValue at its previous text.
        If Me.Text = String.Empty Then Exit Sub
        CurrentValue = Me.Text
    End Sub

    Private Sub myComboBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.Alt OrElse e.Control Then Exit Sub
        ' Letter and digit key codes equal their character codes, so Keys.A maps to "A" and passes
        ' this check.
        If Not Char.IsLetterOrDigit(ChrW(e.KeyCode)) Then Exit Sub

        If AutoDropDownState AndAlso Me.DroppedDown = False Then
            Me.DroppedDown = True
        End If

        If AutoCompleteState Then
            '入力済みの文字で始まる項目を選び、残りを選択状態にする
            Dim Typed As String = Me.Text.Substring(0, Me.SelectionStart)
            ' FindString ignores case, so typing "ap" matches "Apple"; the text becomes "Apple"
            ' with "ple" selected, ready to be overwritten.
            Dim Index As Integer = Me.FindString(Typed)
            If Index >= 0 Then
                Me.SelectedIndex = Index
                Me.SelectionStart = Typed.Length
                Me.SelectionLength = Me.Text.Length - Typed.Length
            End If
        End If
    End Sub

    Private Sub myComboBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        CurrentValue = Me.Text
    End Sub
#End Region
End Class
#End Region
End Namespace
