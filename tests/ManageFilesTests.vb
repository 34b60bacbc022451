''' <summary>
''' Checks Manage_files_form, which Form1 opens for M1 after logging on, against files written into
''' the server's Files\M1\Send folder. Open writes each named file with the same short NC program,
''' logs on and opens the form. SelectFile, Names and Send let a test select items, read the list's
''' order as one string and build a file's path. The tests drive the list's columns and context
''' menu, the Rename_file_form and Search_form dialogs and the tool break edit strip. They then
''' assert the files, queue and message boxes left behind.
''' </summary>
Public Class ManageFilesTests
    ''' <summary>
    ''' Program has tool changes at N20 and N40 and ends with M30. The tool break tests select spans
    ''' between these blocks by their offsets in this text, so changing it moves every selection.
    ''' </summary>
    Private Const Program As String = "%" & vbLf & "O1000" & vbLf & "N10 G0 X0" & vbLf & "N20 T1 M6" & vbLf & "N30 G1 X10" & vbLf & "N40 T2 M6" & vbLf & "N50 G1 Y20" & vbLf & "N60 M30" & vbLf

    ''' <summary>
    ''' Logs on, writes the files into M1's send folder and opens Manage files for M1 as Form1 does.
    ''' </summary>
    Private Function Open(ByVal Server As StandIn, ByVal ParamArray Files() As String) As Manage_files_form
        ' The files are written before logging on, so the form lists them when it first opens.
        For Each Name As String In Files
            IO.File.WriteAllText(Send(Server, Name), Program)
        Next
        Dim Main As Form1 = LogOn()
        Return OpenFunction(Of Manage_files_form)(Main, Main.cmdManageFiles)
    End Function

    Private Function Send(ByVal Server As StandIn, ByVal Name As String) As String
        ' With an empty Name this yields the Send folder itself, which the queue test joins to a
        ' file name with a backslash.
        Return IO.Path.Combine(Server.Share, "Files", "M1", "Send", Name)
    End Function

    Private Sub SelectFile(ByVal Form As Manage_files_form, ByVal Name As String)
        For Each Item As ListViewItem In Form.ListView1.Items
            ' Every item is assigned, so any earlier selection is cleared and only items whose
            ' text is Name stay selected.
            Item.Selected = (Item.Text = Name)
        Next
    End Sub

    Private Function Names(ByVal Form As Manage_files_form) As String
        ' Joining the item texts with commas turns the list's order into one string that is easy
        ' to compare.
        Return Join(Form.ListView1.Items.Cast(Of ListViewItem)().Select(Function(I) I.Text).ToArray(), ",")
    End Function

    <Fact>
    Public Sub TheDetailedListingSortsByDateAndBySizeInBothOrders()
        Using Server As New StandIn("M1")
            OnUiThread(Sub()
                           ' Sizes and write times are changed after the form opened, so the
                           ' sorted orders below can come only from reading the files again.
                           Dim Form As Manage_files_form = Open(Server, "x.nc", "b.nc", "c.nc")
                           ' Sizes are b.nc 20, x.nc 300 and c.nc 1000 characters. The write times
                           ' make c.nc the oldest, x.nc the next and b.nc the newest.
                           IO.File.WriteAllText(Send(Server, "x.nc"), New String("x"c, 300))
                           IO.File.WriteAllText(Send(Server, "b.nc"), New String("x"c, 20))
                           IO.File.WriteAllText(Send(Server, "c.nc"), New String("x"c, 1000))
                           IO.File.SetLastWriteTime(Send(Server, "x.nc"), #1/2/2021#)
                           IO.File.SetLastWriteTime(Send(Server, "b.nc"), #3/4/2023#)
                           IO.File.SetLastWriteTime(Send(Server, "c.nc"), #5/6/1985#)
                           ' Column 1 sorts by date: the first click puts the oldest first, giving
                           ' c.nc,x.nc,b.nc, and the second click reverses that.
                           Raise(Form.ListView1, "OnColumnClick", New ColumnClickEventArgs(1))
                           Assert.Equal("c.nc,x.nc,b.nc", Names(Form))
                           Raise(Form.ListView1, "OnColumnClick", New ColumnClickEventArgs(1))
                           Assert.Equal("b.nc,x.nc,c.nc", Names(Form))
                           ' Column 2 sorts by size. Its first click gives smallest first,
                           ' b.nc,x.nc,c.nc, even though column 1 was left descending, and the
                           ' second click gives largest first.
                           Raise(Form.ListView1, "OnColumnClick", New ColumnClickEventArgs(2))
                           Assert.Equal("b.nc,x.nc,c.nc", Names(Form))
                           Raise(Form.ListView1, "OnColumnClick", New ColumnClickEventArgs(2))
                           Assert.Equal("c.nc,x.nc,b.nc", Names(Form))
                           ' After menu item 6 all three files are still listed, but with only two
                           ' columns.
                           ClickMenu(Form.ContextMenuStrip1, 6)
                           Assert.Equal(3, Form.ListView1.Items.Count)
                           Assert.Equal(2, Form.ListView1.Columns.Count)
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub CopyAndPasteIntoTheReceiveFolderAsksBeforeOverwriting()
        Using Server As New StandIn("M1")
            OnUiThread(Sub()
                           Dim Form As Manage_files_form = Open(Server, "a.nc")
                           Dim Copy As String = IO.Path.Combine(Server.Share, "Files", "M1", "Receive", "a.nc")
                           SelectFile(Form, "a.nc")
                           ' Item 0 and then item 1 copy and paste a.nc. With Button2 clicked
                           ' between them the paste lands in the Receive folder, while the form
                           ' still lists only a.nc.
                           ClickMenu(Form.ContextMenuStrip1, 0)
                           Form.Button2.PerformClick()
                           ClickMenu(Form.ContextMenuStrip1, 1)
                           Assert.Equal(Program, IO.File.ReadAllText(Copy))
                           Assert.Equal("a.nc", Names(Form))
                           ' The copy is changed so that an overwrite would show. With no answer
                           ' queued, OnUiThread's timer closes the question box, and the file must
                           ' keep its changed text.
                           IO.File.WriteAllText(Copy, "mine")
                           ClickMenu(Form.ContextMenuStrip1, 1)
                           ' The box is found on a timer tick, so the test waits for it instead of
                           ' reading Messages at once.
                           Assert.True(WaitUntil(Function() Messages.Count = 1))
                           Assert.EndsWith("File already exists.  Overwrite?", Messages(0))
                           Assert.Equal("mine", IO.File.ReadAllText(Copy))
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub RenameTakesTheNameFromRenameFileFormAndCancelKeepsTheFile()
        Using Server As New StandIn("M1")
            OnUiThread(Sub()
                           Dim Form As Manage_files_form = Open(Server, "a.nc")
                           ' Prompt is set inside the WhenShown action, which runs on a timer tick
                           ' while the modal rename dialog is open. That is why the action is
                           ' armed before the menu click and Prompt is read only after ClickMenu
                           ' returns.
                           Dim Prompt As String = ""
                           SelectFile(Form, "a.nc")
                           WhenShown("Rename_file_form", Sub(F)
                                                             Dim Dialog As Rename_file_form = CType(F, Rename_file_form)
                                                             Prompt = Dialog.Label1.Text
                                                             Dialog.TextBox1.Text = "b.nc"
                                                             Dialog.Button1.PerformClick()
                                                         End Sub)
                           ' Menu item 5 opens Rename_file_form; after Button1 confirms, b.nc is
                           ' the only name listed.
                           ClickMenu(Form.ContextMenuStrip1, 5)
                           Assert.Equal("Enter new file name:", Prompt)
                           Assert.Equal("b.nc", Names(Form))
                           SelectFile(Form, "b.nc")
                           ' Button2 cancels, so the file keeps the name b.nc and no message box
                           ' opens.
                           WhenShown("Rename_file_form", Sub(F) CType(F, Rename_file_form).Button2.PerformClick())
                           ClickMenu(Form.ContextMenuStrip1, 5)
                           Assert.True(IO.File.Exists(Send(Server, "b.nc")))
                           Assert.Empty(Messages)
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteAsksAndDeletesOnlyWhenTheAnswerIsYes()
        Using Server As New StandIn("M1")
            OnUiThread(Sub()
                           Dim Form As Manage_files_form = Open(Server, "a.nc", "b.nc")
                           SelectFile(Form, "a.nc")
                           ' The next message box that offers a No button is answered No, so a.nc
                           ' must survive; the Yes queued next lets the second delete go through.
                           Answers.Enqueue("No")
                           ClickMenu(Form.ContextMenuStrip1, 2)
                           Assert.True(IO.File.Exists(Send(Server, "a.nc")))
                           SelectFile(Form, "a.nc")
                           Answers.Enqueue("Yes")
                           ClickMenu(Form.ContextMenuStrip1, 2)
                           Assert.False(IO.File.Exists(Send(Server, "a.nc")))
                           ' Only b.nc remains, and the list follows the deletion.
                           Assert.Equal("b.nc", Names(Form))
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub AddToQueuePutsTheFileAtTheBottomOfTheQueue()
        Using Server As New StandIn("M1")
            OnUiThread(Sub()
                           ' The queue already holds one line, so the added file must become the
                           ' second line, given as its full path in the Send folder.
                           IO.File.WriteAllText(Server.Path("Queue list for M1"), "First" & vbCrLf)
                           Dim Form As Manage_files_form = Open(Server, "a.nc")
                           SelectFile(Form, "a.nc")
                           ClickMenu(Form.ContextMenuStrip1, 3)
                           Assert.Equal({"First", Send(Server, "") & "\a.nc"}, IO.File.ReadAllLines(Server.Path("Queue list for M1")))
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ToolBreakEditRefusesOverlapsAndPutsTheKeptPartsAtTheTopOfTheQueueInFileOrderOnce()
        Using Server As New StandIn("M1")
            OnUiThread(Sub()
                           ' b.nc is queued first, so the edited file's place in the queue can be
                           ' checked against an existing entry.
                           Dim Form As Manage_files_form = Open(Server, "a.nc", "b.nc")
                           Dim Text As RichTextBox = Form.RichTextBox1
                           SelectFile(Form, "b.nc")
                           ClickMenu(Form.ContextMenuStrip1, 3)
                           SelectFile(Form, "a.nc")
                           Form.Button8.PerformClick()
                           ' Label4 is clicked with a Search_form handler armed; the search for
                           ' N50 runs inside that modal dialog before Label3 is clicked.
                           WhenShown("Search_form", Sub(F)
                                                        CType(F, Search_form).TextBox1.Text = "N50"
                                                        CType(F, Search_form).Button1.PerformClick()
                                                    End Sub)
                           Form.ToolStripStatusLabel4.PerformClick()
                           Form.ToolStripStatusLabel3.PerformClick()
                           ' From the start of N30 to the start of N40 is the whole N30 block with
                           ' its line feed.
                           Text.Select(Program.IndexOf("N30"), Program.IndexOf("N40") - Program.IndexOf("N30"))
                           Form.ToolStripStatusLabel1.PerformClick()
                           ' X10 up to T2 covers the end of the N30 block and the start of N40, so
                           ' it overlaps the marked part and must be refused with the message
                           ' checked next.
                           Text.Select(Program.IndexOf("X10"), Program.IndexOf("T2") - Program.IndexOf("X10"))
                           Form.ToolStripStatusLabel1.PerformClick()
                           Assert.Equal("This part overlaps a part already marked." & vbLf & "Mark a part that does not overlap it.", Messages(0))
                           ' A zero-length selection puts the cursor at the start of the N20
                           ' block.
                           Text.Select(Program.IndexOf("N20"), 0)
                           Form.ToolStripStatusLabel2.PerformClick()
                           ' Label6 is clicked twice, yet the queue holds only two lines, with the
                           ' edited file first. So the edited file is queued once, at the top.
                           Form.ToolStripStatusLabel6.PerformClick()
                           Form.ToolStripStatusLabel6.PerformClick()
                           Dim Queue() As String = IO.File.ReadAllLines(Server.Path("Queue list for M1"))
                           Assert.Equal(2, Queue.Length)
                           Assert.EndsWith("Tool Break Edited file for M1", Queue(0))
                           ' The kept text is the start up to N20, the N30 block and N50 to the
                           ' end, in file order, though the marks were made in a different order.
                           ' The tool changes at N20 and N40 are what is left out.
                           Assert.Equal("%|O1000|N10 G0 X0|N30 G1 X10|N50 G1 Y20|N60 M30|", IO.File.ReadAllText(Server.Path("Tool Break Edited file for M1")).Replace(vbCr, "").Replace(vbLf, "|"))
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ToolBreakEditForgetsMarksMadeBeforeTheStripWasShownAgainAndKeepsNothingForAnEmptyPart()
        Using Server As New StandIn("M1")
            OnUiThread(Sub()
                           Dim Form As Manage_files_form = Open(Server, "a.nc")
                           Dim Text As RichTextBox = Form.RichTextBox1
                           SelectFile(Form, "a.nc")
                           Form.Button8.PerformClick()
                           ' This mark is made while the strip is first shown. Clicking Button8
                           ' twice hides the strip and shows it again, after which the mark must
                           ' be forgotten, so N30 is missing from the result.
                           Text.Select(Program.IndexOf("N30"), Program.IndexOf("N40") - Program.IndexOf("N30"))
                           Form.ToolStripStatusLabel1.PerformClick()
                           Form.Button8.PerformClick()
                           Form.Button8.PerformClick()
                           ' With the cursor at offset 0, the part Label2 keeps is empty and adds
                           ' nothing.
                           Text.Select(0, 0)
                           Form.ToolStripStatusLabel2.PerformClick()
                           Text.Select(Program.IndexOf("N50"), Program.IndexOf("N60") - Program.IndexOf("N50"))
                           Form.ToolStripStatusLabel1.PerformClick()
                           Form.ToolStripStatusLabel6.PerformClick()
                           ' After Label6 the box shows only the N50 block, the one part still
                           ' marked.
                           Assert.Equal("N50 G1 Y20" & vbLf, Text.Text)
                           ' Exactly one message box is raised on the way; its text is not
                           ' checked.
                           Assert.Single(Messages)
                       End Sub)
        End Using
    End Sub
End Class
