''' <summary>
''' Checks logging on and off through Form1 and Logon_form against a StandIn server started on a new
''' folder. Each test runs its body in OnUiThread, so its forms are the default instances of a new
''' STA thread and the text of every message box is kept in Messages. LogOn and AnswerLogon fill in
''' Logon_form from a timer once the dialog is shown. The tests then read what the server wrote into
''' its Share folder, or the state of Form1, CncListControl and Logon_form, and most also check that
''' no unexpected message box appeared.
''' </summary>
Public Class LogonTests

    <Fact>
    Public Sub LoggingOnShowsTheServersMachinesAndLoggingOffAndOnAgainWorks()
        ' The server is given two machines, so the list must hold exactly two items; item 1 being
        ' M2 shows the list keeps the order the names were passed in.
        Using Server As New StandIn("M1", "M2")
            OnUiThread(Sub()
                           Dim Main As Form1 = LogOn()
                           Assert.True(Main.Client.Server.Connected)
                           Assert.Equal(2, Main.CncListControl1.ListBox1.Items.Count)
                           Dim Item As CncListControl.CncListItem = CType(Main.CncListControl1.ListBox1.Items(1), CncListControl.CncListItem)
                           Assert.Equal("M2", Item.CncName)
                           ' A machine nothing has happened to yet is expected to show Closed on
                           ' its second line.
                           Assert.Equal("Closed", Item.Line2)
                           Assert.Equal("Admin", Main.Label2.Text)
                           ' Button1 works as a toggle: while connected it logs off, and the next
                           ' click logs on again. The two clicks below therefore depend on the
                           ' state between them.
                           Main.Button1.PerformClick()
                           Assert.False(Main.Client.Server.Connected)
                           ' Logging off is expected to remove the token file named for client 0
                           ' from the server's folder.
                           Assert.False(IO.File.Exists(Server.Path("Client token 0")))
                           ' AnswerLogon has to be armed before the click, because its timer fills
                           ' in Logon_form only once the click shows that dialog.
                           AnswerLogon("Admin", "admin")
                           Main.Button1.PerformClick()
                           Assert.True(Main.Client.Server.Connected)
                           Assert.Equal(2, Main.CncListControl1.ListBox1.Items.Count)
                           ' An empty Messages shows that no message box opened during the whole
                           ' log off and log on.
                           Assert.Empty(Messages)
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefused()
        Using Server As New StandIn("M1")
            OnUiThread(Sub()
                           ' The dialog is shown here without going through LogOn, so the
                           ' scratchpad directory it saves its server list into is created first.
                           IO.Directory.CreateDirectory(DNC_Interface_Prototype.My.MyProject.Forms.Form1.Client_scratchpad_directory)
                           Dim Dialog As Logon_form = DNC_Interface_Prototype.My.MyProject.Forms.Logon_form
                           Dialog.Show()
                           Dialog.Add_button.PerformClick()
                           Dialog.ServerName_txt.Text = "Test server"
                           Dialog.ServerPC_txt.Text = My.Computer.Name
                           Dialog.Save_button.PerformClick()
                           Dialog.UserName_txt.Text = "Admin"
                           Dialog.Password_txt.Text = "wrong"
                           Dialog.Connect_button.PerformClick()
                           ' The refusal must come as exactly one message box. SelectedServerPC
                           ' staying empty shows that no server was taken, and the dialog stays
                           ' open for another try.
                           Assert.Equal({"Incorrect password"}, Messages)
                           Assert.Equal("", DNC_Interface_Prototype.My.MyProject.Forms.Form1.SelectedServerPC)
                           Assert.True(Dialog.Visible)
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ServerEntriesAreAddedEditedDeletedAndKept()
        ' No machines are needed, since only the list of server entries is exercised.
        Using Server As New StandIn()
            OnUiThread(Sub()
                           IO.Directory.CreateDirectory(DNC_Interface_Prototype.My.MyProject.Forms.Form1.Client_scratchpad_directory)
                           Dim Dialog As Logon_form = DNC_Interface_Prototype.My.MyProject.Forms.Logon_form
                           Dialog.Show()
                           ' Each entry is name|PC, split into the two text boxes, so A gets PC1
                           ' and B gets PC2.
                           For Each Entry As String In {"A|PC1", "B|PC2"}
                               Dialog.Add_button.PerformClick()
                               Dialog.ServerName_txt.Text = Split(Entry, "|")(0)
                               Dialog.ServerPC_txt.Text = Split(Entry, "|")(1)
                               Dialog.Save_button.PerformClick()
                           Next
                           ' Item 1, B, is edited to PC3; then item 0, A, is deleted, which leaves
                           ' only B.
                           Dialog.ListView1.Items(1).Selected = True
                           Dialog.Edit_button.PerformClick()
                           Dialog.ServerPC_txt.Text = "PC3"
                           Dialog.Save_button.PerformClick()
                           Dialog.ListView1.Items(0).Selected = True
                           Dialog.Delete_button.PerformClick()
                           Dim Main As Form1 = DNC_Interface_Prototype.My.MyProject.Forms.Form1
                           ' The Servers file keeps the entries as name|PC, one per line, so only
                           ' B|PC3 remains. ListOfServers(1) being empty shows that the freed slot
                           ' was also cleared in memory.
                           Assert.Equal({"B|PC3"}, IO.File.ReadAllLines(Main.Client_scratchpad_directory & "\Servers"))
                           Assert.Equal("", Main.ListOfServers(1))
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub MachineMenuCommandsReachTheServerAndTheListFollows()
        Using Server As New StandIn("M1")
            OnUiThread(Sub()
                           Dim Main As Form1 = LogOn()
                           ' The menu acts on the selected machine, so M1 at index 0 is selected
                           ' before the menu is shown.
                           Main.CncListControl1.ListBox1.SelectedIndex = 0
                           Main.CncListControl1.ContextMenuStrip1.Show(Main.CncListControl1, New Drawing.Point(10, 10))
                           ' Menu item 0 is expected to make the server mark M1 Idle. The list
                           ' item updates later, so WaitUntil pumps messages until it shows the
                           ' new status.
                           ClickMenu(Main.CncListControl1.ContextMenuStrip1, 0)
                           Assert.True(WaitUntil(Function() CType(Main.CncListControl1.ListBox1.Items(0), CncListControl.CncListItem).Line2 = "Idle"))
                           Assert.Equal("Idle", IO.File.ReadAllLines(Server.Path("Status of M1"))(0))
                           ' Writing the queue file directly, as the server does, checks that the
                           ' client notices the change and refreshes the machine's QueueList.
                           IO.File.WriteAllText(Server.Path("Queue list for M1"), "O1000.nc" & vbCrLf)
                           Assert.True(WaitUntil(Function() CType(Main.CncListControl1.ListBox1.Items(0), CncListControl.CncListItem).QueueList(0) = "O1000.nc"))
                           Main.CncListControl1.ContextMenuStrip1.Show(Main.CncListControl1, New Drawing.Point(10, 10))
                           ' Item 5 is expected to empty the queue file on the server, and the
                           ' list must follow with an empty first entry.
                           ClickMenu(Main.CncListControl1.ContextMenuStrip1, 5)
                           Assert.Equal("", IO.File.ReadAllText(Server.Path("Queue list for M1")))
                           Assert.True(WaitUntil(Function() CType(Main.CncListControl1.ListBox1.Items(0), CncListControl.CncListItem).QueueList(0) = ""))
                           ' The client is expected to start Cycle_time_pro.exe from its
                           ' scratchpad directory. A shell script under that name writes the
                           ' arguments it gets into a file beside it, so the test can see how it
                           ' was called.
                           Dim Timing As String = Main.Client_scratchpad_directory.Replace("\", "/") & "/Cycle_time_pro.exe"
                           IO.File.WriteAllText(Timing, "#!/bin/sh" & vbLf & "echo ""$@"" > ""$0.args""" & vbLf)
                           ' The script needs the execute bit before the system will start it.
                           Process.Start("chmod", "+x """ & Timing & """").WaitForExit()
                           Main.CncListControl1.ContextMenuStrip1.Show(Main.CncListControl1, New Drawing.Point(10, 10))
                           ClickMenu(Main.CncListControl1.ContextMenuStrip1, 6)
                           ' Item 6 must pass the machine name and the server scratchpad directory
                           ' joined by a bar. The trailing line feed comes from echo.
                           Assert.True(WaitUntil(Function() IO.File.Exists(Timing & ".args") AndAlso IO.File.ReadAllText(Timing & ".args") = "M1|" & Main.Server_scratchpad_directory & vbLf))
                       End Sub)
        End Using
    End Sub
End Class
