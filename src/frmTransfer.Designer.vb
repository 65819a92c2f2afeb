Option Strict Off
Option Explicit On
Partial Friend Class frmTransfer
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try 
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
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
	Friend WithEvents MSComm As AxMSCommLib.AxMSComm
	Public WithEvents cmdDone As System.Windows.Forms.Button
	Friend WithEvents picStop As System.Windows.Forms.PictureBox
	Public WithEvents pbarCom As AxMSComctlLib.AxProgressBar
	Public WithEvents anmCopyMsg As AxMSComCtl2.AxAnimation
	Public WithEvents lblProgressBar As System.Windows.Forms.Label
	Public WithEvents lblPort As System.Windows.Forms.Label
	Friend WithEvents picStart As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTransfer))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdDone = New System.Windows.Forms.Button
		Me.pbarCom = New AxMSComctlLib.AxProgressBar
		Me.anmCopyMsg = New AxMSComCtl2.AxAnimation
		Me.lblProgressBar = New System.Windows.Forms.Label
		Me.lblPort = New System.Windows.Forms.Label
		Me.MSComm = New AxMSCommLib.AxMSComm
		Me.picStart = New System.Windows.Forms.PictureBox
		Me.picStop = New System.Windows.Forms.PictureBox
		CType(Me.pbarCom, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.anmCopyMsg, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.MSComm, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.cmdDone.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDone.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdDone.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDone.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDone.Location = New System.Drawing.Point(304, 80)
		Me.cmdDone.Name = "cmdDone"
		Me.cmdDone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDone.Size = New System.Drawing.Size(89, 25)
		Me.cmdDone.TabIndex = 0
		Me.cmdDone.Text = "&Done"
		Me.ToolTip1.SetToolTip(Me.cmdDone, "Close transfer window.")
		Me.pbarCom.Location = New System.Drawing.Point(8, 72)
		Me.pbarCom.Name = "pbarCom"
		Me.pbarCom.OcxState = CType(resources.GetObject("pbarCom.OcxState"), System.Windows.Forms.AxHost.State)
		Me.pbarCom.Size = New System.Drawing.Size(289, 17)
		Me.pbarCom.TabIndex = 1
		Me.anmCopyMsg.Location = New System.Drawing.Point(16, 24)
		Me.anmCopyMsg.Name = "anmCopyMsg"
		Me.anmCopyMsg.OcxState = CType(resources.GetObject("anmCopyMsg.OcxState"), System.Windows.Forms.AxHost.State)
		Me.anmCopyMsg.Size = New System.Drawing.Size(45, 41)
		Me.anmCopyMsg.TabIndex = 2
		Me.lblProgressBar.BackColor = System.Drawing.SystemColors.Control
		Me.lblProgressBar.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblProgressBar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblProgressBar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblProgressBar.Location = New System.Drawing.Point(8, 96)
		Me.lblProgressBar.Name = "lblProgressBar"
		Me.lblProgressBar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblProgressBar.Size = New System.Drawing.Size(281, 17)
		Me.lblProgressBar.TabIndex = 4
		Me.lblPort.AutoSize = True
		Me.lblPort.BackColor = System.Drawing.SystemColors.Control
		Me.lblPort.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPort.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPort.ForeColor = System.Drawing.Color.Red
		Me.lblPort.Location = New System.Drawing.Point(16, 8)
		Me.lblPort.Name = "lblPort"
		Me.lblPort.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPort.Size = New System.Drawing.Size(0, 13)
		Me.lblPort.TabIndex = 3
		Me.MSComm.Enabled = True
		Me.MSComm.Location = New System.Drawing.Point(344, 8)
		Me.MSComm.Name = "MSComm"
		Me.MSComm.OcxState = CType(resources.GetObject("MSComm.OcxState"), System.Windows.Forms.AxHost.State)
		Me.MSComm.Size = New System.Drawing.Size(38, 38)
		Me.MSComm.TabIndex = 20
		Me.picStart.Location = New System.Drawing.Point(16, 32)
		Me.picStart.Name = "picStart"
		Me.picStart.Size = New System.Drawing.Size(40, 32)
		Me.picStart.TabIndex = 21
		Me.picStart.TabStop = False
		Me.picStop.Location = New System.Drawing.Point(240, 32)
		Me.picStop.Name = "picStop"
		Me.picStop.Size = New System.Drawing.Size(40, 32)
		Me.picStop.TabIndex = 22
		Me.picStop.TabStop = False
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(395, 118)
		Me.ControlBox = False
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.picStop, Me.picStart, Me.MSComm, Me.cmdDone, Me.pbarCom, Me.anmCopyMsg, Me.lblProgressBar, Me.lblPort})
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(182, 229)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmTransfer"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		CType(Me.pbarCom, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.anmCopyMsg, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.MSComm, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
	End Sub
#End Region 
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmTransfer
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmTransfer
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmTransfer
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
End Class
