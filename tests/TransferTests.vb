''' <summary>
''' Tests sending and receiving through frmTransfer over the AxMSComm stub, which keeps written
''' records per COM port and answers reads from them, and two of frmTransfer's private helpers. The
''' first test expects a receive with nothing to read to fail with code E0, a send with no port
''' found to report no connection, and three sent messages to come back unchanged.
''' </summary>
Public Class TransferTests

    <Fact>
    Public Sub ReceiveFromAnEmptyControllerFails_SendThenReceiveBringsTheListBack()
        Dim main As frmRAMain = MainWindow()
        Dim sent As String() = Nothing

        Dim failed As List(Of String) = Run(
            Sub()
                ' The AxMSComm stub answers a read of a record never written with E0, and the main
                ' window stays disabled until Done is pressed.
                main.mnuComReceive.PerformClick()
                Assert.False(main.Enabled)
                Assert.Equal("Communication Error", frmTransfer.DefInstance.Text)
                frmTransfer.DefInstance.cmdDone.PerformClick()
                Assert.True(main.Enabled)

                ' With no port, Send stops where it found none
                Dim found As Boolean() = CType(main.arrComPortStatus.Clone(), Boolean())
                ' The first four port flags are cleared here and put back afterwards, so the later
                ' send still finds its port.
                Array.Clear(main.arrComPortStatus, 0, 4)
                main.mnuComSend.PerformClick()
                Assert.Equal("There is no connection between controller and LED sign!", frmTransfer.DefInstance.lblPort.Text)
                frmTransfer.DefInstance.cmdDone.PerformClick()
                main.arrComPortStatus = found
            End Sub)

        Dim boxes As List(Of String) = Run(
            Sub()
                AddScrolling(main, "road works ahead")
                AddRolling(main, "road", "closed", "ahead")
                AddRolling(main, "road", "", "ahead")
                sent = Items(main)
                main.mnuComSend.PerformClick()
                Assert.Equal("Successfully sent 3 messages from 3 (100%)", frmTransfer.DefInstance.lblProgressBar.Text)
                frmTransfer.DefInstance.cmdDone.PerformClick()
                main.mnuComReceive.PerformClick()
                Assert.Equal("Successfully received 3 messages from 3 (100%)", frmTransfer.DefInstance.lblProgressBar.Text)
                frmTransfer.DefInstance.cmdDone.PerformClick()
            End Sub, DialogResult.No)

        Assert.Equal({"Communication Error: Communication Error E0"}, failed)
        Assert.Single(boxes)
        Assert.Equal(sent, Items(main))
        Assert.True(main.Enabled)
    End Sub

    <Fact>
    Public Sub CalcChecksumBringsTheSumOfTheBytesToZero()
        Run(Sub()
                Dim transfer As frmTransfer = frmTransfer.DefInstance
                ' Worked sums: 01+00+00+B0+10 is C1 (193), and 256-193 is 63, "3F"; F0+0B is FB,
                ' which gives 05; FF+01 is 256, which is 0 modulo 256, so the result is "00", not
                ' "100".
                Assert.Equal("3F", CallPrivate(transfer, "CalcChecksum", "010000B010"))
                Assert.Equal("05", CallPrivate(transfer, "CalcChecksum", "F00B"))
                Assert.Equal("00", CallPrivate(transfer, "CalcChecksum", "FF01"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ConvertStringGivesTheStatusAndLengthOfOneLineAndRollingMessages()
        Run(Sub()
                Dim transfer As frmTransfer = frmTransfer.DefInstance
                Dim oneLine As Object() = {"ROAD", Nothing, Nothing}
                Dim rolling As Object() = {"A;;B;;;;", Nothing, Nothing}
                Dim twoParts As Object() = {"A;B", Nothing, Nothing}
                ' Each array holds ConvertString's three arguments, which the call fills in: the
                ' hex text, a status and a hex length.
                CallPrivate(transfer, "ConvertString", oneLine)
                CallPrivate(transfer, "ConvertString", rolling)
                CallPrivate(transfer, "ConvertString", twoParts)

                ' A one-line message becomes its characters in hex, padded with spaces ("20") to
                ' 112 bytes, with its length of 4 given as "04".
                Assert.Equal({"524F4144" & Replicate("20", 108), "0", "04"}, oneLine)
                ' Each rolling line takes 16 bytes, so a B on the third line starts at byte 32 and
                ' a B on the second at byte 16; seven lines make 112 bytes, which is "70" in hex.
                Assert.Equal({"41" & Replicate("20", 31) & "42" & Replicate("20", 79), "3", "70"}, rolling)
                Assert.Equal({"41" & Replicate("20", 15) & "42" & Replicate("20", 95), "2", "70"}, twoParts)
            End Sub)
    End Sub

    Private Shared Function Replicate(ByVal pair As String, ByVal count As Integer) As String
        Return String.Concat(Enumerable.Repeat(pair, count))
    End Function

End Class
