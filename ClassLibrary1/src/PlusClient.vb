Public Class PlusClient

    ''' <summary>
    ''' Server-wide state. AttemptToConnect fills the descriptive fields from the encrypted server
    ''' status file, the connection fields track the current session, and the four Boolean command
    ''' flags are one-shot requests that Timer2_Tick clears before it writes a command addressed to
    ''' all ports.
    ''' </summary>
    Public Structure Servers
        Dim Name As String
        Dim Language As String
        ''' <summary>
        ''' Set True only inside Connected, and set back to False by Disconnect, or by Timer1_Tick
        ''' when the client token file has disappeared; many public methods test it before they
        ''' touch the server folder.
        ''' </summary>
        Dim Connected As Boolean
        Dim Version As String
        Dim CustomerName As String
        Dim CustomerCityState As String
        Dim ServerComputerName As String
        Dim SecurityNumber As String
        ''' <summary>
        ''' Upper bound of the client token search in AttemptToConnect: tokens are numbered 1 to
        ''' this value, and number 0 is kept for a client running on the server's own computer.
        ''' </summary>
        Dim MaxNumberOfClients As UInt16
        ''' <summary>
        ''' Is 0 for a client on the server computer, otherwise the token number claimed in
        ''' AttemptToConnect; it forms part of the token, renewal, confirmation, client event and
        ''' client message file names.
        ''' </summary>
        Dim AssignedClientNumber As UInt16
        Dim MaxNumberOfMachines As UInt16
        ''' <summary>
        ''' Count of non-blank lines read from the IO device list file by Read_IO_device_list, not
        ''' the number of names in Machine_list when that list holds only the permitted machines.
        ''' </summary>
        Dim NumberOfMachinesConfigured As UInt16
        Dim MaxNumberofMonitorPorts As UInt16
        ''' <summary>
        ''' Absolute folder from System.IO.Path.GetFullPath; every server file name is built by
        ''' appending a backslash and a fixed name to it, and Disconnect resets it to an empty
        ''' string.
        ''' </summary>
        Dim Path As String
        ''' <summary>
        ''' Event filter set by the host: when empty, queue, activity and status events are raised
        ''' for every machine, otherwise only for the machine whose name equals this value exactly.
        ''' </summary>
        Dim WatchPort As String
        ''' <summary>
        ''' Timer2_Tick polls these flags in the order OpenAllPorts, CloseAllPorts,
        ''' HaltResetAllPorts, HaltResetServer and handles only one per tick; each is cleared before
        ''' its command is written, so setting it again later issues a fresh command.
        ''' </summary>
        Dim HaltResetServer As Boolean
        Dim OpenAllPorts As Boolean
        Dim CloseAllPorts As Boolean
        Dim HaltResetAllPorts As Boolean
        Dim License As String
        Dim MessageForClients As String
        Dim InstallDate As String
    End Structure

    ''' <summary>
    ''' Per-machine one-shot requests, indexed like Machine_list. Host code sets a flag and
    ''' Timer2_Tick, on its next tick, clears it and writes the matching command word;
    ''' TerminalTXString instead holds text waiting for Timer3_Tick to hand over to the server.
    ''' </summary>
    Public Structure PortCommands
        Dim OpenPort As Boolean
        Dim ClosePort As Boolean
        Dim ResetPort As Boolean
        Dim HaltResetPort As Boolean
        Dim EnterTerminalMode As Boolean
        Dim ExitTerminalMode As Boolean
        Dim SendNow As Boolean
        Dim ResetFile As Boolean
        Dim TerminalTXString As String
        Dim LoadFromQueue As Boolean
    End Structure

    Public Server As Servers
    ''' <summary>
    ''' Name of the machine whose settings Read_configs last loaded into SerialConfigs,
    ''' CommandConfigs and DirectoryConfigs; DirectoryListWatcher_Changed compares against it to
    ''' decide whether the open configuration must be re-read. It is set even when Read_configs then
    ''' fails its checks.
    ''' </summary>
    Public MachineLoadedInArrays As String

    ''' <summary>
    ''' Every non-blank line of the IO device list file, in file order. It is declared with upper
    ''' bound 128, so it has 129 slots, 0 to 128, which is why the loops in this class run until the
    ''' index passes 128.
    ''' </summary>
    Public Full_Machine_list(128) As String
    ''' <summary>
    ''' Names shown to the host and the source of each machine index: a name's slot here is its
    ''' index in PortStatus, MachineStatus, Queue, PortCommand, DirectoryInfo and
    ''' PrimaryReceiveDirectory. Read_IO_device_list makes it either the same array object as
    ''' Full_Machine_list or a clone of the user's permitted list, and an empty string marks an
    ''' unused slot.
    ''' </summary>
    Public Machine_list(128) As String
    ''' <summary>
    ''' First line of the server's status file for each machine, refreshed by Connected and by
    ''' StatusWatcher_Changed.
    ''' </summary>
    Public PortStatus(128) As String
    ''' <summary>
    ''' Second line of the same per-machine status file, refreshed at the same points as PortStatus.
    ''' </summary>
    Public MachineStatus(128) As String
    ''' <summary>
    ''' In-memory copy of each machine's queue list file: the first subscript is the machine index
    ''' and the second the position, slot 0 being the top of the queue, with an empty string marking
    ''' a free slot.
    ''' </summary>
    Public Queue(128, 128) As String
    ''' <summary>
    ''' One request record per machine index, read and cleared by Timer2_Tick.
    ''' </summary>
    Public PortCommand(128) As PortCommands
    ''' <summary>
    ''' Per-machine folder information built by LoadDirectoryData from the machine's directory list
    ''' file; the folder lists are resized to fit the comma-separated entries found there.
    ''' </summary>
    Public Structure Directorydata
        Dim AutoQueueDirectory As String
        Dim ReceiveDirectoriesList() As String
        Dim SendDirectoriesList() As String
        Dim ExtensionFilter As String
        Dim SearchUnder As Boolean
    End Structure
    ''' <summary>
    ''' Indexed by machine index; an entry stays empty until LoadDirectoryData has run for that
    ''' machine.
    ''' </summary>
    Public DirectoryInfo(128) As Directorydata

    ''' <summary>
    ''' Security settings plus the permissions of the selected user. Read_UserNames fills the
    ''' file-wide settings, UserNames and Passwords; ReadSecurity fills the selected user, the
    ''' permitted machine list and the Boolean permission flags; WriteUserNames writes the file-wide
    ''' settings back to the security data file.
    ''' </summary>
    Public Structure SecurityData
        Dim UserNames() As String
        Dim Passwords() As String
        Dim SecurityFileIsValid As Boolean
        Dim Enabled As Boolean
        Dim PermittedMachineList() As String
        Dim Configurepermitted As Boolean
        Dim ResetDncWindowPermitted As Boolean
        Dim MidFileRestartPermitted As Boolean
        Dim ToolBreakEditPermitted As Boolean
        Dim QueueFilesAndEditQueue As Boolean
        Dim EditAndCompareFilesPermitted As Boolean
        Dim FileSaveInEditorPermitted As Boolean
        Dim DisplayMonitoringData As Boolean
        Dim ConfigurePagingSystem As Boolean
        Dim ConfigureGaugingSystem As Boolean
        Dim ConfigureToolingSystem As Boolean
        Dim ShutDownPlusClient As Boolean
        Dim DeleteFilesPermitted As Boolean
        Dim RenameFilesPermitted As Boolean
        Dim AllFunctionsPermitted As Boolean
        Dim MachineListShowsOnlyPermittedMachines As Boolean
        Dim MachineListShowsBlank As Boolean
        Dim LogOffClientIfInactiveForMinutes As Integer
        Dim LogOffUserIfInactiveForMinutes As Integer
        Dim MaxSizeOfSecurityLogBytes As Integer
        Dim SelectedUserName As String
        Dim SelectedPassword As String
        Dim NumberOfPermittedMachines As Integer
        Dim QueueFromInputDir As Boolean
        Dim SaveFilesInEditor As Boolean
        Dim ShowAllMachines As Boolean
    End Structure
    Public Security As SecurityData

    ''' <summary>
    ''' Line-per-slot images of one machine's COM port settings, command list and directory list
    ''' files. Read_configs fills them with defaults and then overwrites them from the files;
    ''' Save_Configs writes back fixed line counts of 75, 90 and 30.
    ''' </summary>
    Public SerialConfigs(128) As String
    Public CommandConfigs(128) As String
    Public DirectoryConfigs(128) As String
    ''' <summary>
    ''' User interface strings addressed by number, slots 0 to 1024; Load_default_english_captions
    ''' fills them and a language file loaded by Get_language_captions replaces them line by line.
    ''' </summary>
    Public Caption(1024) As String
    ''' <summary>
    ''' Raw user records read from the security data file, one per slot starting at 0; ReadSecurity
    ''' and WriteUserNames work from these strings rather than from the parsed Security fields.
    ''' </summary>
    Public Users(256) As String
    Public Baudrate(128) As String
    Public COMport(128) As String
    ''' <summary>
    ''' Second line of each machine's directory list file, which may hold several comma-separated
    ''' folders; HowManyFiles uses only the part before the first comma.
    ''' </summary>
    Public PrimaryReceiveDirectory(128) As String


    ''' <summary>
    ''' Each watcher is pointed at Server.Path with a file-name filter in Connected and reset in
    ''' Idle. FileSystemWatcher raises its events on worker threads when no SynchronizingObject is
    ''' set, so the handlers below and the events they raise run off the host's UI thread.
    ''' </summary>
    Private WithEvents QueueWatcher As New System.IO.FileSystemWatcher
    Private WithEvents StatusWatcher As New System.IO.FileSystemWatcher
    Private WithEvents TerminalWatcher As New System.IO.FileSystemWatcher
    Private WithEvents ActivityLogWatcher As New System.IO.FileSystemWatcher
    Private WithEvents MachineListWatcher As New System.IO.FileSystemWatcher
    Private WithEvents DirectoryListWatcher As New System.IO.FileSystemWatcher
    Private WithEvents ServerStatusWatcher As New System.IO.FileSystemWatcher
    Private WithEvents SecurityLogWatcher As New System.IO.FileSystemWatcher
    Private WithEvents ServerErrorWatcher As New System.IO.FileSystemWatcher
    Private WithEvents ClientMessageWatcher As New System.IO.FileSystemWatcher
    ''' <summary>
    ''' Timer1 renews the client token every 10 seconds, Timer2 polls command flags every 500 ms and
    ''' Timer3 sends pending terminal text; Windows Forms timers tick on the thread that runs the
    ''' message loop, so they fire only while one is running.
    ''' </summary>
    Private WithEvents Timer1 As New System.Windows.Forms.Timer
    Private WithEvents Timer2 As New System.Windows.Forms.Timer
    Private WithEvents Timer3 As New System.Windows.Forms.Timer
    ''' <summary>
    ''' Events raised toward the host. Many methods catch their own errors and report them only
    ''' through ExceptionThrown, passing the server name, the server path and a message, instead of
    ''' throwing to the caller.
    ''' </summary>
    Public Event TerminalModeRX(ByVal Machine_index As Integer, ByVal MachineName As String, ByVal Text As String)
    Public Event ExceptionThrown(ByVal ServerName As String, ByVal ServerPath As String, ByVal Message As String)
    Public Event Activity_log_changed(ByVal Machine_index As Integer, ByVal MachineName As String)
    Public Event Port_status_changed(ByVal Machine_index As Integer, ByVal MachineName As String, ByVal Status As String)
    Public Event Machine_status_changed(ByVal Machine_index As Integer, ByVal MachineName As String, ByVal Status As String)
    Public Event QueueChanged(ByVal Machine_index As Integer, ByVal MachineName As String)
    ''' <summary>
    ''' Raised with Connected True after a successful connection and with False on disconnect, lost
    ''' token, server restart or shutdown; the message text tells these cases apart, and the license
    ''' update also reports through it.
    ''' </summary>
    Public Event Connect_status_changed(ByVal Connected As Boolean, ByVal ServerName As String, ByVal MaxPermittedClients As UInt16, ByVal AssignedClientNumber As UInt16, ByVal Message As String)
    Public Event Security_log_changed()
    Public Event Server_error_log_changed()
    Public Event MessageToClient(ByVal Message As String)

    ''' <summary>
    ''' ThreadStatic gives one reader per thread, shared by every instance on that thread; watcher
    ''' handlers running on worker threads therefore use their own copy, which is Nothing until that
    ''' thread has opened a file.
    ''' </summary>
    <ThreadStatic()> Private Shared TempReader As System.IO.StreamReader
    ''' <summary>
    ''' A single writer field reused by every method that writes a server file; each use opens,
    ''' writes and closes it before going on.
    ''' </summary>
    Private TempWriter As System.IO.StreamWriter
    ''' <summary>
    ''' Decoded lines of an encrypted file read by Read_encrypted_file, and the staging area filled
    ''' before Write_encrypted_file; slot order follows the order of line pairs in the file.
    ''' </summary>
    Private File_data(128) As String
    ''' <summary>
    ''' Byte buffers holding the two encoded lines of one string; the index fields record the last
    ''' used position in each, as set by Encrypt or by Read_encrypted_file.
    ''' </summary>
    Private BCrypt1(1024) As Byte
    Private BCrypt2(1024) As Byte
    Private BCrypt1_index As Integer
    Private BCrypt2_index As Integer
    ''' <summary>
    ''' Set by Timer2_Tick when a machine enters terminal mode: the TX data file that Timer3_Tick
    ''' writes and the machine index that TerminalWatcher_Changed reports with each reply.
    ''' </summary>
    Private Terminal_send_file As String
    Private Terminal_index As Integer

    ''' <summary>
    ''' Appends a file to the end of a machine's queue, both as a new line in the queue list file
    ''' and in the first free slot of the Queue row, then records a client event. The existence
    ''' check uses the name without the trailing " (DRIP FEED)" marker, but the full name is what
    ''' gets stored.
    ''' </summary>
    Public Sub AddToBottomOfQueue(ByVal MachineName As String, ByVal Filename As String)
        Dim Qfname As String
        Dim Sfname As String
        Dim i As Integer
        Dim Machine_index As Integer
        Qfname = ""
        Sfname = ""
        i = 0
        Machine_index = -1

        If Server.Connected = False Then
            RaiseEvent ExceptionThrown("", "", "Not connected to Plus Server")
            Exit Sub
        End If

        'Find machine_index corresponding to the machine name
        i = 0
        ' Linear search over all 129 slots of Machine_list; the first equal name gives the machine
        ' index, and -1 remains when none matches.
        Do
            If MachineName = Machine_list(i) Then
                Machine_index = i
                Exit Do
            End If
            i = i + 1
        Loop Until i > 128
        If Machine_index = -1 Then
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Machine name is not in machine list")
            Exit Sub
        End If

        Sfname = Filename
        ' Example: 'C:\NC\P1.NC (DRIP FEED)' gives InStr 12, the position of the space, so Mid
        ' keeps characters 1 to 11, 'C:\NC\P1.NC', for the existence test.
        i = InStr(Sfname, " (DRIP FEED)")
        If i <> 0 Then
            Sfname = Mid(Sfname, 1, i - 1)
        End If
        If System.IO.File.Exists(Sfname) = False Then
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, "File " & Filename & " not found")
            Exit Sub
        End If


        Try
            ' The watcher is kept off while this client writes the file itself, so
            ' QueueWatcher_Changed does not reload the row that this method is about to update in
            ' memory.
            QueueWatcher.EnableRaisingEvents = False

            Qfname = Server.Path & "\Queue list for " & MachineName
            ' True opens the file in append mode, creating it when it does not exist yet.
            TempWriter = New System.IO.StreamWriter(Qfname, True)
            TempWriter.WriteLine(Filename)
            TempWriter.Close()

            Threading.Thread.Sleep(100)

            'Put the file into the first empty slot of the queue array
            i = 0
            ' If all 129 slots are taken the loop ends without storing the name, so the file then
            ' holds an entry the array lacks until the row is next reloaded from the file.
            Do
                If Queue(Machine_index, i) = "" Then
                    Queue(Machine_index, i) = Filename
                    Exit Do
                End If
                i = i + 1
            Loop Until i > 128

            QueueWatcher.EnableRaisingEvents = True

            ' Report_Security_Event has no error handling of its own; a failure there lands in the
            ' catch below and is reported as a queue file failure, although the queue file was
            ' already written.
            Report_Security_Event("File " & Filename & " added to bottom of queue for machine '" & MachineName & "'")

        Catch ex As Exception
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Unable to write to Queue list file")
            QueueWatcher.EnableRaisingEvents = True
            Exit Sub
        End Try

    End Sub

    Public Sub AddToTopOfQueue(ByVal MachineName As String, ByVal Filename As String)
        Dim Qfname As String
        Dim Sfname As String
        Dim i As Integer
        Dim Machine_index As Integer
        Dim lastline As String
        Qfname = ""
        Sfname = ""
        i = 0
        lastline = ""
        Machine_index = -1

        If Server.Connected = False Then
            RaiseEvent ExceptionThrown("", "", "Not connected to Plus Server")
            Exit Sub
        End If

        'Find machine_index corresponding to the machine name
        i = 0
        Do
            If MachineName = Machine_list(i) Then
                Machine_index = i
                Exit Do
            End If
            i = i + 1
        Loop Until i > 128
        If Machine_index = -1 Then
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Machine name is not in machine list")
            Exit Sub
        End If

        Sfname = Filename
        i = InStr(Sfname, " (DRIP FEED)")
        If i <> 0 Then
            Sfname = Mid(Sfname, 1, i - 1)
        End If
        If System.IO.File.Exists(Sfname) = False Then
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, "File " & Filename & " not found")
            Exit Sub
        End If

        Try
            QueueWatcher.EnableRaisingEvents = False

            Qfname = Server.Path & "\Queue list for " & MachineName

            ' The old contents are read as one string, so blank lines and the final line break
            ' survive the rewrite unchanged; a missing file counts as an empty queue.
            If System.IO.File.Exists(Qfname) Then
                TempReader = New System.IO.StreamReader(Qfname)
                lastline = TempReader.ReadToEnd()
                TempReader.Close()
            End If

            ' Example: a file holding lines A and B becomes lines NEW, A, B, because WriteLine
            ' ends the new name with a line break and Write appends the old text exactly as read.
            TempWriter = New System.IO.StreamWriter(Qfname, False)
            TempWriter.WriteLine(Filename)
            TempWriter.Write(lastline)
            TempWriter.Close()

            Threading.Thread.Sleep(100)

            'Add new file to top of queue and move file(s) down in array
            i = 128
            ' Shifts the row down by copying slot i-1 into slot i from 128 to 1, so whatever was
            ' in slot 128 is dropped. Example: A, B, empty becomes NEW, A, B once slot 0 is set.
            Do
                Queue(Machine_index, i) = Queue(Machine_index, i - 1)
                i = i - 1
            Loop Until i < 1
            Queue(Machine_index, 0) = Filename

            QueueWatcher.EnableRaisingEvents = True

            Report_Security_Event("File " & Filename & " added to top of queue for machine '" & MachineName & "'")

        Catch ex As Exception
            TempReader.Close()
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Unable to write to Queue list file")
            QueueWatcher.EnableRaisingEvents = True
            Exit Sub
        End Try

    End Sub


    ''' <summary>
    ''' Empties a machine's queue in memory and truncates its queue list file to zero length, then
    ''' records a client event.
    ''' </summary>
    Public Sub ClearQueue(ByVal MachineName As String)
        Dim fname As String
        Dim i As Integer
        Dim Machine_index As Integer
        fname = ""
        i = 0
        Machine_index = -1

        If Server.Connected = False Then
            RaiseEvent ExceptionThrown("", "", "Not connected to Plus Server")
            Exit Sub
        End If

        'Find machine_index corresponding to the machine name
        i = 0
        Do
            If MachineName = Machine_list(i) Then
                Machine_index = i
                Exit Do
            End If
            i = i + 1
        Loop Until i > 128
        If Machine_index = -1 Then
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Machine name is not in machine list")
            Exit Sub
        End If

        Try
            'Clear the queue list array
            i = 0
            ' The row is cleared before the watcher is switched off, so it stays empty even if the
            ' file write below fails.
            Do
                Queue(Machine_index, i) = ""
                i = i + 1
            Loop Until i > 128

            QueueWatcher.EnableRaisingEvents = False

            'Clear responsibility (queue list) file
            fname = Server.Path & "\Queue list for " & MachineName
            ' Opening with append False and closing at once truncates an existing file, or creates
            ' an empty one.
            TempWriter = New System.IO.StreamWriter(fname, False)
            TempWriter.Close()

            QueueWatcher.EnableRaisingEvents = True
            Report_Security_Event("Queue list for '" & MachineName & "' cleared")

        Catch ex As Exception
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Unable to write to Queue list file")
            QueueWatcher.EnableRaisingEvents = True
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Writes the current Queue row for a machine to its queue list file, for use after host code
    ''' has edited the array directly. Only non-empty slots are written, in slot order, so gaps in
    ''' the row disappear from the file and from any later reload of it.
    ''' </summary>
    Public Sub WriteToQueue(ByVal MachineName As String)
        Dim fname As String
        Dim i As Integer
        Dim Machine_index As Integer
        fname = ""
        i = 0
        Machine_index = -1

        If Server.Connected = False Then
            RaiseEvent ExceptionThrown("", "", "Not connected to Plus Server")
            Exit Sub
        End If

        'Find machine_index corresponding to the machine name
        i = 0
        Do
            If MachineName = Machine_list(i) Then
                Machine_index = i
                Exit Do
            End If
            i = i + 1
        Loop Until i > 128
        If Machine_index = -1 Then
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Machine name is not in machine list")
            Exit Sub
        End If

        Try
            QueueWatcher.EnableRaisingEvents = False

            fname = Server.Path & "\Queue list for " & MachineName
            TempWriter = New System.IO.StreamWriter(fname, False)
            i = 0
            Do
                If Queue(Machine_index, i) <> "" Then TempWriter.WriteLine(Queue(Machine_index, i))
                i = i + 1
            Loop Until i > 128
            TempWriter.Close()

            QueueWatcher.EnableRaisingEvents = True
            Report_Security_Event("Queue list edited for machine '" & MachineName & "'")

        Catch ex As Exception
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Unable to write to Queue list file")
            QueueWatcher.EnableRaisingEvents = True
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Adds a machine name as the last line of the IO device list file and, when UseSettingsOf is
    ''' not empty, copies that machine's COM port settings, command list and directory list files to
    ''' names for the new machine. The in-memory lists are left as they are.
    ''' </summary>
    Public Sub Add_Machine(ByVal MachineName As String, ByVal UseSettingsOf As String)
        Dim fname1 As String
        Dim fname2 As String
        Dim i As Integer
        Dim Machine_index As Integer
        fname1 = ""
        fname2 = ""
        i = 0
        Machine_index = -1

        Try
            If Server.Connected = False Then
                RaiseEvent ExceptionThrown("", "", "Not connected to Plus Server")
                Exit Sub
            End If

            'Make sure the machine does not have the same name 
            i = 0
            ' Checked against Full_Machine_list, so a name hidden from Machine_list by security
            ' filtering still counts as taken.
            Do
                If MachineName = Full_Machine_list(i) Then
                    Machine_index = i
                    Exit Do
                End If
                i = i + 1
            Loop Until i > 128
            If Machine_index <> -1 Then
                RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Machine name already exists")
                Exit Sub
            End If

            fname1 = Server.Path & "\PC-DNC Plus IO device list"
            ' Append mode adds the name as a new last line without reading the rest of the file.
            TempWriter = New System.IO.StreamWriter(fname1, True)
            TempWriter.WriteLine(MachineName)
            TempWriter.Close()

            If UseSettingsOf <> "" Then

                fname1 = Server.Path & "\PC-DNC Plus COM port settings for " & UseSettingsOf
                fname2 = Server.Path & "\PC-DNC Plus COM port settings for " & MachineName
                ' File.Copy without an overwrite flag throws if the target already exists; the
                ' catch then reports ex.Message after the name has already been appended to the
                ' list file. A source file that does not exist is skipped, leaving that part on
                ' defaults.
                If System.IO.File.Exists(fname1) Then System.IO.File.Copy(fname1, fname2)

                fname1 = Server.Path & "\Command list for " & UseSettingsOf
                fname2 = Server.Path & "\Command list for " & MachineName
                If System.IO.File.Exists(fname1) Then System.IO.File.Copy(fname1, fname2)

                fname1 = Server.Path & "\Directory list for " & UseSettingsOf
                fname2 = Server.Path & "\Directory list for " & MachineName
                If System.IO.File.Exists(fname1) Then System.IO.File.Copy(fname1, fname2)

            End If

            Report_Security_Event("New machine '" & MachineName & "' added to machine list")

        Catch ex As Exception
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, ex.Message)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the IO device list file from Full_Machine_list without the given name. The name
    ''' must appear in Machine_list, the possibly filtered list, and the machine's settings, queue
    ''' and log files are left in place.
    ''' </summary>
    Public Sub Delete_Machine(ByVal MachineName As String)
        Dim fname1 As String
        Dim i As Integer
        Dim Machine_index As Integer
        fname1 = ""
        i = 0
        Machine_index = -1

        Try

            If Server.Connected = False Then
                RaiseEvent ExceptionThrown("", "", "Not connected to Plus Server")
                Exit Sub
            End If

            'Make sure the machine name exists
            i = 0
            Do
                If MachineName = Machine_list(i) Then
                    Machine_index = i
                    Exit Do
                End If
                i = i + 1
            Loop Until i > 128
            If Machine_index = -1 Then
                RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Machine name is not in machine list")
                Exit Sub
            End If

            'Get the machine list and make changes
            fname1 = Server.Path & "\PC-DNC Plus IO device list"
            If System.IO.File.Exists(fname1) = False Then
                RaiseEvent ExceptionThrown(Server.Name, Server.Path, "PC-DNC Plus IO device list file does not exist")
                Exit Sub
            End If
            TempWriter = New System.IO.StreamWriter(fname1, False)
            i = 0
            Do
                ' Blank slots and every slot equal to the name are skipped; all other names keep
                ' their order.
                If Not (Full_Machine_list(i) = "" Or Full_Machine_list(i) = MachineName) Then TempWriter.WriteLine(Full_Machine_list(i))
                i = i + 1
            Loop Until i > 128
            TempWriter.Close()

            Report_Security_Event("Machine '" & MachineName & "' deleted from machine list")

        Catch ex As Exception
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Renames a machine: the IO device list file is rewritten with NewName in place of OldName,
    ''' then the COM port settings, command list and directory list files are renamed, each after
    ''' deleting any file already carrying the new name. Both name checks use Machine_list, and a
    ''' message box confirms success.
    ''' </summary>
    Public Sub Rename_Machine(ByVal OldName As String, ByVal NewName As String)
        Dim fname1 As String
        Dim fname2 As String
        Dim fname3 As String
        Dim i As Integer
        Dim Machine_index As Integer
        fname1 = ""
        fname2 = ""
        fname3 = ""
        i = 0
        Machine_index = -1

        Try
            If Server.Connected = False Then
                RaiseEvent ExceptionThrown("", "", "Not connected to Plus Server")
                Exit Sub
            End If

            'Make sure the old name exists
            i = 0
            Do
                If OldName = Machine_list(i) Then
                    Machine_index = i
                    Exit Do
                End If
                i = i + 1
            Loop Until i > 128
            If Machine_index = -1 Then
                RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Machine name is not in machine list")
                Exit Sub
            End If

            'Make sure the new name does not exist
            i = 0
            ' Returns as soon as NewName is found, before any file has been changed.
            Do
                If NewName = Machine_list(i) Then
                    RaiseEvent ExceptionThrown(Server.Name, Server.Path, "New machine name already exists")
                    Exit Sub
                End If
                i = i + 1
            Loop Until i > 128

            'Get the machine list and make changes
            fname1 = Server.Path & "\PC-DNC Plus IO device list"
            If System.IO.File.Exists(fname1) = False Then
                RaiseEvent ExceptionThrown(Server.Name, Server.Path, "PC-DNC Plus IO device list file does not exist")
                Exit Sub
            End If
            TempWriter = New System.IO.StreamWriter(fname1, False)
            i = 0
            Do
                ' Blank slots are dropped and order is kept; a line equal to OldName is written
                ' out as NewName.
                If Full_Machine_list(i) <> "" Then
                    If Full_Machine_list(i) = OldName Then
                        TempWriter.WriteLine(NewName)
                    Else
                        TempWriter.WriteLine(Full_Machine_list(i))
                    End If
                End If
                i = i + 1
            Loop Until i > 128
            TempWriter.Close()

            'Rename the COM port setting file
            fname1 = Server.Path & "\PC-DNC Plus COM port settings for " & OldName
            fname2 = Server.Path & "\PC-DNC Plus COM port settings for " & NewName
            ' RenameFile takes only the new file name, not a path, so this third name carries no
            ' folder and the renamed file stays in Server.Path.
            fname3 = "PC-DNC Plus COM port settings for " & NewName
            If System.IO.File.Exists(fname1) Then
                ' Since the old file exists, any file already named for NewName is removed first
                ' to make room for the rename.
                If System.IO.File.Exists(fname2) Then System.IO.File.Delete(fname2)
                My.Computer.FileSystem.RenameFile(fname1, fname3)
            End If

            'Rename the command list file
            fname1 = Server.Path & "\Command list for " & OldName
            fname2 = Server.Path & "\Command list for " & NewName
            fname3 = "Command list for " & NewName
            If System.IO.File.Exists(fname1) Then
                If System.IO.File.Exists(fname2) Then System.IO.File.Delete(fname2)
                My.Computer.FileSystem.RenameFile(fname1, fname3)
            End If

            'Rename the directory list file
            fname1 = Server.Path & "\Directory list for " & OldName
            fname2 = Server.Path & "\Directory list for " & NewName
            fname3 = "Directory list for " & NewName
            If System.IO.File.Exists(fname1) Then
                If System.IO.File.Exists(fname2) Then System.IO.File.Delete(fname2)
                My.Computer.FileSystem.RenameFile(fname1, fname3)
            End If

            Report_Security_Event("Machine '" & OldName & "' renamed to '" & NewName & "' in machine list")
            ' MsgBox blocks the calling thread until the user closes the dialog.
            MsgBox("Machine '" & OldName & "' renamed to '" & NewName & "' in machine list")

        Catch ex As Exception
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites this client's event file with the text and, on the next line, this computer's
    ''' name. Example: client 3 gives Str(3) = ' 3', trimmed to '3', so the file is 'Client event 3'
    ''' in Server.Path. There is no Try here, so write errors propagate to the caller.
    ''' </summary>
    Public Sub Report_Security_Event(ByVal Text As String)
        Dim Client_number As String
        Dim fname As String
        fname = ""
        Client_number = Trim(Str(Server.AssignedClientNumber))
        fname = Server.Path & "\Client event " & Client_number

        TempWriter = New System.IO.StreamWriter(fname, False)
        TempWriter.WriteLine(Text)
        TempWriter.WriteLine(My.Computer.Name)
        TempWriter.Close()
    End Sub


    ''' <summary>
    ''' Returns the whole IO device list file as one string, or an empty string when not connected
    ''' or when the file is missing.
    ''' </summary>
    Public Function Get_IO_Device_list_text() As String
        Dim fname As String
        Dim temp_string As String
        fname = ""
        temp_string = ""

        Try
            If Server.Connected = False Then
                RaiseEvent ExceptionThrown("", "", "Not connected to Plus Server")
                Return temp_string
            End If

            fname = Server.Path & "\PC-DNC Plus IO device list"
            If System.IO.File.Exists(fname) Then
                TempReader = New System.IO.StreamReader(fname)
                temp_string = TempReader.ReadToEnd()
                TempReader.Close()
            Else
                RaiseEvent ExceptionThrown(Server.Name, Server.Path, "IO device list file not found")
            End If
        Catch ex As Exception
            TempReader.Close()
        End Try
        Return temp_string
    End Function

    ''' <summary>
    ''' Overwrites the IO device list file with the given text followed by a line break; an empty
    ''' string leaves the file untouched.
    ''' </summary>
    Public Sub Write_IO_device_list_text(ByVal DeviceList As String)
        Dim fname As String
        fname = ""

        If Server.Connected = False Then
            RaiseEvent ExceptionThrown("", "", "Not connected to Plus Server")
            Exit Sub
        End If

        Try
            fname = Server.Path & "\PC-DNC Plus IO device list"
            If DeviceList <> "" Then
                ' The constructor with only a path overwrites rather than appends.
                TempWriter = New System.IO.StreamWriter(fname)
                TempWriter.WriteLine(DeviceList)
                TempWriter.Close()
            End If
        Catch ex As Exception
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Trouble writing IO device list file")
        End Try
    End Sub


    ''' <summary>
    ''' Returns a machine's activity log file as text, or an empty string. The search covers only
    ''' the first NumberOfMachinesConfigured slots of Machine_list; with zero configured machines
    ''' the range 0 to -1 is empty and the name is reported as missing.
    ''' </summary>
    Public Function Get_Activity_log_text(ByVal MachineName As String) As String
        Dim fname As String
        Dim temp_string As String
        Dim i As Integer
        Dim Machine_index As Integer
        fname = ""
        i = 0
        Machine_index = -1
        temp_string = ""


        If Server.Connected = False Then
            RaiseEvent ExceptionThrown("", "", "Not connected to Plus Server")
        Else


            'Find machine_index corresponding to the machine name
            Try
                For i = 0 To Server.NumberOfMachinesConfigured - 1
                    If MachineName = Machine_list(i) Then
                        Machine_index = i
                        Exit For
                    End If
                Next i
                If Machine_index = -1 Then
                    RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Machine name is not in machine list")
                Else
                    fname = Server.Path & "\Activity file for " & MachineName
                    If System.IO.File.Exists(fname) Then
                        TempReader = New System.IO.StreamReader(fname)
                        temp_string = TempReader.ReadToEnd()
                        TempReader.Close()
                    Else
                        RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Activity log file not found")
                    End If
                End If

            Catch ex As Exception
                TempReader.Close()
            End Try

        End If
        Return temp_string
    End Function


    ''' <summary>
    ''' Returns at most the last 60000 characters of the server's security log. Example: a
    ''' 75000-character log yields characters 15001 to 75000.
    ''' </summary>
    Public Function Get_Security_log_text() As String
        Dim fname As String
        Dim temp_string As String
        Dim trimmed_string As String
        fname = ""
        temp_string = ""
        trimmed_string = ""

        Try
            If Server.Connected = False Then
                RaiseEvent ExceptionThrown("", "", "Not connected to Plus Server")
                Return trimmed_string
            End If

            fname = Server.Path & "\Security log"
            If System.IO.File.Exists(fname) Then
                TempReader = New System.IO.StreamReader(fname)
                temp_string = TempReader.ReadToEnd()
                trimmed_string = Microsoft.VisualBasic.Right(temp_string, 60000)
                TempReader.Close()
            Else
                RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Security log file not found")
            End If
        Catch ex As Exception
            TempReader.Close()
        End Try
        Return trimmed_string
    End Function


    ''' <summary>
    ''' Returns the server's exception log file as one string, or an empty string when not connected
    ''' or when the file is missing.
    ''' </summary>
    Public Function Get_Exception_log_text() As String
        Dim fname As String
        Dim temp_string As String
        fname = ""
        temp_string = ""

        If Server.Connected = False Then
            RaiseEvent ExceptionThrown("", "", "Not connected to Plus Server")
        Else

            Try
                fname = Server.Path & "\Exception.log"
                If System.IO.File.Exists(fname) Then
                    TempReader = New System.IO.StreamReader(fname)
                    temp_string = TempReader.ReadToEnd()
                    TempReader.Close()
                Else
                    RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Exception log file not found")
                End If

            Catch ex As Exception
                TempReader.Close()
            End Try

        End If
        Return temp_string
    End Function

    ''' <summary>
    ''' Returns a heading line naming the machine followed by the queue list file's text; when not
    ''' connected, or when the lookup or file read fails, only the heading comes back.
    ''' </summary>
    Public Function Get_Queue_list_text(ByVal MachineName As String) As String
        Dim fname As String
        Dim temp_string As String
        Dim i As Integer
        Dim Machine_index As Integer
        fname = ""
        i = 0
        Machine_index = -1
        temp_string = "Queue list for: " + MachineName + vbCrLf


        If Server.Connected = False Then
            RaiseEvent ExceptionThrown("", "", "Not connected to Plus Server")
        Else

            'Find machine_index corresponding to the machine name
            Try

                For i = 0 To 128
                    If MachineName = Machine_list(i) Then
                        Machine_index = i
                        Exit For
                    End If
                Next i
                If Machine_index = -1 Then
                    RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Machine name is not in machine list")
                Else

                    fname = Server.Path & "\Queue list for " & MachineName
                    If System.IO.File.Exists(fname) Then
                        TempReader = New System.IO.StreamReader(fname)
                        ' The heading already ends in CR/LF and another is added here, so the file
                        ' text starts after one empty line.
                        temp_string = temp_string & vbCrLf & TempReader.ReadToEnd()
                        TempReader.Close()
                    Else
                        RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Queue list file not found")
                    End If
                End If

            Catch ex As Exception
                TempReader.Close()
            End Try
        End If
        Return temp_string
    End Function

    ''' <summary>
    ''' Fills Queue rows from each machine's queue list file, line n going to slot n. The walk over
    ''' Machine_list stops at the first empty name, and slots past the file's length keep whatever
    ''' they held before.
    ''' </summary>
    Private Sub LoadQueueArrays()
        Dim Qfname As String
        Dim line_count As Integer
        Dim index As Integer
        Qfname = ""
        line_count = 0
        index = 0
        If Server.Connected = False Then Exit Sub

        Try
            index = 0
            Do
                If Machine_list(index) = "" Then Exit Do
                Qfname = Server.Path & "\Queue list for " & Machine_list(index)
                line_count = 0
                If System.IO.File.Exists(Qfname) Then
                    TempReader = New System.IO.StreamReader(Qfname)
                    ' No upper bound on lines: a file longer than 129 lines raises an index error,
                    ' and the catch ends the whole load at that point.
                    Do Until TempReader.EndOfStream
                        Queue(index, line_count) = TempReader.ReadLine()
                        line_count = line_count + 1
                    Loop
                    TempReader.Close()
                End If
                index = index + 1
            Loop Until index > 128

        Catch ex As Exception
            TempReader.Close()
            Exit Sub
        End Try

    End Sub


    ''' <summary>
    ''' Loads the English defaults, then, when connected, replaces Caption slots from a language
    ''' file in Server.Path, line n of the file going to slot n. A missing file leaves the defaults
    ''' in place.
    ''' </summary>
    Public Sub Get_language_captions(ByVal Language As String)
        Dim fname As String
        Dim line_count As Integer
        Dim x As Integer
        fname = ""
        line_count = 0


        Load_default_english_captions()

        If Server.Connected = False Then
            RaiseEvent ExceptionThrown("", "", "Not connected to Plus Server")
            Exit Sub
        End If

        Try
            ' The comparison uses the lower-cased name, but Case Else builds the file name from
            ' Language exactly as passed.
            Select Case LCase(Language)
                Case "english"
                    fname = Server.Path & "\Captions_English"
                Case "spanish"
                    fname = Server.Path & "\Captions_Spanish"
                Case "french"
                    fname = Server.Path & "\Captions_French"
                Case "german"
                    fname = Server.Path & "\Captions_German"
                Case "italian"
                    fname = Server.Path & "\Captions_Italian"
                Case Else
                    fname = Server.Path & "\Captions_" & Language
            End Select
            If System.IO.File.Exists(fname) Then
                TempReader = New System.IO.StreamReader(fname)
                ' A file with more than 1025 lines runs past the array; the catch then reports the
                ' file as unreadable, keeping the captions already replaced.
                Do Until TempReader.EndOfStream
                    Caption(line_count) = TempReader.ReadLine()
                    ' Strip the line number (up to the dash) off the caption
                    x = InStr(Caption(line_count), "-")
                    ' Example: '17-Configure' becomes 'Configure'. The cut is at the first dash
                    ' anywhere in the line, so a line without a number but with a dash in its text
                    ' loses everything up to that dash.
                    If x <> 0 Then
                        Caption(line_count) = Mid(Caption(line_count), x + 1, Len(Caption(line_count)))
                    End If
                    line_count = line_count + 1
                Loop
                TempReader.Close()
            End If
        Catch ex As Exception
            TempReader.Close()
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Can't read language file '" & fname & "'")
            Exit Sub
        End Try


    End Sub

    ''' <summary>
    ''' Fills Caption with built-in English text by fixed slot number; a language file replaces
    ''' these by line position, so its lines must follow the same numbering.
    ''' </summary>
    Private Sub Load_default_english_captions()
        Caption(0) = "Machine Name"
        Caption(1) = "Port Status"
        Caption(2) = "Machine Status"
        Caption(3) = "Spare"
        Caption(4) = "Spare"
        Caption(5) = "Add to Queue"
        Caption(6) = "Edit"
        Caption(7) = "Delete"
        Caption(8) = "Copy"
        Caption(9) = "Paste"
        Caption(10) = "Rename"
        Caption(11) = "Spare"
        Caption(12) = "Reset"
        Caption(13) = "Open"
        Caption(14) = "Close"
        Caption(15) = "Enter Terminal mode"
        Caption(16) = "Exit Terminal mode"
        Caption(17) = "Configure"
        ' In Windows Forms labels and menus a single ampersand marks a mnemonic key, so a doubled
        ' one displays as one ampersand.
        Caption(18) = "Halt && Reset"
        Caption(19) = "Send file now"
        Caption(20) = "Select a machine first!"
        Caption(21) = "Load next file in queue"
        Caption(22) = "Spare"
        Caption(23) = "Show Activity log"
        Caption(24) = "Clear Queue"
        Caption(25) = "Show Queue"
        Caption(26) = "Show Monitor data"
        Caption(27) = "Spare"
        Caption(28) = "Spare"
        Caption(29) = "Show Send Directories"
        Caption(30) = "Show Receive Directories"
        Caption(31) = "Spare"
        Caption(32) = "Spare"
        Caption(33) = "Exception Queue overflow"
        Caption(34) = "Status Queue Overflow"
        Caption(35) = "File: "
        Caption(36) = "Already exists in directory: "
        Caption(37) = "Overwrite existing file ?"
        Caption(38) = "Overwrite?"
        Caption(39) = "Spare"
        Caption(40) = "Spare"
        Caption(41) = "Spare"
        Caption(42) = "Machine: "
        Caption(43) = " is in Terminal mode"
        Caption(44) = "Queue list for:"
        Caption(45) = "Spare"
        Caption(46) = "Spare"
        Caption(47) = "Spare"
        Caption(48) = "The PC-DNC Pro service will now reboot"
        Caption(49) = "Please wait 10 seconds, then log on again."
        Caption(50) = " Not available on this system"
        Caption(51) = "COM port for machine '"
        Caption(52) = "' failed to open"
        Caption(53) = "Sending file: "
        Caption(54) = "Idle"
        Caption(55) = "Idle - ready to send: "
        Caption(56) = "Waiting for CTS or DSR signal to turn off"
        Caption(57) = "Closed"
        Caption(58) = "Serial port closed - Thread still running"
        Caption(59) = "Terminal mode"
        Caption(60) = "Processing redirected command: "
        Caption(61) = "Receiving file: "
        Caption(62) = "Appending to file: "
        Caption(63) = "Thread halted - COM port closed"
        Caption(64) = "Variables cleared & reset"
        Caption(65) = "Reopening COM port"
        Caption(66) = "Clearing the Queue"
        Caption(67) = "Waiting to open serial port"
        Caption(68) = "Ready"
        Caption(69) = " completed"
        Caption(70) = " bytes received"
        Caption(71) = "Your PC-DNC Pro server is rebooting"
        Caption(72) = "You must log on again when the server resumes"
        Caption(73) = "Sending CMT file"
        Caption(74) = "Receiving CMT file"
        Caption(75) = "Waiting for output buffer to clear"
        Caption(76) = "Log on"
        Caption(77) = "You are not logged on"
        Caption(78) = "Log out"
        Caption(79) = "Attempting to connect to PC-DNC Pro Service ..."
        Caption(80) = "You are logged on as:"
        Caption(81) = "Connection to Service has failed"
        Caption(82) = "You are client #"
        Caption(83) = " on server "
        Caption(84) = "You are not logged on to a PC-DNC Pro Service ..."
        Caption(85) = "Display Server PC name"
        Caption(86) = "Spare"
        Caption(87) = "Spare"
        Caption(88) = "Spare"
        Caption(89) = "Spare"
        Caption(90) = "Spare"
        Caption(91) = "Spare"
        Caption(92) = "Spare"
        Caption(93) = "Spare"
        Caption(94) = "Spare"
        Caption(95) = "Spare"
        Caption(96) = "Spare"
        Caption(97) = "Spare"
        Caption(98) = "Spare"
        Caption(99) = "Spare"
        Caption(100) = "COM:"
        Caption(101) = "Baudrate:"
        Caption(102) = "Data bits"
        Caption(103) = "Stop bits"
        Caption(104) = "7 data bits"
        Caption(105) = "8 data bits"
        Caption(106) = "1 stop bit"
        Caption(107) = "2 stop bits"
        Caption(108) = "Handshaking"
        Caption(109) = "Xon/Xoff"
        Caption(110) = "RTS/CTS"
        Caption(111) = "Both"
        Caption(112) = "None"
        Caption(113) = "ASCII even parity"
        Caption(114) = "ASCII odd parity"
        Caption(115) = "ASCII no parity"
        Caption(116) = "EIA RS244-B"
        Caption(117) = "End-of-block code (EOB)"
        Caption(118) = "LF"
        Caption(119) = "LF/CR"
        Caption(120) = "CR"
        Caption(121) = "CR/LF"
        Caption(122) = "Custom:"
        Caption(123) = "Create and send a copy of each file"
        Caption(124) = "Spool files directly from disk"
        Caption(125) = "If port will not open, retry cotinuously every:"
        Caption(126) = "minutes(s)"
        Caption(127) = "Control CNCs memory protect key switch with DTR signal"
        Caption(128) = "Check CTS and DTR after sending each file before resetting (required for Moxa)"
        Caption(129) = "Halt and reset port after"
        Caption(130) = "minutes of inactivity (required for Moxa)"
        Caption(131) = "Leader:"
        Caption(132) = "Trailer:"
        Caption(133) = "Check handshake every"
        Caption(134) = "characters"
        Caption(135) = "Skip lines that start with:"
        Caption(136) = "Skip data that starts with"
        Caption(137) = "Skip lines that contain:"
        Caption(138) = "Skip data upto:"
        Caption(139) = "Skip all data after"
        Caption(140) = "Safety timeout:"
        Caption(141) = "seconds"
        Caption(142) = "Reset file on safety timout"
        Caption(143) = "Character delay:"
        Caption(144) = "Block delay:"
        Caption(145) = "Delay after transmission (seconds)"
        Caption(146) = "Use CALL statements"
        Caption(147) = "Skip M02/M30 in CALLed files"
        Caption(148) = "Delete blank lines"
        Caption(149) = "Send RTS string"
        Caption(150) = "every"
        Caption(151) = "sec."
        Caption(152) = "Force all output to upper case"
        Caption(153) = "Handshake using device driver"
        Caption(154) = "Verify port is open every 10 sec."
        Caption(155) = "Send when:"
        Caption(156) = "CTS"
        Caption(157) = "DSR"
        Caption(158) = "goes high"
        Caption(159) = "Ignore data before 1st EOB"
        Caption(160) = "Ignore data after last EOB"
        Caption(161) = "Ignore Fadal checksum"
        Caption(162) = "Use auto code recognition"
        Caption(163) = "Print file after RX"
        Caption(164) = "After TX"
        Caption(165) = "Separate files by IDs"
        Caption(166) = "Receive and store blank lines"
        Caption(167) = "Timeout when receiving (sec.)"
        Caption(168) = "No timeout on manual receive"
        Caption(169) = "Expect ID on line #"
        Caption(170) = "Okuma"
        Caption(171) = "EZTRAK"
        Caption(172) = "Wiedemann"
        Caption(173) = "Mazak CMT"
        Caption(174) = "Moog MHP"
        Caption(175) = "AB 8200"
        Caption(176) = "RS491"
        Caption(177) = "Limit time delays to 1st block"
        Caption(178) = "Send Xon every 2 seconds"
        Caption(179) = "Autopath/Vision file coversion"
        Caption(180) = "Close/open port after each I/O"
        Caption(181) = "Don't send File not Found message"
        Caption(182) = "When sending ...  "
        Caption(183) = "When receiving ...  "
        Caption(184) = "Special mods ...  "
        Caption(185) = "Program identifier string #1:"
        Caption(186) = "Program identifier string #2:"
        Caption(187) = "Request for file command:"
        Caption(188) = "Request for directory command:"
        Caption(189) = "Request to receive command:"
        Caption(190) = "Search to Nth directory command:"
        Caption(191) = "Load file from queue command:"
        Caption(192) = "Reset from Xoff (paused) state:"
        Caption(193) = "Cotinuous DNC command:"
        Caption(194) = "Send requested file w/o Xon in:"
        Caption(195) = "sec."
        Caption(196) = "Send a page remote command"
        Caption(197) = "Send a Email remote command"
        Caption(198) = "Redirect requested file to:"
        Caption(199) = "Redirect CMT requests to:"
        Caption(200) = "Max. size of Activity log file (kb):"
        Caption(201) = "Command string to ignore:"
        Caption(202) = "Drive/path : (colon) character:"
        Caption(203) = "Drive/path \ (backslash) character:"
        Caption(204) = "Load from queue after 1 transmission"
        Caption(205) = "Advance queue on remote RESET"
        Caption(206) = "Permit commands in parentheses ( )"
        Caption(207) = "Clear queue when new file is requested"
        Caption(208) = "Auto queue received Mazak CMT files"
        Caption(209) = "Perform key word search for file names"
        Caption(210) = "Number of cycles remote command"
        Caption(211) = "Cell controller I/O path:"
        Caption(212) = "Launch application command:"
        Caption(213) = "Application to lauch:"
        Caption(214) = "For Cycle Monitoring ...  "
        Caption(215) = "Monitor this machine"
        Caption(216) = "Monitor idle time"
        Caption(217) = "Remote commands"
        Caption(218) = "Haas protocol"
        Caption(219) = "Monitor cycles in drip-feed mode"
        Caption(220) = "Monitor status of pin 8 (DCD)"
        Caption(221) = "Use second serial port"
        Caption(222) = "Status photo URL:"
        Caption(223) = "Remote START command:"
        Caption(224) = "Remote FINISH command:"
        Caption(225) = "Remote PROG ID command:"
        Caption(226) = "Use ADAM DAQ module"
        Caption(227) = "Path(s) for files received:"
        Caption(228) = "Path(s) for files sent:"
        Caption(229) = "Auto-queue directory:"
        Caption(230) = "Keep Activity log copy in:"
        Caption(231) = "Search all subdirectories under send path(s)"
        Caption(232) = "Search within program for ID"
        Caption(233) = "Select OP number using letter "
        Caption(234) = "Send warning message if file was transmitted in last:"
        Caption(235) = "hours"
        Caption(236) = "String to send before sending a file directory"
        Caption(237) = "String to send before sending a file cofirmation"
        Caption(238) = "String to send if file does not contain an ID"
        Caption(239) = "String to send after program ID"
        Caption(240) = "Characters to mask out when receiving data:"
        Caption(241) = "Characters to mask out when transmittig data:"
        Caption(242) = "File naming coventions:"
        Caption(243) = "Windows file names (255 ch.)"
        Caption(244) = "Use DOS (8+3) file names"
        Caption(245) = "PCNC (PROGxxxx) names"
        Caption(246) = "ASCII PROGxxxx names"
        Caption(247) = "PCNC 32-character names"
        Caption(248) = "File auto rename type:"
        Caption(249) = "File extesion to add to all received files:"
        Caption(250) = "File extesion to assume for all requested files:"
        Caption(251) = "File extesion to assume for all binary files:"
        Caption(252) = "Prefix to add to begining of all file names:"
        Caption(253) = "Suffix to add to end of all file names:"
        Caption(254) = "Character(s) to truncate remote file names:"
        Caption(255) = "Mazatrol (CMT) files ...  "
        Caption(256) = "File extesion(s) to use for Mazak CMT files:"
        Caption(257) = "Prefix to add to all received Mazak CMT file names:"
        Caption(258) = "Suffix to add to end of all Mazak CMT file names:"
        Caption(259) = "Handshake time delay when seding (ms.):"
        Caption(260) = "Handshake time delay when receiving (ms.):"
        Caption(261) = "Use sequetial file numbers starting at 0001"
        Caption(262) = "Extract file number from incoming data for machine type:"
        Caption(263) = "Transmit code"
        Caption(264) = "Serial ports"
        Caption(265) = "Advanced"
        Caption(266) = "I/O commands"
        Caption(267) = "I/O directories"
        Caption(268) = "File names"
        Caption(269) = "ms."
        Caption(270) = "Haas loop"
        Caption(271) = "Browse"
        Caption(272) = "Server Information"
        Caption(273) = "Server name:"
        Caption(274) = "Server location:"
        Caption(275) = "Server version:"
        Caption(276) = "Customer name:"
        Caption(277) = "Customer city/state:"
        Caption(278) = "Number of available serial ports:"
        Caption(279) = "Number of serial ports used:"
        Caption(280) = "Number of available clients:"
        Caption(281) = "Security number:"
        Caption(282) = "Add Machine"
        Caption(283) = "Rename Machine"
        Caption(284) = "Delete Machine"
        Caption(285) = "Backup/Restore"
        Caption(286) = "OK"
        Caption(287) = "Apply"
        Caption(288) = "Cancel"
        Caption(289) = "Reboot Server"
        Caption(290) = "Update server license"
        Caption(291) = "Enter Security password:"
        Caption(292) = "Enter options password:"
        Caption(293) = "Update license"
        Caption(294) = "Spare"
        Caption(295) = "Spare"
        Caption(296) = "Enter new machine name:"
        Caption(297) = "Copy the settings of:"
        Caption(298) = "(default settings)"
        Caption(299) = "Configuration for machine "
        Caption(300) = "has been changed. Save it now?"
        Caption(301) = "Save changes?"
        Caption(302) = "Rename machine:"
        Caption(303) = "Rename"
        Caption(304) = "License status:"
        Caption(305) = "Machine name already in use"
        Caption(306) = "Reorder Machines"
        Caption(307) = "Backup"
        Caption(308) = "Restore"
        Caption(309) = "Cancel"
        Caption(310) = "Backup/Restore"
        Caption(311) = "Items to Backup/Restore"
        Caption(312) = "Backup Configurations"
        Caption(313) = "Restore Configurations"
        Caption(314) = "All Machines"
        Caption(315) = "Selected machine only"
        Caption(316) = "Backup to directory:"
        Caption(317) = "Restore from directory:"
        Caption(318) = "Browse"
        Caption(319) = "Spare"
        Caption(320) = "Send a file to:"
        Caption(321) = "Available paths for "
        Caption(322) = "Folders And Files in: "
        Caption(323) = "Preview of: "
        Caption(324) = "Send Options"
        Caption(325) = "Load file into CNC memory"
        Caption(326) = "Drip feed (send while cutting)"
        Caption(327) = "Add to Queue options"
        Caption(328) = "Normal - Add to bottom of queue"
        Caption(329) = "Priority - Add to top of queue"
        Caption(330) = "When to send"
        Caption(331) = "Wait for start signal from CNC"
        Caption(332) = "Send now (CNC is ready)"
        Caption(333) = "SEND"
        Caption(334) = "Preview window: "
        Caption(335) = "File Name"
        Caption(336) = "Date Modified"
        Caption(337) = "Browse to another folder"
        Caption(338) = "File type"
        Caption(339) = "Normal ASCII file"
        Caption(340) = "Binary file"
        Caption(341) = "Mazak CMT file"
        Caption(342) = "Backup (import) PC-DNC Pro settings"
        Caption(343) = "Restore (import) PC-DNC Pro settings:"
        ' Loops like this one fill runs of slots with 'Spare'.
        For i As Integer = 344 To 349
            Caption(i) = "Spare"
        Next i
        Caption(350) = "Server Name"
        Caption(351) = "Server PC Name"
        Caption(352) = "Available PC-DNC Pro Servers:"
        Caption(353) = "User name:"
        Caption(354) = "Password:"
        Caption(355) = "Add Server"
        Caption(356) = "Edit Server"
        Caption(357) = "Delete"
        Caption(358) = "Connect"
        Caption(359) = "Server name (can be anything you want)"
        Caption(360) = "Server PC name on your network"
        Caption(361) = "Save"
        Caption(362) = "Logon to Server"
        For i As Integer = 363 To 368
            Caption(i) = "Spare"
        Next i
        Caption(369) = "File already exists"
        Caption(370) = "Manage Queue for: "
        Caption(371) = "Move Up"
        Caption(372) = "Move Down"
        Caption(373) = "Advance Queue"
        Caption(374) = "Remove file"
        Caption(375) = "Clear All"
        Caption(376) = "Save Changes"
        Caption(377) = "Cancel"
        Caption(378) = "File Name"
        Caption(379) = "File Path"
        Caption(380) = "Date Modified"
        Caption(381) = "This file is currently being transmitted"
        Caption(382) = "This queue has been changed by another process"
        Caption(383) = "before your changes could be saved."
        Caption(384) = "Make your changes again and click 'SAVE CHANGES'"
        Caption(385) = "Someone else changed the queue"
        Caption(386) = "Enter new file name:"
        Caption(387) = "Rename file"
        Caption(388) = "Show file details"
        Caption(389) = "File size"
        Caption(390) = "Send Directories"
        Caption(391) = "Receive Directories"
        Caption(392) = " for "
        Caption(393) = "Edit"
        Caption(394) = "Folders And Files in: "
        Caption(395) = "Preview window: "
        Caption(396) = "File Name"
        Caption(397) = "Date Modified"
        Caption(398) = "Select for File/Compare"
        Caption(399) = "Compare this file:"
        Caption(400) = "To this file:"
        Caption(401) = "Directory Group"
        Caption(402) = "File compare:"
        Caption(403) = "Browse to another folder"
        Caption(404) = "Compare"
        Caption(405) = "Copy"
        Caption(406) = "Paste"
        Caption(407) = "Delete"
        Caption(408) = "Add to queue"
        Caption(409) = "Select all"
        Caption(410) = "Diagnostics for: "
        Caption(411) = "Current Status: "
        Caption(412) = "Terminal window (Open):"
        Caption(413) = "Terminal window (Closed):"
        Caption(414) = "Select log file:"
        Caption(415) = "Serial port controls:"
        Caption(416) = "Activity log for: "
        Caption(417) = "Show Activity Log"
        Caption(418) = "Show Security Log"
        Caption(419) = "Open Port"
        Caption(420) = "Close Port"
        Caption(421) = "Halt/Reset Port"
        Caption(422) = "Open Terminal Window"
        Caption(423) = "Close Terminal Window"
        Caption(424) = "Exit"
        Caption(425) = "Show Text"
        Caption(426) = "Show ASCII"
        Caption(427) = "Show Hex"
        Caption(428) = "Security log:"
        Caption(429) = "Show server error log"
        Caption(430) = "Server Error log:"
        Caption(431) = "Open all ports"
        Caption(432) = "Close all ports"
        ' This loop covers 433 to 449, but the assignments after it overwrite 440 to 449, so only
        ' 433 to 439 stay 'Spare'.
        For i As Integer = 433 To 449
            Caption(i) = "Spare"
        Next i
        Caption(440) = "Receive a file from: "
        Caption(441) = "Available paths for "
        Caption(442) = "Folders And Files in: "
        Caption(443) = "Spare"
        Caption(444) = "Receive Options"
        Caption(445) = "Receive until timout"
        Caption(446) = "Receive until percent (%)"
        Caption(447) = "Receive until Halt/Reset"
        Caption(448) = "Data filter"
        Caption(449) = "Apply normal rules"
        Caption(450) = "Receive all data"
        Caption(451) = "Spare"
        Caption(452) = "Spare"
        Caption(453) = "RECEIVE"
        Caption(454) = "File to receive:"
        Caption(455) = "File Name"
        Caption(456) = "Date Modified"
        Caption(457) = "Browse to another folder"
        Caption(458) = "File type"
        Caption(459) = "Normal ASCII file"
        Caption(460) = "Binary file"
        Caption(461) = "Mazak CMT file"
        Caption(462) = "Spare"
        Caption(463) = "Spare"
        Caption(464) = "Spare"
        Caption(465) = "Spare"
        Caption(466) = "Spare"
        Caption(467) = "Spare"
        Caption(468) = "Spare"
        Caption(469) = "Spare"
        Caption(470) = "Tool Break Edit"
        Caption(471) = "Keep This"
        Caption(472) = "Keep Before"
        Caption(473) = "Keep After"
        Caption(474) = "Search"
        Caption(475) = "Clear"
        Caption(476) = "Done"
        Caption(477) = "Refresh file list"
        Caption(478) = "This part overlaps a part already marked."
        Caption(479) = "Mark a part that does not overlap it."
        Caption(480) = "Tool Break Edit"
        Caption(481) = "The kept parts are shown in the order of the file."
        Caption(482) = "Press Done again to put them at the top of the queue."
        Caption(483) = "The edited file has been put at the top of the queue"
        Caption(484) = "of this machine."
        Caption(485) = "Spare"
        Caption(486) = "Spare"
        Caption(487) = "Spare"
        Caption(488) = "Spare"
        Caption(489) = "Spare"
        Caption(490) = "Spare"
        Caption(491) = "Spare"
        Caption(492) = "Spare"
        Caption(493) = "Spare"
        Caption(494) = "Spare"
        Caption(495) = "Spare"
        Caption(496) = "Spare"
        Caption(497) = "Spare"
        Caption(498) = "Spare"
        Caption(499) = "Spare"
        Caption(500) = "System configuration is restricted with your logon privileges"
        Caption(501) = "Queue management is restricted with your logon privileges"
        Caption(502) = "Message from PC-DNC Pro Server"
        Caption(503) = "You must be logged in as an administrator to perform this function"
        Caption(504) = "A shared folder was created for use with this DNC Plus server"
        Caption(505) = "Use this computer\folder name when configuring your PC-DNC Pro Clients: "
        Caption(506) = "File Compare and Editing is restricted with your logon privileges"
        Caption(507) = "Client exception:  "
        Caption(508) = "Message from PC-DNC Pro Server"
        ' Visual Basic strings have no escape sequences, so this caption is exactly two backslash
        ' characters.
        Caption(509) = "\\"
        Caption(510) = "Spare"
        Caption(511) = "Spare"
        Caption(512) = "Spare"
        Caption(513) = "Spare"
        Caption(514) = "Spare"
        Caption(515) = "Spare"
        Caption(516) = "Spare"
        Caption(517) = "Spare"
        Caption(518) = "Spare"
        Caption(519) = "Spare"
        Caption(520) = "Delete machine '"
        Caption(521) = "Delete this machine?"
        Caption(522) = "Security password is not 9 characters long"
        Caption(523) = "Options password is not 12 characters long"
        Caption(524) = "Enter your company name and city/state above"
        Caption(525) = "Enter your company city/state above"
        Caption(526) = "Spare"
        Caption(527) = "Spare"
        Caption(528) = "Spare"
        Caption(529) = "Spare"
        Caption(530) = "This directory does not exist."
        Caption(531) = "Do you want to create it?"
        Caption(532) = "Can not create this directory"
        Caption(533) = "Sorry .."
        Caption(534) = "Backup function completed"
        Caption(535) = "Backup function failed."
        Caption(536) = "Do you have privileges to that directory"
        Caption(537) = "This directory does not exist."
        Caption(538) = "Can't restore"
        Caption(539) = "Restore function completed"
        Caption(540) = "Spare"
        Caption(541) = "Spare"
        Caption(542) = "Spare"
        Caption(543) = "Spare"
        Caption(544) = "Spare"
        Caption(545) = "Spare"
        Caption(546) = "Spare"
        Caption(547) = "Spare"
        Caption(548) = "Spare"
        Caption(549) = "Spare"
        Caption(550) = "Incorrect password"
        Caption(551) = "No Security data file found at this network location."
        Caption(552) = "Server PC name may be invalid, or server"
        Caption(553) = "on that PC may not have established a shared folder."
        Caption(554) = "Spare"
        Caption(555) = "Spare"
        Caption(556) = "Spare"
        Caption(557) = "Spare"
        Caption(558) = "Spare"
        Caption(559) = "Spare"
        Caption(560) = "File '"
        Caption(561) = "' not found"
        Caption(562) = "PC-DNC Editor not available for File/Compare function"
        Caption(563) = "Spare"
        Caption(564) = "Spare"
        Caption(565) = "Spare"
        Caption(566) = "Spare"
        Caption(567) = "Spare"
        Caption(568) = "Spare"
        Caption(569) = "Spare"
        Caption(570) = "File name does not include a directory"
        Caption(571) = "Spare"
        Caption(572) = "Spare"
        Caption(573) = "Spare"
        Caption(574) = "Spare"
        Caption(575) = "Spare"
        Caption(576) = "Spare"
        Caption(577) = "Spare"
        Caption(578) = "Spare"
        Caption(579) = "Spare"
        ' Nothing is assigned to slots 581 to 589, so they keep whatever they held before this
        ' call, which is Nothing on first use.
        Caption(580) = "Spare"
        'There is a gap here because all clients need to know the security captions, and the
        'options dialog does no call Get_language_captions. We only load
        'English captions in the options dialog. Set the security captions to
        'English here - they won't be overwritten if a non-English language
        'file is loaded .....
        Caption(590) = "User name:"
        Caption(591) = "Enter password:"
        Caption(592) = "Confirm password:"
        Caption(593) = "Permitted machines:"
        Caption(594) = "Max size of security log:"
        Caption(595) = "KB"
        Caption(596) = "Log off user if inactive for:"
        Caption(597) = "min."
        Caption(598) = "Log off client if inactive for:"
        Caption(599) = "min."
        Caption(600) = "Machine list shows only the machines the user is permitted to access"
        Caption(601) = "If no user is logged on, display blank machine list"
        Caption(602) = "Apply"
        Caption(603) = "Cancel"
        Caption(604) = "OK"
        Caption(605) = "Add user:"
        Caption(606) = "Delete user:"
        Caption(607) = "Permit user to ..."
        Caption(608) = "Configure PC-DNC Pro"
        Caption(609) = "Halt/Reset DNC port"
        Caption(610) = "Mid-file restart"
        Caption(611) = "Tool break edit"
        Caption(612) = "QUeue and edit files"
        Caption(613) = "Queue file from input dir."
        Caption(614) = "Edit and compare files"
        Caption(615) = "Use File/Save in editor"
        Caption(616) = "Display monitoring data"
        Caption(617) = "Configure Paging system"
        Caption(618) = "Configure Gauging system"
        Caption(619) = "Shut down PC-DNC Pro"
        Caption(620) = "Delete files in file listbox"
        Caption(621) = "Rename files in file listbox"
        Caption(622) = "All privileges"
        Caption(623) = "You have made security changes"
        Caption(624) = "Save them now?"
        Caption(625) = "This screen is disabled"
        Caption(626) = "You must log on as Administrator"
        Caption(627) = "to make security changes"
        Caption(628) = "Spare"
        Caption(629) = "Spare"
        Caption(630) = "Spare"
        ' Fills the remaining slots up to the array's upper bound of 1024.
        For i As Integer = 631 To 1024
            Caption(i) = "Spare"
        Next i
    End Sub

    ''' <summary>
    ''' Loads the configuration arrays for one machine: defaults for all three first, then each
    ''' settings file that exists over them. A file shorter than the defaults replaces only its own
    ''' lines, and a missing file leaves that array on defaults after a notice through
    ''' ExceptionThrown.
    ''' </summary>
    Public Sub Read_configs(ByVal Machine As String)
        Dim index As Integer
        Dim Found As Boolean
        index = 0
        Found = False
        ' Recorded before any check, so the name is kept even when the method returns early.
        MachineLoadedInArrays = Machine

        Try
            'Make sure the machine being configured is in the machine list 
            If Server.Connected = False Then
                RaiseEvent ExceptionThrown("", "", "Not connected to Plus Server")
                Exit Sub
            End If
            index = 0
            Do
                If Machine_list(index) = Machine Then
                    Found = True
                    Exit Do
                End If
                index = index + 1
            Loop Until index > 128
            If Found = False Then
                RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Machine not found in this server's machine list")
                Exit Sub
            End If

            ' Defaults must come first: the Read_ methods below only overwrite the slots their
            ' files have lines for.
            Read_Default_SerialConfigs()
            Read_Default_CommandConfigs()
            Read_Default_DirectoryConfigs()
            Read_Serial_Configs(Machine)
            Read_command_list(Machine)
            Read_Directory_list(Machine)


        Catch ex As Exception
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads Full_Machine_list from the IO device list file under ServerPath, counts its
    ''' non-blank lines into NumberOfMachinesConfigured, and sets Machine_list from the security
    ''' settings. It uses the ServerPath argument rather than Server.Path, which lets ReadSecurity
    ''' call it with a location of its own. A missing file raises ExceptionThrown and returns the
    ''' client to idle.
    ''' </summary>
    Public Sub Read_IO_device_list(ByVal ServerName As String, ByVal ServerPath As String)
        Dim fname, Temp_data As String
        Dim index As Integer
        fname = ""
        Temp_data = ""
        index = 0

        Try
            fname = ServerPath & "\PC-DNC Plus IO device list"

            If System.IO.File.Exists(fname) Then

                ' Both lists are cleared first; when they are already the same array, this clears
                ' it twice over.
                index = 0
                Do
                    Machine_list(index) = ""
                    Full_Machine_list(index) = ""
                    index = index + 1
                Loop Until index > 128

                index = 0
                TempReader = New System.IO.StreamReader(fname)
                Do Until TempReader.EndOfStream
                    ' Reading stops after 129 non-blank names; any further lines are ignored.
                    If index > 128 Then Exit Do
                    Temp_data = TempReader.ReadLine()
                    If Not Temp_data = "" Then
                        Full_Machine_list(index) = Temp_data
                        index = index + 1
                    End If
                Loop
                TempReader.Close()

                ' index is the number of names stored. Below, the full list is shown unless
                ' MachineListShowsOnlyPermittedMachines is True and ShowAllMachines is False, in
                ' which case a clone of PermittedMachineList is used instead.
                Server.NumberOfMachinesConfigured = CType(index, UInt16)

                'Adjust the machine list based on the permitted machine list
                If Security.MachineListShowsOnlyPermittedMachines = False Or Security.ShowAllMachines = True Then
                    ' Array assignment copies the reference, so after this Machine_list and
                    ' Full_Machine_list are one array and a change made through either name shows
                    ' in both.
                    Machine_list = Full_Machine_list
                Else
                    ' Clone makes a separate shallow copy; if PermittedMachineList was never set,
                    ' this call throws and the catch shows the message in a box.
                    Machine_list = Security.PermittedMachineList.Clone()
                End If

            Else
                RaiseEvent ExceptionThrown(ServerName, ServerPath, "PC-DNC Plus IO device list not found")
                ' Idle stops the timers and disconnects.
                Idle()
            End If

        Catch ex As Exception
            TempReader.Close()
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Copies each line of the machine's COM port settings file into SerialConfigs in order. No
    ''' bound is checked, so more than 129 lines raise an index error that is reported through
    ''' ExceptionThrown, keeping the lines already copied.
    ''' </summary>
    Private Sub Read_Serial_Configs(ByVal Machine As String)
        Dim fname As String
        Dim Temp_data As String = ""
        Dim pos_index As UInt32 = 0
        fname = ""

        Try
            fname = Server.Path & "\PC-DNC Plus COM port settings for " & Machine
            If My.Computer.FileSystem.FileExists(fname) = False Then
                RaiseEvent ExceptionThrown(Server.Name, Server.Path, "File " & fname & " not found - using defaults")
                Exit Sub
            End If

            TempReader = New System.IO.StreamReader(fname)

            pos_index = 0
            Do Until TempReader.EndOfStream
                Temp_data = TempReader.ReadLine()
                SerialConfigs(pos_index) = Temp_data
                pos_index = pos_index + 1
            Loop
            TempReader.Close()


        Catch ex As Exception
            TempReader.Close()
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same line-by-line copy as Read_Serial_Configs, from the machine's command list file into
    ''' CommandConfigs.
    ''' </summary>
    Private Sub Read_command_list(ByVal Machine As String)
        Dim fname, Temp_data As String
        fname = ""
        Temp_data = ""
        Dim pos_index As UInt32 = 0
        Try
            fname = Server.Path & "\Command list for " & Machine
            If My.Computer.FileSystem.FileExists(fname) = False Then
                RaiseEvent ExceptionThrown(Server.Name, Server.Path, "File " & fname & " not found - using defaults")
                Exit Sub
            End If

            TempReader = New System.IO.StreamReader(fname)

            pos_index = 0
            Do Until TempReader.EndOfStream
                Temp_data = TempReader.ReadLine()
                CommandConfigs(pos_index) = Temp_data
                pos_index = pos_index + 1
            Loop
            TempReader.Close()

        Catch ex As Exception
            TempReader.Close()
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Same line-by-line copy into DirectoryConfigs from the machine's directory list file;
    ''' DirectoryListWatcher_Changed also calls it to refresh the configuration that Read_configs
    ''' loaded.
    ''' </summary>
    Private Sub Read_Directory_list(ByVal Machine As String)
        Dim fname, Temp_data As String
        Dim pos_index As Integer = 0
        fname = ""
        Temp_data = ""

        Try
            fname = Server.Path & "\Directory list for " & Machine
            If My.Computer.FileSystem.FileExists(fname) = False Then
                RaiseEvent ExceptionThrown(Server.Name, Server.Path, "File " & fname & " not found - using defaults")
                Exit Sub
            End If

            TempReader = New System.IO.StreamReader(fname)

            pos_index = 0
            Do Until TempReader.EndOfStream
                Temp_data = TempReader.ReadLine()
                DirectoryConfigs(pos_index) = Temp_data
                pos_index = pos_index + 1
            Loop
            TempReader.Close()

        Catch ex As Exception
            TempReader.Close()
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Clears all 129 SerialConfigs slots and sets built-in defaults. Slots 52 to 68 and 75 to 128
    ''' stay empty, and Save_Serial_Configs writes only slots 0 to 74.
    ''' </summary>
    Private Sub Read_Default_SerialConfigs()
        Dim index As Integer = 0

        Try
            index = 0
            Do
                SerialConfigs(index) = ""
                index = index + 1
            Loop Until index > 128

            '0. COM port
            SerialConfigs(0) = "COM1"
            '1. Baudrate (BAUD1-BAUD6)
            SerialConfigs(1) = "BAUD3"
            '2. Stop bits
            SerialConfigs(2) = "1"
            'Parity
            SerialConfigs(3) = "0/7"
            '4. Data bits
            SerialConfigs(4) = "1"
            '5. Handshaking
            SerialConfigs(5) = "3"
            '6. EOB code
            SerialConfigs(6) = "%CRLF"
            'Custom EOB code 
            SerialConfigs(7) = "%"
            '8. Create and send a copy of each file 
            SerialConfigs(8) = "YES"
            '9. Spool from disk 
            SerialConfigs(9) = "YES"
            '10. Retry every time when port fails to open 
            SerialConfigs(10) = "NO"
            '11. Retry every ?? minutes
            SerialConfigs(11) = "5"
            '12. Control CNC memory protect switch
            SerialConfigs(12) = "YES"
            '13. closeopen
            SerialConfigs(13) = "NO"
            '14.  Halt and reset port after _ minutes of inactivity
            SerialConfigs(14) = ""
            '15. Leader length (300ths of a second)
            SerialConfigs(15) = "7"
            '16. Trailer length (300ths of a second)
            SerialConfigs(16) = "3"
            '17. Check handshake every (characters) 
            SerialConfigs(17) = "0"
            '18. Skip data lines that start with 
            SerialConfigs(18) = "0"
            '19. Skip data upto 
            SerialConfigs(19) = "0"
            '20. skip all data after 
            SerialConfigs(20) = "0"
            '21. Skip lines holding
            SerialConfigs(21) = "0"
            '22. Safety timeout (seconds) 
            SerialConfigs(22) = "1"
            '23. Reset file on safety timeout
            SerialConfigs(23) = "0"
            '24. Send RTS string
            SerialConfigs(24) = "NO"
            '25. every (seconds) 
            SerialConfigs(25) = "2"
            '26. RTS String 
            SerialConfigs(26) = "<18>"
            '27. Character delay (reset)
            SerialConfigs(27) = "%"
            '28. Block delay (reset)
            SerialConfigs(28) = "0"
            '29. Delay after transmission (seconds)
            SerialConfigs(29) = "0"
            '30. Ignore checksum 
            SerialConfigs(30) = "0"
            SerialConfigs(31) = ""
            '32. Use auto code recognition 
            SerialConfigs(32) = "1"
            '33. Super block mode
            SerialConfigs(33) = "1"
            '34. Save leader to  
            SerialConfigs(34) = "0"
            '35. Timeout when receiving (seconds) 
            SerialConfigs(35) = "0"
            '36. No timeout on manual receive 
            SerialConfigs(36) = "0"
            '37. Send file on signal 
            SerialConfigs(37) = "1"
            '38. ID line 
            SerialConfigs(38) = "0"
            '39. Append ID line to received file
            SerialConfigs(39) = ""
            SerialConfigs(40) = "0"
            SerialConfigs(41) = "0"
            '42. A..Z End-of-Block codes
            SerialConfigs(42) = ""
            '43. 0..9 End-of-Block codes
            SerialConfigs(43) = "0"
            '44. Auto-rename received files
            SerialConfigs(44) = "0"
            'CMT renaming - prefix
            SerialConfigs(45) = ""
            'CMT extension
            SerialConfigs(46) = "0"
            'CMT - use sequetial file numbers starting at 0001
            SerialConfigs(47) = "0"
            '48. Support for letter OP (1..Z)
            SerialConfigs(48) = "0"
            SerialConfigs(49) = "2"
            SerialConfigs(50) = "1"
            SerialConfigs(51) = "CTS"
            SerialConfigs(69) = ""
            SerialConfigs(70) = "0"
            SerialConfigs(71) = "0"
            SerialConfigs(72) = "0"
            SerialConfigs(73) = "0"
            SerialConfigs(74) = "120"

        Catch ex As Exception
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears CommandConfigs and sets defaults for slots 0 to 25, 29 to 37 and 85 to 89, leaving 26
    ''' to 28 and 38 to 84 empty; Save_Command_list writes slots 0 to 89.
    ''' </summary>
    Private Sub Read_Default_CommandConfigs()
        Dim index As Integer = 0

        Try
            index = 0
            Do
                CommandConfigs(index) = ""
                index = index + 1
            Loop Until index > 128

            'Default strings
            CommandConfigs(0) = "O"
            CommandConfigs(1) = ":"
            CommandConfigs(2) = "GET-"
            CommandConfigs(3) = ""
            CommandConfigs(4) = "PUT-"
            CommandConfigs(5) = "BEGIN"
            CommandConfigs(6) = "FINISH"
            CommandConfigs(7) = "PROG"
            CommandConfigs(8) = ""
            CommandConfigs(9) = ":"
            CommandConfigs(10) = "\"
            CommandConfigs(11) = ""
            CommandConfigs(12) = ""
            CommandConfigs(13) = "1"
            CommandConfigs(14) = "YES"
            CommandConfigs(15) = "10"
            CommandConfigs(16) = ""
            CommandConfigs(17) = ""
            CommandConfigs(18) = "1"
            CommandConfigs(19) = ""
            CommandConfigs(20) = "1"
            CommandConfigs(21) = "RESET"
            CommandConfigs(22) = ""
            CommandConfigs(23) = ""
            CommandConfigs(24) = ""
            CommandConfigs(25) = "0"
            CommandConfigs(29) = "LAUNCH-"
            CommandConfigs(30) = ""
            CommandConfigs(31) = "0"
            CommandConfigs(32) = ""
            CommandConfigs(33) = "0"
            CommandConfigs(34) = "0"
            CommandConfigs(35) = ""
            CommandConfigs(36) = "0"
            CommandConfigs(37) = "0"
            CommandConfigs(85) = "1"
            CommandConfigs(86) = "0"
            CommandConfigs(87) = ""
            CommandConfigs(88) = "0"
            CommandConfigs(89) = "0"

        Catch ex As Exception
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears DirectoryConfigs and sets defaults; slots 22 and 23 and everything above 29 stay
    ''' empty, and Save_Directory_list writes slots 0 to 29. LoadDirectoryData reads the saved file
    ''' by line position, so slot k here is line k+1 there.
    ''' </summary>
    Private Sub Read_Default_DirectoryConfigs()
        Dim index As Integer = 0

        Try
            index = 0
            Do
                DirectoryConfigs(index) = ""
                index = index + 1
            Loop Until index > 128

            'Default strings
            DirectoryConfigs(0) = "Windows"
            ' When LoadDirectoryData reads the saved file, slot 1 becomes the receive folder list
            ' and slot 2 the send folder list.
            DirectoryConfigs(1) = "C:\TAPES"
            DirectoryConfigs(2) = "C:\TAPES"
            DirectoryConfigs(3) = "O8888"
            DirectoryConfigs(4) = "O8889"
            ' LoadDirectoryData takes slot 5 as an extra extension, slot 6 as the base filter,
            ' slot 11 as the binary extension and slot 19 as a further extension when it builds
            ' the file filter.
            DirectoryConfigs(5) = ""
            DirectoryConfigs(6) = ""
            DirectoryConfigs(7) = ""
            DirectoryConfigs(8) = ""
            DirectoryConfigs(9) = "0"
            DirectoryConfigs(10) = "1"
            DirectoryConfigs(11) = ".BIN"
            DirectoryConfigs(12) = "0"
            DirectoryConfigs(13) = ""
            DirectoryConfigs(14) = ""
            DirectoryConfigs(15) = ""
            DirectoryConfigs(16) = ""
            DirectoryConfigs(17) = ""
            DirectoryConfigs(18) = ""
            DirectoryConfigs(19) = ".MAZ"
            DirectoryConfigs(20) = ""
            DirectoryConfigs(21) = ""
            DirectoryConfigs(24) = "False"
            DirectoryConfigs(25) = "Fusion"
            DirectoryConfigs(26) = "0"
            DirectoryConfigs(27) = ""
            DirectoryConfigs(28) = "0"
            DirectoryConfigs(29) = ""

        Catch ex As Exception
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Writes the three configuration arrays for a machine to its settings files, in the order COM
    ''' port settings, command list, directory list, then records a client event. Each writer
    ''' catches and reports its own failure, so one failure does not stop the writers after it.
    ''' </summary>
    Public Sub Save_Configs(ByVal Machine As String)
        Dim index As Integer
        Dim Found As Boolean
        Found = False

        Try
            'Make sure the machine being configured is in the machine list 
            If Server.Connected = False Then
                RaiseEvent ExceptionThrown("", "", "Not connected to Plus Server")
                Exit Sub
            End If
            index = 0
            Do
                If Machine_list(index) = Machine Then
                    Found = True
                    Exit Do
                End If
                index = index + 1
            Loop Until index > 128
            If Found = False Then
                RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Machine not found in this server's machine list")
                Exit Sub
            End If

            Save_Serial_Configs(Machine)
            Save_Command_list(Machine)
            Save_Directory_list(Machine)
            Report_Security_Event("Configuration change made to machine '" & Machine & "'")

        Catch ex As Exception
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Writes SerialConfigs slots 0 to 74 as 75 lines, replacing the whole file; slots above 74 are
    ''' never saved.
    ''' </summary>
    Private Sub Save_Serial_Configs(ByVal Machine As String)
        Dim index As Integer = 0
        Dim fname As String = ""

        Try
            fname = Server.Path & "\PC-DNC Plus COM port settings for " & Machine
            TempWriter = New System.IO.StreamWriter(fname, False)
            index = 0
            Do
                TempWriter.WriteLine(SerialConfigs(index))
                index = index + 1
            Loop Until index > 74
            TempWriter.Close()

        Catch ex As Exception
            TempWriter.Close()
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes CommandConfigs slots 0 to 89 as 90 lines, replacing the whole file.
    ''' </summary>
    Private Sub Save_Command_list(ByVal Machine As String)
        Dim index As Integer = 0
        Dim fname As String = ""

        Try
            fname = Server.Path & "\Command list for " & Machine
            TempWriter = New System.IO.StreamWriter(fname, False)
            index = 0
            Do
                TempWriter.WriteLine(CommandConfigs(index))
                index = index + 1
            Loop Until index > 89
            TempWriter.Close()

        Catch ex As Exception
            TempWriter.Close()
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes DirectoryConfigs slots 0 to 29 as 30 lines with DirectoryListWatcher off, so this
    ''' client's own save does not trigger DirectoryListWatcher_Changed and a re-read of the file it
    ''' has just written.
    ''' </summary>
    Private Sub Save_Directory_list(ByVal Machine As String)
        Dim index As Integer = 0
        Dim fname As String = ""

        Try
            DirectoryListWatcher.EnableRaisingEvents = False
            fname = Server.Path & "\Directory list for " & Machine
            TempWriter = New System.IO.StreamWriter(fname, False)
            index = 0
            Do
                TempWriter.WriteLine(DirectoryConfigs(index))
                index = index + 1
            Loop Until index > 29
            TempWriter.Close()
            DirectoryListWatcher.EnableRaisingEvents = True

        Catch ex As Exception
            TempWriter.Close()
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, ex.Message)
        End Try
    End Sub


    Private Sub LoadDirectoryData(ByVal MachineName As String)
        Dim fname As String
        Dim RxDirectories As String
        Dim TempDirs As String
        Dim TxDirectories As String
        Dim AutoDirectory As String
        Dim Extensions As String
        Dim BinaryFileExt As String
        Dim OtherExt As String
        Dim MzkExt As String
        Dim ExtraExt As String
        Dim FilterExt As String
        Dim data_index As Integer
        Dim i As Integer
        fname = ""
        Extensions = ""
        Dim Machine_index As Integer
        Machine_index = -1
        TempDirs = ""
        TxDirectories = ""
        OtherExt = ""
        RxDirectories = ""
        AutoDirectory = ""
        ExtraExt = ""
        FilterExt = ""
        BinaryFileExt = ""
        MzkExt = ""

        Try

            'Find machine_index corresponding to the machine name
            i = 0
            Do
                If MachineName = Machine_list(i) Then
                    Machine_index = i
                    Exit Do
                End If
                i = i + 1
            Loop Until i > 128
            If Machine_index = -1 Then
                'Exit if the name is not in the machine list
                Exit Sub
            End If


            If Server.Connected = False Then
                'Exit if the port is not connected to a server
                Exit Sub
            End If

            fname = Server.Path & "\Directory list for " & MachineName

            'Read data from the directory list file
            If System.IO.File.Exists(fname) Then
                TempReader = New System.IO.StreamReader(fname)
                AutoDirectory = TempReader.ReadLine()
                TempDirs = TempReader.ReadLine()
                PrimaryReceiveDirectory(Machine_index) = TempDirs 'Set the path in the path array
                TxDirectories = TempReader.ReadLine()
                For i = 0 To 1
                    AutoDirectory = TempReader.ReadLine()
                Next i
                ExtraExt = TempReader.ReadLine()
                FilterExt = TempReader.ReadLine()
                For i = 0 To 3
                    AutoDirectory = TempReader.ReadLine()
                Next i
                BinaryFileExt = TempReader.ReadLine()
                For i = 0 To 3
                    AutoDirectory = TempReader.ReadLine()
                Next i
                OtherExt = TempReader.ReadLine()
                For i = 0 To 1
                    AutoDirectory = TempReader.ReadLine()
                Next i
                MzkExt = TempReader.ReadLine()
                TempReader.Close()
            End If

            'Load the receive directory list into the array that clients will watch for changes
            data_index = 0
            ' Example: 'C:\A,D:\B' splits into two parts, so the list gets upper bound 1; the loop
            ' stores 'C:\A' at 0 and leaves 'D:\B', which the line after the loop stores at 1.
            ' With no comma, or a missing file, the list has a single entry.
            ReDim DirectoryInfo(Machine_index).ReceiveDirectoriesList(UBound(Split(TempDirs, ",")))
            i = InStr(TempDirs, ",")
            Do While i <> 0
                DirectoryInfo(Machine_index).ReceiveDirectoriesList(data_index) = Microsoft.VisualBasic.Left(TempDirs, i - 1)
                TempDirs = Mid(TempDirs, i + 1, Len(TempDirs))
                data_index = data_index + 1
                i = InStr(TempDirs, ",")
            Loop
            DirectoryInfo(Machine_index).ReceiveDirectoriesList(data_index) = TempDirs

            'Load the send directory list into the array that clients will watch for changes
            data_index = 0
            ReDim DirectoryInfo(Machine_index).SendDirectoriesList(UBound(Split(TxDirectories, ",")))
            i = InStr(TxDirectories, ",")
            Do While i <> 0
                DirectoryInfo(Machine_index).SendDirectoriesList(data_index) = Microsoft.VisualBasic.Left(TxDirectories, i - 1)
                TxDirectories = Mid(TxDirectories, i + 1, Len(TxDirectories))
                data_index = data_index + 1
                i = InStr(TxDirectories, ",")
            Loop
            DirectoryInfo(Machine_index).SendDirectoriesList(data_index) = TxDirectories


            'Build the file extension filter
            Extensions = FilterExt
            ' Example: an empty FilterExt, ExtraExt '.TXT', BinaryFileExt '.BIN' and MzkExt '.MAZ'
            ' give '*.*;*.TXT;*.BIN;*.MAZ'; each extension gains a leading asterisk and a
            ' semicolon separator.
            If Extensions = "" Then Extensions = "*.*"
            If ExtraExt <> "" Then Extensions = Extensions & ";*" & ExtraExt
            If BinaryFileExt <> "" Then Extensions = Extensions & ";*" & BinaryFileExt
            If MzkExt <> "" Then Extensions = Extensions & ";*" & MzkExt
            DirectoryInfo(Machine_index).ExtensionFilter = Extensions
        Catch ex As Exception
            TempReader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A new instance starts idle: timers off, watchers off and nothing connected until
    ''' AttemptToConnect succeeds.
    ''' </summary>
    Public Sub New()

        Idle()
    End Sub


    ''' <summary>
    ''' Returns the instance to its unconnected state: stops all three timers, disconnects, resets
    ''' the language to English and points eight of the watchers at an empty path with events off.
    ''' </summary>
    Private Sub Idle()
        Timer1.Enabled = False
        Timer2.Enabled = False
        Timer3.Enabled = False

        ' Disconnect returns at once when not connected, as it does on the first call from the
        ' constructor.
        Disconnect()
        Server.Language = "English"
        QueueWatcher.Path = ""
        QueueWatcher.Filter = "*.*"
        QueueWatcher.EnableRaisingEvents = False

        StatusWatcher.Path = ""
        StatusWatcher.Filter = "*.*"
        StatusWatcher.EnableRaisingEvents = False

        TerminalWatcher.Path = ""
        TerminalWatcher.Filter = "*.*"
        TerminalWatcher.EnableRaisingEvents = False

        MachineListWatcher.Path = ""
        MachineListWatcher.Filter = "*.*"
        MachineListWatcher.EnableRaisingEvents = False

        DirectoryListWatcher.Path = ""
        DirectoryListWatcher.Filter = "*.*"
        DirectoryListWatcher.EnableRaisingEvents = False

        ServerStatusWatcher.Path = ""
        ServerStatusWatcher.Filter = "*.*"
        ServerStatusWatcher.EnableRaisingEvents = False

        SecurityLogWatcher.Path = ""
        SecurityLogWatcher.Filter = "*.*"
        SecurityLogWatcher.EnableRaisingEvents = False

        ServerErrorWatcher.Path = ""
        ServerErrorWatcher.Filter = "*.*"
        ServerErrorWatcher.EnableRaisingEvents = False

    End Sub

    ''' <summary>
    ''' Finishes a successful connection: marks the session connected, loads the queues, starts the
    ''' watchers on Server.Path, loads the captions, then reads each machine's queue, status lines
    ''' and directory data into the arrays.
    ''' </summary>
    Private Sub Connected()
        Dim i As Integer
        Dim j As Integer
        Dim fname As String
        i = 0
        j = 0
        fname = ""

        ' Must be set first, because LoadQueueArrays and Get_language_captions return early while
        ' Connected is False.
        Server.Connected = True
        LoadQueueArrays()

        'Delete stale client message file
        fname = Server.Path & "\Message for client " & Trim(Str(Server.AssignedClientNumber))
        ' ClientMessageWatcher reacts only to Created and its handler deletes each message it
        ' reads, so a message file left from an earlier session is removed before watching starts.
        If System.IO.File.Exists(fname) Then System.IO.File.Delete(fname)

        'Watch for changes in the Queue list files
        QueueWatcher.Path = Server.Path
        QueueWatcher.Filter = "Queue list for *"
        QueueWatcher.EnableRaisingEvents = True

        'Watch for changes in the port status files
        StatusWatcher.Path = Server.Path
        StatusWatcher.Filter = "Status of *"
        StatusWatcher.EnableRaisingEvents = True

        'Watch for changes in the terminal mode response file
        TerminalWatcher.Path = Server.Path
        ' Only the path is prepared here; Timer2_Tick sets the filter for one machine's terminal
        ' reply file and enables the watcher when terminal mode is requested.
        TerminalWatcher.EnableRaisingEvents = False

        'Watch for changes in the activity log files
        ActivityLogWatcher.Path = Server.Path
        ActivityLogWatcher.Filter = "Activity file for *"
        ActivityLogWatcher.EnableRaisingEvents = True

        'Watch for changes in the machine list
        MachineListWatcher.Path = Server.Path
        MachineListWatcher.Filter = "PC-DNC Plus IO device list"
        MachineListWatcher.EnableRaisingEvents = True

        'Watch for changes in the directory list
        DirectoryListWatcher.Path = Server.Path
        DirectoryListWatcher.Filter = "Directory list for *"
        DirectoryListWatcher.EnableRaisingEvents = True

        'Watch for changes in the Server status file
        ServerStatusWatcher.Path = Server.Path
        ServerStatusWatcher.Filter = "Server status"
        ServerStatusWatcher.EnableRaisingEvents = True

        'Watch for changes in the Security log file
        SecurityLogWatcher.Path = Server.Path
        SecurityLogWatcher.Filter = "Security log"
        SecurityLogWatcher.EnableRaisingEvents = True

        'Watch for changes in the Exception log file
        ServerErrorWatcher.Path = Server.Path
        ServerErrorWatcher.Filter = "Exception.log"
        ServerErrorWatcher.EnableRaisingEvents = True

        'Watch for client messages from Server 
        ClientMessageWatcher.Path = Server.Path
        ClientMessageWatcher.Filter = "Message for client*"
        ClientMessageWatcher.EnableRaisingEvents = True

        'Load the language file
        Get_language_captions(Server.Language)

        Try
            i = 0
            Do
                ' Unlike LoadQueueArrays, this pass skips blank names instead of stopping at the
                ' first one, and the queue rows are read a second time here, line n into slot n.
                If Machine_list(i) <> "" Then
                    'Load the Queue and read Status for each port
                    j = 0
                    fname = Server.Path & "\Queue list for " & Machine_list(i)
                    If System.IO.File.Exists(fname) Then
                        TempReader = New System.IO.StreamReader(fname)
                        Do Until TempReader.EndOfStream
                            Queue(i, j) = TempReader.ReadLine()
                            j = j + 1
                        Loop
                        TempReader.Close()
                    End If
                    fname = Server.Path & "\Status of " & Machine_list(i)
                    If System.IO.File.Exists(fname) Then
                        TempReader = New System.IO.StreamReader(fname)
                        ' A status file may hold zero, one or two lines; a missing line leaves the
                        ' previous PortStatus or MachineStatus value in place.
                        If TempReader.EndOfStream = False Then PortStatus(i) = TempReader.ReadLine()
                        If TempReader.EndOfStream = False Then MachineStatus(i) = TempReader.ReadLine()
                        TempReader.Close()
                    End If

                    LoadDirectoryData(Machine_list(i))

                End If

                i = i + 1
            Loop Until i > 128
        Catch ex As Exception
            TempReader.Close()
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Connects to a server folder. It reads the encrypted server status file into Server, then
    ''' claims a client number by writing a token file and waiting one second for the server's
    ''' confirmation file: number 0 when this computer's name matches the server computer name,
    ''' otherwise the first free number from 1 to MaxNumberOfClients. On success it starts Timer1
    ''' and Timer2 and calls Connected; failures raise ExceptionThrown, and several of them return
    ''' the instance to idle.
    ''' </summary>
    Public Sub AttemptToConnect(ByVal ServerName As String, ByVal ServerPath As String)
        Dim fname As String
        Dim Dummy_fname As String
        Dim computer_ID As String
        Dim i As Integer
        Dim j As Integer
        Dim attempts As Integer
        fname = ""
        Dummy_fname = ""
        computer_ID = ""
        i = 0
        j = 0
        attempts = 0


        Try

            ' An existing session is closed first, which frees its token files.
            If Server.Connected Then Disconnect()


            'Make sure the path or URL exists
            If System.IO.Directory.Exists(ServerPath) = False Then
                RaiseEvent ExceptionThrown(ServerName, ServerPath, "Server path or URL not found")
                Idle()
                Exit Sub
            End If

            fname = ServerPath & "\Server status"
            'Make sure the server is active
            If System.IO.File.Exists(fname) Then
                i = 0
                Do
                    File_data(i) = ""
                    i = i + 1
                Loop Until i > 128
                Read_encrypted_file(fname)
                ' Fields come from fixed line pairs of the status file: 0 version, 2 language, 3
                ' to 5 counts, 6 server computer name, then 7 to 12 for customer, security number,
                ' license, client message and install date. Val turns a non-numeric count into 0.
                Server.Version = File_data(0)
                Server.Path = System.IO.Path.GetFullPath(ServerPath)
                Server.Language = File_data(2)
                Server.MaxNumberOfMachines = CType(Val(File_data(3)), UInt16)
                Server.MaxNumberOfClients = CType(Val(File_data(4)), UInt16)
                Server.MaxNumberofMonitorPorts = CType(Val(File_data(5)), UInt16)
                Server.ServerComputerName = File_data(6)
                Server.CustomerName = File_data(7)
                Server.CustomerCityState = File_data(8)
                Server.SecurityNumber = File_data(9)
                Server.License = File_data(10)
                Server.MessageForClients = File_data(11)
                Server.InstallDate = File_data(12)
            Else
                RaiseEvent ExceptionThrown(ServerName, ServerPath, "Server status file not found" & vbCrLf & "at: " & ServerPath & vbCrLf & "Server may not be running")
                Idle()
                Exit Sub
            End If

            'Get the computer ID (This/Server) and compare with client name data from file
            computer_ID = My.Computer.Name

            ' An exact comparison of computer names decides between client number 0 and the
            ' numbered tokens.
            If computer_ID = Server.ServerComputerName Then
                'The computer_ID of this machine is that same as the server

                'Load the machine list 
                Read_IO_device_list(ServerName, ServerPath)

                'Check if server is already running and connected from this computer
                fname = Server.Path & "\Client token 0"
                ' An existing token 0 only raises a warning; the method goes on and overwrites the
                ' file.
                If System.IO.File.Exists(fname) Then
                    RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Client from this PC is already connected. Please wait 30 seconds ..")
                End If

                'Write the computer ID file and look for confirmation
                TempWriter = New System.IO.StreamWriter(fname)
                TempWriter.WriteLine("Hello from " & computer_ID)
                TempWriter.Close()
                ' The server is given one second to answer; if the confirmation file is not there
                ' by then, the attempt fails as not responding.
                System.Threading.Thread.Sleep(1000)
                fname = Server.Path & "\Client 0 confirmation"
                If System.IO.File.Exists(fname) = False Then
                    RaiseEvent ExceptionThrown(ServerName, ServerPath, "Server not responding")
                    Idle()
                    Exit Sub
                End If

                Server.AssignedClientNumber = 0
                ' The event is raised before Connected sets Server.Connected, so a handler that
                ' calls back into this class during it still sees the client as not connected.
                RaiseEvent Connect_status_changed(True, ServerName, Server.MaxNumberOfClients, Server.AssignedClientNumber, "Connected")
                ' Timer1 renews the token every 10 seconds and Timer2 polls the command flags
                ' every 500 ms.
                Timer1.Interval = 10000
                Timer1.Enabled = True
                Timer2.Interval = 500
                Timer2.Enabled = True

                Server.Name = ServerName
                Connected()
                Exit Sub
            Else
                'The computer_ID of this machine is different from the server

                'Load the machine list 
                Read_IO_device_list(ServerName, ServerPath)

                'Look for a free client token
                For i = 1 To Server.MaxNumberOfClients
                    ' Example: with MaxNumberOfClients 3 and token files 1 and 2 present, the loop
                    ' writes 'Client token 3' and then waits for 'Client 3 confirmation'. Str adds
                    ' a leading space to a positive number, which Trim removes.
                    fname = Server.Path & "\Client token " & Trim(Str(i))
                    If System.IO.File.Exists(fname) = False Then
                        'The client_token file does not exist, so create it
                        'and look for confirmation
                        TempWriter = New System.IO.StreamWriter(fname)
                        TempWriter.WriteLine("Hello from " & computer_ID)
                        TempWriter.Close()
                        System.Threading.Thread.Sleep(1000)
                        fname = Server.Path & "\Client " & Trim(Str(i)) & " confirmation"
                        ' A missing confirmation ends the whole attempt; later numbers are not
                        ' tried.
                        If System.IO.File.Exists(fname) = False Then
                            RaiseEvent ExceptionThrown(ServerName, ServerPath, "Server not responding")
                            Idle()
                            Exit Sub
                        End If

                        Server.AssignedClientNumber = CType(i, UInt16)
                        RaiseEvent Connect_status_changed(True, ServerName, Server.MaxNumberOfClients, Server.AssignedClientNumber, "Connected")
                        Timer1.Interval = 10000
                        Timer1.Enabled = True
                        Timer2.Interval = 500
                        Timer2.Enabled = True

                        Server.Name = ServerName
                        Connected()
                        Exit Sub
                    End If
                Next i
            End If

            ' Reached only when every token from 1 to MaxNumberOfClients already exists, including
            ' when MaxNumberOfClients is 0 and the loop never runs.
            RaiseEvent ExceptionThrown(ServerName, ServerPath, "Connection failed. Too many clients")

        Catch ex As Exception
            ' Unexpected errors are shown in a message box together with the server path instead
            ' of going through ExceptionThrown.
            MsgBox(ex.Message & vbCrLf & Server.Path)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Ends the session: deletes this client's token, renewal and confirmation files so the number
    ''' can be reused, clears the connection fields, raises Connect_status_changed and empties the
    ''' queues, machine names and statuses. The timers are left running; Idle is what stops them.
    ''' </summary>
    Public Sub Disconnect()
        Dim fname As String
        Dim client_number As Integer
        Dim i As Integer
        fname = ""
        client_number = 0
        i = 0

        Try
            If Server.Connected = False Then Exit Sub

            'Delete the Client token file for this client so the Server
            'will see a vacancy for another client

            fname = Server.Path & "\Client token " & Trim(CType(Server.AssignedClientNumber, String))
            ' CType of the number to String has no leading space, so this gives the same name as
            ' Trim(Str(...)) in the other file names.
            If System.IO.File.Exists(fname) Then System.IO.File.Delete(fname)

            'Delete the renewal file for this client so the client
            'will not attempt to renew the token after disconnecting
            fname = Server.Path & "\Client token " & Trim(Str(Server.AssignedClientNumber)) & " renewal"
            If System.IO.File.Exists(fname) Then System.IO.File.Delete(fname)

            'Delete the confirmation file for this client so the
            'client will not attempt to renew the token after disconnecting
            fname = Server.Path & "\Client " & Trim(Str(Server.AssignedClientNumber)) & " confirmation"
            If System.IO.File.Exists(fname) Then System.IO.File.Delete(fname)

            Server.Connected = False
            Server.Name = ""
            Server.Path = ""
            Server.AssignedClientNumber = 0
            Server.NumberOfMachinesConfigured = 0
            Server.MaxNumberOfClients = 0
            Server.MaxNumberOfMachines = 0
            RaiseEvent Connect_status_changed(False, "", 0, 0, "Not connected")

            'Clear the Server machine list and clear the queue and port status
            For i = 0 To 128
                For client_number = 0 To 128
                    Queue(i, client_number) = ""
                Next client_number
                ' Machine_list may be the same array as Full_Machine_list, in which case that list
                ' is cleared along with it.
                Machine_list(i) = ""
                PortStatus(i) = ""
                MachineStatus(i) = ""
            Next i
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads a file made of line pairs and decodes each pair into the next File_data slot. Each
    ''' line's bytes go into BCrypt1 or BCrypt2 with LF bytes dropped and CR ending the line, and
    ''' the pair is then passed to Decrypt. The loop ends as soon as the bytes run out, so an
    ''' unfinished last pair is dropped, and a missing file leaves File_data all empty. No
    ''' exceptions are caught here.
    ''' </summary>
    Private Sub Read_encrypted_file(ByVal Fname As String)
        Dim byte_count As Integer
        Dim file_content() As Byte
        Dim c As Short
        Dim s As String
        Dim i As Integer

        Dim index As Integer
        s = ""
        Dim count As Integer = 0

        i = 0
        Do
            File_data(i) = ""
            i = i + 1
        Loop Until i > 128
        If Not System.IO.File.Exists(Fname) Then
            Exit Sub
        End If
        'Open the file
        file_content = My.Computer.FileSystem.ReadAllBytes(Fname)
        byte_count = file_content.Length

        'Read each encrypted string from the file, decrypt it, and put it into the file_data array
        index = 0
        BCrypt1_index = 0
        BCrypt2_index = 0
        count = 0
        Do
            'Read first encrypted string (after deleting CR/LFs) into the BCrypt1 buffer
            Do
                ' Example: a first line of three bytes followed by CR LF leaves BCrypt1_index at 2
                ' after the CR step; the LF is then skipped at the start of the next line.
                If count >= byte_count Then Exit Sub
                c = file_content(count)
                Select Case c
                    Case 13   'CR
                        count = count + 1
                        ' The decrement makes BCrypt1_index the index of the last byte, which
                        ' equals the number of characters the pair encodes, since slot 0 holds the
                        ' starting byte.
                        BCrypt1_index = BCrypt1_index - 1
                        Exit Do
                    Case 10   'LF
                        count = count + 1
                        'Do Nothing
                    Case Else
                        BCrypt1(BCrypt1_index) = CType(c, Byte)
                        BCrypt1_index = BCrypt1_index + 1
                        count = count + 1
                End Select
            Loop

            'Read second encrypted string (after deleting CR/LFs) into the BCrypt2 buffer
            Do
                If count >= byte_count Then Exit Sub
                c = file_content(count)
                Select Case c
                    Case 13   'CR
                        count = count + 1
                        ' After this decrement BCrypt2_index is also the last byte's index, one
                        ' less than the character count.
                        BCrypt2_index = BCrypt2_index - 1
                        Exit Do
                    Case 10   'LF
                        count = count + 1
                        'Do Nothing
                    Case Else
                        BCrypt2(BCrypt2_index) = CType(c, Byte)
                        BCrypt2_index = BCrypt2_index + 1
                        count = count + 1
                End Select
            Loop

            'Decrypt the first two encrypted buffers to get the regular string into the File_data array
            File_data(index) = CType(Decrypt(), String)
            index = index + 1

            'Point back to the begining of the BCrypt1 and BCrypt2 buffers
            BCrypt1_index = 0
            BCrypt2_index = 0
        Loop

    End Sub

    ''' <summary>
    ''' Decodes the current BCrypt1/BCrypt2 pair and returns '?' when the two decodings differ.
    ''' BCrypt1(0) sets the first offset; each later BCrypt1 byte minus the running offset gives a
    ''' character, the matching BCrypt2 byte minus 128 plus the offset must give the same one, and
    ''' that character becomes the next offset. Declared without a return type, so the caller
    ''' converts the Object result to String.
    ''' </summary>
    Private Function Decrypt()
        'This function returns a regular string from the data in the BCrypt1 and BCrypt2 buffers
        'Both encrypted buffers must be the same length
        Dim a As String = ""
        Dim b As String = ""
        Dim i As Integer
        Dim temp1 As Byte
        Dim temp2 As Byte
        Dim offset As Short
        ' Example, the pair Encrypt builds for 'AB': BCrypt1 = 181, 130, 131 and BCrypt2 = 128,
        ' 129. Offset 181 - 116 = 65; 130 - 65 = 65 gives A and 128 - 128 + 65 = 65 agrees; then
        ' offset 65, 131 - 65 = 66 gives B and 129 - 128 + 65 = 66 agrees, so 'AB' is returned.
        a = Space(BCrypt1_index)
        b = Space(BCrypt1_index)

        offset = BCrypt1(0) - CType(116, Short)
        For i = 1 To BCrypt1_index
            temp1 = CType((BCrypt1(i) - offset), Byte)
            temp2 = CType((BCrypt2(i - 1) - 128 + offset), Byte)
            Mid(a, i, 1) = Chr(temp1)
            Mid(b, i, 1) = Chr(temp2)
            offset = temp1
        Next i

        If a = b Then Return a
        Return "?"
    End Function

    ''' <summary>
    ''' Each tick checks this client's token file. While it exists, one renewal file is written if
    ''' none is already waiting; once it is gone the host is told the server stopped responding,
    ''' Timer1 stops and Server.Connected becomes False without the rest of Disconnect running.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        'This event handler causes the Server to renew the Client token
        'every 10 seconds
        Dim fname As String
        fname = ""
        fname = Server.Path & "\Client token " & Trim(Str(Server.AssignedClientNumber))
        If System.IO.File.Exists(fname) Then
            'Make sure Client renewal file does not exist before writing one
            fname = Server.Path & "\Client token " & Trim(Str(Server.AssignedClientNumber)) & " renewal"
            If System.IO.File.Exists(fname) = False Then
                TempWriter = New System.IO.StreamWriter(fname)
                TempWriter.WriteLine("Renew")
                TempWriter.Close()
            End If
        Else
            'Disconnect if client not renewed after 10 seconds
            RaiseEvent Connect_status_changed(False, Server.Name, Server.MaxNumberOfClients, Server.AssignedClientNumber, "Server has stopped responding")

            Timer1.Enabled = False
            Server.Connected = False
        End If
    End Sub


    ''' <summary>
    ''' Reads the machine's terminal reply file, deletes it, and raises TerminalModeRX for the
    ''' machine in terminal mode. Example: 'OK&lt;CR&gt;NEXT' has '&lt;CR&gt;' at 3, so Mid keeps
    ''' characters 1 to 6, 'OK&lt;CR&gt;', a real CR is inserted and 'NEXT' follows from character
    ''' 7.
    ''' </summary>
    Private Sub TerminalWatcher_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles TerminalWatcher.Changed
        'Watch for changes in the Terminal mode data file
        Dim fname As String
        Dim myString As String
        Dim i As Integer
        fname = ""
        myString = ""
        i = 0

        Try
            fname = Server.Path & "\" & e.Name
            TempReader = New System.IO.StreamReader(fname)
            myString = TempReader.ReadToEnd()
            TempReader.ReadToEnd()
            TempReader.Close()
            ' Deleting the file after reading means each reply is passed to the host once.
            System.IO.File.Delete(fname)

            'Insert an actual CR character after the first embedded <CR>
            i = InStr(myString, "<CR>")
            If i <> 0 Then
                myString = (Mid(myString, 1, i + 3) & Chr(13) & Mid(myString, i + 4, Len(myString)))
            End If

            'Raise the event
            RaiseEvent TerminalModeRX(Terminal_index, Machine_list(Terminal_index), myString)
        Catch ex As Exception
            TempReader.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Reloads one machine's Queue row when its queue list file changes and raises QueueChanged,
    ''' subject to WatchPort. The handler waits half a second before reading and keeps the watcher
    ''' off while it works, so changes made meanwhile raise no further event.
    ''' </summary>
    Private Sub QueueWatcher_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles QueueWatcher.Changed
        Dim fname As String
        Dim Machine_name As String
        Dim i As Integer
        Dim j As Integer
        Dim Machine_index As Integer
        i = 0
        fname = ""
        Machine_name = ""
        j = 0
        Machine_index = -1

        Threading.Thread.Sleep(500)
        Try
            QueueWatcher.EnableRaisingEvents = False
            fname = Server.Path & "\" & e.Name
            ' 'Queue list for ' is 15 characters, so the name starts at character 16. Example:
            ' 'Queue list for Lathe 2' yields 'Lathe 2'.
            Machine_name = Mid(e.Name, 16, Len(e.Name))

            'Find the machine_index corresponding to the machine
            j = 0
            Do
                ' The upper-cased comparison tolerates case differences in the file name, and with
                ' no Exit Do the last matching slot wins.
                If UCase(Machine_name) = UCase(Machine_list(j)) Then Machine_index = j
                j = j + 1
            Loop Until j > 128
            If Machine_index = -1 Then
                QueueWatcher.EnableRaisingEvents = True
                Exit Sub
            End If

            'Load the Queue list into the array 
            If System.IO.File.Exists(fname) Then
                TempReader = New System.IO.StreamReader(fname)
                j = 0
                Do Until TempReader.EndOfStream
                    Queue(Machine_index, j) = TempReader.ReadLine()
                    j = j + 1
                Loop
                ' Slots after the last line read are cleared, so a shorter file shortens the row.
                For i = j To 128
                    Queue(Machine_index, i) = ""
                Next i
                TempReader.Close()
            End If

            If Server.WatchPort = "" Or Server.WatchPort = Machine_list(Machine_index) Then RaiseEvent QueueChanged(Machine_index, Machine_name)
            QueueWatcher.EnableRaisingEvents = True

        Catch ex As Exception
            TempReader.Close()
            QueueWatcher.EnableRaisingEvents = True
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Turns request flags into server commands every 500 ms, with the timer disabled while it
    ''' works. A set all-ports or server flag is handled alone and ends the tick; otherwise every
    ''' machine's flags are checked in a fixed order, so several commands can be written in one
    ''' tick.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer2.Tick
        'Look for commands for individual COM ports and send
        'them on to the port
        Dim i As Integer = 0

        Try
            Timer2.Enabled = False

            'Open all ports
            If Server.OpenAllPorts = True Then
                Server.OpenAllPorts = False
                Send_Machine_Command("all", "open")
                Timer2.Enabled = True
                Exit Sub
            End If

            'Close all ports
            If Server.CloseAllPorts = True Then
                Server.CloseAllPorts = False
                Send_Machine_Command("all", "close")
                Timer2.Enabled = True
                Exit Sub
            End If

            'Halt & reset all ports (same as ResetAllPorts)
            If Server.HaltResetAllPorts = True Then
                Server.HaltResetAllPorts = False
                Send_Machine_Command("all", "crash")
                Timer2.Enabled = True
                Exit Sub
            End If

            'Reboot the Server PC
            If Server.HaltResetServer = True Then
                Server.HaltResetServer = False
                Send_Machine_Command("all", "reboot")

                ' The reboot command is followed by a two-second pause before the timer is
                ' re-enabled.
                System.Threading.Thread.Sleep(2000)
                Timer2.Enabled = True
                Exit Sub
            End If

            For i = 0 To 128
                'First check for commands requested from ContextMenu
                If PortCommand(i).OpenPort = True Then
                    PortCommand(i).OpenPort = False
                    Send_Machine_Command(Machine_list(i), "open")
                End If

                If PortCommand(i).ClosePort = True Then
                    PortCommand(i).ClosePort = False
                    Send_Machine_Command(Machine_list(i), "close")
                End If

                If PortCommand(i).HaltResetPort = True Then
                    PortCommand(i).HaltResetPort = False
                    Send_Machine_Command(Machine_list(i), "crash")
                End If

                If PortCommand(i).ResetPort = True Then
                    PortCommand(i).ResetPort = False
                    Send_Machine_Command(Machine_list(i), "reset")
                End If

                If PortCommand(i).EnterTerminalMode = True Then
                    ' Leftover TX and RX files are deleted before the terminal request, so
                    ' Timer3_Tick and TerminalWatcher only deal with files written after it.
                    PortCommand(i).EnterTerminalMode = False
                    'Delete the Terminal mode data files before requesting terminal mode 
                    If System.IO.File.Exists(Server.Path & "\Terminal TX data for " & Machine_list(i)) Then System.IO.File.Delete(Server.Path & "\Terminal TX data for " & Machine_list(i))
                    If System.IO.File.Exists(Server.Path & "\Terminal RX data for " & Machine_list(i)) Then System.IO.File.Delete(Server.Path & "\Terminal RX data for " & Machine_list(i))
                    Send_Machine_Command(Machine_list(i), "terminal")
                    Terminal_send_file = Server.Path & "\Terminal TX data for " & Machine_list(i)
                    ' These are single fields, so only one machine is tracked in terminal mode at
                    ' a time; entering it on another machine replaces Terminal_index,
                    ' Terminal_send_file and the watcher filter.
                    Terminal_index = i 'Set global machine_index, used to re-load stuff
                    Timer3.Enabled = True
                    'Watch for changes in the terminal mode response file
                    TerminalWatcher.Path = Server.Path
                    TerminalWatcher.Filter = "Terminal RX data for " & Machine_list(i)
                    TerminalWatcher.EnableRaisingEvents = True
                End If

                If PortCommand(i).ExitTerminalMode = True Then
                    PortCommand(i).ExitTerminalMode = False
                    Send_Machine_Command(Machine_list(i), "exitterminal")
                    ' Stops Timer3 and the reply watcher whichever machine is leaving terminal
                    ' mode.
                    Timer3.Enabled = False
                    TerminalWatcher.EnableRaisingEvents = False
                End If

                If PortCommand(i).LoadFromQueue = True Then
                    PortCommand(i).LoadFromQueue = False
                    Send_Machine_Command(Machine_list(i), "loadfromqueue")
                End If

                If PortCommand(i).SendNow = True Then
                    PortCommand(i).SendNow = False
                    Send_Machine_Command(Machine_list(i), "sendnow")
                End If

                Timer2.Enabled = True
            Next i


        Catch ex As Exception
            Timer2.Enabled = True
            Exit Sub
        End Try

    End Sub

    Private Sub Send_Machine_Command(ByVal MachineName As String, ByVal Cmd As String)
        Dim fname As String
        fname = ""
        Try
            'Write a command file for the Server
            fname = Server.Path & "\Server command"
            TempWriter = New System.IO.StreamWriter(fname)
            TempWriter.WriteLine(Cmd & " " & MachineName)
            TempWriter.WriteLine(Security.SelectedUserName)
            TempWriter.WriteLine(My.Computer.Name)
            TempWriter.Close()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Passes pending terminal text to the server. If the TX data file still exists it waits 100 ms
    ''' and checks again, up to six times; once the file is absent the text is written to a new file
    ''' and cleared. If the file never disappears within those checks, the text stays in
    ''' TerminalTXString for the next tick.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer3.Tick
        Dim i As Integer
        i = 0

        Try
            If PortCommand(Terminal_index).TerminalTXString <> "" Then

                For i = 0 To 5
                    If System.IO.File.Exists(Terminal_send_file) Then
                        Threading.Thread.Sleep(100)
                    Else
                        TempWriter = New System.IO.StreamWriter(Terminal_send_file)
                        TempWriter.Write(PortCommand(Terminal_index).TerminalTXString)
                        PortCommand(Terminal_index).TerminalTXString = ""
                        TempWriter.Close()
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Builds and writes the customer key file from the passwords and customer data. A set of fixed
    ''' demo phrases picks a customer name and moves the install date forward by a fixed number of
    ''' days; any other phrase must match a code derived from the server's security number, and the
    ''' options password must decode to hex fields with a valid checksum. The results are written as
    ''' encrypted lines to the key file in Server.Path, and the host is told a server halt/reset is
    ''' needed.
    ''' </summary>
    Public Sub CreateNewLicenseKey(ByVal SecurityPassword As String, ByVal OptionsPassword As String, ByVal CustomerName As String, ByVal CustomerCityState As String)
        'This function encrypts customer data to be used as soft locks
        Dim security_code As String = ""
        Dim index As Integer
        Dim i As Short
        Dim r As String
        Dim s As String
        Dim t As String
        Dim ss As String = ""
        Dim decrypted_value As Short = 0
        Dim re_encrypted_value As Short = 0
        Dim u As String
        Dim v As String
        Dim installed_date As String
        Dim security_number As String
        Dim expiration_date As String
        Dim permitted_machines As Integer
        Dim release_level As Integer
        Dim qty_of_pin_pc_ports As Integer
        Dim qty_of_motor_interface_ports As Integer
        Dim qty_of_available_clients As Integer
        Dim pin_pc_flag As Integer
        Dim motor_interface_flag As Integer
        Dim checksum As Integer
        Dim demo_date_code As Date
        Dim qty_of_client_locks As Integer
        Dim monitor_ports As Integer
        Dim ui_code As String
        Dim l As String
        Dim db_updated As Boolean

        security_code = ""
        r = ""
        s = ""
        ss = ""
        decrypted_value = 0
        re_encrypted_value = 0
        ui_code = ""
        u = ""
        v = ""
        installed_date = ""
        qty_of_pin_pc_ports = 0
        qty_of_motor_interface_ports = 0
        qty_of_client_locks = 0
        permitted_machines = 0
        release_level = 0
        pin_pc_flag = 0
        motor_interface_flag = 0
        qty_of_available_clients = 0
        monitor_ports = 0
        checksum = 0
        l = ""
        security_number = ""
        expiration_date = ""
        db_updated = False

        Try

            ' Runs before the connection check: an install date that Convert.ToDateTime cannot
            ' parse sends control to the catch, where it is reported as a key file write failure.
            demo_date_code = System.Convert.ToDateTime(Server.InstallDate)
            'Make sure Server is connected
            If Server.Connected = False Then
                RaiseEvent ExceptionThrown("", "", "Not connected to Plus Server")
                Exit Sub
            End If
            ' The phrase is matched upper-cased, so letter case in the entered password does not
            ' matter.
            l = UCase(SecurityPassword)

            'Force the security number to be used if a demo code is entered.
            'This keeps the date from being incremented infinitely.
            Select Case l
                Case "MAKE MY DAY"
                    CustomerName = "PC-DNC Pro 60-day demo"
                    demo_date_code = DateAdd(Microsoft.VisualBasic.DateInterval.Day, 60, demo_date_code)
                Case "FLY ME AWAY"
                    CustomerName = "PC-DNC Pro 90-day demo"
                    demo_date_code = DateAdd(Microsoft.VisualBasic.DateInterval.Day, 90, demo_date_code)
                Case "FLY IN MY SOUP"
                    CustomerName = "PC-DNC Pro 120-day demo"
                    demo_date_code = DateAdd(Microsoft.VisualBasic.DateInterval.Day, 120, demo_date_code)
                Case "MOON RIVER"
                    CustomerName = "PC-DNC Pro 150-day demo"
                    demo_date_code = DateAdd(Microsoft.VisualBasic.DateInterval.Day, 150, demo_date_code)
                Case "GYPSY ROSE LEE"
                    CustomerName = "PC-DNC Pro 180-day demo"
                    demo_date_code = DateAdd(Microsoft.VisualBasic.DateInterval.Day, 180, demo_date_code)
                Case "GIVE ME STEAM"
                    CustomerName = "PC-DNC Pro 210-day demo"
                    demo_date_code = DateAdd(Microsoft.VisualBasic.DateInterval.Day, 210, demo_date_code)
                Case "OVER THE RAINBOW"
                    CustomerName = "PC-DNC Pro 240-day demo"
                    demo_date_code = DateAdd(Microsoft.VisualBasic.DateInterval.Day, 240, demo_date_code)
                Case "SIP OF TEA"
                    CustomerName = "PC-DNC Pro 270-day demo"
                    demo_date_code = DateAdd(Microsoft.VisualBasic.DateInterval.Day, 270, demo_date_code)
                Case "SNOW WHITE"
                    CustomerName = "PC-DNC Pro 300-day demo"
                    demo_date_code = DateAdd(Microsoft.VisualBasic.DateInterval.Day, 300, demo_date_code)
                Case "MAN OVERBOARD"
                    CustomerName = "PC-DNC Pro 330-day demo"
                    demo_date_code = DateAdd(Microsoft.VisualBasic.DateInterval.Day, 330, demo_date_code)
                Case "SLEEPLESS IN SEATTLE"
                    CustomerName = "PC-DNC Pro 360-day demo"
                    demo_date_code = DateAdd(Microsoft.VisualBasic.DateInterval.Day, 360, demo_date_code)
                Case "NOT TONIGHT DEAR"
                    CustomerName = "PC-DNC Pro 390-day demo"
                    demo_date_code = DateAdd(Microsoft.VisualBasic.DateInterval.Day, 390, demo_date_code)
                Case Else
                    db_updated = True
            End Select
            'Validate the security and options passwords unless a demo code was entered
            If db_updated = True Then
                ' Reached only when no demo phrase matched.
                expiration_date = "Never"
                security_code = SecurityPassword
                'Read the server's security number 
                r = Server.SecurityNumber.Trim()

                'Decrypt the server's security number
                s = r
                ' Each character of the security number is turned into a letter from its digit
                ' value and its position modulo 4, and the result is compared case-insensitively
                ' with the entered security password.
                For i = 1 To Len(r)
                    t = Mid(r, i, 1)
                    decrypted_value = CType((65 + 2 * (9 - Val(t)) + (i Mod 4)), Short)
                    Mid(s, i, 1) = Chr(decrypted_value)
                Next i
                If UCase(s) <> UCase(security_code) Then
                    RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Security password not valid")
                    Exit Sub
                End If

                'Read the server's options password
                r = OptionsPassword.Trim()

                'Decode the options password
                s = r
                ' Digits and letters are mapped in opposite directions, the letter step also
                ' removing the position offset, leaving in r a string of hex digits read below as
                ' two-character fields: 1-2, 3-4, 5-6, 7-8 and 9-10 hold the five values and 11-12
                ' the checksum. Character 2 of Str skips the leading space Str gives a
                ' non-negative number.
                For i = 1 To Len(r)
                    t = Mid(r, i, 1)
                    If Asc(t) > 47 And Asc(t) < 58 Then
                        'The character is a number, so encrypt it with 
                        'a letter 7 values off of 7
                        re_encrypted_value = 65 + (7 - (Asc(t) - 48))
                        Mid(r, i, 1) = Chr(re_encrypted_value)
                    Else
                        'The character is a letter, so decrypt it and re-encrypt with a number
                        decrypted_value = Asc(t) - 65
                        decrypted_value = decrypted_value - (i Mod 4)
                        re_encrypted_value = CType((9 - decrypted_value / 2), Short)
                        Mid(r, i, 1) = Mid(Str(re_encrypted_value), 2, 1)
                    End If
                Next i

                'Put password data into level remote indicator data 
                release_level = Val("&h" & Mid(r, 1, 2))
                permitted_machines = Val("&h" & Mid(r, 3, 2))
                pin_pc_flag = Val("&h" & Mid(r, 5, 2))
                motor_interface_flag = Val("&h" & Mid(r, 7, 2))
                qty_of_available_clients = Val("&h" & Mid(r, 9, 2))

                'Verify the checksum
                checksum = CType((255 - ((release_level + permitted_machines + pin_pc_flag + motor_interface_flag + qty_of_available_clients + Val(Microsoft.VisualBasic.Left(Server.SecurityNumber.Trim(), 1)) + Val(Microsoft.VisualBasic.Right(Server.SecurityNumber.Trim(), 1))) Mod 255)), Integer)
                ' The expected checksum is 255 minus the remainder mod 255 of the five values plus
                ' the first and last digits of the security number. Example: values 1, 16, 0, 0, 4
                ' with security digits 1 and 9 sum to 31, so the field must be 224, read from hex
                ' E0 through Val with the &h prefix.
                If checksum <> Val("&h" & Mid(r, 11, 2)) Then
                    RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Options password not valid")
                    Exit Sub
                End If

                ' Any of the first four values above 128 rejects the password, even when the
                ' checksum matches.
                If release_level > 128 Or _
                    permitted_machines > 128 Or _
                    pin_pc_flag > 128 Or _
                    motor_interface_flag > 128 Then
                    RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Options password not valid")
                    Exit Sub
                End If

                'Set monitor ports and available clients 
                If Len(r) > 12 Then
                    ' Passwords longer than 12 characters carry four more hex fields at positions
                    ' 13 to 20.
                    monitor_ports = Val("&h" & Mid(r, 13, 2))
                    qty_of_motor_interface_ports = Val("&h" & Mid(r, 15, 2))
                    qty_of_client_locks = Val("&h" & Mid(r, 17, 2))
                    qty_of_pin_pc_ports = Val("&h" & Mid(r, 19, 2))
                End If
            Else
                ' Demo branch: these variables get fixed values and expiration_date is the moved
                ' install date as text. r is still empty here, so the extra fields are not
                ' written.
                release_level = 128 ' feature level
                motor_interface_flag = 3 ' security number
                qty_of_pin_pc_ports = 128 ' permitted machines
                expiration_date = demo_date_code.ToString
            End If

            '                     Customer Name                       |   SecurityNumber
            security_code = CustomerName & "|" & Server.SecurityNumber
            ' All slots are cleared first so that Write_encrypted_file, which skips empty slots,
            ' writes only slots 0 to 4; slot 0 joins the customer name and the security number
            ' with a pipe.
            For index = 0 To 128
                File_data(index) = ""
            Next index
            File_data(0) = security_code

            '                                    city/state    
            ui_code = CustomerCityState
            File_data(1) = ui_code

            ' Str gives each number a leading space, so the demo branch produces ' 128| 3| 0| 0|
            ' 0'.
            ss = Str(release_level) & "|" & Str(motor_interface_flag) & "|" & Str(permitted_machines) & "|" & Str(qty_of_available_clients) & "|" & Str(pin_pc_flag)
            If Len(r) > 12 Then
                ss = ss & "|" & Str(monitor_ports) & "|" & Str(qty_of_motor_interface_ports) & "|" & Str(qty_of_client_locks) & "|" & Str(qty_of_pin_pc_ports)
            End If

            File_data(2) = ss
            File_data(3) = expiration_date
            File_data(4) = Server.InstallDate
            Write_encrypted_file(Server.Path & "\Customer.key")
            ' Server.Connected is passed through unchanged; the event only carries the message.
            RaiseEvent Connect_status_changed(Server.Connected, Server.Name, Server.MaxNumberOfClients, Server.AssignedClientNumber, "Server license has been updated. You must halt/reset server before it will take effect")
        Catch ex As Exception
            RaiseEvent ExceptionThrown(Server.Name, Server.Path, "Customer.key file write failure" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Encodes one string into BCrypt1 and BCrypt2 for Write_encrypted_file, the reverse of
    ''' Decrypt. The running value starts at the code of the second-to-last character, and
    ''' BCrypt1(0) is that plus 116; each character then gives BCrypt1 the character plus the
    ''' running value and BCrypt2 the character plus 128 minus it, and becomes the next running
    ''' value. Example: 'AB' starts from 65 and gives BCrypt1 = 181, 130, 131 and BCrypt2 = 128,
    ''' 129. A one-character string calls Mid with start 0, which raises ArgumentException.
    ''' </summary>
    Private Sub Encrypt(ByVal c As String)
        Dim code_length As Integer
        Dim starting_value As Byte
        Dim actual_value As Byte
        Dim first_encoded_value As Byte
        Dim second_encoded_value As Byte
        Dim i As Integer

        'Get BCrypt1 and BCrypt2 data from the encoded buffers
        code_length = Len(c)
        ' An empty string sets both indexes to 0 and writes nothing into the buffers.
        If code_length = 0 Then
            BCrypt1_index = 0
            BCrypt2_index = 0
            Exit Sub
        End If
        BCrypt1_index = code_length
        ' BCrypt1 holds one byte more than BCrypt2 because slot 0 carries the starting byte; both
        ' indexes are last positions, not counts.
        BCrypt2_index = code_length - 1

        'Get BCrypt1 and BCrypt2 values for each character in the code
        starting_value = CType(Asc(Mid(c, Len(c) - 1, 1)), Byte)
        BCrypt1(0) = starting_value + CType(116, Byte)
        For i = 0 To Len(c) - 1
            actual_value = CType(Asc(Mid(c, i + 1, 1)), Byte)
            'Get BCrypt1 value
            first_encoded_value = actual_value + starting_value
            BCrypt1(i + 1) = first_encoded_value
            'Get BCrypt2 value
            second_encoded_value = CType(actual_value + (128 - starting_value), Byte)
            BCrypt2(i) = second_encoded_value
            starting_value = actual_value
        Next i

    End Sub


    ''' <summary>
    ''' Encodes every non-empty File_data slot and writes the pairs as one byte file, replacing any
    ''' existing file. Empty slots are skipped, so a later Read_encrypted_file places the following
    ''' strings in lower slots. All errors are swallowed without any report.
    ''' </summary>
    Private Sub Write_encrypted_file(ByVal Fname As String)
        Dim tlen As Integer = 0
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim tstr As String = ""
        Dim tbuf(1024) As Byte
        Try

            'Calculate the buffer size necessary to store all the encoded strings
            tlen = 0
            ' A string of n characters needs n+1 bytes in BCrypt1, n in BCrypt2 and two CR/LF
            ' pairs, 2n+5 bytes in all. Example: 'AB' takes 9.
            For i = 0 To 128
                If Not File_data(i) = "" Then
                    'Add 5 bytes for the first byte and the two CR/LF pairs
                    tlen = tlen + ((Len(File_data(i)) * 2) + 5)
                End If
            Next i

            ' With no non-empty slots tlen is 0, the buffer has zero length and an empty file is
            ' written.
            ReDim tbuf(tlen - 1)
            tlen = 0

            'Encode each string and put it into the byte buffers
            For i = 0 To 128
                If Not File_data(i) = "" Then
                    Encrypt(File_data(i))
                    ' Inclusive loops: BCrypt1_index is the last used index, so j covers n+1 bytes
                    ' here and n bytes in the BCrypt2 loop below.
                    For j = 0 To BCrypt1_index
                        tbuf(tlen) = BCrypt1(j)
                        tlen = tlen + 1
                    Next j
                    tbuf(tlen) = 13 'CR
                    tlen = tlen + 1
                    tbuf(tlen) = 10 'LF
                    tlen = tlen + 1
                    For j = 0 To BCrypt2_index
                        tbuf(tlen) = BCrypt2(j)
                        tlen = tlen + 1
                    Next j
                    tbuf(tlen) = 13 'CR
                    tlen = tlen + 1
                    tbuf(tlen) = 10 'LF
                    tlen = tlen + 1
                End If

            Next i

            'Write the encoded file
            If System.IO.File.Exists(Fname) Then System.IO.File.Delete(Fname)
            My.Computer.FileSystem.WriteAllBytes(Fname, tbuf, False)

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Raises Activity_log_changed for the machine whose activity file changed, subject to
    ''' WatchPort; the file itself is not read here. 'Activity file for ' is 18 characters, so the
    ''' name starts at character 19.
    ''' </summary>
    Private Sub ActivityLogWatcher_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles ActivityLogWatcher.Changed
        'Watch for changes in the Activity log
        Dim Machine_name As String
        Dim j As Integer
        Dim Machine_index As Integer
        Machine_name = ""
        j = 0
        Machine_index = -1

        Try
            ActivityLogWatcher.EnableRaisingEvents = False
            Machine_name = Mid(e.Name, 19, Len(e.Name))

            'Find the machine_index corresponding to the machine
            j = 0
            Do
                ' Exact comparison with no Exit Do, so the last matching slot wins.
                If Machine_name = Machine_list(j) Then Machine_index = j
                j = j + 1
            Loop Until j > 128
            If Machine_index = -1 Then
                ActivityLogWatcher.EnableRaisingEvents = True
                Exit Sub
            End If

            If Server.WatchPort = "" Or Server.WatchPort = Machine_list(Machine_index) Then RaiseEvent Activity_log_changed(Machine_index, Machine_list(Machine_index))
            ActivityLogWatcher.EnableRaisingEvents = True
        Catch ex As Exception
            ActivityLogWatcher.EnableRaisingEvents = True
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Re-reads a machine's status file when it changes and raises Port_status_changed and
    ''' Machine_status_changed, subject to WatchPort. 'Status of ' is 10 characters, so the name
    ''' starts at character 11.
    ''' </summary>
    Private Sub StatusWatcher_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles StatusWatcher.Changed
        Dim fname As String
        Dim Machine_name As String
        Dim i As Integer
        Dim Machine_index As Integer
        Dim last_port_status() As String
        Dim last_machine_status() As String
        i = 0
        fname = ""
        Machine_name = ""
        Machine_index = -1
        ' These arrays are created empty on every call, so the comparisons below are against
        ' Nothing, which Visual Basic treats as equal to an empty string; an event is therefore
        ' raised whenever the status line read is not empty.
        ReDim last_port_status(128)
        ReDim last_machine_status(128)

        Machine_name = Mid(e.Name, 11, Len(e.Name))
        Try
            i = 0
            Do
                If Machine_name = Machine_list(i) Then
                    Machine_index = i
                    Exit Do
                End If
                i = i + 1
            Loop Until i > 128
            If Machine_index = -1 Then
                Exit Sub
            End If
            fname = Server.Path & "\Status of " & Machine_list(Machine_index)
            If System.IO.File.Exists(fname) Then
                TempReader = New System.IO.StreamReader(fname)
                If TempReader.EndOfStream = False Then PortStatus(Machine_index) = TempReader.ReadLine()
                If TempReader.EndOfStream = False Then MachineStatus(Machine_index) = TempReader.ReadLine()
                TempReader.Close()
            End If

            'Only trigger the event if the status is changed
            If Not PortStatus(Machine_index) = last_port_status(Machine_index) Then
                If Server.WatchPort = "" Or Server.WatchPort = Machine_list(Machine_index) Then RaiseEvent Port_status_changed(Machine_index, Machine_name, PortStatus(Machine_index))
            End If

            If Not MachineStatus(Machine_index) = last_machine_status(Machine_index) Then
                If Server.WatchPort = "" Or Server.WatchPort = Machine_list(Machine_index) Then RaiseEvent Machine_status_changed(Machine_index, Machine_name, MachineStatus(Machine_index))
            End If

            Threading.Thread.Sleep(200)
            last_port_status(Machine_index) = PortStatus(Machine_index)
            last_machine_status(Machine_index) = MachineStatus(Machine_index)

        Catch ex As Exception
            TempReader.Close()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Reloads DirectoryInfo for the machine whose directory list file changed and, when it is the
    ''' machine loaded by Read_configs, re-reads DirectoryConfigs too. 'Directory list for ' is 19
    ''' characters, so the name starts at character 20.
    ''' </summary>
    Private Sub DirectoryListWatcher_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles DirectoryListWatcher.Changed
        'Watch for changes in the directory list and load into local arrays 
        Dim Machine_name As String
        Machine_name = ""

        Try
            Machine_name = Mid(e.Name, 20, Len(e.Name))
            LoadDirectoryData(Machine_name)
            If Machine_name = MachineLoadedInArrays Then
                Read_Directory_list(Machine_name) 'Used to load other configs for this machine into the Configuration arrays of clients
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' A newly created server status file is reported as a server restart; Server.Connected itself
    ''' is not changed here.
    ''' </summary>
    Private Sub ServerStatusWatcher_Created(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles ServerStatusWatcher.Created
        RaiseEvent Connect_status_changed(False, Server.Name, Server.MaxNumberOfClients, Server.AssignedClientNumber, "Server has restarted")
    End Sub

    ''' <summary>
    ''' Deletion of the server status file is reported as a shutdown, again without changing
    ''' Server.Connected.
    ''' </summary>
    Private Sub ServerStatusWatcher_Deleted(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles ServerStatusWatcher.Deleted
        RaiseEvent Connect_status_changed(False, Server.Name, Server.MaxNumberOfClients, Server.AssignedClientNumber, "Server has shut down")
    End Sub


    ''' <summary>
    ''' Reads the encrypted security data file: slot 0 holds the file-wide settings and the
    ''' following slots one user record each, up to the first empty one. Records go to Users, and
    ''' the text before the first and second pipe of each goes to Security.UserNames and
    ''' Security.Passwords.
    ''' </summary>
    Public Sub Read_UserNames(ByVal ServerLocation As String)
        Dim fname As String
        Dim i As Integer
        Dim j As Integer
        Dim t As String
        Dim f() As String
        Dim p() As String
        fname = ""
        i = 0
        j = 0
        t = ""
        ReDim f(128)
        ReDim p(128)

        Try

            'Read the security file
            i = 0
            Do
                Users(i) = ""
                i = i + 1
            Loop Until i > 256
            fname = ServerLocation & "\Security.dta"


            If Not System.IO.File.Exists(fname) Then

                ' Example: on computer SRV a location of '\\SRV\Share' starts with '\\SRV', so a
                ' missing file there is looked for in a fixed local data folder instead; a missing
                ' file anywhere else falls through and leaves File_data empty.
                If Microsoft.VisualBasic.Left(UCase(ServerLocation), Len(UCase(My.Computer.Name)) + 2) = "\\" & UCase(My.Computer.Name) Then
                    'ServerLocation is local client, while an instance of server is also running on this PC
                    'Look for the Security.dta file in C:\programdata\PC-DNC_Pro\
                    fname = "C:\programdata\PC-DNC_Pro\Security.dta"
                    If Not System.IO.File.Exists(fname) Then
                        Security.SecurityFileIsValid = False
                        Exit Sub
                    End If
                End If

            End If
            Read_encrypted_file(fname)

            'Read the users from the file
            i = 0
            Do
                If Not File_data(i) = "" Then t = t & File_data(i) & vbCrLf
                i = i + 1
            Loop Until i > 128
            ' Only slot 0 is parsed as settings. Example: '10|5[3]1{0' gives a log limit of 10 ×
            ' 1024 = 10240 bytes, 3 client minutes after '[', 5 user minutes after '|', the
            ' permitted-only list on for ']1' and the blank list off without '{1'. Val reads
            ' digits up to the first other character.
            t = File_data(0)

            Security.MaxSizeOfSecurityLogBytes = CType(Val(t) * 1024, Integer)
            Security.LogOffUserIfInactiveForMinutes = 0
            i = InStr(t, "[")
            If Not i = 0 Then Security.LogOffClientIfInactiveForMinutes = CType(Fix(Val(Mid(t, i + 1, Len(t)))), Integer)
            i = InStr(t, "|")
            If Not i = 0 Then
                If Val(t) > 0 Then Security.LogOffUserIfInactiveForMinutes = CType(Fix(Val(Mid(t, i + 1, Len(t)))), Integer)
            End If
            i = InStr(t, "]1")
            If Not i = 0 Then Security.MachineListShowsOnlyPermittedMachines = True Else Security.MachineListShowsOnlyPermittedMachines = False
            i = InStr(t, "{1")
            If Not i = 0 Then Security.MachineListShowsBlank = True Else Security.MachineListShowsBlank = False

            'Read usernames and password into the array

            i = 0
            ' Stops at the first empty slot after slot 0, so users after a gap are not loaded.
            Do Until File_data(i + 1) = ""
                Users(i) = File_data(i + 1)
                'This loop is used only to read security data from the file
                'Do not change the values of UserPermitted or the value in File_data will change in memory
                'This will garble security stuff in the Teminal security window
                If i = 0 Then
                    'get security flag
                    j = InStr(Users(i), "|")
                    ' For the first record, the field between the first and second pipe is
                    ' compared with 'No Security', which turns security off; any other value turns
                    ' it on, and either way the file counts as valid. A first record without a
                    ' second pipe makes Left throw, and the catch marks the file invalid.
                    t = Mid(Users(i), j + 1, Len(Users(i)))
                    j = InStr(t, "|")
                    t = Microsoft.VisualBasic.Left(t, j - 1)
                    If t = "No Security" Then
                        Security.Enabled = False
                        Security.SecurityFileIsValid = True
                    Else
                        Security.Enabled = True
                        Security.SecurityFileIsValid = True
                    End If
                End If

                'Read user name and password 
                j = InStr(Users(i), "|")
                If Not j = 0 Then
                    ' f and p have 129 slots; p(i) stays Nothing when a record has no second pipe.
                    f(i) = Mid(Users(i), 1, j - 1)
                    t = Mid(Users(i), j + 1, Len(Users(i)))
                    j = InStr(t, "|")
                    If Not j = 0 Then
                        p(i) = Microsoft.VisualBasic.Left(t, j - 1)
                    End If
                End If

                i = i + 1

            Loop
            Security.UserNames = f
            Security.Passwords = p

        Catch ex As Exception
            Security.SecurityFileIsValid = False
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Writes the security data file: slot 0 gets the file-wide settings built from Security, and
    ''' each non-empty Users entry goes to the next slot. The fallback to the local data folder
    ''' applies only when ServerLocation equals two backslashes plus this computer's name exactly.
    ''' </summary>
    Public Sub WriteUserNames(ByVal ServerLocation As String)
        Dim fname As String
        Dim tempdata As String
        Dim i As Integer

        fname = ""
        tempdata = ""

        Try
            fname = ServerLocation & "\Security.dta"
            If Not System.IO.File.Exists(fname) Then

                If UCase(ServerLocation) = "\\" & UCase(My.Computer.Name) Then
                    'ServerLocation is local client, while an instance of server is also running on this PC
                    'Look for the Security.dta file in C:\programdata\PC-DNC_Pro\
                    fname = "C:\programdata\PC-DNC_Pro\Security.dta"
                    If Not System.IO.File.Exists(fname) Then
                        Security.SecurityFileIsValid = False
                        Exit Sub
                    End If
                End If

            End If

            'Contstruct first line of tempdata
            If Security.MaxSizeOfSecurityLogBytes > 0 Then
                ' Example: MaxSizeOfSecurityLogBytes 10240, user timeout 5, client timeout 3,
                ' permitted-only on and blank list off produce '10|5[3]1{0', the format
                ' Read_UserNames parses. Zero or negative values are written as '10' for the size
                ' and '0' for the timeouts.
                tempdata = Trim(Str(Security.MaxSizeOfSecurityLogBytes / 1024))
            Else
                tempdata = "10"
            End If
            If Security.LogOffUserIfInactiveForMinutes > 0 Then
                tempdata = tempdata & "|" & Trim(Str(Security.LogOffUserIfInactiveForMinutes))
            Else
                tempdata = tempdata & "|0"
            End If
            If Security.LogOffClientIfInactiveForMinutes > 0 Then
                tempdata = tempdata & "[" & Trim(Str(Security.LogOffClientIfInactiveForMinutes))
            Else
                tempdata = tempdata & "[0"
            End If
            If Security.MachineListShowsOnlyPermittedMachines = True Then
                tempdata = tempdata & "]1"
            Else
                tempdata = tempdata & "]0"
            End If
            If Security.MachineListShowsBlank = True Then
                tempdata = tempdata & "{1"
            Else
                tempdata = tempdata & "{0"
            End If

            'Clear the Tempdata array
            i = 0
            Do
                File_data(i) = ""
                i = i + 1
            Loop Until i > 128
            File_data(0) = tempdata

            i = 0
            Do
                ' Blank Users entries are skipped, and Write_encrypted_file drops the empty slots
                ' they leave, so gaps close when the file is read back.
                If Not Users(i) = "" Then File_data(i + 1) = Users(i)
                i = i + 1
            Loop Until i > 246

            Write_encrypted_file(fname)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Loads one user's permissions from the Users records. A record has the form
    ''' name|password|machine|machine|...||first flags|second flags; the machines become
    ''' PermittedMachineList and each bit of the two flag numbers sets one Security permission. A
    ''' user who is not found leaves the name and password fields as they were and clears every
    ''' permission flag.
    ''' </summary>
    Public Sub ReadSecurity(ByVal User As String, ByVal ServerLocation As String)
        Dim i As Integer
        Dim j As Integer
        Dim p As String
        Dim t1 As Byte 'Permision data for screens bytes 1 and 2
        Dim t2 As Byte 'Permision data for function flags 
        i = 0
        j = 0
        Dim t As String = "" 'Combines all user data into one string for convenience in Security Form
        p = ""
        Dim m() As String
        ReDim m(128)

        Try
            'Load security data for selected user
            i = 0
            Do
                ' Matches on the record's prefix, the user name followed by a pipe, so 'Al' does
                ' not match a record for 'Alice'.
                If User & "|" = Mid(Users(i), 1, Len(User) + 1) Then
                    t = Users(i)
                    Exit Do
                End If
                i = i + 1
            Loop Until i > 256
            Security.ShowAllMachines = False
            j = InStr(t, "|")
            If Not j = 0 Then
                Security.SelectedUserName = Mid(t, 1, j - 1)
                t = Mid(t, j + 1, Len(t))
            End If

            j = InStr(t, "|")
            If Not j = 0 Then
                Security.SelectedPassword = Mid(t, 1, j - 1)
                t = Mid(t, j + 1, Len(t))
            End If

            ' p keeps the machine part including its final pipe, so the split loop below finds one
            ' pipe per machine. Example: 'bob|pw|Mill 1|Lathe 2||19|6' leaves p = 'Mill 1|Lathe
            ' 2|', t2 = 19 and t1 = 6.
            j = InStr(t, "||")
            If Not j = 0 Then
                p = Mid(t, 1, j)
                t = Mid(t, j + 2, Len(t))
                ' CType to Byte needs a number from 0 to 255; a larger value throws and the catch
                ' shows it in a message box.
                t2 = CType(Val(t), Byte)

                j = InStr(t, "|")
                If Not j = 0 Then
                    t = Mid(t, j + 1, Len(t))
                    t1 = CType(Val(t), Byte)
                End If
            End If

            ' 'All machines' as the first machine entry grants the full list: the IO device list
            ' file is re-read with ShowAllMachines set, so Machine_list and PermittedMachineList
            ' both refer to Full_Machine_list.
            If Mid(p, 1, 12) = "All machines" Then
                Security.ShowAllMachines = True
                Read_IO_device_list("", ServerLocation)
                Security.PermittedMachineList = Full_Machine_list
                i = Server.NumberOfMachinesConfigured

            Else
                'Load the Permitted machines into a local array that will be parsed in the Config screen
                i = 0
                ' Each piece of text before a pipe becomes one entry, and the entry count becomes
                ' NumberOfPermittedMachines. Example: 'Mill 1|Lathe 2|' gives two entries.
                j = InStr(p, "|")
                Do Until j = 0
                    m(i) = Mid(p, 1, j - 1)
                    p = Mid(p, j + 1, Len(p))
                    j = InStr(p, "|")
                    i = i + 1
                Loop
                Security.PermittedMachineList = m
            End If
            Security.NumberOfPermittedMachines = i

            'TEST THE FIRST PERMISION DATA VALUE TO SEE WHICH STUFF IS PERMITTED 
            'Start with the low order bit or each number
            i = CType(Val(t2), Integer)
            ' Example: 19 = 16 + 2 + 1 sets Configurepermitted, ResetDncWindowPermitted and
            ' QueueFilesAndEditQueue and clears the other five flags of this byte.
            If (i And 1) Then
                Security.Configurepermitted = True
            Else
                Security.Configurepermitted = False
            End If

            If (i And 2) Then
                Security.ResetDncWindowPermitted = True
            Else
                Security.ResetDncWindowPermitted = False
            End If

            If (i And 4) Then
                Security.MidFileRestartPermitted = True
            Else
                Security.MidFileRestartPermitted = False
            End If

            If (i And 8) Then
                Security.ToolBreakEditPermitted = True
            Else
                Security.ToolBreakEditPermitted = False
            End If


            If (i And 16) Then
                Security.QueueFilesAndEditQueue = True
            Else
                Security.QueueFilesAndEditQueue = False
            End If

            If (i And 32) Then
                Security.EditAndCompareFilesPermitted = True
            Else
                Security.EditAndCompareFilesPermitted = False
            End If

            If (i And 64) Then
                Security.DisplayMonitoringData = True
            Else
                Security.DisplayMonitoringData = False
            End If

            If (i And 128) Then
                Security.ConfigurePagingSystem = True
            Else
                Security.ConfigurePagingSystem = False
            End If

            'TEST THE SECOND PERMISION DATA VALUE BYTE TO SEE WHICH STUFF IS PERMITTED 

            i = CType(Val(t1), Integer)
            ' Example: 6 = 4 + 2 sets ShutDownPlusClient and DeleteFilesPermitted and clears the
            ' other flags tested from this byte.
            If (i And 1) Then
                Security.ConfigureGaugingSystem = True
            Else
                Security.ConfigureGaugingSystem = False
            End If

            If (i And 2) Then
                Security.DeleteFilesPermitted = True
            Else
                Security.DeleteFilesPermitted = False
            End If

            If (i And 4) Then
                Security.ShutDownPlusClient = True
            Else
                Security.ShutDownPlusClient = False
            End If

            If (i And 8) Then
                Security.QueueFromInputDir = True
            Else
                Security.QueueFromInputDir = False
            End If

            If (i And 16) Then
                Security.SaveFilesInEditor = True
            Else
                Security.SaveFilesInEditor = False
            End If

            If (i And 32) Then
                Security.RenameFilesPermitted = True
            Else
                Security.RenameFilesPermitted = False
            End If

            If (i And 64) Then
                Security.AllFunctionsPermitted = True
            Else
                Security.AllFunctionsPermitted = False
            End If

            'Other tweeks
            j = InStr(p, "{")
            ' The markers '{', ']' and '[' are looked for in the machine part p; only the digit
            ' right after each decides on or off.
            If Not j = 0 Then
                If Val(Mid(p, j + 1, 1)) <> 0 Then
                    Security.MachineListShowsBlank = True
                Else
                    Security.MachineListShowsBlank = False
                End If
            End If

            j = InStr(p, "]")
            If Not j = 0 Then
                If Val(Mid(p, j + 1, 1)) <> 0 Then
                    Security.MachineListShowsOnlyPermittedMachines = True
                Else
                    Security.MachineListShowsOnlyPermittedMachines = False
                End If
            End If

            j = InStr(p, "[")
            If Not j = 0 Then
                If Val(Mid(p, j + 1, 1)) <> 0 Then
                    ' Example: '[15' sets the user timeout to 15 minutes, since Val reads every
                    ' digit, and the client timeout to -1; '[0' sets the client timeout to 0 and
                    ' leaves the user timeout unchanged.
                    Security.LogOffUserIfInactiveForMinutes = CType(Val(Mid(p, j + 1, Len(p))), Integer)
                    Security.LogOffClientIfInactiveForMinutes = -1
                Else
                    Security.LogOffClientIfInactiveForMinutes = 0
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The event carries no data, so a handler fetches the log text itself, for example through
    ''' Get_Security_log_text.
    ''' </summary>
    Private Sub SecurityLogWatcher_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles SecurityLogWatcher.Changed
        RaiseEvent Security_log_changed()
    End Sub

    Private Sub PlusClient_Port_status_changed(ByVal Machine_index As Integer, ByVal MachineName As String, ByVal Status As String) Handles Me.Port_status_changed

    End Sub

    Private Sub PlusClient_TerminalModeRX(ByVal Machine_index As Integer, ByVal MachineName As String, ByVal Text As String) Handles Me.TerminalModeRX

    End Sub

    ''' <summary>
    ''' Copies settings to a backup folder, creating it when needed: for 'All machines' every name
    ''' in Full_Machine_list, otherwise only the named machine. Four per-machine files and the IO
    ''' device list file are copied with overwrite, and the security data file and security log are
    ''' added only for 'All machines'. Returns True after recording a client event, False on any
    ''' failure.
    ''' </summary>
    Public Function Backup_configurations(ByVal MachineName As String, ByVal Path As String) As Boolean
        Dim backup_machine_list(128) As String
        Dim i As Integer = 0
        Dim OriginalFile As String = ""
        Dim CopyToFile As String = ""

        Try
            Backup_configurations = False
            If MachineName = "All machines" Then
                ' This takes a reference to Full_Machine_list rather than a copy; the loop below
                ' only reads it.
                backup_machine_list = Full_Machine_list
            Else
                backup_machine_list(0) = MachineName
            End If

            If Not System.IO.Directory.Exists(Path) Then
                If Create_directory(Path) = False Then
                    Backup_configurations = False
                    Exit Function
                End If
            End If

            For i = 0 To 128
                If Not backup_machine_list(i) = "" Then
                    OriginalFile = Server.Path & "\PC-DNC Plus COM port settings for " & backup_machine_list(i)
                    CopyToFile = Path & "\PC-DNC Plus COM port settings for " & backup_machine_list(i)
                    If System.IO.File.Exists(OriginalFile) Then System.IO.File.Copy(OriginalFile, CopyToFile, True)

                    OriginalFile = Server.Path & "\Command list for " & backup_machine_list(i)
                    CopyToFile = Path & "\Command list for " & backup_machine_list(i)
                    If System.IO.File.Exists(OriginalFile) Then System.IO.File.Copy(OriginalFile, CopyToFile, True)

                    OriginalFile = Server.Path & "\Directory list for " & backup_machine_list(i)
                    CopyToFile = Path & "\Directory list for " & backup_machine_list(i)
                    If System.IO.File.Exists(OriginalFile) Then System.IO.File.Copy(OriginalFile, CopyToFile, True)

                    OriginalFile = Server.Path & "\Activity file for " & backup_machine_list(i)
                    CopyToFile = Path & "\Activity file for " & backup_machine_list(i)
                    If System.IO.File.Exists(OriginalFile) Then System.IO.File.Copy(OriginalFile, CopyToFile, True)
                End If
            Next i

            OriginalFile = Server.Path & "\PC-DNC Plus IO device list"
            CopyToFile = Path & "\PC-DNC Plus IO device list"
            ' The IO device list file is copied even when only one machine is backed up.
            If System.IO.File.Exists(OriginalFile) Then System.IO.File.Copy(OriginalFile, CopyToFile, True)


            'For ALL MACHINES only, also copy the security files
            If MachineName = "All machines" Then
                OriginalFile = Server.Path & "\Security.dta"
                CopyToFile = Path & "\Security.dta"
                If System.IO.File.Exists(OriginalFile) Then System.IO.File.Copy(OriginalFile, CopyToFile, True)

                OriginalFile = Server.Path & "\Security log"
                CopyToFile = Path & "\Security log"
                If System.IO.File.Exists(OriginalFile) Then System.IO.File.Copy(OriginalFile, CopyToFile, True)
            End If

            Report_Security_Event("Configuration Backup performed for '" & MachineName & "'")
            Backup_configurations = True

        Catch ex As Exception
            Backup_configurations = False
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Copies settings from a backup folder into Server.Path. The machine names come from the
    ''' backup's IO device list file for 'All machines', or are just the named machine otherwise;
    ''' the list file and the security files are restored only for 'All machines'. Returns True
    ''' after recording a client event, False on any failure.
    ''' </summary>
    Public Function Restore_configurations(ByVal MachineName As String, ByVal Path As String) As Boolean
        Dim FromFile As String
        FromFile = ""
        Dim temp_string As String = ""
        Dim backup_machine_list(128) As String
        Dim i As Integer = 0
        Dim OriginalFile As String = ""
        Dim CopyToFile As String = ""

        Try
            Restore_configurations = False
            FromFile = Path & "\PC-DNC Plus IO device list"
            If System.IO.File.Exists(FromFile) = True Then
                i = 0
                Do
                    backup_machine_list(i) = ""
                    i = i + 1
                Loop Until i > 128

                i = 0
                TempReader = New System.IO.StreamReader(FromFile)
                Do Until TempReader.EndOfStream
                    If i > 128 Then Exit Do
                    temp_string = TempReader.ReadLine()
                    If Not temp_string = "" Then
                        backup_machine_list(i) = temp_string
                        i = i + 1
                    End If
                Loop
                TempReader.Close()

            End If

            If MachineName = "All machines" Then
            Else
                For i = 0 To 128
                    backup_machine_list(i) = ""
                Next i
                backup_machine_list(0) = MachineName
            End If

            ' DirectoryListWatcher is off while directory list files are copied in, so the restore
            ' does not trigger DirectoryListWatcher_Changed in this client.
            DirectoryListWatcher.EnableRaisingEvents = False
            For i = 0 To 128
                If Not backup_machine_list(i) = "" Then

                    CopyToFile = Server.Path & "\PC-DNC Plus COM port settings for " & backup_machine_list(i)
                    OriginalFile = Path & "\PC-DNC Plus COM port settings for " & backup_machine_list(i)
                    If System.IO.File.Exists(OriginalFile) Then System.IO.File.Copy(OriginalFile, CopyToFile, True)

                    CopyToFile = Server.Path & "\Command list for " & backup_machine_list(i)
                    OriginalFile = Path & "\Command list for " & backup_machine_list(i)
                    If System.IO.File.Exists(OriginalFile) Then System.IO.File.Copy(OriginalFile, CopyToFile, True)

                    CopyToFile = Server.Path & "\Directory list for " & backup_machine_list(i)
                    OriginalFile = Path & "\Directory list for " & backup_machine_list(i)
                    If System.IO.File.Exists(OriginalFile) Then System.IO.File.Copy(OriginalFile, CopyToFile, True)

                    CopyToFile = Server.Path & "\Activity file for " & backup_machine_list(i)
                    OriginalFile = Path & "\Activity file for " & backup_machine_list(i)
                    If System.IO.File.Exists(OriginalFile) Then System.IO.File.Copy(OriginalFile, CopyToFile, True)
                End If
            Next i
            DirectoryListWatcher.EnableRaisingEvents = True

            CopyToFile = Server.Path & "\PC-DNC Plus IO device list"
            OriginalFile = Path & "\PC-DNC Plus IO device list"
            If MachineName = "All machines" And System.IO.File.Exists(OriginalFile) Then System.IO.File.Copy(OriginalFile, CopyToFile, True)

            'For ALL MACHINES only, also restore the security files
            If MachineName = "All machines" Then
                CopyToFile = Server.Path & "\Security.dta"
                OriginalFile = Path & "\Security.dta"
                If System.IO.File.Exists(OriginalFile) Then System.IO.File.Copy(OriginalFile, CopyToFile, True)

                CopyToFile = Server.Path & "\Security log"
                OriginalFile = Path & "\Security log"
                If System.IO.File.Exists(OriginalFile) Then System.IO.File.Copy(OriginalFile, CopyToFile, True)
            End If

            Report_Security_Event("Configuration Restore performed for '" & MachineName & "'")
            Restore_configurations = True

        Catch ex As Exception
            TempReader.Close()
            Restore_configurations = False
        End Try

    End Function

    ''' <summary>
    ''' Creates a folder path one level at a time, for a local drive path or a UNC path, and returns
    ''' True only if the full path exists afterwards. The path is split at backslashes into at most
    ''' 11 parts; more parts raise an index error and the result is False.
    ''' </summary>
    Public Function Create_directory(ByVal Path As String) As Boolean
        Dim fname As String
        Dim index As Integer = 0
        Dim index2 As Integer = 0
        Dim direc(10) As String
        Dim NetworkPath = False

        Try
            Create_directory = False
            fname = Path
            'Test for network path (two backslashes)
            If Microsoft.VisualBasic.Left(fname, 2) = "\\" Then
                NetworkPath = True
                fname = Mid(fname, 3, Len(fname))
            End If

            index2 = 0
            index = InStr(fname, "\")
            Do Until index = 0
                ' Example: 'C:\Data\Backup\Mon' gives C:, Data, Backup, Mon with index2 = 4; C:
                ' becomes 'C:\', 'C:\Data' is created first, then the loop adds Backup and Mon.
                direc(index2) = Mid(fname, 1, index - 1)
                fname = Mid(fname, index + 1, Len(fname))
                index = InStr(fname, "\")
                index2 = index2 + 1
            Loop
            If Not fname = "" Then
                direc(index2) = fname
                index2 = index2 + 1
            End If

            'Add back backslashes to the UNC name
            If NetworkPath = True Then direc(0) = "\\" & direc(0) & "\"

            'Look for root path greater than C:\
            If Len(direc(0)) = 2 And Microsoft.VisualBasic.Right(direc(0), 1) = ":" Then direc(0) = direc(0) & "\"

            'Look for or create the root directory
            fname = direc(0) & direc(1)
            ' Example: '\\SRV\Share\Bk' loses its leading backslashes, splits into SRV, Share, Bk,
            ' and direc(0) becomes '\\SRV\'; this line makes '\\SRV\Share\' for the existence
            ' check, and the trailing backslash is cut before Bk is added.
            If NetworkPath Then fname = fname & "\"
            If System.IO.Directory.Exists(fname) = False Then System.IO.Directory.CreateDirectory(fname)

            'Look for or create the whole path
            'Strip off the trailing backslash for network paths, they cannot be used in Path strings
            'While local paths and roots must have backslashes in their name

            If NetworkPath Then fname = Mid(fname, 1, Len(fname) - 1)

            ' Starts at 2 because parts 0 and 1 were already handled above.
            For index = 2 To index2 - 1
                fname = fname & "\" & direc(index)
                If System.IO.Directory.Exists(fname) = False Then System.IO.Directory.CreateDirectory(fname)
            Next index

            If System.IO.Directory.Exists(Path) Then Create_directory = True
            Exit Function
        Catch ex As Exception
            Create_directory = False
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Like the security log event, this carries no data; the log text is available through
    ''' Get_Exception_log_text.
    ''' </summary>
    Private Sub ServerErrorWatcher_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles ServerErrorWatcher.Changed
        RaiseEvent Server_error_log_changed()
    End Sub

    ''' <summary>
    ''' The machine name and file name are packed into the machine argument with a pipe. Example:
    ''' 'Mill 1' and 'C:\NC\P1.NC' write 'receiveuntiltimeout Mill 1|C:\NC\P1.NC' as the command
    ''' line.
    ''' </summary>
    Public Sub ReceiveUntilTimeout(ByVal MachineName As String, ByVal Fname As String)
        Send_Machine_Command(MachineName & "|" & Fname, "receiveuntiltimeout")
    End Sub

    ''' <summary>
    ''' Same packing as ReceiveUntilTimeout, with the command word receiveuntilpercent.
    ''' </summary>
    Public Sub ReceiveUntilPercent(ByVal MachineName As String, ByVal Fname As String)
        Send_Machine_Command(MachineName & "|" & Fname, "receiveuntilpercent")
    End Sub

    ''' <summary>
    ''' Same packing as ReceiveUntilTimeout, with the command word receiveuntilreset.
    ''' </summary>
    Public Sub ReceiveUntilReset(ByVal MachineName As String, ByVal Fname As String)
        Send_Machine_Command(MachineName & "|" & Fname, "receiveuntilreset")
    End Sub

    ''' <summary>
    ''' Handles new message files: only a file named for this client's number is read, deleted after
    ''' a 100 ms pause, and its whole text raised through MessageToClient; files for other client
    ''' numbers are ignored by this instance.
    ''' </summary>
    Private Sub ClientMessageWatcher_Created(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles ClientMessageWatcher.Created
        'Pass message to client from server
        Dim fname As String
        Dim Temp_string As String
        Temp_string = ""
        fname = ""

        Try

            fname = "Message for client " & Trim(Str(Server.AssignedClientNumber))

            If e.Name = fname Then
                TempReader = New System.IO.StreamReader(Server.Path & "\" & fname)
                Temp_string = TempReader.ReadToEnd()
                TempReader.Close()
                Threading.Thread.Sleep(100)
                System.IO.File.Delete(Server.Path & "\" & fname)
                RaiseEvent MessageToClient(Temp_string)
            End If
        Catch ex As Exception
            TempReader.Close()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Counts the files directly inside a machine's primary receive folder, the part of
    ''' PrimaryReceiveDirectory(index) before the first comma. Returns -1 when that part is empty or
    ''' the folder is missing, and 0 when machine_name is empty; index must be a valid machine
    ''' index. Example: 'D:\In,E:\In2' counts the files in 'D:\In'.
    ''' </summary>
    Public Function HowManyFiles(ByVal machine_name As String, ByVal index As UInt32) As Short
        Dim n As UInt32
        Dim path As String = ""
        Dim NumFiles() As String
        Try
            If Not machine_name = "" Then
                HowManyFiles = 0
                path = PrimaryReceiveDirectory(CType(index, Integer))

                n = InStr(path, ",")
                If n Then path = Mid(path, 1, n - 1)
                If path = "" Then
                    HowManyFiles = -1
                Else
                    If My.Computer.FileSystem.DirectoryExists(path) Then
                        ' GetFiles without a search option lists only the top folder, not its
                        ' subfolders.
                        NumFiles = System.IO.Directory.GetFiles(path)
                        HowManyFiles = CType(NumFiles.Count, Short)
                    Else
                        HowManyFiles = -1
                    End If
                End If
            End If

        Catch ex As Exception
            ' On an error a message box is shown and the function returns whatever value was last
            ' set, 0 if none was.
            MsgBox(ex.Message)
            Exit Function
        End Try
    End Function
End Class
