''' <summary>
''' Checks the security tab of TabForm, which Form1's configuration button opens and OpenSecurityTab
''' selects as tab 6, against the server's user data. A test logs on as Admin, adds or deletes users
''' through the tab's controls and saves. It then logs on again, or rereads the user names from the
''' server through PlusClient, to see what was written. Message boxes are collected by OnUiThread,
''' so each test also checks which refusals and questions appeared.
''' </summary>
Public Class SecurityTests

    Private Function OpenSecurityTab(ByVal Main As Form1) As TabForm
        Dim Config As TabForm = OpenFunction(Of TabForm)(Main, Main.cmdConfig)
        Config.TabControl1.SelectedIndex = 6
        Return Config
    End Function

    <Fact>
    Public Sub AnAddedUserWhoseNameBeginsAnotherLogsOnWithExactlyItsOwnPermissionsAndMachines()
        Using Server As New StandIn("M1", "M2")
            OnUiThread(Sub()
                           Dim Main As Form1 = LogOn()
                           Dim Config As TabForm = OpenSecurityTab(Main)
                           ' Ad is the beginning of Admin, so any lookup that matched names by
                           ' their start would mix the two. The test checks that Ad gets only its
                           ' own settings.
                           Config.New_User_txt.Text = "Ad"
                           ' Command4 adds the user named in New_User_txt. The passwords, machine
                           ' and checks set below apply to that user, and Command3 saves and
                           ' closes the tab, as Config.Visible turning False shows.
                           Config.Command4.PerformClick()
                           Config.Password_txt.Text = "pw"
                           Config.Password2_txt.Text = "pw"
                           ' Selecting item 2 of Machine_lst grants a single machine, which the
                           ' assertion below shows to be M2.
                           Config.Machine_lst.SetSelected(2, True)
                           ' These three checks correspond to the three permissions asserted True
                           ' below; every other permission must stay False.
                           Config.Chk0.Checked = True
                           Config.Chk3.Checked = True
                           Config.Chk9.Checked = True
                           Config.Command3.PerformClick()
                           Assert.False(Config.Visible)
                           ' Button1 logs off, and with AnswerLogon armed the next click logs on
                           ' as Ad.
                           Main.Button1.PerformClick()
                           AnswerLogon("Ad", "pw")
                           Main.Button1.PerformClick()
                           Assert.Equal("Ad", Main.Label2.Text)
                           With Main.Client.Security
                               ' PermittedMachineList may have more slots than are in use, so only
                               ' the first NumberOfPermittedMachines entries are compared.
                               Assert.Equal({"M2"}, .PermittedMachineList.Take(.NumberOfPermittedMachines))
                               Assert.Equal({True, True, True}, {.Configurepermitted, .ToolBreakEditPermitted, .DeleteFilesPermitted})
                               Assert.Equal({False, False, False, False, False, False, False, False, False, False, False, False},
                                            {.ResetDncWindowPermitted, .MidFileRestartPermitted, .QueueFilesAndEditQueue, .EditAndCompareFilesPermitted, .DisplayMonitoringData, .ConfigurePagingSystem,
                                             .ConfigureGaugingSystem, .ShutDownPlusClient, .QueueFromInputDir, .SaveFilesInEditor, .RenameFilesPermitted, .AllFunctionsPermitted})
                           End With
                           ' Opened by a user without administrator rights, the tab must be
                           ' disabled, list no users and show the notice instead.
                           Config = OpenSecurityTab(Main)
                           Assert.False(Config.User_lst.Enabled)
                           Assert.Equal(0, Config.User_lst.Items.Count)
                           Assert.Equal("This screen is disabled" & vbCrLf & "You must log on as Administrator" & vbCrLf & "to make security changes", Config.TextBox82.Text)
                           Assert.Empty(Messages)
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub AWrongConfirmationPasswordIsRefusedAndNothingIsWritten()
        Using Server As New StandIn("M1")
            OnUiThread(Sub()
                           ' The security file's bytes are kept so that the end of the test can
                           ' prove it was not rewritten.
                           Dim Before() As Byte = IO.File.ReadAllBytes(Server.Path("Security.dta"))
                           Dim Config As TabForm = OpenSecurityTab(LogOn())
                           Config.Password_txt.Text = "new"
                           Config.Password2_txt.Text = "other"
                           ' With different passwords in the two boxes, Command1 must be refused
                           ' with one message box.
                           Config.Command1.PerformClick()
                           Assert.Equal({"Incorrect password"}, Messages)
                           ' Closing the tab asks whether to save the pending changes.
                           ' OnUiThread's timer closes that question unanswered, and the file must
                           ' still match its earlier bytes.
                           Config.Close()
                           Assert.Equal("You have made security changes" & vbCrLf & "Save them now?", Messages(1))
                           Assert.Equal(Before, IO.File.ReadAllBytes(Server.Path("Security.dta")))
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub FourteenUsersAreWrittenWholeAndADeletedUserIsRemovedFromTheServersSecurityFile()
        Using Server As New StandIn("M1")
            OnUiThread(Sub()
                           Dim Main As Form1 = LogOn()
                           Dim Config As TabForm = OpenSecurityTab(Main)
                           ' Admin plus thirteen added users with long names makes fourteen, all
                           ' of which must come back whole after saving.
                           Dim Names As New List(Of String) From {"Admin"}
                           For Number As Integer = 1 To 13
                               Config.New_User_txt.Text = "Operator of the night shift " & Number
                               Names.Add(Config.New_User_txt.Text)
                               Config.Command4.PerformClick()
                           Next
                           Config.Command1.PerformClick()
                           ' Read_UserNames rereads the names from the server's share, so the
                           ' comparison sees what Command1 wrote and not the tab's own list; empty
                           ' slots are skipped.
                           Main.Client.Read_UserNames(Server.Share)
                           Assert.Equal(Names, Main.Client.Security.UserNames.Where(Function(N) N <> ""))
                           ' Index 1 is the first added user, which RemoveAt(1) also drops from
                           ' the expected list.
                           Config.User_lst.SelectedIndex = 1
                           Config.Command5.PerformClick()
                           Config.Command1.PerformClick()
                           Main.Client.Read_UserNames(Server.Share)
                           Names.RemoveAt(1)
                           Assert.Equal(Names, Main.Client.Security.UserNames.Where(Function(N) N <> ""))
                           ' Command5 is pressed until no users are left, and the result is saved.
                           ' After Command2 the list must still be empty and no message box must
                           ' have opened.
                           Do While Config.User_lst.Items.Count > 0
                               Config.Command5.PerformClick()
                           Loop
                           Config.Command1.PerformClick()
                           Config.Command2.PerformClick()
                           Assert.Equal(0, Config.User_lst.Items.Count)
                           Assert.Empty(Messages)
                       End Sub)
        End Using
    End Sub
End Class
