''' <summary>
''' Checks the About box opened from the main window's Help menu: its caption and labels, that
''' System Info reports in a message box that it is unavailable, and that OK disposes the form. That
''' box is matched only by its end, which follows the title and a colon.
''' </summary>
Public Class AboutTests

    <Fact>
    Public Sub AboutShowsTheProgramsTitleVersionAndCopyright_OKClosesIt()
        Dim main As frmRAMain = MainWindow()
        Dim boxes As List(Of String) = Run(
            Sub()
                main.mnuHelpAbout.PerformClick()
                Dim about As frmAbout = frmAbout.DefInstance
                Assert.Equal("About Road Alert Message Manager", about.Text)
                Assert.Equal("Road Alert Message Manager® 2003-2005", about.lblTitle.Text)
                Assert.Equal("Version 1.4 for Windows 98/2000/XP", about.lblVersion.Text)
                Assert.StartsWith("© ", about.lblCopyright.Text)
                Assert.EndsWith(", 2003-2005. All Rights Reserved.", about.lblCopyright.Text)
                about.cmdSysInfo.PerformClick()
                about.cmdOK.PerformClick()
                Assert.True(about.IsDisposed)
            End Sub)
        Assert.EndsWith(": System Information Is Unavailable At This Time", Assert.Single(boxes))
    End Sub

End Class
