''' <summary>
''' Drives the login and user setup forms against the UserLogin files Start.ral and PassLog.ral,
''' emptying each one first. One test builds the login form twice and expects the administrator's
''' first-time record, 32 bytes, to be written and announced only on the first pass. The other adds
''' users through setup, then logs in with a wrong password, an unknown name and a right pair, and
''' compares every message box in order.
''' </summary>
Public Class LoginTests

    <Fact>
    Public Sub FirstPassWritesTheAdministratorOnce()
        Dim start As String = ProgramFile("UserLogin", "Start.ral")
        LoginForm()
        File.WriteAllBytes(start, New Byte() {})

        Dim first As List(Of String) = Run(Sub() Call New frmLogin().Dispose())
        Dim record As Byte() = File.ReadAllBytes(start)
        Dim second As List(Of String) = Run(Sub() Call New frmLogin().Dispose())

        Assert.Equal({"First Time Login: The Administrator's login settings have been reset." & vbCrLf & "Please use the default login."}, first)
        Assert.Equal(32, record.Length)
        Assert.Empty(second)
        Assert.Equal(record, File.ReadAllBytes(start))
    End Sub

    <Fact>
    Public Sub AUserThatTheAdministratorAddsLogsIn_AWrongPasswordOrNameIsRefused()
        File.WriteAllBytes(ProgramFile("UserLogin", "PassLog.ral"), New Byte() {})
        Dim login As frmLogin = LoginForm()

        Dim boxes As List(Of String) = Run(
            Sub()
                login.Show()
                ' The login form refuses this short name with the same message that setup gives,
                ' so of the two identical boxes expected below, one comes from here and one from
                ' setup's Add of "AB".
                Enter(login, "AB", "1111")
                login.cmdLogin.PerformClick()

                Enter(login, "GUEST", "1111")
                login.cmdUserSetup.PerformClick()
                Dim setup As frmUserSetup = frmUserSetup.DefInstance
                Assert.False(login.Visible)
                setup.txtUserName.Text = "AB"
                setup.txtPassword.Text = "PASS1234"
                setup.cmdAdd.PerformClick()
                ' The password box still holds PASS1234, because the refused "AB" returned before
                ' the boxes were cleared.
                setup.txtUserName.Text = "DRIVER1"
                setup.cmdAdd.PerformClick()
                setup.txtUserName.Text = "DRIVER2"
                setup.txtPassword.Text = "PASS5678"
                setup.cmdAdd.PerformClick()
                setup.cmdClose.PerformClick()
                Assert.True(login.Visible)

                ' A wrong password and an unknown name each give their own Login Error box and
                ' leave the login form showing.
                Enter(login, "DRIVER1", "WRONG99")
                login.cmdLogin.PerformClick()
                Enter(login, "NOBODY1", "PASS1234")
                login.cmdLogin.PerformClick()
                Assert.True(login.Visible)

                Enter(login, "DRIVER1", "PASS1234")
                login.cmdLogin.PerformClick()
                Assert.False(login.Visible)
                Assert.True(frmRAMain.DefInstance.Visible)
            End Sub)

        Assert.Equal({"Invalid User Name: Please enter an User Name 4 to 8 characters long!",
                      "Invalid User Name: Please enter an User Name 4 to 8 characters long!",
                      "User Setup: The user DRIVER1 has been added.",
                      "User Setup: The user DRIVER2 has been added.",
                      "Login Error: The entered password is invalid!" & vbCrLf & "Please try again!",
                      "Login Error: The entered user name is invalid!" & vbCrLf & "Please try again!"}, boxes)
    End Sub

    Private Shared Sub Enter(ByVal login As frmLogin, ByVal userName As String, ByVal password As String)
        login.txtUserName.Text = userName
        login.txtPassword.Text = password
    End Sub

End Class
