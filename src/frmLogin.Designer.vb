Partial Class frmLogin
#Region "Windows Form Designer generated code "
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdUserSetup As System.Windows.Forms.Button
	Public WithEvents _lblPassword_1 As System.Windows.Forms.Label
	Public WithEvents cmdLogin As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents _lblUserName_0 As System.Windows.Forms.Label
	Public WithEvents txtPassword As System.Windows.Forms.TextBox
	Public WithEvents txtUserName As System.Windows.Forms.TextBox
	Public WithEvents lblPassword As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblUserName As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdUserSetup = New System.Windows.Forms.Button
		Me.cmdLogin = New System.Windows.Forms.Button
		Me.cmdExit = New System.Windows.Forms.Button
		Me.txtUserName = New System.Windows.Forms.TextBox
		Me.txtPassword = New System.Windows.Forms.TextBox
		Me._lblUserName_0 = New System.Windows.Forms.Label
		Me._lblPassword_1 = New System.Windows.Forms.Label
		Me.lblPassword = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.lblUserName = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		CType(Me.lblPassword, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblUserName, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.cmdUserSetup.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUserSetup.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUserSetup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdUserSetup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdUserSetup.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUserSetup.Location = New System.Drawing.Point(208, 88)
		Me.cmdUserSetup.Name = "cmdUserSetup"
		Me.cmdUserSetup.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUserSetup.Size = New System.Drawing.Size(92, 26)
		Me.cmdUserSetup.TabIndex = 5
		Me.cmdUserSetup.Text = "&User Setup"
		Me.ToolTip1.SetToolTip(Me.cmdUserSetup, "Setup application's users -Administrator only access.")
		Me.cmdLogin.BackColor = System.Drawing.SystemColors.Control
		Me.cmdLogin.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdLogin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdLogin.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdLogin.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdLogin.Location = New System.Drawing.Point(16, 88)
		Me.cmdLogin.Name = "cmdLogin"
		Me.cmdLogin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdLogin.Size = New System.Drawing.Size(76, 26)
		Me.cmdLogin.TabIndex = 2
		Me.cmdLogin.Text = "&Login"
		Me.ToolTip1.SetToolTip(Me.cmdLogin, "Start the application - any user can access it.")
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdExit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(112, 88)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(76, 26)
		Me.cmdExit.TabIndex = 3
		Me.cmdExit.Text = "&Exit"
		Me.ToolTip1.SetToolTip(Me.cmdExit, "Close the application.")
		Me.txtUserName.AcceptsReturn = True
		Me.txtUserName.AutoSize = False
		Me.txtUserName.BackColor = System.Drawing.SystemColors.Window
		Me.txtUserName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUserName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtUserName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUserName.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtUserName.Location = New System.Drawing.Point(120, 8)
		Me.txtUserName.MaxLength = 8
		Me.txtUserName.Name = "txtUserName"
		Me.txtUserName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUserName.Size = New System.Drawing.Size(155, 23)
		Me.txtUserName.TabIndex = 0
		Me.txtUserName.Text = ""
		Me.txtPassword.AcceptsReturn = True
		Me.txtPassword.AutoSize = False
		Me.txtPassword.BackColor = System.Drawing.SystemColors.Window
		Me.txtPassword.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPassword.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPassword.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPassword.Location = New System.Drawing.Point(120, 48)
		Me.txtPassword.MaxLength = 8
		Me.txtPassword.Name = "txtPassword"
		Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPassword.Size = New System.Drawing.Size(155, 23)
		Me.txtPassword.TabIndex = 1
		Me.txtPassword.Text = ""
		Me._lblUserName_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblUserName_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblUserName_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._lblUserName_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblUserName_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUserName.SetIndex(Me._lblUserName_0, CType(0, Short))
		Me._lblUserName_0.Location = New System.Drawing.Point(40, 8)
		Me._lblUserName_0.Name = "_lblUserName_0"
		Me._lblUserName_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblUserName_0.Size = New System.Drawing.Size(72, 18)
		Me._lblUserName_0.TabIndex = 6
		Me._lblUserName_0.Text = "User Name:"
		Me._lblPassword_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblPassword_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPassword_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._lblPassword_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPassword_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPassword.SetIndex(Me._lblPassword_1, CType(1, Short))
		Me._lblPassword_1.Location = New System.Drawing.Point(40, 48)
		Me._lblPassword_1.Name = "_lblPassword_1"
		Me._lblPassword_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPassword_1.Size = New System.Drawing.Size(72, 18)
		Me._lblPassword_1.TabIndex = 4
		Me._lblPassword_1.Text = "Password:"
		Me.AcceptButton = Me.cmdLogin
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.cmdExit
		Me.ClientSize = New System.Drawing.Size(314, 121)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtUserName, Me.cmdUserSetup, Me.cmdLogin, Me.cmdExit, Me.txtPassword, Me._lblUserName_0, Me._lblPassword_1})
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(189, 232)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmLogin"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "RAMM Login"
		Me.TopMost = True
		CType(Me.lblPassword, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblUserName, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
