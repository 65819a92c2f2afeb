''' <summary>
''' Exercises the main window's message editor through its buttons, menus and toolbar: the starting
''' state, adding, the 80-message limit, editing in place, deleting, clearing, alignment, and saving
''' or opening lists. List items read as number, dot and upper-cased text, with a rolling message's
''' seven lines joined by semicolons. Run gives back each message box as title, colon and text. The
''' values passed to Run after the action answer that action's dialogs and prompts in order.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub TheEditorStartsWithScrollingMessageAndRA20()
        Dim main As frmRAMain = MainWindow()
        Run(Sub()
                ' A new frmRAMain is used instead of the shared one, so the checks see the options
                ' and boxes that the constructor and Show set up.
                Dim started As New frmRAMain()
                started.Show()
                Assert.True(started.optMessage(0).Checked)
                Assert.True(started.txtScroll.Visible)
                Assert.False(started.txtRoll(0).Visible)
                Assert.True(started.optRA20.Checked)
                ' Rolling lines hold 8 characters while RA20 is chosen, which is the width that
                ' alignment pads to.
                Assert.Equal(8, started.txtRoll(0).MaxLength)
                started.Hide()
            End Sub)
    End Sub

    <Fact>
    Public Sub AddPutsNumberedMessagesInTheList_RollingOnesInTheirSevenLineForm()
        Dim main As frmRAMain = MainWindow()
        Dim boxes As List(Of String) = Run(
            Sub()
                AddScrolling(main, "road works ahead")
                AddRolling(main, "road", "closed", "ahead")
                ' An Add with no new text is refused with the No text box and leaves two items.
                main.cmdAdd.PerformClick()
            End Sub)
        ' Empty rolling lines are kept, so three filled lines give seven fields and six
        ' semicolons.
        Assert.Equal({"1.ROAD WORKS AHEAD", "2.ROAD;CLOSED;AHEAD;;;;"}, Items(main))
        Assert.Equal({"Add Message Error: No text has been entered!"}, boxes)
    End Sub

    <Fact>
    Public Sub AddRefusesAn81stMessage_AndARollingAddWhileAScrollingEditIsPending()
        Dim main As frmRAMain = MainWindow()
        Dim boxes As List(Of String) = Run(
            Sub()
                ' The 81st add is refused with Full Memory, leaving 80 items.
                For i As Integer = 1 To 81
                    AddScrolling(main, "m" & i)
                Next
                main.lstMessages.SelectedIndex = 0
                main.cmdEdit.PerformClick()
                main.optMessage(1).Checked = True
                ' An Add on the rolling type while a scrolling edit is pending is refused, and the
                ' list stays disabled until the edit ends.
                main.cmdAdd.PerformClick()
                Assert.False(main.lstMessages.Enabled)
                main.optMessage(0).Checked = True
                main.txtScroll.Text = "first"
                ' Back on the scrolling type, Add ends the edit by replacing item 1 in place, so
                ' the count stays 80 and the last item is still 80.M80.
                main.cmdAdd.PerformClick()
            End Sub)
        Assert.Equal({"Full Memory: The controller can store maximum 80 messages!",
                      "Invalid Operation: Please finish the Edit Message operation!"}, boxes)
        Assert.Equal(80, main.lstMessages.Items.Count)
        Assert.Equal({"1.FIRST", "80.M80"}, {Items(main).First(), Items(main).Last()})
    End Sub

    <Fact>
    Public Sub EditSplitsAMessageIntoTheBoxes_AddUpdatesItInPlace()
        Dim main As frmRAMain = MainWindow()
        Dim boxes As List(Of String) = Run(
            Sub()
                AddScrolling(main, "first")
                ' Empty lines between filled ones keep their places when Edit splits the message
                ' back into the seven boxes.
                AddRolling(main, "ab", "", "cd", "", "", "", "ef")
                main.lstMessages.SelectedIndex = 0
                main.cmdEdit.PerformClick()
                Assert.Equal("FIRST", main.txtScroll.Text)
                main.txtScroll.Text = "second"
                main.cmdAdd.PerformClick()

                main.lstMessages.SelectedIndex = 1
                main.cmdEdit.PerformClick()
                Assert.Equal({"AB", "", "CD", "", "", "", "EF"}, Enumerable.Range(0, 7).Select(Function(i) main.txtRoll(CShort(i)).Text))
                main.txtRoll(1).Text = "xy"
                main.cmdAdd.PerformClick()

                ' An edit emptied and added ends without keeping the other type's boxes read-only
                main.lstMessages.SelectedIndex = 0
                main.cmdEdit.PerformClick()
                main.txtScroll.Text = ""
                ' An emptied edit is refused with the No text box; the rolling add after it must
                ' still succeed and becomes message 3.
                main.cmdAdd.PerformClick()
                AddRolling(main, "detour")
            End Sub)
        Assert.Equal({"1.SECOND", "2.AB;XY;CD;;;;EF", "3.DETOUR;;;;;;"}, Items(main))
        Assert.Equal({"Add Message Error: No text has been entered!"}, boxes)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedMessageAndNumbersTheRestAgain()
        Dim main As frmRAMain = MainWindow()
        Dim deleting As frmDelete = Nothing
        Dim boxes As List(Of String) = Run(
            Sub()
                AddScrolling(main, "a")
                AddRolling(main, "b")
                AddScrolling(main, "c")
                ' With nothing selected, Delete shows only the Delete Error box.
                main.cmdDelete.PerformClick()
                main.lstMessages.SelectedIndex = 1
                deleting = frmDelete.DefInstance
                ' Deleting item 2 of 3 names it "Message No.2" on frmDelete, whose label must fit
                ' its client area, and renumbers A and C as 1 and 2.
                main.cmdDelete.PerformClick()
            End Sub)
        Assert.Equal({"1.A", "2.C"}, Items(main))
        Assert.Equal("Message No.2", deleting.lblMsg.Text)
        Assert.True(deleting.ClientRectangle.Contains(deleting.lblMsg.Bounds))
        Assert.Equal({"Delete Error: Please select from the list the message to be deleted!"}, boxes)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheBoxesOfTheChosenMessageType()
        Dim main As frmRAMain = MainWindow()
        Run(Sub()
                main.optMessage(1).Checked = True
                main.txtRoll(0).Text = "road"
                main.txtRoll(6).Text = "ahead"
                main.cmdClear.PerformClick()
                Assert.Equal("", main.txtRoll(0).Text)
                Assert.Equal("", main.txtRoll(6).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub AlignPadsTheRollingLinesTo8CharactersForRA20And16ForRA40()
        Dim main As frmRAMain = MainWindow()
        Run(Sub()
                main.optMessage(1).Checked = True
                main.txtRoll(0).Text = "ABC"
                ' At the RA20 width of 8, "ABC" gets 5 spaces after it when left-aligned and 5
                ' before it when right-aligned; centred, it gets 3 before and 2 after.
                main.cmdLeftAlign.PerformClick()
                Assert.Equal("ABC     ", main.txtRoll(0).Text)
                main.cmdCentreAlign.PerformClick()
                Assert.Equal("   ABC  ", main.txtRoll(0).Text)
                main.cmdRightAlign.PerformClick()
                Assert.Equal("     ABC", main.txtRoll(0).Text)
                main.optRA40.Checked = True
                ' RA40 widens the lines to 16, so left alignment adds 13 spaces; switching back to
                ' RA20 brings the line to 8 characters again.
                main.cmdLeftAlign.PerformClick()
                Assert.Equal("ABC" & Space(13), main.txtRoll(0).Text)
                main.optRA20.Checked = True
                Assert.Equal("ABC     ", main.txtRoll(0).Text)
                main.cmdClear.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub NewAsksToSaveAnOpenList_CancelKeepsItAndStopsAReceive()
        Dim main As frmRAMain = MainWindow()
        Dim boxes As List(Of String) = Run(
            Sub()
                AddScrolling(main, "keep")
                ' This is set as if a receive were waiting; cancelling the save prompt must keep
                ' the list and clear this flag.
                main.callDownload = True
                main.mnuFileNew.PerformClick()
                Assert.Equal({"1.KEEP"}, Items(main))
                Assert.False(main.callDownload)
                ' Answered No, this New empties the list without saving, resets openFlag and drops
                ' the file name from the title; each New shows one prompt, hence two boxes.
                main.mnuFileNew.PerformClick()
            End Sub, DialogResult.Cancel, DialogResult.No)
        Assert.Empty(Items(main))
        Assert.False(main.openFlag)
        Assert.Equal("Road Alert Message Manager", main.Text)
        Assert.Equal(2, boxes.Count)
    End Sub

    <Fact>
    Public Sub ToolbarSaveNewAndOpenTakeAListThroughItsFile()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "prjRAchar-tests", "lists")
        Dim list As String = Path.Combine(folder, "roads.txt")
        Directory.CreateDirectory(folder)
        File.Delete(list)
        Dim main As frmRAMain = MainWindow()

        Dim boxes As List(Of String) = Run(
            Sub()
                AddScrolling(main, "road works ahead")
                AddRolling(main, "road", "closed", "ahead")
                ' Toolbar item 3 saves to the given path, item 1 starts a new list (answered No),
                ' and item 2 opens the path again.
                main.tlbMsgList.Items(3).PerformClick()
                Assert.Equal("roads.txt - Road Alert Message Manager", main.Text)
                main.tlbMsgList.Items(1).PerformClick()
                Assert.Empty(Items(main))
                main.tlbMsgList.Items(2).PerformClick()
                Assert.Equal({"1.ROAD WORKS AHEAD", "2.ROAD;CLOSED;AHEAD;;;;"}, Items(main))
                AddScrolling(main, "bridge closed")
                main.tlbMsgList.Items(3).PerformClick()
            End Sub, list, DialogResult.No, list, DialogResult.OK)

        ' Each item is written as a quoted line, then come three quoted single spaces, then three
        ' lines of 40 spaces followed by the last two folders and the file name without its
        ' extension.
        Assert.Equal({"""1.ROAD WORKS AHEAD""", """2.ROAD;CLOSED;AHEAD;;;;""", """3.BRIDGE CLOSED""", """ """, """ """, """ """,
                      """" & Space(40) & "prjRAchar-tests""", """" & Space(40) & "lists""", """" & Space(40) & "roads"""}, File.ReadAllLines(list))
        Assert.Equal("Save file: The file roads.txt has been saved!", boxes.Last())
    End Sub

    <Fact>
    Public Sub SaveAsThatCannotWriteIsNoSuccess_AFirstLevelFolderGetsItsTrailer()
        Dim list As String = "/tmp/prjRAchar-roads.list"
        File.Delete(list)
        Dim main As frmRAMain = MainWindow()

        Dim boxes As List(Of String)
        ' The exclusive lock makes the save fail, so the title must keep no file name and the last
        ' box must be a Save file message.
        Using locked As New FileStream(list, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            boxes = Run(Sub()
                            AddScrolling(main, "road works ahead")
                            main.mnuFileSaveAs.PerformClick()
                        End Sub, list, DialogResult.OK)
        End Using
        Assert.Equal("Road Alert Message Manager", main.Text)
        Assert.StartsWith("Save file: ", boxes.Last())
        Run(Sub() main.mnuFileSaveAs.PerformClick(), list, DialogResult.OK)

        Assert.Equal("prjRAchar-roads.list - Road Alert Message Manager", main.Text)
        ' For /tmp/prjRAchar-roads.list only one folder precedes the name, so the first trailer
        ' line holds the empty part before it: 40 spaces alone.
        Assert.Equal({"""1.ROAD WORKS AHEAD""", """ """, """ """, """ """,
                      """" & Space(40) & """", """" & Space(40) & "tmp""", """" & Space(40) & "prjRAchar-roads"""}, File.ReadAllLines(list))
    End Sub

    <Fact>
    Public Sub ClosingAsksToSaveAnOpenList_CancelKeepsTheWindow()
        Dim main As frmRAMain = MainWindow()
        Dim boxes As List(Of String) = Run(
            Sub()
                AddScrolling(main, "keep")
                ' The cut key in a text box is no menu shortcut
                main.txtScroll.Text = "cut"
                ' Ctrl+X goes straight to the text box's ProcessCmdKey and must act as a cut
                ' there, not as a menu shortcut, so no box shows before Exit's prompt.
                CallPrivate(main.txtScroll, "ProcessCmdKey", System.Windows.Forms.Message.Create(main.txtScroll.Handle, &H100, New IntPtr(System.Windows.Forms.Keys.X), IntPtr.Zero), System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X)
                ' Exit on an open list asks to save; answering Cancel keeps the window undisposed
                ' and the list intact.
                main.mnuFileExit.PerformClick()
            End Sub, DialogResult.Cancel, DialogResult.Cancel)
        Assert.Single(boxes)
        Assert.False(main.IsDisposed)
        Assert.Equal({"1.KEEP"}, Items(main))
    End Sub

End Class
