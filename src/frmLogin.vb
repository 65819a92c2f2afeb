Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmLogin
	Inherits System.Windows.Forms.Form

	Private Shared m_vb6FormDefInstance As frmLogin
	Private Shared m_InitializingDefInstance As Boolean

	Public mUdtUserLogin As UserLogin

	'definition of user and password
	Const user As String = "GUEST"
	Const pass As String = "1111"

	Private logCount As Byte
	Private userFlag As Boolean
	Private passFlag As Boolean

    Public Structure UserLogin
        <VBFixedString(16)> Dim userName As String
        <VBFixedString(16)> Dim userPassword As String
    End Structure

    Public Const logConst As Short = 47

    <System.STAThread()> _
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New frmLogin())
    End Sub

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

        'Splash Screen time
        frmSplash.DefInstance.Show()
        frmLogin.DefInstance.DelayTimer(2)
        frmSplash.DefInstance.Close()

        FirstPass() 'check for first time logging

        txtUserName.Focus() 'set top of tab order focus

    End Sub

#Region "Upgrade Support "
	Public Shared Property DefInstance() As frmLogin
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmLogin
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmLogin)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

    Private Sub cmdUserSetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUserSetup.Click

        'initialize logging test flags
        InitFlags()

        If NameLogLength() = True Then
        ElseIf PassLogLength() = True Then
        Else
            If LogAdm() = False Then
                'run logging test - flags are tested
                RetryLog()
            Else
                logCount = 0 'reset count
                'prepare screen
                ClearTextBox()
                frmUserSetup.DefInstance.Show()
                Me.Hide() 'hide login screen
            End If
        End If

    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click

        End 'close everything

    End Sub

    Private Sub cmdLogin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLogin.Click

        'initialize logging test flags
        InitFlags()

        If NameLogLength() = True Then
        ElseIf PassLogLength() = True Then
        Else
            'check both flags - entered password is in the database
            If LogAdm() = False And LogUser() = False Then
                'run logging test  - flags are tested
                RetryLog()
            Else
                'prepare screen
                Me.Hide() 'hide login screen
                ClearTextBox()
                frmRAMain.DefInstance.Show()
            End If
        End If

    End Sub

    Private Function LogAdm() As Boolean

        'opens the root password file for user 
        FileOpen(2, VB6.GetPath & "\UserLogin\Start.ral", OpenMode.Random, OpenAccess.Default, OpenShare.Default, Len(mUdtUserLogin))

        'get admin root password
        FileGet(2, mUdtUserLogin, 1)

        'compare root user password with that of user
        If ASClog(txtUserName.Text) = Trim(mUdtUserLogin.userName) Then

            userFlag = True

            'compare root password with that of user
            If ASClog(txtPassword.Text) = Trim(mUdtUserLogin.userPassword) Then

                passFlag = True

                LogAdm = True

            End If
        End If

        FileClose(2)

    End Function

    Private Function LogUser() As Boolean

        'opens the user name file for user 
        FileOpen(3, VB6.GetPath & "\UserLogin\PassLog.ral", OpenMode.Random, OpenAccess.Default, OpenShare.Default, Len(mUdtUserLogin))
        'we check if user name is afound in the userlogin database
        Do Until EOF(3)

            FileGet(3, mUdtUserLogin)

            'compare root user password with that of user
            If ASClog(txtUserName.Text) = Trim(mUdtUserLogin.userName) Then


                userFlag = True

                'compare root password with that of user
                If ASClog(txtPassword.Text) = Trim(mUdtUserLogin.userPassword) Then

                    passFlag = True

                    LogUser = True
                    FileClose(3)
                    Exit Function

                End If
            End If
        Loop

        'Close the file
        FileClose(3)
    End Function

    Private Sub RetryLog()

        If logCount >= 3 Then
            MsgBox("You have failed to login!" & vbCrLf & "The application will be terminated!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Failed Login")
            End 'end everything
        End If

        'user name did not match, check user name
        If userFlag = False Then
            MsgBox("The entered user name is invalid!" & vbCrLf & "Please try again!", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Login Error")
            'hilite text
            SelectUserName()
        ElseIf passFlag = False Then
            MsgBox("The entered password is invalid!" & vbCrLf & "Please try again!", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Login Error")
            'hilite text
            SelectPassword()
        End If

        SendKeys.Send("{Home}+{End}")
        logCount = logCount + 1 'increment failure count

    End Sub

    Function NameLogLength() As Boolean

        NameLogLength = False

        If Len(txtUserName.Text) < 4 Then
            MsgBox("Please enter an User Name 4 to 8 characters long!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Invalid User Name")
            SelectUserName()
            NameLogLength = True
        End If

    End Function

    Function PassLogLength() As Boolean

        PassLogLength = False

        If Len(txtPassword.Text) < 4 Then
            MsgBox("Please enter a Password 4 to 8 characters long!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Invalid Password")
            SelectPassword()
            PassLogLength = True
        End If

    End Function

    Private Sub SelectUserName()

        txtUserName.Focus()
        txtUserName.SelectionStart = 0
        txtUserName.SelectionLength = Len(txtUserName.Text)

    End Sub

    Private Sub SelectPassword()

        txtPassword.Focus()
        txtPassword.SelectionStart = 0
        txtPassword.SelectionLength = Len(txtPassword.Text)

    End Sub

    Private Sub InitFlags()

        userFlag = False
        passFlag = False

    End Sub

    Private Sub FirstPass()
        'open default database files and chek for default login==zero characters



        FileOpen(1, VB6.GetPath & "\UserLogin\Start.ral", OpenMode.Random, OpenAccess.Default, OpenShare.Default, Len(mUdtUserLogin))

        FileGet(1, mUdtUserLogin, 1)

        If Len(mUdtUserLogin.userName) = 0 Then
            mUdtUserLogin.userName = ASClog(user)
            mUdtUserLogin.userPassword = ASClog(pass)

            FilePut(1, mUdtUserLogin, 1)

            MsgBox("The Administrator's login settings have been reset." & vbCrLf & _
            "Please use the default login.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "First Time Login")
        End If

        FileClose(1)

    End Sub

    Public Function ASClog(ByRef strLogin As String) As String

        Dim pos As Byte
        ASClog = ""

        For pos = 1 To Len(strLogin)
            ASClog = ASClog & Hex(Asc(Mid(strLogin, pos, 1)) + logConst)
        Next

    End Function

    Public Sub DelayTimer(ByRef timeUp As Short)
        Dim start As Integer
        Dim elapsed As Integer

        start = CInt(Timer)

        Do
            elapsed = CInt(Timer - start)
            ' Timer starts again from 0 at midnight
            If elapsed < 0 Then elapsed = elapsed + 86400

            System.Windows.Forms.Application.DoEvents()
        Loop While elapsed < timeUp 'CZ'ekaj da mine toliko sekund
    End Sub

    Private Sub ClearTextBox()

        txtPassword.Text = ""
        txtUserName.Text = ""
        txtUserName.Focus()

    End Sub
End Class
