''' <summary>
''' Checks sending files to M1, receiving files from it and managing its queue, all through the
''' forms Form1 opens for the first machine. Send opens Send_file_form, selects a file by name,
''' checks any radio buttons named in Options and clicks Button1. Folder gives a subfolder of the
''' server's Files\M1. The tests compare the server's queue file, the CNC memory and Receive folders
''' and the client's Queue with what the forms were asked to do. They use WaitUntil wherever the
''' server or a folder watcher acts later.
''' </summary>
Public Class SendReceiveTests

    Private Sub Send(ByVal Main As Form1, ByVal Name As String, ByVal ParamArray Options() As String)
        Dim F As Send_file_form = OpenFunction(Of Send_file_form)(Main, Main.cmdSend)
        ' First throws when no item has that text, which fails the test at once.
        F.ListView1.Items.Cast(Of ListViewItem)().First(Function(I) I.Text = Name).Selected = True
        For Each O As String In Options
            ' Options are control names searched for anywhere under the form. Checking a radio
            ' button clears the others in its container, so the last option given in a group wins.
            CType(F.Controls.Find(O, True)(0), RadioButton).Checked = True
        Next
        F.Button1.PerformClick()
    End Sub

    Private Function Folder(ByVal Server As StandIn, ByVal Name As String) As String
        Return IO.Path.Combine(Server.Share, "Files", "M1", Name)
    End Function

    <Fact>
    Public Sub SentFilesStandInTheQueueInOrderAndManageQueueReordersAndSavesThem()
        Using Server As New StandIn("M1")
            For Each Name As String In {"P1.nc", "P2.nc", "P3.nc"}
                IO.File.WriteAllText(IO.Path.Combine(Folder(Server, "Send"), Name), "%" & vbCrLf & Name & vbCrLf)
            Next
            OnUiThread(Sub()
                           Dim Main As Form1 = LogOn()
                           Dim Send As String = Folder(Server, "Send") & "\"
                           ' P1 is sent with the defaults. P2 with RadioButton4 lands above it,
                           ' and P3 with RadioButton2 lands at the bottom marked (DRIP FEED),
                           ' giving P2, P1, P3.
                           Me.Send(Main, "P1.nc")
                           Me.Send(Main, "P2.nc", "RadioButton4")
                           Me.Send(Main, "P3.nc", "RadioButton2")
                           Assert.Equal({Send & "P2.nc", Send & "P1.nc", Send & "P3.nc (DRIP FEED)"}, IO.File.ReadAllLines(Server.Path("Queue list for M1")))
                           Dim Q As Manage_queue = OpenFunction(Of Manage_queue)(Main, Main.CmdManageQueue)
                           Assert.Equal("P3.nc (DRIP FEED)", Q.ListView1.Items(2).Text)
                           ' Moving the third entry with Button1 and saving with Button6 leaves
                           ' the file as P2, P3, P1, and Form1 must not stay locked.
                           Q.ListView1.Items(2).Selected = True
                           Q.Button1.PerformClick()
                           Q.Button6.PerformClick()
                           Assert.Equal({Send & "P2.nc", Send & "P3.nc (DRIP FEED)", Send & "P1.nc"}, IO.File.ReadAllLines(Server.Path("Queue list for M1")))
                           Assert.False(Main.LockControls)
                           ' An empty middle line written straight into the queue file must reach
                           ' the client as an empty Queue(0, 1). The reopened form then lists P1
                           ' at index 1, with its folder in the second column.
                           IO.File.WriteAllLines(Server.Path("Queue list for M1"), {Send & "P2.nc", "", Send & "P1.nc"})
                           Assert.True(WaitUntil(Function() Main.Client.Queue(0, 1) = ""))
                           Q = OpenFunction(Of Manage_queue)(Main, Main.CmdManageQueue)
                           Assert.Equal({"P1.nc", Folder(Server, "Send")}, {Q.ListView1.Items(1).Text, Q.ListView1.Items(1).SubItems(1).Text})
                           Assert.Empty(Messages)
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub AFileSentNowIsSentByTheServerAndLeavesTheQueue()
        Using Server As New StandIn("M1")
            IO.File.WriteAllText(IO.Path.Combine(Folder(Server, "Send"), "O1000.nc"), "%" & vbCrLf & "O1000" & vbCrLf & "%" & vbCrLf)
            OnUiThread(Sub()
                           Dim Main As Form1 = LogOn()
                           ' With RadioButton6 the server is expected to send the file at once.
                           ' The file must appear in M1's CNC memory folder and the queue must end
                           ' empty; both are waited for, since the server acts on its own.
                           Send(Main, "O1000.nc", "RadioButton6")
                           Assert.True(WaitUntil(Function() IO.File.Exists(IO.Path.Combine(Server.Share, "CNC memory", "M1", "O1000.nc"))))
                           Assert.True(WaitUntil(Function() Main.Client.Queue(0, 0) = ""))
                           Assert.Equal("", IO.File.ReadAllText(Server.Path("Queue list for M1")))
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub AFileReceivedIsWrittenWhereTheUserChose()
        Using Server As New StandIn("M1")
            OnUiThread(Sub()
                           Dim Main As Form1 = LogOn()
                           Dim F As Receive_form = OpenFunction(Of Receive_form)(Main, Main.cmdReceive)
                           ' The Receive folder is preselected, and clicking Button1 with no file
                           ' name must leave the form open.
                           Assert.Equal(Folder(Server, "Receive"), F.ListBox1.SelectedItem)
                           F.Button1.PerformClick()
                           Assert.True(F.Visible)
                           F.TextBox1.Text = "O2000.nc"
                           F.RadioButton3.Checked = True
                           F.Button1.PerformClick()
                           Assert.True(WaitUntil(Function() IO.File.Exists(IO.Path.Combine(Folder(Server, "Receive"), "O2000.nc"))))
                           ' The received file must hold the text the server writes for it, in the
                           ' folder that was chosen.
                           Assert.Contains("STAND-IN PROGRAM", IO.File.ReadAllText(IO.Path.Combine(Folder(Server, "Receive"), "O2000.nc")))
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub SendingNoFileOrAFileThatDoesNotExistNowQueuesAndSendsNothing()
        Using Server As New StandIn("M1")
            ' Gone.nc exists while the form lists it and is deleted just before the send.
            ' Waiting.nc is already queued as a drip feed entry, which must survive.
            Dim Gone As String = IO.Path.Combine(Folder(Server, "Send"), "Gone.nc")
            Dim Waiting As String = IO.Path.Combine(Server.Share, "Waiting.nc")
            IO.File.WriteAllText(Gone, "%")
            IO.File.WriteAllText(Waiting, "%")
            IO.File.WriteAllText(Server.Path("Queue list for M1"), Waiting & " (DRIP FEED)" & vbCrLf)
            OnUiThread(Sub()
                           Dim Main As Form1 = LogOn()
                           Dim F As Send_file_form = OpenFunction(Of Send_file_form)(Main, Main.cmdSend)
                           F.RadioButton6.Checked = True
                           ' With no file selected, Button1 must do nothing and leave the form
                           ' open.
                           F.Button1.PerformClick()
                           Assert.True(F.Visible)
                           F.ListView1.Items(0).Selected = True
                           IO.File.Delete(Gone)
                           F.Button1.PerformClick()
                           ' The missing file is reported in exactly one message box, with its
                           ' full path.
                           Assert.Equal({"Client exception:  File " & Folder(Server, "Send") & "\Gone.nc not found"}, Messages)
                           ' Three seconds without any file in the CNC memory folder show that
                           ' nothing was sent, so WaitUntil returning False is the expected
                           ' outcome here.
                           Assert.False(WaitUntil(Function() IO.Directory.GetFiles(IO.Path.Combine(Server.Share, "CNC memory", "M1")).Length > 0, 3))
                           Assert.Equal({Waiting & " (DRIP FEED)"}, IO.File.ReadAllLines(Server.Path("Queue list for M1")))
                       End Sub)
        End Using
    End Sub
End Class
