Option Strict Off
Option Explicit On
Partial Class frmRAMain
	Inherits System.Windows.Forms.Form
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
	Public WithEvents cmdClear As System.Windows.Forms.Button
	Public WithEvents cmdEdit As System.Windows.Forms.Button
	Public WithEvents cmdDelete As System.Windows.Forms.Button
	Public WithEvents cmdAdd As System.Windows.Forms.Button
	Friend WithEvents pctWebSite As System.Windows.Forms.PictureBox
	Friend WithEvents cmdRightAlign As System.Windows.Forms.Button
	Friend WithEvents cmdCentreAlign As System.Windows.Forms.Button
	Friend WithEvents cmdLeftAlign As System.Windows.Forms.Button
	Public WithEvents txtScroll As System.Windows.Forms.TextBox
	Public WithEvents _txtRoll_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtRoll_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtRoll_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtRoll_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtRoll_4 As System.Windows.Forms.TextBox
	Public WithEvents _txtRoll_5 As System.Windows.Forms.TextBox
	Public WithEvents _txtRoll_6 As System.Windows.Forms.TextBox
	Public WithEvents sbrRA As AxMSComctlLib.AxStatusBar
	Public WithEvents frmMsgList As System.Windows.Forms.GroupBox
	Public WithEvents lstMessages As System.Windows.Forms.ListBox
	Public WithEvents cd1 As AxMSComDlg.AxCommonDialog
	Friend WithEvents DRSITE As System.Windows.Forms.LinkLabel
	Public WithEvents ImageList1 As AxMSComctlLib.AxImageList
	Public WithEvents tlbMsgList As AxMSComctlLib.AxToolbar
	Public WithEvents _optMessage_1 As System.Windows.Forms.RadioButton
	Public WithEvents mnuHelpBar1 As System.Windows.Forms.MenuItem
	Public WithEvents _optMessage_0 As System.Windows.Forms.RadioButton
	Public WithEvents frmMsgType As System.Windows.Forms.GroupBox
	Public WithEvents optMessage As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Friend WithEvents pnlButtons As System.Windows.Forms.Panel
	Public WithEvents txtRoll As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents RadioButton1 As System.Windows.Forms.RadioButton
	Public MainMenu1 As System.Windows.Forms.MainMenu
	Public WithEvents mnuFileNew As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileOpen As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileBar1 As System.Windows.Forms.MenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileSave As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileSaveAs As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileBar2 As System.Windows.Forms.MenuItem
	Public WithEvents mnuHelpAbout As System.Windows.Forms.MenuItem
	Public WithEvents mnuFilePrint As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileBar3 As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileExit As System.Windows.Forms.MenuItem
	Public WithEvents mnuCommunication As System.Windows.Forms.MenuItem
	Public WithEvents mnuFile As System.Windows.Forms.MenuItem
	Public WithEvents mnuComSend As System.Windows.Forms.MenuItem
	Public WithEvents mnuComReceive As System.Windows.Forms.MenuItem
	Friend WithEvents optRA20 As System.Windows.Forms.RadioButton
	Friend WithEvents optRA40 As System.Windows.Forms.RadioButton
    Public WithEvents mnuHelpRAMM As System.Windows.Forms.MenuItem
    Friend WithEvents pnlAllignment As System.Windows.Forms.Panel
    Friend WithEvents mnuHelpRA4000 As System.Windows.Forms.MenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRAMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cmdEdit = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.pctWebSite = New System.Windows.Forms.PictureBox
        Me.cmdRightAlign = New System.Windows.Forms.Button
        Me.cmdCentreAlign = New System.Windows.Forms.Button
        Me.cmdLeftAlign = New System.Windows.Forms.Button
        Me.txtScroll = New System.Windows.Forms.TextBox
        Me._txtRoll_0 = New System.Windows.Forms.TextBox
        Me._txtRoll_1 = New System.Windows.Forms.TextBox
        Me._txtRoll_2 = New System.Windows.Forms.TextBox
        Me._txtRoll_3 = New System.Windows.Forms.TextBox
        Me._txtRoll_4 = New System.Windows.Forms.TextBox
        Me._txtRoll_5 = New System.Windows.Forms.TextBox
        Me._txtRoll_6 = New System.Windows.Forms.TextBox
        Me.sbrRA = New AxMSComctlLib.AxStatusBar
        Me.frmMsgList = New System.Windows.Forms.GroupBox
        Me.lstMessages = New System.Windows.Forms.ListBox
        Me.cd1 = New AxMSComDlg.AxCommonDialog
        Me.ImageList1 = New AxMSComctlLib.AxImageList
        Me.tlbMsgList = New AxMSComctlLib.AxToolbar
        Me.frmMsgType = New System.Windows.Forms.GroupBox
        Me.pnlAllignment = New System.Windows.Forms.Panel
        Me.optRA20 = New System.Windows.Forms.RadioButton
        Me.optRA40 = New System.Windows.Forms.RadioButton
        Me.DRSITE = New System.Windows.Forms.LinkLabel
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me._optMessage_1 = New System.Windows.Forms.RadioButton
        Me._optMessage_0 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.optMessage = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.txtRoll = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuFileNew = New System.Windows.Forms.MenuItem
        Me.mnuFileOpen = New System.Windows.Forms.MenuItem
        Me.mnuFileBar1 = New System.Windows.Forms.MenuItem
        Me.mnuFileSave = New System.Windows.Forms.MenuItem
        Me.mnuFileSaveAs = New System.Windows.Forms.MenuItem
        Me.mnuFileBar2 = New System.Windows.Forms.MenuItem
        Me.mnuFilePrint = New System.Windows.Forms.MenuItem
        Me.mnuFileBar3 = New System.Windows.Forms.MenuItem
        Me.mnuFileExit = New System.Windows.Forms.MenuItem
        Me.mnuCommunication = New System.Windows.Forms.MenuItem
        Me.mnuComSend = New System.Windows.Forms.MenuItem
        Me.mnuComReceive = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuHelpRAMM = New System.Windows.Forms.MenuItem
        Me.mnuHelpRA4000 = New System.Windows.Forms.MenuItem
        Me.mnuHelpBar1 = New System.Windows.Forms.MenuItem
        Me.mnuHelpAbout = New System.Windows.Forms.MenuItem
        CType(Me.sbrRA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmMsgList.SuspendLayout()
        CType(Me.cd1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tlbMsgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmMsgType.SuspendLayout()
        Me.pnlAllignment.SuspendLayout()
        Me.pnlButtons.SuspendLayout()
        CType(Me.optMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRoll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClear.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClear.Image = CType(resources.GetObject("cmdClear.Image"), System.Drawing.Bitmap)
        Me.cmdClear.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdClear.Location = New System.Drawing.Point(472, 16)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClear.Size = New System.Drawing.Size(96, 73)
        Me.cmdClear.TabIndex = 13
        Me.cmdClear.Text = "Clear Text Boxes"
        Me.cmdClear.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdClear, "Clear text boxes.")
        '
        'cmdEdit
        '
        Me.cmdEdit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEdit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEdit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEdit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEdit.Image = CType(resources.GetObject("cmdEdit.Image"), System.Drawing.Bitmap)
        Me.cmdEdit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdEdit.Location = New System.Drawing.Point(168, 16)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEdit.Size = New System.Drawing.Size(96, 73)
        Me.cmdEdit.TabIndex = 11
        Me.cmdEdit.Text = "Edit Message"
        Me.cmdEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdEdit, "Load the selected message from the list to the text box.")
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDelete.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Bitmap)
        Me.cmdDelete.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDelete.Location = New System.Drawing.Point(320, 16)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDelete.Size = New System.Drawing.Size(96, 73)
        Me.cmdDelete.TabIndex = 12
        Me.cmdDelete.Text = "Delete Message"
        Me.cmdDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdDelete, "Delete selected message from the list.")
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd.Image = CType(resources.GetObject("cmdAdd.Image"), System.Drawing.Bitmap)
        Me.cmdAdd.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdAdd.Location = New System.Drawing.Point(24, 16)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAdd.Size = New System.Drawing.Size(96, 72)
        Me.cmdAdd.TabIndex = 10
        Me.cmdAdd.Text = "Add/Update Message"
        Me.cmdAdd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdAdd, "Add the message to the list.")
        '
        'pctWebSite
        '
        Me.pctWebSite.BackColor = System.Drawing.Color.Navy
        Me.pctWebSite.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pctWebSite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pctWebSite.Image = CType(resources.GetObject("pctWebSite.Image"), System.Drawing.Bitmap)
        Me.pctWebSite.Location = New System.Drawing.Point(768, 16)
        Me.pctWebSite.Name = "pctWebSite"
        Me.pctWebSite.Size = New System.Drawing.Size(200, 38)
        Me.pctWebSite.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctWebSite.TabIndex = 27
        Me.pctWebSite.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pctWebSite, "Visit Sample Vendor Web Site: www.samplevendor.example")
        '
        'cmdRightAlign
        '
        Me.cmdRightAlign.BackColor = System.Drawing.Color.Silver
        Me.cmdRightAlign.Enabled = False
        Me.cmdRightAlign.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRightAlign.Image = CType(resources.GetObject("cmdRightAlign.Image"), System.Drawing.Bitmap)
        Me.cmdRightAlign.Location = New System.Drawing.Point(80, 0)
        Me.cmdRightAlign.Name = "cmdRightAlign"
        Me.cmdRightAlign.Size = New System.Drawing.Size(40, 32)
        Me.cmdRightAlign.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.cmdRightAlign, "Right Allignment Rolling Message")
        '
        'cmdCentreAlign
        '
        Me.cmdCentreAlign.BackColor = System.Drawing.Color.Silver
        Me.cmdCentreAlign.Enabled = False
        Me.cmdCentreAlign.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCentreAlign.Image = CType(resources.GetObject("cmdCentreAlign.Image"), System.Drawing.Bitmap)
        Me.cmdCentreAlign.Location = New System.Drawing.Point(40, 0)
        Me.cmdCentreAlign.Name = "cmdCentreAlign"
        Me.cmdCentreAlign.Size = New System.Drawing.Size(40, 32)
        Me.cmdCentreAlign.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.cmdCentreAlign, "Center Allignment Rolling Message")
        '
        'cmdLeftAlign
        '
        Me.cmdLeftAlign.BackColor = System.Drawing.Color.Silver
        Me.cmdLeftAlign.Enabled = False
        Me.cmdLeftAlign.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdLeftAlign.Image = CType(resources.GetObject("cmdLeftAlign.Image"), System.Drawing.Bitmap)
        Me.cmdLeftAlign.Name = "cmdLeftAlign"
        Me.cmdLeftAlign.Size = New System.Drawing.Size(40, 32)
        Me.cmdLeftAlign.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.cmdLeftAlign, "Left Allignment Rolling Message")
        '
        'txtScroll
        '
        Me.txtScroll.AcceptsReturn = True
        Me.txtScroll.AutoSize = False
        Me.txtScroll.BackColor = System.Drawing.SystemColors.Window
        Me.txtScroll.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtScroll.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScroll.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtScroll.Location = New System.Drawing.Point(24, 128)
        Me.txtScroll.MaxLength = 112
        Me.txtScroll.Name = "txtScroll"
        Me.txtScroll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtScroll.Size = New System.Drawing.Size(969, 21)
        Me.txtScroll.TabIndex = 1
        Me.txtScroll.Text = ""
        '
        '_txtRoll_0
        '
        Me._txtRoll_0.AcceptsReturn = True
        Me._txtRoll_0.AutoSize = False
        Me._txtRoll_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtRoll_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRoll_0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRoll_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRoll.SetIndex(Me._txtRoll_0, CType(0, Short))
        Me._txtRoll_0.Location = New System.Drawing.Point(176, 160)
        Me._txtRoll_0.MaxLength = 8
        Me._txtRoll_0.Name = "_txtRoll_0"
        Me._txtRoll_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRoll_0.Size = New System.Drawing.Size(200, 19)
        Me._txtRoll_0.TabIndex = 3
        Me._txtRoll_0.Text = ""
        '
        '_txtRoll_1
        '
        Me._txtRoll_1.AcceptsReturn = True
        Me._txtRoll_1.AutoSize = False
        Me._txtRoll_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtRoll_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRoll_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRoll_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRoll.SetIndex(Me._txtRoll_1, CType(1, Short))
        Me._txtRoll_1.Location = New System.Drawing.Point(176, 184)
        Me._txtRoll_1.MaxLength = 8
        Me._txtRoll_1.Name = "_txtRoll_1"
        Me._txtRoll_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRoll_1.Size = New System.Drawing.Size(200, 18)
        Me._txtRoll_1.TabIndex = 4
        Me._txtRoll_1.Text = ""
        '
        '_txtRoll_2
        '
        Me._txtRoll_2.AcceptsReturn = True
        Me._txtRoll_2.AutoSize = False
        Me._txtRoll_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtRoll_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRoll_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRoll_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRoll.SetIndex(Me._txtRoll_2, CType(2, Short))
        Me._txtRoll_2.Location = New System.Drawing.Point(176, 208)
        Me._txtRoll_2.MaxLength = 8
        Me._txtRoll_2.Name = "_txtRoll_2"
        Me._txtRoll_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRoll_2.Size = New System.Drawing.Size(200, 18)
        Me._txtRoll_2.TabIndex = 5
        Me._txtRoll_2.Text = ""
        '
        '_txtRoll_3
        '
        Me._txtRoll_3.AcceptsReturn = True
        Me._txtRoll_3.AutoSize = False
        Me._txtRoll_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtRoll_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRoll_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRoll_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRoll.SetIndex(Me._txtRoll_3, CType(3, Short))
        Me._txtRoll_3.Location = New System.Drawing.Point(480, 32)
        Me._txtRoll_3.MaxLength = 8
        Me._txtRoll_3.Name = "_txtRoll_3"
        Me._txtRoll_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRoll_3.Size = New System.Drawing.Size(200, 18)
        Me._txtRoll_3.TabIndex = 6
        Me._txtRoll_3.Text = ""
        Me._txtRoll_3.Visible = False
        '
        '_txtRoll_4
        '
        Me._txtRoll_4.AcceptsReturn = True
        Me._txtRoll_4.AutoSize = False
        Me._txtRoll_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtRoll_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRoll_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRoll_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRoll.SetIndex(Me._txtRoll_4, CType(4, Short))
        Me._txtRoll_4.Location = New System.Drawing.Point(520, 32)
        Me._txtRoll_4.MaxLength = 8
        Me._txtRoll_4.Name = "_txtRoll_4"
        Me._txtRoll_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRoll_4.Size = New System.Drawing.Size(200, 18)
        Me._txtRoll_4.TabIndex = 7
        Me._txtRoll_4.Text = ""
        Me._txtRoll_4.Visible = False
        '
        '_txtRoll_5
        '
        Me._txtRoll_5.AcceptsReturn = True
        Me._txtRoll_5.AutoSize = False
        Me._txtRoll_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtRoll_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRoll_5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRoll_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRoll.SetIndex(Me._txtRoll_5, CType(5, Short))
        Me._txtRoll_5.Location = New System.Drawing.Point(456, 32)
        Me._txtRoll_5.MaxLength = 8
        Me._txtRoll_5.Name = "_txtRoll_5"
        Me._txtRoll_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRoll_5.Size = New System.Drawing.Size(200, 18)
        Me._txtRoll_5.TabIndex = 8
        Me._txtRoll_5.Text = ""
        Me._txtRoll_5.Visible = False
        '
        '_txtRoll_6
        '
        Me._txtRoll_6.AcceptsReturn = True
        Me._txtRoll_6.AutoSize = False
        Me._txtRoll_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtRoll_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRoll_6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRoll_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRoll.SetIndex(Me._txtRoll_6, CType(6, Short))
        Me._txtRoll_6.Location = New System.Drawing.Point(432, 32)
        Me._txtRoll_6.MaxLength = 8
        Me._txtRoll_6.Name = "_txtRoll_6"
        Me._txtRoll_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRoll_6.Size = New System.Drawing.Size(200, 18)
        Me._txtRoll_6.TabIndex = 9
        Me._txtRoll_6.Text = ""
        Me._txtRoll_6.Visible = False
        '
        'sbrRA
        '
        Me.sbrRA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.sbrRA.Location = New System.Drawing.Point(0, 661)
        Me.sbrRA.Name = "sbrRA"
        Me.sbrRA.OcxState = CType(resources.GetObject("sbrRA.OcxState"), System.Windows.Forms.AxHost.State)
        Me.sbrRA.Size = New System.Drawing.Size(1016, 25)
        Me.sbrRA.TabIndex = 18
        '
        'frmMsgList
        '
        Me.frmMsgList.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.frmMsgList.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstMessages})
        Me.frmMsgList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmMsgList.ForeColor = System.Drawing.Color.MediumSpringGreen
        Me.frmMsgList.Location = New System.Drawing.Point(16, 280)
        Me.frmMsgList.Name = "frmMsgList"
        Me.frmMsgList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmMsgList.Size = New System.Drawing.Size(985, 368)
        Me.frmMsgList.TabIndex = 15
        Me.frmMsgList.TabStop = False
        Me.frmMsgList.Text = "Message List"
        '
        'lstMessages
        '
        Me.lstMessages.BackColor = System.Drawing.SystemColors.Window
        Me.lstMessages.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstMessages.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMessages.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstMessages.HorizontalScrollbar = True
        Me.lstMessages.ItemHeight = 15
        Me.lstMessages.Location = New System.Drawing.Point(8, 24)
        Me.lstMessages.Name = "lstMessages"
        Me.lstMessages.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstMessages.Size = New System.Drawing.Size(969, 334)
        Me.lstMessages.TabIndex = 16
        Me.lstMessages.TabStop = False
        '
        'cd1
        '
        Me.cd1.ContainingControl = Me
        Me.cd1.Enabled = True
        Me.cd1.Location = New System.Drawing.Point(272, 16)
        Me.cd1.Name = "cd1"
        Me.cd1.OcxState = CType(resources.GetObject("cd1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.cd1.CancelError = True
        Me.cd1.Size = New System.Drawing.Size(32, 32)
        Me.cd1.TabIndex = 20
        '
        'ImageList1
        '
        Me.ImageList1.ContainingControl = Me
        Me.ImageList1.Enabled = True
        Me.ImageList1.Location = New System.Drawing.Point(224, 16)
        Me.ImageList1.Name = "ImageList1"
        Me.ImageList1.OcxState = CType(resources.GetObject("ImageList1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ImageList1.Size = New System.Drawing.Size(38, 38)
        Me.ImageList1.TabIndex = 21
        '
        'tlbMsgList
        '
        Me.tlbMsgList.Dock = System.Windows.Forms.DockStyle.Top
        Me.tlbMsgList.Name = "tlbMsgList"
        Me.tlbMsgList.OcxState = CType(resources.GetObject("tlbMsgList.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tlbMsgList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {New System.Windows.Forms.ToolStripSeparator, New System.Windows.Forms.ToolStripButton("New"), New System.Windows.Forms.ToolStripButton("Open"), New System.Windows.Forms.ToolStripButton("Save"), New System.Windows.Forms.ToolStripSeparator, New System.Windows.Forms.ToolStripButton("Send List"), New System.Windows.Forms.ToolStripButton("Receive List")})
        Me.tlbMsgList.Size = New System.Drawing.Size(1016, 45)
        Me.tlbMsgList.TabIndex = 17
        '
        'frmMsgType
        '
        Me.frmMsgType.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.frmMsgType.Controls.AddRange(New System.Windows.Forms.Control() {Me.pnlAllignment, Me.pctWebSite, Me.DRSITE, Me.pnlButtons, Me._txtRoll_4, Me._optMessage_1, Me._optMessage_0, Me.cd1, Me.RadioButton1, Me.ImageList1, Me._txtRoll_3, Me._txtRoll_5, Me._txtRoll_6})
        Me.frmMsgType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmMsgType.ForeColor = System.Drawing.Color.MediumSpringGreen
        Me.frmMsgType.Location = New System.Drawing.Point(16, 64)
        Me.frmMsgType.Name = "frmMsgType"
        Me.frmMsgType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmMsgType.Size = New System.Drawing.Size(985, 208)
        Me.frmMsgType.TabIndex = 14
        Me.frmMsgType.TabStop = False
        Me.frmMsgType.Text = "Message Input"
        '
        'pnlAllignment
        '
        Me.pnlAllignment.BackColor = System.Drawing.Color.DarkBlue
        Me.pnlAllignment.Controls.AddRange(New System.Windows.Forms.Control() {Me.optRA20, Me.optRA40, Me.cmdRightAlign, Me.cmdLeftAlign, Me.cmdCentreAlign})
        Me.pnlAllignment.Location = New System.Drawing.Point(24, 136)
        Me.pnlAllignment.Name = "pnlAllignment"
        Me.pnlAllignment.Size = New System.Drawing.Size(120, 64)
        Me.pnlAllignment.TabIndex = 31
        '
        'optRA20
        '
        Me.optRA20.Location = New System.Drawing.Point(0, 40)
        Me.optRA20.Name = "optRA20"
        Me.optRA20.Size = New System.Drawing.Size(64, 24)
        Me.optRA20.TabIndex = 33
        Me.optRA20.Text = "RA-20"
        '
        'optRA40
        '
        Me.optRA40.Location = New System.Drawing.Point(64, 40)
        Me.optRA40.Name = "optRA40"
        Me.optRA40.Size = New System.Drawing.Size(64, 24)
        Me.optRA40.TabIndex = 34
        Me.optRA40.Text = "RA-40"
        '
        'DRSITE
        '
        Me.DRSITE.ActiveLinkColor = System.Drawing.Color.White
        Me.DRSITE.ForeColor = System.Drawing.Color.White
        Me.DRSITE.LinkColor = System.Drawing.Color.White
        Me.DRSITE.Location = New System.Drawing.Point(328, 24)
        Me.DRSITE.Name = "DRSITE"
        Me.DRSITE.Size = New System.Drawing.Size(56, 24)
        Me.DRSITE.TabIndex = 24
        Me.DRSITE.TabStop = True
        Me.DRSITE.Text = "DRSITE"
        Me.DRSITE.Visible = False
        Me.DRSITE.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'pnlButtons
        '
        Me.pnlButtons.BackColor = System.Drawing.Color.DarkSlateBlue
        Me.pnlButtons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlButtons.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmdClear, Me.cmdDelete, Me.cmdAdd, Me.cmdEdit})
        Me.pnlButtons.ForeColor = System.Drawing.SystemColors.Desktop
        Me.pnlButtons.Location = New System.Drawing.Point(368, 88)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(592, 104)
        Me.pnlButtons.TabIndex = 23
        '
        '_optMessage_1
        '
        Me._optMessage_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._optMessage_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optMessage_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optMessage_1.ForeColor = System.Drawing.Color.MediumSpringGreen
        Me.optMessage.SetIndex(Me._optMessage_1, CType(1, Short))
        Me._optMessage_1.Location = New System.Drawing.Point(8, 96)
        Me._optMessage_1.Name = "_optMessage_1"
        Me._optMessage_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optMessage_1.Size = New System.Drawing.Size(145, 25)
        Me._optMessage_1.TabIndex = 2
        Me._optMessage_1.Text = "Rolling Message"
        '
        '_optMessage_0
        '
        Me._optMessage_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._optMessage_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optMessage_0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optMessage_0.ForeColor = System.Drawing.Color.MediumSpringGreen
        Me.optMessage.SetIndex(Me._optMessage_0, CType(0, Short))
        Me._optMessage_0.Location = New System.Drawing.Point(8, 32)
        Me._optMessage_0.Name = "_optMessage_0"
        Me._optMessage_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optMessage_0.Size = New System.Drawing.Size(153, 24)
        Me._optMessage_0.TabIndex = 0
        Me._optMessage_0.Text = "Scrolling Message"
        '
        'RadioButton1
        '
        Me.RadioButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RadioButton1.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadioButton1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.ForeColor = System.Drawing.Color.MediumSpringGreen
        Me.RadioButton1.Location = New System.Drawing.Point(8, 32)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton1.Size = New System.Drawing.Size(153, 24)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "Scrolling Message"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuCommunication, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFileNew, Me.mnuFileOpen, Me.mnuFileBar1, Me.mnuFileSave, Me.mnuFileSaveAs, Me.mnuFileBar2, Me.mnuFilePrint, Me.mnuFileBar3, Me.mnuFileExit})
        Me.mnuFile.Text = "&File"
        '
        'mnuFileNew
        '
        Me.mnuFileNew.Index = 0
        Me.mnuFileNew.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.mnuFileNew.Text = "&New"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Index = 1
        Me.mnuFileOpen.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.mnuFileOpen.Text = "&Open..."
        '
        'mnuFileBar1
        '
        Me.mnuFileBar1.Index = 2
        Me.mnuFileBar1.Text = "-"
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Index = 3
        Me.mnuFileSave.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.mnuFileSave.Text = "&Save"
        '
        'mnuFileSaveAs
        '
        Me.mnuFileSaveAs.Index = 4
        Me.mnuFileSaveAs.Text = "&Save As..."
        '
        'mnuFileBar2
        '
        Me.mnuFileBar2.Index = 5
        Me.mnuFileBar2.Text = "-"
        '
        'mnuFilePrint
        '
        Me.mnuFilePrint.Index = 6
        Me.mnuFilePrint.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.mnuFilePrint.Text = "&Print"
        Me.mnuFilePrint.Visible = False
        '
        'mnuFileBar3
        '
        Me.mnuFileBar3.Index = 7
        Me.mnuFileBar3.Text = "-"
        Me.mnuFileBar3.Visible = False
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Index = 8
        Me.mnuFileExit.Shortcut = System.Windows.Forms.Shortcut.AltF4
        Me.mnuFileExit.Text = "E&xit"
        '
        'mnuCommunication
        '
        Me.mnuCommunication.Index = 1
        Me.mnuCommunication.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuComSend, Me.mnuComReceive})
        Me.mnuCommunication.Text = "&Communication"
        '
        'mnuComSend
        '
        Me.mnuComSend.Index = 0
        Me.mnuComSend.Shortcut = System.Windows.Forms.Shortcut.CtrlU
        Me.mnuComSend.Text = "Send List"
        '
        'mnuComReceive
        '
        Me.mnuComReceive.Index = 1
        Me.mnuComReceive.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        Me.mnuComReceive.Text = "Receive List"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 2
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpRAMM, Me.mnuHelpRA4000, Me.mnuHelpBar1, Me.mnuHelpAbout})
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelpRAMM
        '
        Me.mnuHelpRAMM.Index = 0
        Me.mnuHelpRAMM.Shortcut = System.Windows.Forms.Shortcut.CtrlF1
        Me.mnuHelpRAMM.Text = "Road Alert Message Manual (PDF)"
        '
        'mnuHelpRA4000
        '
        Me.mnuHelpRA4000.Index = 1
        Me.mnuHelpRA4000.Shortcut = System.Windows.Forms.Shortcut.CtrlF2
        Me.mnuHelpRA4000.Text = "Road Alert Controller Manual (PDF)"
        '
        'mnuHelpBar1
        '
        Me.mnuHelpBar1.Index = 2
        Me.mnuHelpBar1.Text = "-"
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Index = 3
        Me.mnuHelpAbout.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        Me.mnuHelpAbout.Text = "&About Road Alert..."
        '
        'frmRAMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1016, 686)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.sbrRA, Me.frmMsgList, Me._txtRoll_1, Me._txtRoll_2, Me._txtRoll_0, Me.txtScroll, Me.tlbMsgList, Me.frmMsgType})
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(167, 28)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "frmRAMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Road Alert Message Manager"
        CType(Me.sbrRA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmMsgList.ResumeLayout(False)
        CType(Me.cd1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tlbMsgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmMsgType.ResumeLayout(False)
        Me.pnlAllignment.ResumeLayout(False)
        Me.pnlButtons.ResumeLayout(False)
        CType(Me.optMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRoll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
