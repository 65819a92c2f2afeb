' Runs the main window of a message-list editor: messages typed either as one scrolling line or as
' up to seven short lines are uppercased, numbered "n." and kept in lstMessages. The list can be
' saved to and loaded from text files, and handed to frmTransfer to send or receive over a serial
' port. Editing is a two-step state: cmdEdit_Click disables the list and records Index,
' cmdAdd_Click then replaces that item instead of appending, and ClearControls ends the state.
' openFlag and saveAsFlag decide when a save prompt appears and whether Save needs a file name
' first. New, Receive and closing the window all pass through mnuFileNew_Click's save prompt.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmRAMain
    Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		' The first instance becomes the default instance when it is created by the DefInstance
		' getter (m_InitializingDefInstance is True) or when this form's type holds the program's
		' entry point.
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
		' These events are wired here by hand, since their handlers have no Handles clause.
		AddHandler MyBase.Closing, AddressOf frmRAMain_Closing
		AddHandler cmdDelete.Click, AddressOf cmdDelete_Click
		AddHandler mnuFileNew.Click, AddressOf mnuFileNew_Click
		AddHandler mnuFileOpen.Click, AddressOf mnuFileOpen_Click
		AddHandler mnuComSend.Click, AddressOf mnuComSend_Click
	End Sub

	#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmRAMain
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Returns the shared default form and makes a new one when none exists or the old one was
	''' disposed. The flag around New tells the constructor to register that instance.
	''' </summary>
	Public Shared Property DefInstance() As frmRAMain
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmRAMain()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmRAMain)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	#End Region 
	''' <summary>
	''' callUpload is set by Send and callDownload by Receive, just before frmTransfer is shown.
	''' </summary>
	Public callUpload As Boolean
	Public callDownload As Boolean
	''' <summary>
	''' Position of the list item being edited or deleted. It holds -1 when no item is selected and
	''' the list is enabled.
	''' </summary>
	Public Index As Short
	''' <summary>
	''' True once the list has content from adding, opening or saving, so New, Receive and closing
	''' ask about saving.
	''' </summary>
	Public openFlag As Boolean
	''' <summary>
	''' True once a file name is chosen by Open or Save As, so Save writes without a dialog.
	''' </summary>
	Private saveAsFlag As Boolean
	''' <summary>
	''' Elements 0 to 3 hold whether ports 1 to 4 opened at load; element 4 is never set here.
	''' </summary>
	Public arrComPortStatus(4) As Boolean
	Dim fileName As String
	
	Private Sub lstMessages_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstMessages.DoubleClick
		cmdEdit_Click(cmdEdit, New System.EventArgs())
	End Sub
	
	Public Sub mnuFileNew_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileNew.Popup
		mnuFileNew_Click(eventSender, eventArgs)
	End Sub
	
	Public Sub mnuFileNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim i As Byte
		
		' An open list is offered for saving first. Cancel keeps it and stops a pending receive.
		If openFlag = True Then
			Select Case MsgBox("Do you want to save the current message list?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "Road Alert Message Manager")
				Case MsgBoxResult.Yes
					mnuFileSave_Click(mnuFileSave, New System.EventArgs())
				Case MsgBoxResult.Cancel
					callDownload = False
					Exit Sub
			End Select
		End If
		
		' A No answer also reaches this point, which discards the list without saving it.
		lstMessages.Items.Clear()
		txtScroll.Text = ""
		For i = 0 To 6
			txtRoll(i).Text = ""
		Next 
		Me.Text = "Road Alert Message Manager"
		' With both flags False, the next Save goes through Save As, and closing the window is not
		' cancelled.
		openFlag = False
		saveAsFlag = False
		cd1.FileName = ""
	End Sub
	
	Public Sub mnuFileOpen_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileOpen.Popup
		mnuFileOpen_Click(eventSender, eventArgs)
	End Sub
	
	Public Sub mnuFileOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim strItem As String
		
		cd1.DialogTitle = "Open Message List"
		cd1.Filter = "Text Files(*.txt)|*.txt|All files(*.*)|*.*"
		
		' The old name is kept for ErrHandler, and blanking cd1.FileName makes the dialog open
		' with an empty name field.
		fileName = cd1.FileName
		cd1.FileName = ""
		
		On Error GoTo ErrHandler
		cd1.ShowOpen()
		
		' The quoted items that SaveFile wrote end at the blank lines that begin PrintTitle's
		' trailer.
		lstMessages.Items.Clear()
		FileOpen(8, cd1.FileName, OpenMode.Input)
		Do Until EOF(8)
			' Input reads back one quoted string as WriteLine wrote it, without the quotes.
			Input(8, strItem)
			If Trim(strItem) = "" Then Exit Do
			lstMessages.Items.Add(strItem)
		Loop 
		FileClose(8)
		
		Me.Text = cd1.FileTitle & " - Road Alert Message Manager"
		saveAsFlag = True
		openFlag = True
		Exit Sub
		
' A cancelled dialog leaves the list and the file name as they were.
ErrHandler: 
		cd1.FileName = fileName
		fileName = ""
	End Sub
	
	Public Sub mnuFileSave_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave.Popup
		mnuFileSave_Click(eventSender, eventArgs)
	End Sub
	
	Public Sub mnuFileSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave.Click
		
		' Without a chosen file name, Save falls back to Save As.
		If saveAsFlag = False Then
			mnuFileSaveAs_Click(mnuFileSaveAs, New System.EventArgs())
		Else
			If Trim(cd1.FileTitle) <> "" Then
				Call SaveFile()
				MsgBox("The file " & cd1.FileTitle & " has been saved!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Save file")
				
				lstMessages.SelectedIndex = -1
				If openFlag = False Then
					mnuFileOpen_Click(mnuFileOpen, New System.EventArgs())
				End If
			End If
		End If
		
	End Sub
	
	Public Sub mnuFileSaveAs_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSaveAs.Popup
		mnuFileSaveAs_Click(eventSender, eventArgs)
	End Sub
	
	Public Sub mnuFileSaveAs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSaveAs.Click
		Dim ErrCode As Short
		
		cd1.DialogTitle = "Save Message List As"
		cd1.Filter = "Text Files(*.txt)|*.txt|All files(*.*)|*.*"
		
		fileName = cd1.FileName
		cd1.FileName = ""
		
		On Error GoTo ErrHandler
		cd1.ShowSave()
		
		' ErrCode starts at 0, so Not ErrCode is True and the save runs. After a cancel, Resume
		' Next arrives here with ErrCode = CancelError: True converts to -1, Not -1 is 0, and the
		' save is skipped.
		If Not ErrCode Then
			If Trim(cd1.FileTitle) <> "" Then
				Call SaveFile()
				Me.Text = cd1.FileTitle & " - Road Alert Message Manager"
				saveAsFlag = True
				openFlag = True
			End If
		End If
		Exit Sub

' Restores the previous file name so a cancelled dialog leaves it unchanged. Resume Next continues
' after ShowSave. Any other error (32755 is the cancel) came from writing the file: it is shown,
' and the title and saveAsFlag stay as they were.
ErrHandler: 
		cd1.FileName = fileName
		fileName = ""
		ErrCode = cd1.CancelError
		If Err.Number <> 32755 Then
			MsgBox(Err.Description, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Save file")
			Exit Sub
		End If
		Resume Next
	End Sub
	
	Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
		
		'If the message is full, exit....
		
		If lstMessages.Items.Count >= 80 And (lstMessages.Enabled = True) Then
			MsgBox("The controller can store maximum 80 messages!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Full Memory")
			Exit Sub
		End If
		
		If optMessage.Item(0).Checked = True Then
			
			' An edit of one message type makes the other type's boxes read-only. A read-only box
			' here means the option was switched during an edit.
			If txtScroll.ReadOnly = True Then GoTo Err_cmdAdd
			Call AddOneLineMsg()
			
		ElseIf optMessage.Item(1).Checked = True Then 
			
			If txtRoll(0).ReadOnly = True Then GoTo Err_cmdAdd
			
			Call AddMultiLineMsg()
			
		End If
		
		' Clearing also ends any edit, so the list is enabled again and nothing stays read-only.
		Call ClearControls()
		
		Exit Sub
		
Err_cmdAdd: 
		MsgBox("Please finish the Edit Message operation!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Invalid Operation")
	End Sub
	
	Private Sub cmdEdit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEdit.Click
		Dim strRoll As String
		Dim dotPos, i As Short
		
		If lstMessages.SelectedIndex = -1 Then
			MsgBox("Please select from the list the message to be edited!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Edit Error")
			Exit Sub
		End If
		
		' Disabling the list marks the edit state: Index stays fixed, and Add replaces this item
		' instead of appending.
		lstMessages.Enabled = False
		Index = lstMessages.SelectedIndex
		
		' dotPos is the position of the "." ending the number prefix. Everything after it is the
		' message text.
		dotPos = InStr(Compatibility.VB6.GetItemString(lstMessages, Index), ".")
		If optMessage.Item(0).Checked = True Then
			' For item "3.HELLO", dotPos is 2 and Right takes 7 - 2 = 5 characters, giving
			' "HELLO".
			txtScroll.Text = Microsoft.VisualBasic.Right(Compatibility.VB6.GetItemString(lstMessages, Index), Len(Compatibility.VB6.GetItemString(lstMessages, Index)) - dotPos)
			' The seven line boxes become read-only, so Add refuses a multi-line message until
			' this edit ends.
			For i = 0 To 6
				txtRoll(i).ReadOnly = True
				
			Next i
			Call SelectScrollText()
		ElseIf optMessage.Item(1).Checked = True Then 
			strRoll = Microsoft.VisualBasic.Right(Compatibility.VB6.GetItemString(lstMessages, Index), Len(Compatibility.VB6.GetItemString(lstMessages, Index)) - dotPos)
			' Each call puts one field into txtRoll(i) and returns the rest. For "A;B;C;D;E;F;G",
			' six calls fill boxes 0 to 5 and leave "G" for box 6.
			For i = 0 To 5
				strRoll = DisplayEditRollMsg(strRoll, i)
			Next 
			txtRoll(6).Text = strRoll
			txtScroll.ReadOnly = True
			Call SelectRollText()
		End If
		lstMessages.ClearSelected()
	End Sub
	
	Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim i As Short
		
		If lstMessages.SelectedIndex = -1 Then
			MsgBox("Please select from the list the message to be deleted!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Delete Error")
			Exit Sub
		End If
		
		Index = lstMessages.SelectedIndex
		frmDelete.DefInstance.Show()
		lstMessages.Items.RemoveAt(Index)
		
		' The "n." prefixes run 1 to Count again. (The removal has cleared the selection, and
		' with it Index.)
		For i = 0 To lstMessages.Items.Count - 1
			' The number is rebuilt from the "." onward. Once "1.X" is deleted, "3.Z" at position
			' 1 becomes "2" & ".Z", giving "2.Z".
			Compatibility.VB6.SetItemString(lstMessages, i, i + 1 & Mid(Compatibility.VB6.GetItemString(lstMessages, i), InStr(Compatibility.VB6.GetItemString(lstMessages, i), ".")))
		Next i
		
		' frmDelete stays shown through the removal and renumbering, and is closed after
		' frmLogin.DefInstance.DelayTimer(1) returns.
		frmLogin.DefInstance.DelayTimer(1)
		frmDelete.DefInstance.Close()
		Call ClearControls()
	End Sub
	
	Public Sub cmdClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClear.Click
		Call ClearControls()
	End Sub
	
	Private Sub frmRAMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i As Byte
        Call EnableControls()
        openFlag = False
		saveAsFlag = False
		
        For i = 0 To 3
			' Each port from 1 to 4 is probed by opening and closing it, with the result stored
			' one position lower.
			arrComPortStatus(i) = IsPortAvailable(i + 1)
        Next

    End Sub
	
	Private Sub lstMessages_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstMessages.SelectedIndexChanged
		
		' While an edit has disabled the list, Index keeps the edited item. Otherwise it follows
		' the selection.
		If lstMessages.Enabled = True Then Index = lstMessages.SelectedIndex
		If Index <> -1 Then
			' A ";" marks a multi-line item, since AddMultiLineMsg joins seven lines with six
			' semicolons. Choosing the option also switches the visible boxes.
			If InStr(Compatibility.VB6.GetItemString(lstMessages, Index), ";") = 0 Then
				optMessage(0).Checked = True
			Else
				optMessage(1).Checked = True
			End If
		End If
    End Sub
	
	Public Sub mnuHelpAbout_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Popup
		mnuHelpAbout_Click(eventSender, eventArgs)
	End Sub
	Public Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
		frmAbout.DefInstance.Show()
	End Sub
	
	'UPGRADE_WARNING: Event optMessage.CheckedChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub optMessage_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optMessage.CheckedChanged
		If eventSender.Checked Then
			' This local Index shadows the form's Index field, which stays unchanged here.
			Dim Index As Short = optMessage.GetIndex(eventSender)
			Dim i As Short
			
			Select Case Index
				Case 3
					
				Case 0
					txtScroll.Visible = True
					For i = 0 To 6
						txtRoll(i).Visible = False
					Next i
					cmdLeftAlign.Enabled = False
					cmdCentreAlign.Enabled = False
					cmdRightAlign.Enabled = False
					' The option button takes focus first, then the text box, so the text box ends
					' up with focus.
					optMessage(0).Focus()
					txtScroll.Focus()
				Case 1
					txtScroll.Visible = False
					For i = 0 To 2
						txtRoll(i).Visible = True
					Next i
					cmdLeftAlign.Enabled = True
					cmdCentreAlign.Enabled = True
					cmdRightAlign.Enabled = True
					optMessage(1).Focus()
					txtRoll(0).Focus()
				Case 2
					
			End Select
		End If
	End Sub
	
	Private Sub tlbMsgList_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.IToolbarEvents_ButtonClickEvent) Handles tlbMsgList.ButtonClick
		Dim Button As MSComctlLib.Button = eventArgs.button
		
		' Button indexes start at 1. Buttons 1 and 5 trigger nothing here.
		Select Case Button.Index
			Case 2
				mnuFileNew_Click(mnuFileNew, New System.EventArgs())
			Case 3
				mnuFileOpen_Click(mnuFileOpen, New System.EventArgs())
			Case 4
				mnuFileSave_Click(mnuFileSave, New System.EventArgs())
				'The button index is 5 here i.e. it is a separator one
			Case 6
				mnuComSend_Click(mnuComSend, New System.EventArgs())
			Case 7
				mnuComReceive_Click(mnuComReceive, New System.EventArgs())
		End Select
	End Sub
	
	Private Sub EnableControls()
		' Scrolling Message and RA-20 are chosen at the start.
		optMessage(0).Checked = True
		optRA20.Checked = True
	End Sub
	
	Private Sub ClearControls()
		Dim i As Byte
		
		If optMessage.Item(0).Checked = True Then
			txtScroll.Text = ""
			txtScroll.Focus()
		ElseIf optMessage.Item(1).Checked = True Then 
			For i = 0 To 6
				txtRoll(i).Text = ""
			Next 
			txtRoll(0).Focus()
		End If
		
		' Clearing the selection with the list still disabled leaves Index unchanged. Enabling the
		' list afterwards ends the edit state.
		lstMessages.SelectedIndex = -1
		lstMessages.Enabled = True
		' Any edit has ended, so neither message type stays read-only.
		txtScroll.ReadOnly = False
		For i = 0 To 6
			txtRoll(i).ReadOnly = False
		Next 
	End Sub
	
	Private Sub AddOneLineMsg()
		Dim i As Byte
		
		If txtScroll.Text = "" Then
            MsgBox("No text has been entered!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Add Message Error")
			txtScroll.Focus()
			Exit Sub
		End If
		
		' An enabled list means no edit is in progress, so Index is forced to -1 and the message
		' is appended.
		If lstMessages.Enabled = True Then Index = -1
		
		If Index <> -1 Then
			' The edited item is replaced in place and keeps its number. With Index 2 the new item
			' is "3." followed by the uppercased text.
			lstMessages.Items.RemoveAt(Index)
			lstMessages.Items.Insert(Index, Index + 1 & "." & UCase(txtScroll.Text))
			lstMessages.Enabled = True
			For i = 0 To 6
				txtRoll(i).ReadOnly = False
			Next 
		Else
			' A new item is numbered Count + 1. With 4 items the new one starts with "5.".
			lstMessages.Items.Add(lstMessages.Items.Count + 1 & "." & UCase(txtScroll.Text))
			openFlag = True
		End If
	End Sub
	
	Private Sub AddMultiLineMsg()
		' The message is refused only when all seven lines are empty. Empty lines among filled
		' ones are kept as empty fields between semicolons.
		If txtRoll(0).Text = "" And txtRoll(1).Text = "" And txtRoll(2).Text = "" And txtRoll(3).Text = "" And txtRoll(4).Text = "" And txtRoll(5).Text = "" And txtRoll(6).Text = "" Then
			MsgBox("No text has been entered!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Add Message Error")
			txtRoll(0).Focus()
			Exit Sub
		End If
		
		If lstMessages.Enabled = True Then Index = -1
		
		If Index <> -1 Then
			lstMessages.Items.RemoveAt(Index)
			' All seven fields are always written, so every multi-line item has six semicolons
			' even when lines are empty.
			lstMessages.Items.Insert(Index, (Index + 1) & "." & UCase(txtRoll(0).Text) & ";" & UCase(txtRoll(1).Text) & ";" & UCase(txtRoll(2).Text) & ";" & UCase(txtRoll(3).Text) & ";" & UCase(txtRoll(4).Text) & ";" & UCase(txtRoll(5).Text) & ";" & UCase(txtRoll(6).Text))
			lstMessages.Enabled = True
			txtScroll.ReadOnly = False
		Else
			lstMessages.Items.Add(lstMessages.Items.Count + 1 & "." & UCase(txtRoll(0).Text) & ";" & UCase(txtRoll(1).Text) & ";" & UCase(txtRoll(2).Text) & ";" & UCase(txtRoll(3).Text) & ";" & UCase(txtRoll(4).Text) & ";" & UCase(txtRoll(5).Text) & ";" & UCase(txtRoll(6).Text))
			openFlag = True
		End If
	End Sub
	
	Private Sub SaveFile()
		Dim i As Short
		
		' File number 7 stays open until PrintTitle has written its trailer, so PrintTitle must
		' run before FileClose. It is closed even when writing fails.
		FileOpen(7, cd1.FileName, OpenMode.Output)
		Try
			For i = 0 To lstMessages.Items.Count - 1
				' WriteLine wraps each item in quotes, and Input in mnuFileOpen_Click reads it
				' back as one string.
				WriteLine(7, Compatibility.VB6.GetItemString(lstMessages, i))
			Next i
			
			Call PrintTitle()
		Finally
			FileClose(7)
		End Try
	End Sub
	
	''' <summary>
	''' Writes three blank lines and then three indented trailer lines after the messages. For
	''' "C:\A\B\list.txt" with title "list.txt", strPath is "C:\A\B", and the lines are "A", "B" and
	''' "list". For "C:\list.txt" in a drive root they are "", "C:" and "list". The last trailer drops
	''' the file's extension, such as ".txt".
	''' </summary>
	Private Sub PrintTitle()
		Dim i As Byte
		Dim strPath, strTitle As String
		Dim intBackLashPos, intParentBackLashPos As Integer
		Dim strMidString As String
		
		' The title plus one more character is cut from the end, which removes the file name and
		' the backslash before it.
		strPath = Microsoft.VisualBasic.Left(cd1.FileName, Len(cd1.FileName) - Len(cd1.FileTitle) - 1)
		
		strMidString = StrReverse(strPath)
		' The appended "\" ensures a match. Without another backslash, the position is length + 1,
		' and the Right call below then takes the whole remaining name.
		intBackLashPos = InStr(strMidString & "\", "\")
		
		' Dropping the last folder name and its backslash leaves the reversed parent path. The
		' next search measures the parent folder's name.
		strMidString = Mid(strMidString, intBackLashPos + 1)
		intParentBackLashPos = InStr(strMidString & "\", "\")
		strTitle = StrReverse(strMidString)
		
		For i = 1 To 3
			' These blank lines are where mnuFileOpen_Click stops reading items, because each one
			' trims to "".
			WriteLine(7, " ")
		Next 
		
		' Uses intParentBackLashPos - 1 characters from the end of the parent path, which is the
		' parent folder's name.
		WriteLine(7, Space(40) & Microsoft.VisualBasic.Right(strTitle, intParentBackLashPos - 1))
		WriteLine(7, Space(40) & Microsoft.VisualBasic.Right(strPath, intBackLashPos - 1))
		WriteLine(7, Space(40) & System.IO.Path.GetFileNameWithoutExtension(cd1.FileTitle))
	End Sub
	
	Public Sub mnuFileExit_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Popup
		mnuFileExit_Click(eventSender, eventArgs)
	End Sub
	
	Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub
	
	''' <summary>
	''' File > New asks whether an open list is saved. After Cancel the list is still open and
	''' the window stays.
	''' </summary>
	Private Sub frmRAMain_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs)
		mnuFileNew_Click(mnuFileNew, New System.EventArgs())
		' openFlag is still True only when the prompt was cancelled, and then the close is
		' stopped.
		eventArgs.Cancel = openFlag
	End Sub
	
	Private Sub frmRAMain_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        End
	End Sub
	
	Public Sub mnuComSend_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuComSend.Popup
		mnuComSend_Click(eventSender, eventArgs)
	End Sub
	
	Public Sub mnuComSend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		callUpload = True
		' The main window is disabled while frmTransfer is shown, and nothing in this file enables
		' it again.
		Me.Enabled = False
		frmTransfer.DefInstance.Show()
	End Sub
	
	Public Sub mnuComReceive_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuComReceive.Popup
		mnuComReceive_Click(eventSender, eventArgs)
	End Sub
	
	Public Sub mnuComReceive_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuComReceive.Click
        ' callDownload is set before the save prompt, so a Cancel there can clear it and stop the
        ' transfer form from opening.
        callDownload = True
        mnuFileNew_Click(mnuFileNew, New System.EventArgs())
        
        If callDownload = True Then
			Me.Enabled = False
            frmTransfer.DefInstance.Show()
        End If

    End Sub
	
	''' <summary>
	''' Puts the text before the first ";" into txtRoll(Index) and returns the text after it. For
	''' "AB;CD", box Index gets "AB" and "CD" is returned. For ";CD" the box gets "" and "CD" is
	''' returned. The Index parameter here shadows the form's field.
	''' </summary>
	Private Function DisplayEditRollMsg(ByRef rollMsgLine As String, ByRef Index As Short) As String
        Dim semiColonPos As Byte
		
		semiColonPos = InStr(rollMsgLine, ";")
		If semiColonPos = 1 Then
			txtRoll(Index).Text = ""
		Else
			txtRoll(Index).Text = Microsoft.VisualBasic.Left(rollMsgLine, semiColonPos - 1)
		End If
		DisplayEditRollMsg = Microsoft.VisualBasic.Right(rollMsgLine, Len(rollMsgLine) - semiColonPos)
	End Function
	
	Private Sub SelectScrollText()
		txtScroll.Focus()
		' The whole text is selected, so typing replaces the edited message.
		txtScroll.SelectionStart = 0
		txtScroll.SelectionLength = Len(txtScroll.Text)
	End Sub
	
	Private Sub SelectRollText()
		txtRoll(0).Focus()
		txtRoll(0).SelectionStart = 0
		txtRoll(0).SelectionLength = Len(txtRoll(0).Text)
	End Sub
	
	Private Function IsPortAvailable(ByVal ComPort As Byte) As Boolean
		' Any error while opening or closing the port jumps to ErrHandler and counts the port as
		' unavailable.
		On Error GoTo ErrHandler
		
		frmTransfer.DefInstance.MSComm.CommPort = ComPort
		' The settings string sets 9600 baud, no parity, 8 data bits and 1 stop bit.
		frmTransfer.DefInstance.MSComm.Settings = "9600, N, 8, 1"
		frmTransfer.DefInstance.MSComm.PortOpen = True
		frmTransfer.DefInstance.MSComm.PortOpen = False
		
		IsPortAvailable = True
        Exit Function

