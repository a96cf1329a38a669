Option Strict On
Option Explicit On 

Partial Class PrintDialog2
    Inherits System.Windows.Forms.Form

    'Form は、コンポーネント一覧をクリーンアップするために Dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnPrint As UserControl.myButton
    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents chkPrint04 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrint03 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrint02 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrint01 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPreview As System.Windows.Forms.CheckBox
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnPrint = New UserControl.myButton
        Me.btnCancel = New UserControl.myButton
        Me.chkPrint04 = New System.Windows.Forms.CheckBox
        Me.chkPrint03 = New System.Windows.Forms.CheckBox
        Me.chkPrint02 = New System.Windows.Forms.CheckBox
        Me.chkPrint01 = New System.Windows.Forms.CheckBox
        Me.chkPreview = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'btnPrint
        '
        Me.btnPrint.CatchEnter = False
        Me.btnPrint.ColorType = CType(1, UserControl.myButton.GEnm_btnColorType)
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(16, 192)
        Me.btnPrint.Name = ""
        Me.btnPrint.Size = New System.Drawing.Size(112, 32)
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Text = ""
        '
        'btnCancel
        '
        Me.btnCancel.CatchEnter = False
        Me.btnCancel.ColorType = CType(1, UserControl.myButton.GEnm_btnColorType)
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(144, 192)
        Me.btnCancel.Name = ""
        Me.btnCancel.Size = New System.Drawing.Size(112, 32)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = ""
        '
        'chkPrint04
        '
        Me.chkPrint04.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPrint04.ForeColor = System.Drawing.Color.Navy
        Me.chkPrint04.Location = New System.Drawing.Point(24, 112)
        Me.chkPrint04.Name = ""
        Me.chkPrint04.Size = New System.Drawing.Size(192, 24)
        Me.chkPrint04.TabIndex = 3
        Me.chkPrint04.Text = "Ｆ－経費印刷"
        '
        'chkPrint03
        '
        Me.chkPrint03.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPrint03.ForeColor = System.Drawing.Color.Navy
        Me.chkPrint03.Location = New System.Drawing.Point(24, 80)
        Me.chkPrint03.Name = ""
        Me.chkPrint03.Size = New System.Drawing.Size(192, 24)
        Me.chkPrint03.TabIndex = 2
        Me.chkPrint03.Text = "Ｅ－収入印刷"
        '
        'chkPrint02
        '
        Me.chkPrint02.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPrint02.ForeColor = System.Drawing.Color.Navy
        Me.chkPrint02.Location = New System.Drawing.Point(24, 48)
        Me.chkPrint02.Name = ""
        Me.chkPrint02.Size = New System.Drawing.Size(192, 24)
        Me.chkPrint02.TabIndex = 1
        Me.chkPrint02.Text = "Ｄ－付帯印刷"
        '
        'chkPrint01
        '
        Me.chkPrint01.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPrint01.ForeColor = System.Drawing.Color.Navy
        Me.chkPrint01.Location = New System.Drawing.Point(24, 16)
        Me.chkPrint01.Name = ""
        Me.chkPrint01.Size = New System.Drawing.Size(192, 24)
        Me.chkPrint01.TabIndex = 0
        Me.chkPrint01.Text = "Ｃ－試算印刷"
        '
        'chkPreview
        '
        Me.chkPreview.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPreview.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPreview.Location = New System.Drawing.Point(24, 152)
        Me.chkPreview.Name = ""
        Me.chkPreview.Size = New System.Drawing.Size(192, 24)
        Me.chkPreview.TabIndex = 4
        Me.chkPreview.Text = ""
        '
        'PrintDialog2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(274, 240)
        Me.Controls.Add(Me.chkPreview)
        Me.Controls.Add(Me.chkPrint01)
        Me.Controls.Add(Me.chkPrint02)
        Me.Controls.Add(Me.chkPrint03)
        Me.Controls.Add(Me.chkPrint04)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ""
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        Me.ResumeLayout(False)

    End Sub

End Class
