''' <summary>
''' Runs PlusClient directly against a StandIn server, and against a folder with no server.
''' Connecting must read the machine list and each machine's directory settings and leave a
''' confirmation for client 0, and disconnecting must remove that client's token.
''' </summary>
Public Class ConnectTests

    <Fact>
    Public Sub ConnectsToTheServerReadsItsMachinesAndDisconnects()
        Using Server As New StandIn("M1", "M2")
            OnUiThread(Sub()
                           Dim Client As New PlusClient
                           Client.AttemptToConnect("Test", Server.Share)
                           Assert.True(Client.Server.Connected)
                           ' The two machines are followed by an empty string, so the first three
                           ' entries are compared.
                           Assert.Equal({"M1", "M2", ""}, Client.Machine_list.Take(3))
                           Assert.Equal({IO.Path.Combine(Server.Share, "Files", "M1", "Send")}, Client.DirectoryInfo(0).SendDirectoriesList)
                           Assert.Equal("*.*;*.BIN;*.MAZ", Client.DirectoryInfo(0).ExtensionFilter)
                           Assert.True(IO.File.Exists(Server.Path("Client 0 confirmation")))
                           Client.Disconnect()
                           Assert.False(Client.Server.Connected)
                           Assert.False(IO.File.Exists(Server.Path("Client token 0")))
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ConnectingWhereNoServerIsRaisesTheClientsMessage()
        OnUiThread(Sub()
                       Dim Client As New PlusClient
                       Dim Message As String = ""
                       AddHandler Client.ExceptionThrown, Sub(Name, Path, Text) Message = Text
                       ' The temp folder has no Server status file, so the connection fails and
                       ' its message reaches the ExceptionThrown handler.
                       Client.AttemptToConnect("Test", IO.Path.GetTempPath())
                       Assert.False(Client.Server.Connected)
                       Assert.StartsWith("Server status file not found", Message)
                   End Sub)
    End Sub
End Class
