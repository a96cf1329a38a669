<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LicenseForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents txtSerialNo As UserControl.myTextBox
    Friend WithEvents Label6 As UserControl.myLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As UserControl.myButton
    Friend WithEvents lblSerialMemo As UserControl.myLabel
	Friend WithEvents lblDesc1 As UserControl.myLabel
	Friend WithEvents lblDesc2 As UserControl.myLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.btnCancel = New UserControl.myButton
		Me.btnOK = New UserControl.myButton
		Me.txtSerialNo = New UserControl.myTextBox
		Me.Label6 = New UserControl.myLabel
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.lblSerialMemo = New UserControl.myLabel
		Me.lblDesc1 = New UserControl.myLabel
		Me.lblDesc2 = New UserControl.myLabel
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'btnCancel
		'
		Me.btnCancel.CatchEnter = False
		Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.OK
		Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.btnCancel.Location = New System.Drawing.Point(232, 80)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(144, 32)
		Me.btnCancel.TabIndex = 4
		Me.btnCancel.Text = ""
		'
		'btnOK
		'
		Me.btnOK.CatchEnter = False
		Me.btnOK.ColorType = UserControl.myButton.GEnm_btnColorType.OK
		Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.btnOK.Location = New System.Drawing.Point(72, 80)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(144, 32)
		Me.btnOK.TabIndex = 3
		Me.btnOK.Text = ""
		'
		'txtSerialNo
		'
		Me.txtSerialNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtSerialNo.FormatD = ""
		Me.txtSerialNo.FormatN = ""
		Me.txtSerialNo.Location = New System.Drawing.Point(112, 32)
		Me.txtSerialNo.MoveFocus = True
		Me.txtSerialNo.Name = ""
		Me.txtSerialNo.Size = New System.Drawing.Size(288, 36)
		Me.txtSerialNo.TabIndex = 2
		Me.txtSerialNo.TextInit = ""
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label6.ForeColor = System.Drawing.Color.Navy
		Me.Label6.FormatD = ""
		Me.Label6.FormatN = ""
		Me.Label6.Location = New System.Drawing.Point(16, 40)
		Me.Label6.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.Label6.Name = ""
		Me.Label6.Size = New System.Drawing.Size(88, 23)
		Me.Label6.TabIndex = 1
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.Label6.TextInit = ""
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.btnOK)
		Me.GroupBox1.Controls.Add(Me.btnCancel)
		Me.GroupBox1.Controls.Add(Me.Label6)
		Me.GroupBox1.Controls.Add(Me.txtSerialNo)
		Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
		Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
		Me.GroupBox1.Name = ""
		Me.GroupBox1.Size = New System.Drawing.Size(416, 128)
		Me.GroupBox1.TabIndex = 0
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = ""
		'
		'lblSerialMemo
		'
		Me.lblSerialMemo.AutoSize = True
		Me.lblSerialMemo.BackColor = System.Drawing.Color.Transparent
		Me.lblSerialMemo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblSerialMemo.ForeColor = System.Drawing.Color.Navy
		Me.lblSerialMemo.FormatD = ""
		Me.lblSerialMemo.FormatN = ""
		Me.lblSerialMemo.Location = New System.Drawing.Point(16, 152)
		Me.lblSerialMemo.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblSerialMemo.Name = ""
		Me.lblSerialMemo.Size = New System.Drawing.Size(330, 19)
		Me.lblSerialMemo.TabIndex = 0
		Me.lblSerialMemo.TextInit = ""
		'
		'lblDesc1
		'
		Me.lblDesc1.AutoSize = True
		Me.lblDesc1.BackColor = System.Drawing.Color.Transparent
		Me.lblDesc1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblDesc1.ForeColor = System.Drawing.Color.Navy
		Me.lblDesc1.FormatD = ""
		Me.lblDesc1.FormatN = ""
		Me.lblDesc1.Location = New System.Drawing.Point(32, 184)
		Me.lblDesc1.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblDesc1.Name = ""
		Me.lblDesc1.Size = New System.Drawing.Size(392, 19)
		Me.lblDesc1.TabIndex = 5
		Me.lblDesc1.TextInit = ""
		'
		'lblDesc2
		'
		Me.lblDesc2.AutoSize = True
		Me.lblDesc2.BackColor = System.Drawing.Color.Transparent
		Me.lblDesc2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblDesc2.ForeColor = System.Drawing.Color.Navy
		Me.lblDesc2.FormatD = ""
		Me.lblDesc2.FormatN = ""
		Me.lblDesc2.Location = New System.Drawing.Point(32, 216)
		Me.lblDesc2.Margins = New UserControl.myLabel.clsMargins(0, 0, 0, 0)
		Me.lblDesc2.Name = ""
		Me.lblDesc2.Size = New System.Drawing.Size(392, 19)
		Me.lblDesc2.TabIndex = 6
		Me.lblDesc2.TextInit = ""
		'
		'LicenseForm
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
		Me.AutoScroll = True
		Me.ClientSize = New System.Drawing.Size(434, 248)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.lblDesc2)
		Me.Controls.Add(Me.lblSerialMemo)
		Me.Controls.Add(Me.lblDesc1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = ""
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = ""
		Me.GroupBox1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class
