Partial Class PasswordForm
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents btnOK As UserControl.myButton
	Friend WithEvents btnCancel As UserControl.myButton
	Friend WithEvents txtPassword As UserControl.myTextBox
	Friend WithEvents Label1 As UserControl.myLabel
	Friend WithEvents txtPasswordCheck As UserControl.myTextBox
	Friend WithEvents Label2 As UserControl.myLabel
	Friend WithEvents Label3 As UserControl.myLabel
	Friend WithEvents txtMsg As UserControl.myLabel
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.txtPassword = New UserControl.myTextBox
		Me.Label1 = New UserControl.myLabel
		Me.txtMsg = New UserControl.myLabel
		Me.btnOK = New UserControl.myButton
		Me.btnCancel = New UserControl.myButton
		Me.txtPasswordCheck = New UserControl.myTextBox
		Me.Label2 = New UserControl.myLabel
		Me.Label3 = New UserControl.myLabel
		Me.SuspendLayout()
		'
		'txtPassword
		'
		Me.txtPassword.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(255, Byte))
		Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtPassword.FormatD = ""
		Me.txtPassword.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtPassword.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(128, Byte), CType(0, Byte))
		Me.txtPassword.Location = New System.Drawing.Point(152, 48)
		Me.txtPassword.Name = ""
		Me.txtPassword.FormatN = ""
		Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtPassword.Size = New System.Drawing.Size(56, 22)
		Me.txtPassword.TabIndex = 2
		Me.txtPassword.Text = ""
		Me.txtPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label1.Location = New System.Drawing.Point(48, 51)
		Me.Label1.Name = ""
		Me.Label1.Size = New System.Drawing.Size(104, 16)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "ピㆽ㋬㏾㓈"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'txtMsg
		'
		Me.txtMsg.BackColor = System.Drawing.Color.Transparent
		Me.txtMsg.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtMsg.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(128, Byte), CType(0, Byte))
		Me.txtMsg.Location = New System.Drawing.Point(24, 16)
		Me.txtMsg.Name = ""
		Me.txtMsg.Size = New System.Drawing.Size(280, 18)
		Me.txtMsg.TabIndex = 0
		Me.txtMsg.Text = ""
		'
		'btnOK
		'
		Me.btnOK.CatchEnter = False
		Me.btnOK.ColorType = UserControl.myButton.GEnm_btnColorType.OC
		Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnOK.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.btnOK.Location = New System.Drawing.Point(32, 144)
		Me.btnOK.Name = "gŰɭ͍ъ"
		Me.btnOK.Size = New System.Drawing.Size(128, 32)
		Me.btnOK.TabIndex = 6
		Me.btnOK.Text = "@M01256@"
		'
		'btnCancel
		'
		Me.btnCancel.CatchEnter = False
		Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.OC
		Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnCancel.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.btnCancel.Location = New System.Drawing.Point(176, 144)
		Me.btnCancel.Name = ""
		Me.btnCancel.Size = New System.Drawing.Size(128, 32)
		Me.btnCancel.TabIndex = 7
		Me.btnCancel.Text = ""
		'
		'txtPasswordCheck
		'
		Me.txtPasswordCheck.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(255, Byte))
		Me.txtPasswordCheck.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtPasswordCheck.FormatD = ""
		Me.txtPasswordCheck.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtPasswordCheck.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(128, Byte), CType(0, Byte))
		Me.txtPasswordCheck.Location = New System.Drawing.Point(152, 77)
		Me.txtPasswordCheck.Name = ""
		Me.txtPasswordCheck.FormatN = ""
		Me.txtPasswordCheck.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtPasswordCheck.Size = New System.Drawing.Size(56, 22)
		Me.txtPasswordCheck.TabIndex = 4
		Me.txtPasswordCheck.Text = ""
		Me.txtPasswordCheck.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label2.Location = New System.Drawing.Point(48, 81)
		Me.Label2.Name = ""
		Me.Label2.Size = New System.Drawing.Size(104, 16)
		Me.Label2.TabIndex = 3
		Me.Label2.Text = "碹讏眩"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.Red
		Me.Label3.Location = New System.Drawing.Point(16, 112)
		Me.Label3.Name = ""
		Me.Label3.Size = New System.Drawing.Size(312, 18)
		Me.Label3.TabIndex = 5
		Me.Label3.Text = ""
		'
		'PasswordForm
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
		Me.ClientSize = New System.Drawing.Size(330, 192)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.txtPasswordCheck)
		Me.Controls.Add(Me.txtPassword)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.txtMsg)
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
