''' <summary>
''' Opens Diagnostics_form from a logged-on main form and drives it against a StandIn server. The
''' server acts apart from the UI thread, so every effect it causes is awaited with WaitUntil
''' instead of being asserted at once. The tests cover the activity log, the status shown in Label2,
''' opening all ports, and the terminal echo shown as text and as hex.
''' </summary>
Public Class DiagnosticsTests

    Private Function Open_diagnostics(ByVal Main As Form1) As Diagnostics_form
        Return OpenFunction(Of Diagnostics_form)(Main, Main.cmdDiagnostics)
    End Function

    <Fact>
    Public Sub TheActivityLogShownFollowsWhatTheServerLogs()
        Using Server As New StandIn("M1")
            OnUiThread(Sub()
                           Dim Main As Form1 = LogOn()
                           Dim Form As Diagnostics_form = Open_diagnostics(Main)
                           Assert.Equal("Activity log for: M1", Form.Label3.Text)
                           Assert.True(Main.DiagnosticsFormIsOpen)
                           ' A program placed in M1's Send folder is queued and sent through the
                           ' client's SendNow port command, after which the server logs the send
                           ' as File sent.
                           Dim Program As String = IO.Path.Combine(Server.Share, "Files", "M1", "Send", "P1.nc")
                           IO.File.WriteAllText(Program, "%" & vbCrLf)
                           Main.Client.AddToBottomOfQueue("M1", Program)
                           Main.Client.PortCommand(0).SendNow = True
                           Assert.True(WaitUntil(Function() Form.TextBox1.Text.Contains("File sent: " & Program)))
                           ' With the form open, Activity_log_changed is expected to stay False
                           ' after the log changes.
                           Assert.False(Main.Activity_log_changed)
                           Form.Button8.PerformClick()
                           Assert.False(Main.DiagnosticsFormIsOpen)
                           Assert.Empty(Messages)
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub OpenPortReachesTheServerAndTheShownStatusChanges()
        Using Server As New StandIn("M1")
            OnUiThread(Sub()
                           Dim Form As Diagnostics_form = Open_diagnostics(LogOn())
                           ' Label2 shows the two lines of the machine's status file four spaces
                           ' apart, port state first.
                           Assert.Equal("Current Status: Closed    Idle", Form.Label2.Text)
                           Form.Button1.PerformClick()
                           Assert.True(WaitUntil(Function() Form.Label2.Text = "Current Status: Idle    Idle"))
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub OpenAllPortsChangesEveryRowOfTheMachineList()
        Using Server As New StandIn("M1", "M2", "M3")
            OnUiThread(Sub()
                           Dim Main As Form1 = LogOn()
                           Open_diagnostics(Main).Button4.PerformClick()
                           Assert.True(WaitUntil(Function() Main.CncListControl1.ListBox1.Items.Cast(Of CncListControl.CncListItem)().All(Function(I) I.Line2 = "Idle")))
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub TextTypedInTerminalModeComesBackAndShowsInHex()
        Using Server As New StandIn("M1")
            OnUiThread(Sub()
                           Dim Form As Diagnostics_form = Open_diagnostics(LogOn())
                           Form.Button6.PerformClick()
                           Assert.Equal("Terminal window (Open):", Form.Label4.Text)
                           Assert.True(WaitUntil(Function() Form.Label2.Text.Contains("Terminal mode")))
                           ' Each key, ending with a carriage return, is raised on TextBox3 one at
                           ' a time, and the echo arrives in TextBox2.
                           For Each c As Char In "G0" & vbCr
                               Raise(Form.TextBox3, "OnKeyPress", New KeyPressEventArgs(c))
                           Next
                           Assert.True(WaitUntil(Function() Form.TextBox2.Text = "G0" & vbCr))
                           ' RadioButton5 shows the carriage return as <CR>; RadioButton6 shows
                           ' each character as two hex digits and a space, so G, 0 and CR become
                           ' 47, 30 and 0D.
                           Form.RadioButton5.PerformClick()
                           Assert.Equal("G0<CR>", Form.TextBox2.Text)
                           Form.RadioButton6.PerformClick()
                           Assert.Equal("47 30 0D ", Form.TextBox2.Text)
                           ' Leaving terminal mode returns the port status to Idle.
                           Form.Button7.PerformClick()
                           Assert.True(WaitUntil(Function() Form.Label2.Text = "Current Status: Idle    Idle"))
                       End Sub)
        End Using
    End Sub
End Class
