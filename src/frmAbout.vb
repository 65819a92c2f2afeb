Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmAbout
	Inherits System.Windows.Forms.Form
	
	' General Declarations form module.

	' API Function Constants
	Const READ_CONTROL As Integer = &H20000

	Const KEY_QUERY_VALUE As Short = &H1
	Const KEY_SET_VALUE As Short = &H2
	Const KEY_CREATE_SUB_KEY As Short = &H4
	Const KEY_ENUMERATE_SUB_KEYS As Short = &H8
	Const KEY_NOTIFY As Short = &H10
	Const KEY_CREATE_LINK As Short = &H20
	''' <summary>
	''' 1+2+4+8+&amp;H10+&amp;H20 = &amp;H3F, plus READ_CONTROL &amp;H20000, gives &amp;H2003F.
	''' </summary>
	Const KEY_ALL_ACCESS As Double = CDbl(KEY_QUERY_VALUE + KEY_SET_VALUE + KEY_CREATE_SUB_KEY + KEY_ENUMERATE_SUB_KEYS + KEY_NOTIFY + KEY_CREATE_LINK + READ_CONTROL)

	' Registry Key Root Types...
    Const HKEY_LOCAL_MACHINE As Integer = &H80000002

    Const ERROR_SUCCESS As Short = 0

	Const REG_SZ As Short = 1 ' Unicode Nul Terminated String
	Const REG_DWORD As Short = 4 ' 32-Bit Number

	' Registry Key Path...
	Const gREGKEYSYSINFOLOC As String = "SOFTWARE\Microsoft\Shared Tools Location"
	Const gREGVALSYSINFOLOC As String = "MSINFO"
	Const gREGKEYSYSINFO As String = "SOFTWARE\Microsoft\Shared Tools\MSINFO"
	Const gREGVALSYSINFO As String = "PATH"

    Private Declare Function RegOpenKeyEx Lib "advapi32" Alias "RegOpenKeyExA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByVal ulOptions As Integer, ByVal samDesired As Integer, ByRef phkResult As Integer) As Integer

    Private Declare Function RegQueryValueEx Lib "advapi32" Alias "RegQueryValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByVal lpData As String, ByRef lpcbData As Integer) As Integer

    Private Declare Function RegCloseKey Lib "advapi32" (ByVal hKey As Integer) As Integer
	
	Public Shared Property DefInstance() As frmAbout
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmAbout()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmAbout)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmAbout
	Private Shared m_InitializingDefInstance As Boolean
#End Region 
	
	Private Sub cmdSysInfo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSysInfo.Click
		StartSysInfo()
	End Sub
	
	Private Sub frmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        With Me
            .Text = "About Road Alert Message Manager"
            .lblTitle.Text = "Road Alert Message Manager" & Chr(&HAE) & " 2003-2005" ' = ®
            .lblVersion.Text = "Version 1.4 for Windows 98/2000/XP"
            .lblCopyright.Text = Chr(&HA9) & " BRALERO Electronics Co. Ltd., 2003-2005. All Rights Reserved." ' = ©
            .lblDisclaimer.Text = "Warning: This computer program is protected by copyright law and international treaties.Unauthorized reproduction or distribution of this program, or any portion of it, may result in severe civil and criminal penalties, and will be prosecuted to the maximum extent possible under the law."
            .cmdOK.Focus()
        End With
	End Sub
	
	''' <summary>
	''' Any failure here ends in the same message box: a missing registry entry, a missing
	''' MSINFO32.EXE, or Shell raising an error.
	''' </summary>
	Sub StartSysInfo()
		On Error GoTo SysInfoErr
		
		Dim SysInfoPath As String
		
		' Try To Get System Info Program Path\Name From Registry...
		If GetKeyValue(HKEY_LOCAL_MACHINE, gREGKEYSYSINFO, gREGVALSYSINFO, SysInfoPath) Then
			' Try To Get System Info Program Path Only From Registry...
		ElseIf GetKeyValue(HKEY_LOCAL_MACHINE, gREGKEYSYSINFOLOC, gREGVALSYSINFOLOC, SysInfoPath) Then 
			' Validate Existance Of Known 32 Bit File Version
			If (Dir(SysInfoPath & "\MSINFO32.EXE") <> "") Then
				' The second key holds only the folder, so the file name is added after its
				' presence is checked.
				SysInfoPath = SysInfoPath & "\MSINFO32.EXE"
				' Error - File Can Not Be Found...
			Else
				GoTo SysInfoErr
			End If
			' Error - Registry Entry Can Not Be Found...
		Else 
			GoTo SysInfoErr
		End If
		
		' A value from the first key is used as the full program path, unchanged.
		Call Shell(SysInfoPath, AppWinStyle.NormalFocus)
		
		Exit Sub
SysInfoErr: 
		MsgBox("System Information Is Unavailable At This Time")
	End Sub
	
	''' <summary>
	''' Returns True and fills KeyVal for string and DWORD values. Other value types still return
	''' True but leave KeyVal as passed in. Any failure to open or query returns False and sets
	''' KeyVal to "".
	''' </summary>
	Function GetKeyValue(ByRef KeyRoot As Integer, ByRef KeyName As String, ByRef SubKeyRef As String, ByRef KeyVal As String) As Boolean
		Dim i As Integer ' Loop Counter
		Dim rc As Integer ' Return Code
		Dim hKey As Integer ' Handle To An Open Registry Key
		Dim KeyValType As Integer ' Data Type Of A Registry Key
		Dim tmpVal As String ' Tempory Storage For A Registry Key Value
		Dim KeyValSize As Integer ' Size Of Registry Key Variable
		'------------------------------------------------------------
		' Open RegKey Under KeyRoot {HKEY_LOCAL_MACHINE...}
		'------------------------------------------------------------
		rc = RegOpenKeyEx(KeyRoot, KeyName, 0, KEY_QUERY_VALUE, hKey) ' Open Registry Key
		
		If rc <> ERROR_SUCCESS Then GoTo GetKeyError ' Handle Error...
		
		' The 1024 sets the largest value that can be read; a longer value makes the query fail
		' and return False.
		tmpVal = New String(Chr(0), 1024) ' Allocate Variable Space
		KeyValSize = 1024 ' Mark Variable Size
		
		'------------------------------------------------------------
		' Retrieve Registry Key Value...
		'------------------------------------------------------------
		rc = RegQueryValueEx(hKey, SubKeyRef, 0, KeyValType, tmpVal, KeyValSize) ' Get/Create Key Value
		
		If rc <> ERROR_SUCCESS Then GoTo GetKeyError ' Handle Errors
		
		' For example, "C:\X" plus a null gives KeyValSize 5 with character 5 being Chr(0), so
		' four characters are kept.
		If Asc(Mid(tmpVal, KeyValSize, 1)) = 0 Then ' Win95 Adds Null Terminated String...
			tmpVal = VB.Left(tmpVal, KeyValSize - 1) ' Null Found, Extract From String
		Else ' WinNT Does NOT Null Terminate String...
			tmpVal = VB.Left(tmpVal, KeyValSize) ' Null Not Found, Extract String Only
		End If
		'------------------------------------------------------------
		' Determine Key Value Type For Conversion...
		'------------------------------------------------------------
		Select Case KeyValType ' Search Data Types...
			Case REG_SZ ' String Registry Key Data Type
				KeyVal = tmpVal ' Copy String Value
			Case REG_DWORD ' Double Word Registry Key Data Type
				' DWORD bytes are stored low byte first, so reading from the last character builds
				' the hex digits high byte first.
				For i = Len(tmpVal) To 1 Step -1 ' Convert Each Bit
					KeyVal = KeyVal & VB.Right("0" & Hex(Asc(Mid(tmpVal, i, 1))), 2) ' Build Value Char. By Char.
				Next 
                KeyVal = VB6.Format("&h" & KeyVal, "")
		End Select
		
		' Success is set before the key is closed, and the close result is not checked.
		GetKeyValue = True ' Return Success
		rc = RegCloseKey(hKey) ' Close Registry Key
		Exit Function ' Exit
		
GetKeyError: ' Cleanup After An Error Has Occured...
		KeyVal = "" ' Set Return Val To Empty String
		GetKeyValue = False ' Return Failure
		rc = RegCloseKey(hKey) ' Close Registry Key
	End Function
	
    Private Sub cmdOK_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
End Class