ErrHandler: 
		IsPortAvailable = False
	End Function


	Private Sub DRSITE_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles DRSITE.LinkClicked
		Try
			' Change the color of the link text by setting LinkVisited
			' To True.
			DRSITE.LinkVisited = True
			' Call the Process.Start method to open the default browser
			' with a URL:
            System.Diagnostics.Process.Start("www.samplevendor.example")
		Catch ex As Exception
            MessageBox.Show("Please install Internet Explorer 5.0 ot higher.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
		End Try
	End Sub

	Private Sub pctWebSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pctWebSite.Click
		' The link handler does not read its event arguments, so Nothing is passed.
		DRSITE_LinkClicked(sender, Nothing)
	End Sub

	Private Sub mnuHelpIndex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpRAMM.Click
		Try
			' VB6.GetPath gives the program's folder, and the manual is opened with the default
			' program for its file type. Any failure shows the message instead.
			System.Diagnostics.Process.Start(VB6.GetPath & "\Support Files\RAMM MANUAL.pdf")
		Catch ex As Exception
            MessageBox.Show("To view this file you need to install Adobe Acrobat Reader.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
		End Try
	End Sub

    Private Sub mnuHelpRA4000_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpRA4000.Click
        Try
            System.Diagnostics.Process.Start(VB6.GetPath & "\Support Files\RA4000 MANUAL.pdf")
        Catch ex As Exception
            MessageBox.Show("To view this file you need to install Adobe Acrobat Reader.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub cmdLeftAlign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLeftAlign.Click
        Dim msg As String
        Dim j As Byte

		For j = 0 To 6
			If Len(txtRoll(j).Text) > 0 Then
                msg = Trim(txtRoll(j).Text)
                ' Trimmed text is padded on the right up to the box's limit. With MaxLength 8,
                ' "HI" becomes "HI" followed by six spaces.
                msg = msg.PadRight(txtRoll(j).MaxLength)
                txtRoll(j).Clear()
				txtRoll(j).Text = msg
            End If
        Next

        txtRoll(0).Focus()
    End Sub

    Private Sub cmdCentreAlign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCentreAlign.Click
        Dim msg, leftStr, rightStr As String
        Dim j As Byte

		For j = 0 To 6
			If Len(txtRoll(j).Text) > 0 Then
                msg = Trim(txtRoll(j).Text)
                ' The left half gets the smaller share of an odd length: "HELLO" splits into "HE"
                ' and "LLO" because Int(2.5) is 2.
                leftStr = Mid(msg, 1, Int(Len(msg) / 2))
                rightStr = Mid(msg, Len(leftStr) + 1)
				' Both halves are padded to half of box 0's limit. With 16, "HE" gets six leading
				' spaces and "LLO" five trailing spaces, giving 16 characters with the text in the
				' middle.
				leftStr = leftStr.PadLeft(txtRoll(0).MaxLength / 2)
				rightStr = rightStr.PadRight(txtRoll(0).MaxLength / 2)
				msg = leftStr + rightStr
                txtRoll(j).Clear()
				txtRoll(j).Text = msg
            End If
        Next

        txtRoll(0).Focus()
    End Sub

    Private Sub cmdRightAlign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRightAlign.Click
        Dim msg As String
        Dim j As Byte

		For j = 0 To 6
			If Len(txtRoll(j).Text) > 0 Then
                msg = Trim(txtRoll(j).Text)
                ' Trimmed text is padded on the left up to the limit. With MaxLength 8, "HI"
                ' becomes six spaces followed by "HI".
                msg = msg.PadLeft(txtRoll(j).MaxLength)
                txtRoll(j).Clear()
				txtRoll(j).Text = msg
            End If
        Next

        txtRoll(0).Focus()
    End Sub

    ''' <summary>
    ''' The handler runs on any change of this option and does not test Checked.
    ''' </summary>
    Private Sub optRA20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRA20.CheckedChanged
        Dim msg As String
        Dim j As Byte

		For j = 0 To 6
			' Setting MaxLength does not shorten existing text, so each line is cut to its first 8
			' characters first. For example, "ABCDEFGHIJ" becomes "ABCDEFGH".
			msg = Mid(txtRoll(j).Text, 1, 8)
			txtRoll(j).Clear()
			txtRoll(j).MaxLength = 8
			txtRoll(j).Text = msg
		Next 
    End Sub

    Private Sub optRA40_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRA40.CheckedChanged
        Dim msg As String
        Dim j As Byte

		For j = 0 To 6
			' Each line is kept as it is and only the limit rises to 16. Characters already cut by
			' the 8-character limit are not restored.
			msg = txtRoll(j).Text
			txtRoll(j).Clear()
			txtRoll(j).MaxLength = 16
			txtRoll(j).Text = msg

        Next

    End Sub

End Class
