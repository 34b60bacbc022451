' Stand-in for the DNC server, for running and testing the client here: no serial ports; a folder stands for each CNC's memory.
' mono PlusServer.exe <share folder> <machine> [<machine> ...] [admin=NAME] [password=PW] [pcname=NAME]
Module PlusServer
    ''' <summary>
    ''' Main treats the first bare argument as the share folder and every later one as a machine,
    ''' writes the status, security, machine-list and log files into the share, sets each machine
    ''' up, then polls in an endless loop with a 100 ms pause, ignoring any exception a poll throws.
    ''' Each poll sets up the machines again once the machine list has changed and stood for a
    ''' second. It also tracks client token renewals and confirmations, turns client event files
    ''' into security-log lines, and copies terminal TX data back as RX for machines held in the
    ''' in-memory Terminal list. Finally it runs the first line of any Server command file. A
    ''' command names one machine or "all", with an optional receive path after "|". Machine
    ''' commands rewrite the machine's status file, and the send and receive commands copy programs
    ''' between the queue, the machine's memory folder and the receive path.
    ''' </summary>
    Dim Share As String = ""
    Dim Terminal As New List(Of String)
    Dim Renewed As New Dictionary(Of String, DateTime)
    Dim Listed As DateTime
    Dim Serial As String = "COM1|BAUD3|1|0/7|1|3|%CRLF|%|YES|YES|NO|5|YES|NO||7|3|0|0|0|0|0|1|0|NO|2|<18>|%|0|0|0||1|1|0|0|0|1|0||0|0||0|0||0|0|0|2|1|CTS" & New String("|"c, 19) & "0|0|0|0|120"
    Dim Commands As String = "O|:|GET-||PUT-|BEGIN|FINISH|PROG||:|\|||1|YES|10|||1||1|RESET||||0||||LAUNCH-||0||0|0||0|0" & New String("|"c, 48) & "1|0||0|0"

    Sub Main(ByVal args() As String)
        Dim Admin As String = "Admin"
        Dim Password As String = "admin"
        Dim PcName As String = My.Computer.Name
        Dim Machines As New List(Of String)

        For Each a As String In args
            If a.StartsWith("admin=") Then
                Admin = Mid(a, 7)
            ElseIf a.StartsWith("password=") Then
                Password = Mid(a, 10)
            ElseIf a.StartsWith("pcname=") Then
                PcName = Mid(a, 8)
            ElseIf Share = "" Then
                Share = IO.Path.GetFullPath(a)
            Else
                Machines.Add(a)
            End If
        Next

        IO.Directory.CreateDirectory(Share)
        Write_encrypted_file(F("Server status"), {"Stand-in 1.0", "N/A", "English", "128", "5", "0", PcName, "N/A", "N/A", "123456789", "Unlicensed", "Dummy message", Today.ToString("yyyy-MM-dd")})
        If Not IO.File.Exists(F("Security.dta")) Then Write_encrypted_file(F("Security.dta"), {"10|0[0]0{0", Admin & "|" & Password & "|All machines||255|127"})
        Write_if_missing("PC-DNC Plus IO device list", Join(Machines.ToArray(), "|"))
        Write_if_missing("Security log", "")
        Write_if_missing("Exception.log", "")
        For Each M As String In Machines
            Set_up(M)
        Next

        Console.WriteLine("PlusServer ready at " & Share)
        Do
            Try
                Poll()
            Catch ex As Exception
            End Try
            Threading.Thread.Sleep(100)
        Loop
    End Sub

    Function F(ByVal Name As String) As String
        Return IO.Path.Combine(Share, Name)
    End Function

    Function Memory(ByVal M As String) As String
        Return IO.Path.Combine(Share, "CNC memory", M)
    End Function

    ''' <summary>
    ''' Gives a machine the files and folders that it lacks, as the server does for each machine in its list.
    ''' </summary>
    Sub Set_up(ByVal M As String)
        Dim Send As String = IO.Path.Combine(Share, "Files", M, "Send")
        Dim Receive As String = IO.Path.Combine(Share, "Files", M, "Receive")
        IO.Directory.CreateDirectory(Send)
        IO.Directory.CreateDirectory(Receive)
        IO.Directory.CreateDirectory(Memory(M))
        Write_if_missing("Directory list for " & M, "Windows|" & Receive & "|" & Send & "|O8888|O8889|||||0|1|.BIN|0|||||||.MAZ|||||False|Fusion|0||0|")
        Write_if_missing("PC-DNC Plus COM port settings for " & M, Serial)
        Write_if_missing("Command list for " & M, Commands)
        Write_if_missing("Status of " & M, "Closed|Idle")
        Write_if_missing("Queue list for " & M, "")
        Write_if_missing("Activity file for " & M, "")
    End Sub

    Sub Write_if_missing(ByVal Name As String, ByVal Lines As String)
        If Lines <> "" Then Lines = Lines.Replace("|", vbCrLf) & vbCrLf
        If Not IO.File.Exists(F(Name)) Then IO.File.WriteAllText(F(Name), Lines)
    End Sub

    Sub Write_encrypted_file(ByVal Fname As String, ByVal Data() As String)
        Dim Bytes As New List(Of Byte)
        For Each s As String In Data
            Dim Start As Integer = Asc(Mid(s, Math.Max(Len(s) - 1, 1), 1))
            Dim Line2 As New List(Of Byte)
            Bytes.Add(CByte(Start + 116))
            For Each c As Char In s
                Bytes.Add(CByte(Asc(c) + Start))
                Line2.Add(CByte(Asc(c) + 128 - Start))
                Start = Asc(c)
            Next
            Bytes.AddRange(New Byte() {13, 10})
            Bytes.AddRange(Line2)
            Bytes.AddRange(New Byte() {13, 10})
        Next
        IO.File.WriteAllBytes(Fname, Bytes.ToArray())
    End Sub

    Sub Poll()
        Dim Name As String = ""
        Dim Text() As String
        Dim Line As String = ""

        ' A machine that a client adds is set up once the changed list has stood for a second, after the client has copied its settings.
        Dim Changed As DateTime = IO.File.GetLastWriteTime(F("PC-DNC Plus IO device list"))
        If Changed <> Listed And Changed < Now.AddSeconds(-1) Then
            For Each M As String In IO.File.ReadAllLines(F("PC-DNC Plus IO device list"))
                If M <> "" Then Set_up(M)
            Next
            Listed = Changed
        End If
        For Each Token As String In Renewed.Keys.ToList()
            If Not IO.File.Exists(F(Token)) Then Renewed.Remove(Token)
        Next
        For Each File As String In IO.Directory.GetFiles(Share, "Client *")
            Name = IO.Path.GetFileName(File)
            If Name.EndsWith(" renewal") Then
                Renewed(Mid(Name, 1, Len(Name) - 8)) = Now
                IO.File.Delete(File)
            ElseIf Name.StartsWith("Client token ") Then
                ' A client renews its token every 10 seconds; one that stops for 30 seconds has gone.
                If Not Renewed.ContainsKey(Name) Then Renewed(Name) = Now
                If Now.Subtract(Renewed(Name)).TotalSeconds > 30 Then
                    IO.File.Delete(File)
                    Renewed.Remove(Name)
                ElseIf Not IO.File.Exists(F("Client " & Mid(Name, 14) & " confirmation")) Then
                    IO.File.WriteAllText(F("Client " & Mid(Name, 14) & " confirmation"), "Confirmed" & vbCrLf)
                End If
            ElseIf Name.EndsWith(" confirmation") Then
                If Not IO.File.Exists(F("Client token " & Mid(Name, 8, Len(Name) - 20))) Then IO.File.Delete(File)
            ElseIf Name.StartsWith("Client event ") Then
                Text = IO.File.ReadAllLines(File)
                Line = Now & "  " & Text(1) & "  " & Text(0) & vbCrLf
                IO.File.Delete(File)
                IO.File.AppendAllText(F("Security log"), Line)
            End If
        Next

        For Each M As String In Terminal
            If IO.File.Exists(F("Terminal TX data for " & M)) Then
                Line = IO.File.ReadAllText(F("Terminal TX data for " & M))
                If Line <> "" Then
                    IO.File.Delete(F("Terminal TX data for " & M))
                    IO.File.WriteAllText(F("Terminal RX data for " & M), Line)
                End If
            End If
        Next

        If IO.File.Exists(F("Server command")) Then
            Text = IO.File.ReadAllLines(F("Server command"))
            If Text.Length <> 0 Then
                IO.File.Delete(F("Server command"))
                Do_command(Text(0))
            End If
        End If
    End Sub

    Sub Do_command(ByVal Line As String)
        Dim Cmd As String = Split(Line, " ")(0)
        Dim Target As String = Mid(Line, Len(Cmd) + 2)
        Dim Rx As String = ""
        Dim Name As String = ""
        Dim Found As Boolean = False

        If Cmd = "reboot" Then
            ' The client reads a message as soon as it appears, so each is written in a subfolder first and moved into place whole.
            IO.Directory.CreateDirectory(F("Outgoing"))
            For Each File As String In IO.Directory.GetFiles(Share, "Client token *")
                If Not File.EndsWith(" renewal") Then
                    Name = "Message for client " & Mid(IO.Path.GetFileName(File), 14)
                    IO.File.WriteAllText(IO.Path.Combine(F("Outgoing"), Name), "Your PC-DNC Pro server is rebooting" & vbCrLf & "You must log on again when the server resumes")
                    IO.File.Delete(F(Name))
                    IO.File.Move(IO.Path.Combine(F("Outgoing"), Name), F(Name))
                End If
            Next
            Exit Sub
        End If

        If InStr(Target, "|") <> 0 Then
            Rx = Mid(Target, InStr(Target, "|") + 1)
            Target = Microsoft.VisualBasic.Left(Target, InStr(Target, "|") - 1)
        End If

        For Each M As String In IO.File.ReadAllLines(F("PC-DNC Plus IO device list"))
            If M <> "" And (M = Target Or Target = "all") Then
                Found = True
                Try
                    Do_machine_command(Cmd, M, Rx)
                Catch ex As Exception
                    Log_exception(Line & ": " & ex.Message)
                End Try
            End If
        Next
        If Not Found Then Log_exception(Line & ": machine '" & Target & "' is not in the machine list")
    End Sub

    Sub Do_machine_command(ByVal Cmd As String, ByVal M As String, ByVal Rx As String)
        Dim Queue As New List(Of String)
        Dim Source As String = ""
        Dim Program As String = "%" & vbCrLf & "O0001 (STAND-IN PROGRAM)" & vbCrLf & "G0 X0 Y0" & vbCrLf & "M30" & vbCrLf & "%" & vbCrLf
        Dim Newest As String = ""

        Select Case Cmd
            Case "open"
                Set_status(M, "Idle")
            Case "close"
                Set_status(M, "Closed")
            Case "reset"
                Set_status(M, "Variables cleared & reset")
                Threading.Thread.Sleep(500)
                Set_status(M, "Idle")
            Case "crash"
                Set_status(M, "Thread halted - COM port closed")
            Case "terminal"
                Terminal.Add(M)
                Set_status(M, "Terminal mode")
            Case "exitterminal"
                Terminal.Remove(M)
                Set_status(M, "Idle")
            Case "loadfromqueue", "sendnow"
                Queue.AddRange(IO.File.ReadAllLines(F("Queue list for " & M)))
                If Queue.Count = 0 Then
                    Log_exception(Cmd & " " & M & ": the queue is empty")
                    Exit Sub
                End If
                Source = Queue(0).Replace(" (DRIP FEED)", "").Replace("\", "/")
                IO.Directory.CreateDirectory(Memory(M))
                IO.File.Copy(Source, IO.Path.Combine(Memory(M), IO.Path.GetFileName(Source)), True)
                Set_status(M, "Sending file: " & Source)
                Queue.RemoveAt(0)
                IO.File.WriteAllLines(F("Queue list for " & M), Queue)
                Activity(M, "File sent: " & Source)
                Threading.Thread.Sleep(1000)
                Set_status(M, "Idle")
            Case "receiveuntiltimeout", "receiveuntilpercent", "receiveuntilreset"
                Rx = Rx.Replace("\", "/")
                If IO.Directory.Exists(Memory(M)) Then
                    For Each File As String In IO.Directory.GetFiles(Memory(M))
                        If Newest = "" OrElse IO.File.GetLastWriteTime(File) > IO.File.GetLastWriteTime(Newest) Then Newest = File
                    Next
                End If
                If Newest <> "" Then Program = IO.File.ReadAllText(Newest)
                IO.File.WriteAllText(Rx, Program)
                Set_status(M, "Receiving file: " & Rx)
                Activity(M, "File received: " & Rx)
                Threading.Thread.Sleep(1000)
                Set_status(M, "Idle")
        End Select
    End Sub

    Sub Set_status(ByVal M As String, ByVal PortStatus As String)
        IO.File.WriteAllText(F("Status of " & M), PortStatus & vbCrLf & "Idle" & vbCrLf)
    End Sub

    Sub Activity(ByVal M As String, ByVal Text As String)
        IO.File.AppendAllText(F("Activity file for " & M), Now & "  " & Text & vbCrLf)
    End Sub

    Sub Log_exception(ByVal Text As String)
        IO.File.AppendAllText(F("Exception.log"), Now & "  " & Text & vbCrLf)
    End Sub
End Module
