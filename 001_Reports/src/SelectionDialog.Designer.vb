Partial Class SelectionDialog
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnSimple As UserControl.myButton
    Friend WithEvents btnGeneral As UserControl.myButton
    Friend WithEvents btnCancel As UserControl.myButton

    Private Sub InitializeComponent()
        Me.btnSimple = New UserControl.myButton() With {.Name = "btnSimple", .Text = "簡易課税"}
        Me.btnGeneral = New UserControl.myButton() With {.Name = "btnGeneral", .Text = "一般課税"}
        Me.btnCancel = New UserControl.myButton() With {.Name = "btnCancel", .Text = "戻　る(F12)"}
        Me.btnSimple.SetBounds(16, 24, 200, 48)
        Me.btnGeneral.SetBounds(232, 24, 200, 48)
        Me.btnCancel.SetBounds(152, 96, 144, 32)
        Me.Controls.AddRange(New Control() {Me.btnSimple, Me.btnGeneral, Me.btnCancel})
        Me.ClientSize = New Size(448, 144)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.KeyPreview = True
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Name = "SelectionDialog"
    End Sub

End Class
