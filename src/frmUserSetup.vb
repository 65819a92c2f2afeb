Option Strict Off
Option Explicit On

Partial Friend Class frmUserSetup
	Inherits System.Windows.Forms.Form
	
	' The administrator puts the application's users into PassLog.ral, which frmLogin.LogUser
	' reads.
	
	Public Shared Property DefInstance() As frmUserSetup
		Get
			' A closed form is disposed, so the next Get after Close builds a fresh setup form
			' instead of reusing the old one.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmUserSetup()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmUserSetup)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmUserSetup
	Private Shared m_InitializingDefInstance As Boolean
#End Region 
	
	Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
		Dim udtUserLogin As frmLogin.UserLogin
		
		' Names under 4 characters are refused before the password is looked at, so "AB" with a
		' valid password still gets the user name message; neither refusal clears the boxes.
		If Len(txtUserName.Text) < 4 Then
			MsgBox("Please enter an User Name 4 to 8 characters long!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Invalid User Name")
			Exit Sub
		ElseIf Len(txtPassword.Text) < 4 Then
			MsgBox("Please enter a Password 4 to 8 characters long!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Invalid Password")
			Exit Sub
		End If
		
		' Kept as frmLogin.ASClog gives them, the form in which LogUser compares them
		udtUserLogin.userName = frmLogin.DefInstance.ASClog(txtUserName.Text)
		udtUserLogin.userPassword = frmLogin.DefInstance.ASClog(txtPassword.Text)
		
		' The new record goes after the last one
		FileOpen(4, Compatibility.VB6.GetPath & "\UserLogin\PassLog.ral", OpenMode.Random, OpenAccess.Default, OpenShare.Default, Len(udtUserLogin))
		' Random files number records from 1, and LOF divided by the record length counts the
		' records already stored: with two records present the new one goes in as record 3, and an
		' empty file gives record 1.
		FilePut(4, udtUserLogin, LOF(4) \ Len(udtUserLogin) + 1)
		FileClose(4)
		
		MsgBox("The user " & txtUserName.Text & " has been added.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "User Setup")
		' The boxes are cleared only after a successful add.
		txtUserName.Text = ""
		txtPassword.Text = ""
		txtUserName.Focus()
	End Sub
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Me.Close()
	End Sub
	
	' frmLogin hid itself when it opened this form.
	Private Sub frmUserSetup_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		' The Closed event follows any close, by cmdClose or by the window's own close box, so the
		' login form comes back either way.
		frmLogin.DefInstance.Show()
	End Sub
End Class
