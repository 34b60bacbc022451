''' <summary>
''' Drives the configuration TabForm against a StandIn server on the UI thread, checking both the
''' server's files, read whole through Lines, and what the form shows afterwards. Each dialog a
''' click opens is answered before that click, either with a WhenShown handler such as
''' AnswerMachineName or with a Yes put on Answers, so the answer must be queued first. Most tests
''' end by comparing Messages, in order, with the exact texts expected, or by checking that it is
''' empty.
''' </summary>
Public Class ConfigTests

    ''' <summary>
    ''' Opens the tab through the main form's cmdConfig button after LogOn, the way a user reaches
    ''' it; the tab then starts on the first machine in the list.
    ''' </summary>
    Private Function OpenConfig() As TabForm
        Dim Main As Form1 = LogOn()
        Return OpenFunction(Of TabForm)(Main, Main.cmdConfig)
    End Function

    ''' <summary>
    ''' Reads a server file by name under the StandIn's share; a missing file makes ReadAllLines
    ''' throw and so fails the test.
    ''' </summary>
    Private Function Lines(ByVal Server As StandIn, ByVal Name As String) As String()
        Return IO.File.ReadAllLines(Server.Path(Name))
    End Function

    ''' <summary>
    ''' Gives Name, and OK, to Machine_name_form when it is next shown.
    ''' </summary>
    Private Sub AnswerMachineName(ByVal Name As String)
        ' The handler must be registered before the click that shows Machine_name_form; it fills
        ' in the name and presses OK on the user's behalf.
        WhenShown("Machine_name_form", Sub(F)
                                           CType(F, Machine_name_form).Name_txt.Text = Name
                                           CType(F, Machine_name_form).OK_button.PerformClick()
                                       End Sub)
    End Sub

    <Fact>
    Public Sub ASettingOfEachKindIsAppliedAndTheRestKept()
        Using Server As New StandIn("M1", "M2")
            OnUiThread(Sub()
                           Dim Tab As TabForm = OpenConfig()
                           ' Expected holds M1's settings as written before any change, so the
                           ' comparison after Apply can differ only at the entries set below.
                           Dim Expected() As String = Lines(Server, "PC-DNC Plus COM port settings for M1")
                           ' M2's command list, which nothing here changes, is taken as M1's
                           ' starting list, so the two are expected to start equal.
                           Dim Commands() As String = Lines(Server, "Command list for M2")
                           ' Index 5 is expected to save as BAUD6 and to show as 9600 when M1 is
                           ' chosen again.
                           Tab.Baud_lst.SelectedIndex = 5
                           Tab.RadioButton2.Checked = True
                           Tab.CheckBox1.Checked = True
                           Tab.TextBox4.Text = "12"
                           ' Two lines here are saved as the single line "/a,/b" in the directory
                           ' list and come back as two lines when M1 is shown again.
                           Tab.TextBox68.Text = "/a" & vbCrLf & "/b"
                           Tab.CheckBox6.Checked = True
                           Tab.CheckBox22.Checked = True
                           Tab.CheckBox29.Checked = True
                           ' One Apply writes all three of the selected machine's files: COM port
                           ' settings, directory list and command list.
                           Tab.Apply_button.PerformClick()
                           ' Baud_lst, RadioButton2, CheckBox1 and TextBox4 map to entries 1, 4,
                           ' 10 and 15. The three checkboxes account for entries 54 and 66 of the
                           ' settings file and entry 46 of the command list.
                           Expected(1) = "BAUD6"
                           Expected(4) = "2"
                           Expected(10) = "YES"
                           Expected(15) = "12"
                           Expected(54) = "1"
                           Expected(66) = "1"
                           Commands(46) = "1"
                           Assert.Equal(Expected, Lines(Server, "PC-DNC Plus COM port settings for M1"))
                           Assert.Equal("/a,/b", Lines(Server, "Directory list for M1")(1))
                           Assert.Equal(Commands, Lines(Server, "Command list for M1"))
                           ' M2 must load its own unchanged values, so none of the three boxes
                           ' stays checked; switching back then shows M1's values as they were
                           ' reloaded, not as leftover control state.
                           Tab.IO_device_lst.SelectedIndex = 1
                           Assert.False(Tab.CheckBox6.Checked Or Tab.CheckBox22.Checked Or Tab.CheckBox29.Checked)
                           Tab.IO_device_lst.SelectedIndex = 0
                           Assert.Equal({"9600", "True", "True", "12", "/b", "True", "True", "True"}, {Tab.Baud_lst.Text, Tab.RadioButton2.Checked.ToString(), Tab.CheckBox1.Checked.ToString(), Tab.TextBox4.Text, Tab.TextBox68.Lines(1),
                                                                                      Tab.CheckBox6.Checked.ToString(), Tab.CheckBox22.Checked.ToString(), Tab.CheckBox29.Checked.ToString()})
                           ' Switching machines after an Apply gives no save question, so no
                           ' message appears.
                           Assert.Empty(Messages)
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingAnotherMachineAsksToSaveTheChangedSettings()
        Using Server As New StandIn("M1", "M2")
            OnUiThread(Sub()
                           Dim Tab As TabForm = OpenConfig()
                           ' The command list's first entry starts as O, so setting P marks M1 as
                           ' changed.
                           Tab.TextBox20.Text = "P"
                           ' The queued Yes answers the save question raised by the switch, so
                           ' M1's file holds P before M2's O is loaded into the box.
                           Answers.Enqueue("Yes")
                           Tab.IO_device_lst.SelectedIndex = 1
                           Assert.Equal("P", Lines(Server, "Command list for M1")(0))
                           Assert.Equal("O", Tab.TextBox20.Text)
                           ' This time no answer is queued: the question for M2 is still asked,
                           ' yet M2's file keeps O, and the box shows M1's saved P rather than the
                           ' unsaved Q.
                           Tab.TextBox20.Text = "Q"
                           Tab.IO_device_lst.SelectedIndex = 0
                           Assert.Equal({"Configuration for machine 'M1' has been changed. Save it now?", "Configuration for machine 'M2' has been changed. Save it now?"}, Messages)
                           Assert.Equal("O", Lines(Server, "Command list for M2")(0))
                           Assert.Equal("P", Tab.TextBox20.Text)
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub MachinesAreAddedWithCopiedSettingsRenamedDeletedAndReordered()
        Using Server As New StandIn("M1", "M2")
            OnUiThread(Sub()
                           Dim Tab As TabForm = OpenConfig()
                           ' M1's list is changed and applied first, so the copy into M3 is
                           ' checked against a list that differs from a fresh machine's.
                           Tab.TextBox20.Text = "P"
                           Tab.Apply_button.PerformClick()
                           WhenShown("Machine_name_form", Sub(F)
                                                              CType(F, Machine_name_form).Name_txt.Text = "M3"
                                                              ' Index 1 of Copy_lst is the entry that copies M1,
                                                              ' as the assertion after the click shows.
                                                              CType(F, Machine_name_form).Copy_lst.SelectedIndex = 1
                                                              CType(F, Machine_name_form).OK_button.PerformClick()
                                                          End Sub)
                           Tab.Add_machine_button.PerformClick()
                           Assert.Equal(Lines(Server, "Command list for M1"), Lines(Server, "Command list for M3"))
                           Assert.Equal("M3", Tab.IO_device_lst.Text)
                           AnswerMachineName("M4")
                           ' Renaming keeps M3's place at the end of the list, and its files, with
                           ' the P copied from M1, follow the new name M4.
                           Tab.Rename_machine_button.PerformClick()
                           Assert.Equal({"M1", "M2", "M4"}, Lines(Server, "PC-DNC Plus IO device list"))
                           Assert.Equal("P", Lines(Server, "Command list for M4")(0))
                           Assert.Equal("M4", Tab.IO_device_lst.Text)
                           ' Delete asks first; the queued Yes confirms it, and the tab's list
                           ' then matches the server's.
                           Answers.Enqueue("Yes")
                           Tab.Delete_machine_button.PerformClick()
                           Assert.Equal({"M1", "M2"}, Lines(Server, "PC-DNC Plus IO device list"))
                           Assert.Equal({"M1", "M2"}, Tab.IO_device_lst.Items.Cast(Of String)())
                           Tab.Reorder_button.PerformClick()
                           ' The reorder form is reached through its default instance once the
                           ' Reorder click has returned.
                           Dim Reorder As Reorder_form = DNC_Interface_Prototype.My.MyProject.Forms.Reorder_form
                           Reorder.ListBox1.SelectedIndex = 1
                           ' Moving index 1 up turns M1, M2 into M2, M1, and the tab's selection
                           ' ends on index 1.
                           Reorder.Up_button.PerformClick()
                           Reorder.Save_button.PerformClick()
                           Assert.Equal({"M2", "M1"}, Lines(Server, "PC-DNC Plus IO device list"))
                           Assert.Equal(1, Tab.IO_device_lst.SelectedIndex)
                           ' After Cancel, both the main form's machine list and a newly opened
                           ' tab start with M2, so the saved order survives the Cancel.
                           Tab.Cancel_button.PerformClick()
                           Dim Main As Form1 = DNC_Interface_Prototype.My.MyProject.Forms.Form1
                           Assert.Equal("M2", CType(Main.CncListControl1.ListBox1.Items(0), CncListControl.CncListItem).CncName)
                           Assert.Equal("M2", OpenFunction(Of TabForm)(Main, Main.cmdConfig).IO_device_lst.Text)
                           ' Only the rename and the delete produce messages; adding, reordering
                           ' and cancelling produce none.
                           Assert.Equal({"Machine 'M3' renamed to 'M4' in machine list", "Delete machine 'M4'"}, Messages)
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub AUserShownOnlyItsOwnMachinesChangesThemAndTheOthersAreKept()
        Using Server As New StandIn("M1", "M2", "M3")
            OnUiThread(Sub()
                           Dim Main As Form1 = LogOn()
                           Dim Tab As TabForm = OpenFunction(Of TabForm)(Main, Main.cmdConfig)
                           Tab.TabControl1.SelectedIndex = 6
                           Tab.New_User_txt.Text = "Op"
                           Tab.Command4.PerformClick()
                           Tab.Password_txt.Text = "pw"
                           Tab.Password2_txt.Text = "pw"
                           ' Indices 2 and 3 give Op the machines M2 and M3, as the rename below
                           ' shows, since Op's tab opens on M2.
                           Tab.Machine_lst.SetSelected(2, True)
                           Tab.Machine_lst.SetSelected(3, True)
                           Tab.Chk0.Checked = True
                           Tab.Chk_abbreviate_list.Checked = True
                           Tab.Command3.PerformClick()
                           Main.Button1.PerformClick()
                           ' Op's logon is answered before the second Button1 click, which is the
                           ' one that asks for it.
                           AnswerLogon("Op", "pw")
                           Main.Button1.PerformClick()
                           Tab = OpenFunction(Of TabForm)(Main, Main.cmdConfig)
                           AnswerMachineName("M4")
                           Tab.Rename_machine_button.PerformClick()
                           ' M2 is renamed in place, and M1, which Op is not shown, keeps its
                           ' place at the head of the list.
                           Assert.Equal({"M1", "M4", "M3"}, Lines(Server, "PC-DNC Plus IO device list"))
                           Tab.IO_device_lst.SelectedItem = "M3"
                           Answers.Enqueue("Yes")
                           Tab.Delete_machine_button.PerformClick()
                           Assert.Equal({"M1", "M4"}, Lines(Server, "PC-DNC Plus IO device list"))
                           ' Adding a name that already exists leaves the list unchanged, even
                           ' when that machine is hidden from Op.
                           AnswerMachineName("M1")
                           Tab.Add_machine_button.PerformClick()
                           Assert.Equal({"M1", "M4"}, Lines(Server, "PC-DNC Plus IO device list"))
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub OneMachineIsBackedUpToANewFolderAndRestored()
        Using Server As New StandIn("M1", "M2")
            OnUiThread(Sub()
                           Dim Tab As TabForm = OpenConfig()
                           Dim Folder As String = Server.Path("Backup")
                           ' Run answers Backup_form for the selected machine only, into Folder,
                           ' doing a restore when its argument is True and a backup otherwise.
                           Dim Run As Action(Of Boolean) = Sub(Restore)
                                                               WhenShown("Backup_form", Sub(F)
                                                                                            Dim Dialog As Backup_form = CType(F, Backup_form)
                                                                                            Dialog.Restore_radio.Checked = Restore
                                                                                            Dialog.Selected_radio.Checked = True
                                                                                            Dialog.Folder_txt.Text = Folder
                                                                                            Dialog.Go_button.PerformClick()
                                                                                        End Sub)
                                                               Tab.Backup_button.PerformClick()
                                                           End Sub
                           ' Folder does not exist yet, so the backup asks whether to create it;
                           ' the Yes for that question is queued here.
                           Answers.Enqueue("Yes")
                           Run(False)
                           Assert.True(IO.File.Exists(IO.Path.Combine(Folder, "Command list for M1")))
                           Assert.False(IO.File.Exists(IO.Path.Combine(Folder, "Command list for M2")))
                           ' M3 is added to the server's list outside the client, and M1's list is
                           ' changed to P, so the restore can be seen to put back M1's O while
                           ' leaving the machine list alone.
                           IO.File.AppendAllText(Server.Path("PC-DNC Plus IO device list"), "M3" & vbCrLf)
                           Tab.TextBox20.Text = "P"
                           Tab.Apply_button.PerformClick()
                           Run(True)
                           Assert.Equal("O", Lines(Server, "Command list for M1")(0))
                           Assert.Equal("O", Tab.TextBox20.Text)
                           Assert.Equal({"M1", "M2", "M3"}, Lines(Server, "PC-DNC Plus IO device list"))
                           ' The restore gives no folder question, because the backup has already
                           ' created the folder.
                           Assert.Equal({"This directory does not exist." & vbCrLf & "Do you want to create it?", "Backup function completed", "Restore function completed"}, Messages)
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub TheLicenceUpdateIsRefusedForAWrongSecurityPassword()
        Using Server As New StandIn("M1")
            OnUiThread(Sub()
                           Dim Tab As TabForm = OpenConfig()
                           Tab.TabControl1.SelectedTab = Tab.TabPage6
                           ' An 8-character security password is refused with a length message;
                           ' the 9-character one passes that check but is refused as a client
                           ' exception.
                           Tab.TextBox79.Text = "12345678"
                           Tab.TextBox80.Text = "123456789012"
                           Tab.TextBox74.Text = "Springfield"
                           Tab.Button5.PerformClick()
                           Tab.TextBox79.Text = "123456789"
                           Tab.Button5.PerformClick()
                           Assert.Equal({"Security password is not 9 characters long", "Client exception:  Security password not valid"}, Messages)
                           ' Neither attempt leaves a Customer.key in the share.
                           Assert.False(IO.File.Exists(Server.Path("Customer.key")))
                       End Sub)
        End Using
    End Sub
End Class
