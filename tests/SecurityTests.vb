Public Class SecurityTests

    Private Function OpenSecurityTab(ByVal Main As Form1) As TabForm
        Dim Config As TabForm = OpenFunction(Of TabForm)(Main, Main.cmdConfig)
        Config.TabControl1.SelectedIndex = 6
        Return Config
    End Function

    <Fact>
    Public Sub AnAddedUserLogsOnWithExactlyThePermissionsAndMachinesApplied()
        Using Server As New StandIn("M1", "M2")
            OnUiThread(Sub()
                           Dim Main As Form1 = LogOn()
                           Dim Config As TabForm = OpenSecurityTab(Main)
                           Config.New_User_txt.Text = "Bob"
                           Config.Command4.PerformClick()
                           Config.Password_txt.Text = "pw"
                           Config.Password2_txt.Text = "pw"
                           Config.Machine_lst.SetSelected(2, True)
                           Config.Chk0.Checked = True
                           Config.Chk3.Checked = True
                           Config.Chk9.Checked = True
                           Config.Command3.PerformClick()
                           Assert.False(Config.Visible)
                           Main.Button1.PerformClick()
                           AnswerLogon("Bob", "pw")
                           Main.Button1.PerformClick()
                           Assert.Equal("Bob", Main.Label2.Text)
                           With Main.Client.Security
                               Assert.Equal({"M2"}, .PermittedMachineList.Take(.NumberOfPermittedMachines))
                               Assert.Equal({True, True, True}, {.Configurepermitted, .ToolBreakEditPermitted, .DeleteFilesPermitted})
                               Assert.Equal({False, False, False, False, False, False, False, False, False, False, False, False},
                                            {.ResetDncWindowPermitted, .MidFileRestartPermitted, .QueueFilesAndEditQueue, .EditAndCompareFilesPermitted, .DisplayMonitoringData, .ConfigurePagingSystem,
                                             .ConfigureGaugingSystem, .ShutDownPlusClient, .QueueFromInputDir, .SaveFilesInEditor, .RenameFilesPermitted, .AllFunctionsPermitted})
                           End With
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
                           Dim Before() As Byte = IO.File.ReadAllBytes(Server.Path("Security.dta"))
                           Dim Config As TabForm = OpenSecurityTab(LogOn())
                           Config.Password_txt.Text = "new"
                           Config.Password2_txt.Text = "other"
                           Config.Command1.PerformClick()
                           Assert.Equal({"Incorrect password"}, Messages)
                           Config.Close()
                           Assert.Equal("You have made security changes" & vbCrLf & "Save them now?", Messages(1))
                           Assert.Equal(Before, IO.File.ReadAllBytes(Server.Path("Security.dta")))
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ADeletedUserIsRemovedFromTheServersSecurityFile()
        Using Server As New StandIn("M1")
            OnUiThread(Sub()
                           Dim Main As Form1 = LogOn()
                           Dim Config As TabForm = OpenSecurityTab(Main)
                           Config.New_User_txt.Text = "Bob"
                           Config.Command4.PerformClick()
                           Config.Command1.PerformClick()
                           Main.Client.Read_UserNames(Server.Share)
                           Assert.Equal({"Admin", "Bob"}, Main.Client.Security.UserNames.Take(2))
                           Config.User_lst.SelectedIndex = 1
                           Config.Command5.PerformClick()
                           Config.Command1.PerformClick()
                           Main.Client.Read_UserNames(Server.Share)
                           Assert.Equal({"Admin|admin|All machines||255|127", ""}, Main.Client.Users.Take(2))
                           Assert.Empty(Messages)
                       End Sub)
        End Using
    End Sub
End Class
