' Main window of a client that logs on to a server through a PlusClient, lists the server's
' machines in CncListControl1 and opens a per-machine form for the chosen function. Form1_Load
' calls LogOn, which shows Logon_form, reads security, connects, starts the timers and fills the
' list. Client events only mark work in StatusChangeQueue, LogMeOffPlease or the log-changed
' flags, and timers act on those marks: Status_changed_timer redraws marked rows and LogMeOffTimer
' logs off. A function button sets FunctionSelected and a list click sets MachineSelected, and
' Timer1 opens a form once both are set. LogOff_timer counts idle minutes toward the security
' file's log-off limits.
Imports ClassLibrary1
Public Class Form1
    Dim Language As String = "English"
    Dim CustomerName As String = ""
    Dim CustomerCityState As String = ""
    Dim SecurityNumberInKey As String = ""
    Dim SaveToFactoryWizFile As Boolean = True
    Dim SaveCondensedActivityLogs As Boolean = True
    Dim Version As String = "PC-DNC Pro Client version 2.3.0"
    ''' <summary>
    ''' Every Client_* handler below is bound to this instance's events, and almost every other
    ''' method reads its Security, Server, Caption and per-machine data.
    ''' </summary>
    Public WithEvents Client As New PlusClient
    Public Client_scratchpad_directory As String = Environment.GetEnvironmentVariable("ALLUSERSPROFILE") & "\PC-DNC Pro client"
    Public Server_scratchpad_directory As String = Environment.GetEnvironmentVariable("ALLUSERSPROFILE") & "\PC-DNC_Pro"
    Dim Editor_directory As String = Environment.GetEnvironmentVariable("ALLUSERSPROFILE") & "\PC-DNC Pro Client"
    Dim Editor_App_name As String = "Editor.exe"
    Public MaxNumberOfMachines As Integer = 128
    Dim MaxNumberofClients As Integer = 5
    ''' <summary>
    ''' As with the other arrays here, the bound is the last index, so 128 gives 129 slots, 0 to
    ''' 128.
    ''' </summary>
    Public ListOfServers(128) As String
    Public SelectedServer As String = ""
    Public SelectedServerPC As String = ""
    Public SelectedUserName As String = ""
    Public LogOnTime As DateTime = Now
    Public logonElapsedtime As Long = 0
    Dim LogMeOffPlease As Boolean = False
    Delegate Sub AppendTextCallback(ByVal inTextToAppend As String)
    Delegate Sub ReplaceTextCallback(ByVal inTextToReplace As String)
    Delegate Sub UpdateExceptionLogcallback(ByVal text As String)
    Delegate Sub UpdateQueueListCallback(ByVal Mythread As Integer)
    Public Number_of_Machines As Integer = 0
    Public Terminal_RX_data As String = ""
    ''' <summary>
    ''' Indexed by machine index; a non-empty entry means that row needs redrawing, and
    ''' Status_changed_timer clears it when it redraws.
    ''' </summary>
    Dim StatusChangeQueue(128) As String
    Dim ExceptionQueue(256) As String
    Dim QueueListChanged(128) As Boolean
    Dim QueueListShown As Boolean = False
    Dim AttemptingToClose As Boolean = False
    Public Machine_list(128) As String
    Dim FileClipboard(128) As String
    Dim ActivityWaitToWrite(128) As Boolean
    ''' <summary>
    ''' Filled from Client.Caption by Read_Language_File; the form takes every message, title and
    ''' button text from it by index.
    ''' </summary>
    Public Caption(1024) As String
    Dim Machine_in_terminal_mode As String
    Dim ClientTokens(128) As Integer
    Public ClipBoardFiles(128) As String
    Dim File_data(128) As String
    Dim BCrypt1(1024) As Byte
    Dim BCrypt2(1024) As Byte
    Dim BCrypt1_index As Integer
    Dim BCrypt2_index As Integer
    Dim Crypt1 As String = ""
    Dim Crypt2 As String = ""
    ''' <summary>
    ''' -1 means no single row is pending; Update_treeview_item sets it back to -1 on each call.
    ''' </summary>
    Public StatusChanged As Integer = -1
    ''' <summary>
    ''' Set only while the diagnostics form is open; this file sets these flags but never clears
    ''' them.
    ''' </summary>
    Public Activity_log_changed As Boolean = False
    Public Security_log_changed As Boolean = False
    Public Server_error_log_changed As Boolean = False
    Dim Reconnecting As Boolean = False
    Dim Queue_list_has_changed As Boolean = False
    ''' <summary>
    ''' 0 means no function; 1 to 6 match the cases in Timer1_Tick: send, receive, manage files,
    ''' diagnostics, configure, manage queue.
    ''' </summary>
    Dim FunctionSelected As Integer
    ''' <summary>
    ''' One-based list row, so 0 can mean no machine; Timer1_Tick subtracts 1 for the forms that
    ''' take a zero-based index.
    ''' </summary>
    Public MachineSelected As Integer
    Public SubMenuShown As Boolean = False
    Public Manage_queue_form_open As Boolean = False
    Public DiagnosticsFormIsOpen As Boolean = False
    ''' <summary>
    ''' Zero-based index of the machine shown in the diagnostics form, used to filter the
    ''' activity-log and terminal events.
    ''' </summary>
    Dim DiagnosticsFormMachineIndex As Integer
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closes the server connection whenever the window closes.
        Client.Disconnect()
    End Sub
    Private Sub Form1_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles MyBase.Layout

    End Sub
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Any failure in creating the folder or in LogOn is discarded here, so the window still
        ' opens; LogOn shows its own errors before this point.
        Try
            If Not IO.Directory.Exists(Client_scratchpad_directory) Then IO.Directory.CreateDirectory(Client_scratchpad_directory)
            LogOn()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The file name argument is not used; the list comes from the client.
    ''' </summary>
    Private Sub Read_Machine_list(ByVal Fname As String)
        Machine_list = Client.Machine_list
    End Sub
    ''' <summary>
    ''' Copies all 1025 captions, indices 0 to 1024, only while connected; an exception part way
    ''' leaves the earlier entries copied and the rest as they were.
    ''' </summary>
    Private Sub Read_Language_File()
        Dim Token As Integer

        Try
            If Client.Server.Connected Then
                For Token = 0 To 1024
                    Caption(Token) = Client.Caption(Token)
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ClientShareEstablish()
        ' An existing share is removed first so the share is always created fresh with the grant
        ' below.
        If ClientShareCheck() Then
            ClientShareDelete()
        Else
        End If
        Dim shellvariable As String
        Try
            shellvariable = Environment.GetEnvironmentVariable("ALLUSERSPROFILE")
            ' A trailing backslash is dropped so that appending "\PC-DNC_Pro" gives a single
            ' separator.
            If shellvariable.Substring(shellvariable.Length - 1, 1) = "\" Then
                shellvariable = shellvariable.Substring(0, shellvariable.Length - 1)
            End If
            ' A new folder gets its Messagebox subfolder at once; an existing one gets only the
            ' subfolder if that is absent.
            If Not My.Computer.FileSystem.DirectoryExists(shellvariable & "\PC-DNC_Pro") Then
                My.Computer.FileSystem.CreateDirectory(shellvariable & "\PC-DNC_Pro")
                My.Computer.FileSystem.CreateDirectory(shellvariable & "\PC-DNC_Pro\Messagebox")
            Else
                If Not My.Computer.FileSystem.DirectoryExists(shellvariable & "\PC-DNC_Pro\Messagebox") Then
                    My.Computer.FileSystem.CreateDirectory(shellvariable & "\PC-DNC_Pro\Messagebox")
                End If
            End If
            ' Shares the folder with change rights for the Users group; Shell is not told to wait,
            ' so this returns before the command finishes.
            Shell("net share PC-DNC_Pro=""" & shellvariable & "\PC-DNC_Pro"" /GRANT:Users,CHANGE")
        Catch ex As Exception

        End Try
    End Sub
    Private Function ClientShareCheck() As Boolean
        ' Tests for the share by opening it through the local machine's UNC path rather than
        ' querying the share list.
        ClientShareCheck = My.Computer.FileSystem.DirectoryExists("\\localhost\PC-DNC_Pro")
    End Function

    Private Sub ClientShareDelete()
        ' Waits, so that the share is gone before ClientShareEstablish creates it again.
        Shell("net share PC-DNC_Pro /delete /Y", AppWinStyle.MinimizedFocus, True)
    End Sub
    ''' <summary>
    ''' Creates or re-creates the local account DNCUSER with a fresh random password and returns
    ''' that password.
    ''' </summary>
    Private Function ClientUserEstablish() As String
        Dim TempPassword As String
        Dim RandomNumber As Integer
        Dim RandomNumberString As String
        Dim RandomBytes(3) As Byte

        Using r As New System.Security.Cryptography.RNGCryptoServiceProvider
            r.GetBytes(RandomBytes)
        End Using
        ' The And with Integer.MaxValue clears the sign bit, so the value lies in 0 to 2147483647;
        ' for example 123456789 gives the password "DNC123456789".
        RandomNumber = BitConverter.ToInt32(RandomBytes, 0) And Integer.MaxValue
        RandomNumberString = RandomNumber.ToString.Trim
        TempPassword = "DNC" & RandomNumberString

        If TempPassword.Length > 14 Then
            TempPassword = TempPassword.Substring(0, 14)
        End If

        ' Any existing DNCUSER is deleted, and the delete waited for, before the account is added
        ' again.
        Shell("net user DNCUSER /delete", AppWinStyle.MinimizedFocus, True)
        ' Added without waiting, so the account may not exist yet when this returns.
        Shell("net user DNCUSER " & TempPassword & " /ADD")
        Return TempPassword
    End Function

    Private Sub ClientUserDelete()
        ' The account is first re-created with a new password by ClientUserEstablish and then
        ' deleted using that password.
        Dim PasswordTemp As String = ClientUserEstablish()
        Dim parms As String

        parms = "net user DNCUSER " & PasswordTemp & " /DELETE"
        Shell(parms)
    End Sub
    Private Sub cmdConfigClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfigClient.Click
        ' Setting the WindowsPrincipal policy makes CurrentPrincipal a WindowsPrincipal, which the
        ' DirectCast on the next line needs.
        Dim currentDomain As AppDomain = System.Threading.Thread.GetDomain()
        currentDomain.SetPrincipalPolicy(System.Security.Principal.PrincipalPolicy.WindowsPrincipal)
        Dim myPrincipal As System.Security.Principal.WindowsPrincipal = DirectCast(System.Threading.Thread.CurrentPrincipal, System.Security.Principal.WindowsPrincipal)
        ' Only members of the local Administrators group get past this check; anyone else sees
        ' Caption(503) and nothing is changed.
        If Not myPrincipal.IsInRole(("BUILTIN\Administrators")) Then
            MsgBox(Caption(503))
        Else
            ' The account is made before the share; the returned password is not used here.
            ClientUserEstablish()
            ClientShareEstablish()
            ' The message ends with this computer's name.
            MsgBox(Caption(504) & vbCrLf & Caption(505) & vbCrLf & vbCrLf & Caption(509) & My.Computer.Name)
        End If
    End Sub
    Private Sub CncListControl1_ItemSelected(ByVal selectedIndex As Integer, ByVal selectedItem As CncListControl.CncListItem) Handles CncListControl1.ItemSelected
        ' Any list click counts as activity and restarts the idle count.
        logonElapsedtime = 0
        MachineSelected = selectedIndex + 1
        Machine_select_timer.Enabled = False
        ' Label2 holds the user name only while logged on, so the buttons are unlocked only then
        ' and only when no sub menu is open.
        If Not (Label2.Text = "") Then
            If SubMenuShown = False Then Unselect_Functions()
        End If
    End Sub
    ''' <summary>
    ''' Runs every 200 ms once LogOn succeeds and opens a form only when both a function and a
    ''' machine are chosen; either still at 0 leaves everything as it is.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim function_number_holder As Integer = 0
        Dim machine_number_holder As Integer = 0
        ' Both values are copied first so the dispatch uses one consistent pair even though
        ' FunctionSelected is reset below.
        function_number_holder = FunctionSelected
        machine_number_holder = MachineSelected
        If (function_number_holder <> 0) And (machine_number_holder <> 0) Then
            Machine_select_timer.Enabled = False
            ' Locks the buttons and clears the choice, so each selection opens one form;
            ' MachineSelected keeps its value.
            Hide_functions()
            FunctionSelected = 0
            Function_select_timer.Enabled = False

            Select Case function_number_holder
                Case 1
                    ' Each form is hidden before it is set up and shown again, so an open form is
                    ' re-targeted and re-centred.
                    Send_file_form.Hide()

                    logonElapsedtime = 0
                    ' Send and Receive get the one-based machine number; Manage files,
                    ' Diagnostics, configure and Manage queue get it minus 1. For example,
                    ' MachineSelected 3 gives 3 here but 2 to Manage_files_form.
                    Send_file_form.MachineSelected = machine_number_holder
                    Send_file_form.StartPosition = FormStartPosition.Manual
                    ' Centres the child over this window; with Left 100, Width 800 and a child of
                    ' 400, Left becomes 100 + 200 = 300.
                    Send_file_form.Left = Me.Left + ((Me.Width - Send_file_form.Width) / 2)
                    Send_file_form.Top = Me.Top + ((Me.Height - Send_file_form.Height) / 2)
                    Send_file_form.Show(Me)
                Case 2
                    Receive_form.Hide()
                    logonElapsedtime = 0
                    Receive_form.MachineSelected = machine_number_holder
                    Receive_form.StartPosition = FormStartPosition.Manual
                    Receive_form.Left = Me.Left + ((Me.Width - Receive_form.Width) / 2)
                    Receive_form.Top = Me.Top + ((Me.Height - Receive_form.Height) / 2)

                    Receive_form.Show(Me)
                Case 3
                    Manage_files_form.Hide()
                    logonElapsedtime = 0
                    Manage_files_form.MachineSelected = machine_number_holder - 1
                    Manage_files_form.StartPosition = FormStartPosition.Manual
                    Manage_files_form.Left = Me.Left + ((Me.Width - Manage_files_form.Width) / 2)
                    Manage_files_form.Top = Me.Top + ((Me.Height - Manage_files_form.Height) / 2)
                    Manage_files_form.Show(Me)
                Case 4
                    DiagnosticsFormMachineIndex = machine_number_holder - 1
                    Diagnostics_form.Hide()
                    logonElapsedtime = 0
                    Diagnostics_form.MachineSelected = machine_number_holder - 1
                    Diagnostics_form.MachineNameSelected = Client.Machine_list(machine_number_holder - 1)
                    Diagnostics_form.StartPosition = FormStartPosition.Manual
                    Diagnostics_form.Left = Me.Left + ((Me.Width - Diagnostics_form.Width) / 2)
                    Diagnostics_form.Top = Me.Top + ((Me.Height - Diagnostics_form.Height) / 2)
                    Diagnostics_form.Show(Me)
                Case 5
                    ' Only users whose security allows configuration get TabForm; others get
                    ' Caption(500).
                    If Client.Security.Configurepermitted = True Then
                        TabForm.Hide()
                        logonElapsedtime = 0
                        TabForm.Machineselected = machine_number_holder - 1
                        Dim TabToken As Integer
                        ' Hands captions 100 to 319 to TabForm as its entries 0 to 219.
                        For TabToken = 0 To 219
                            TabForm.Tab_Caption(TabToken) = Caption(TabToken + 100)
                        Next TabToken
                        TabForm.StartPosition = FormStartPosition.Manual
                        TabForm.Left = Me.Left + ((Me.Width - TabForm.Width) / 2)
                        TabForm.Top = Me.Top + ((Me.Height - TabForm.Height) / 2)
                        TabForm.Show(Me)
                    Else
                        MsgBox(Caption(500))
                    End If
                Case 6
                    ' The queue form needs the queue permission; otherwise Caption(501) is shown.
                    If Client.Security.QueueFilesAndEditQueue Then
                        Manage_queue.Hide()
                        logonElapsedtime = 0
                        Manage_queue.MachineSelected = machine_number_holder - 1
                        Manage_queue.MachineNameSelected = Client.Machine_list(machine_number_holder - 1)
                        Dim ManageToken As Integer = 0
                        ' Hands captions 370 to 390 to Manage_queue as its entries 0 to 20.
                        For ManageToken = 0 To 20
                            Manage_queue.Manage_queue_captions(ManageToken) = Caption(370 + ManageToken)
                        Next
                        Manage_queue.StartPosition = FormStartPosition.Manual
                        Manage_queue.Left = Me.Left + ((Me.Width - Manage_queue.Width) / 2)
                        Manage_queue.Top = Me.Top + ((Me.Height - Manage_queue.Height) / 2)
                        Manage_queue.Show(Me)
                    Else
                        MsgBox(Caption(501))
                    End If
            End Select
        End If
    End Sub
    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim cncWidth As Integer
        ' The list takes the width left beside Panel1 less a 100-pixel margin, never below 0.
        cncWidth = Me.Width - Panel1.Width - 100
        If cncWidth < 0 Then
            cncWidth = 0
        End If
        Dim cncHeight As Integer
        cncHeight = Me.Height - panelHeader.Height - 30
        If cncHeight < 0 Then
            cncHeight = 0
        End If
        CncListControl1.Left = 30
        CncListControl1.Top = panelHeader.Height + 20
        CncListControl1.Width = cncWidth
        ' The list stops 75 pixels above its computed height to leave room for cmdConfigClient,
        ' which sits 75 pixels above the bottom.
        CncListControl1.Height = cncHeight - 75
        cmdConfigClient.Top = Me.Height - 75
        ' Horizontal position is half the list width.
        cmdConfigClient.Left = cncWidth / 2

    End Sub

    Private Sub Form1_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

    End Sub

    Private Sub CncListControl1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Refreshes one machine row, and calls UpdateItem only when something differs from the last
    ''' row it drew.
    ''' </summary>
    Private Sub Update_treeview_item(ByVal MachineIndex As Integer)
        ' These statics live across calls and are shared by every machine, so they describe the
        ' last row drawn; a different MachineIndex from the previous call is always treated as a
        ' change.
        Static LastMachineIndex As Integer = -1
        Static LastVtoken As Integer = -1
        Static LastFillCount As Short = 0
        Static LastPortstatus As String = ""
        Static LastMachinestatus As String = ""
        Dim Txt As String = ""
        Dim Portstatus As String = ""
        Dim Machinestatus As String = ""
        Dim infiles As Short = 0
        Dim Counter As Integer = 0
        Dim Vtoken As Integer = 0
        Static LastQueue(128) As String
        Dim Queue(128) As String
        Dim itm As New CncListControl.CncListItem
        Dim Queuechanged As Boolean = False

        ' Clears any single pending row, since this call is the redraw.
        StatusChanged = -1
        Try
            Txt = Client.PortStatus(MachineIndex)
            ' Finds the first of captions 50 to 67 that the port status text starts with; if none
            ' match, the loop ends with Vtoken at 68 and no case below sets PortStatus.
            For Vtoken = 50 To 67
                If Mid(Txt, 1, Len(Caption(Vtoken))) = Caption(Vtoken) Then Exit For
            Next Vtoken
            ' Maps that caption index to an icon state; for example, text starting with
            ' Caption(60) gives Idle and Caption(56) gives Sending.
            Select Case Vtoken
                Case 67
                    itm.PortStatus = CncListControl.PortStatusType.Closed
                Case 66
                    itm.PortStatus = CncListControl.PortStatusType.Opening
                Case 65
                    itm.PortStatus = CncListControl.PortStatusType.Opening
                Case 64
                    itm.PortStatus = CncListControl.PortStatusType.Opening
                Case 63
                    itm.PortStatus = CncListControl.PortStatusType.Closed
                Case 62
                    itm.PortStatus = CncListControl.PortStatusType.Receiving
                Case 61
                    itm.PortStatus = CncListControl.PortStatusType.Receiving
                Case 60
                    itm.PortStatus = CncListControl.PortStatusType.Idle
                Case 59
                    itm.PortStatus = CncListControl.PortStatusType.Terminal
                Case 58
                    itm.PortStatus = CncListControl.PortStatusType.Closed
                Case 57
                    itm.PortStatus = CncListControl.PortStatusType.Closed
                Case 56
                    itm.PortStatus = CncListControl.PortStatusType.Sending
                Case 55
                    itm.PortStatus = CncListControl.PortStatusType.Idle
                Case 54
                    itm.PortStatus = CncListControl.PortStatusType.Idle
                Case 53
                    itm.PortStatus = CncListControl.PortStatusType.Sending
                Case 52
                    itm.PortStatus = CncListControl.PortStatusType.Error_Occured
                Case 51
                    itm.PortStatus = CncListControl.PortStatusType.Error_Occured
                Case 50
                    itm.PortStatus = CncListControl.PortStatusType.Error_Occured
            End Select

            ' The matched caption index is kept in Counter because Vtoken is reused as the loop
            ' variable below.
            Counter = Vtoken
            infiles = 0
            ' Packs the non-empty queue entries to the front; entries at slots 0 and 5 end up in
            ' Queue(0) and Queue(1), and the remaining slots stay Nothing.
            For Vtoken = 0 To 128
                Txt = Client.Queue(MachineIndex, Vtoken)
                If Txt <> "" Then
                    Queue(infiles) = Txt
                    infiles += 1
                End If
            Next Vtoken

            ' The first differing slot marks the queue as changed; from then on LastQueue refers
            ' to this call's Queue array.
            For Vtoken = 0 To 128
                If Queue(Vtoken) <> LastQueue(Vtoken) Then
                    Queuechanged = True
                    LastQueue = Queue
                    Exit For
                End If
            Next

            Portstatus = Client.PortStatus(MachineIndex)
            Machinestatus = Client.MachineStatus(MachineIndex)

            ' The file count from HowManyFiles replaces the packed-queue count kept in infiles
            ' above.
            infiles = Client.HowManyFiles(Client.Machine_list(MachineIndex), MachineIndex)

            ' The row is redrawn only if the machine, the matched status caption, the queue,
            ' either status text or the file count changed since the last draw.
            If (MachineIndex <> LastMachineIndex) Or (Counter <> LastVtoken) Or (Queuechanged = True) Or (Portstatus <> LastPortstatus) Or (Machinestatus <> LastMachinestatus) Or (infiles <> LastFillCount) Then

                itm.MonitoringStatus = CncListControl.MonitoringStatusType.No_Monitoring
                itm.CncName = Client.Machine_list(MachineIndex)
                itm.QueueList = Queue
                itm.Line2 = Portstatus
                itm.Line3 = Machinestatus
                itm.InfileCount = infiles
                CncListControl1.UpdateItem(Client.Machine_list(MachineIndex), itm)
                LastMachineIndex = MachineIndex
                LastVtoken = Counter
                LastPortstatus = Portstatus
                LastMachinestatus = Machinestatus
                LastFillCount = infiles
            End If


        Catch ex As Exception
            ' Any error in reading or drawing is shown to the user and the row keeps its old
            ' contents.
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Raises the activity-log flag only when the diagnostics form is open and showing the same
    ''' machine.
    ''' </summary>
    Private Sub Client_Activity_log_changed(ByVal Machine_index As Integer, ByVal MachineName As String) Handles Client.Activity_log_changed
        If DiagnosticsFormIsOpen Then
            If DiagnosticsFormMachineIndex = Machine_index Then Activity_log_changed = True
        End If
    End Sub

    Private Sub Client_Connect_status_changed(ByVal Connected As Boolean, ByVal ServerName As String, ByVal MaxPermittedClients As UShort, ByVal AssignedClientNumber As UShort, ByVal Message As String) Handles Client.Connect_status_changed

    End Sub

    Private Sub Client_ExceptionThrown(ByVal ServerName As String, ByVal ServerPath As String, ByVal Message As String) Handles Client.ExceptionThrown
        ' Shows Caption(507) with the message, then ends the program at once if the server link
        ' has dropped.
        MsgBox(Caption(507) & Message)
        If Client.Server.Connected = False Then End
    End Sub

    Private Sub Client_Machine_status_changed(ByVal Machine_index As Integer, ByVal MachineName As String, ByVal Status As String) Handles Client.Machine_status_changed
        ' Each machine reported is marked in StatusChangeQueue and redrawn on the next
        ' Status_changed_timer tick.
        If StatusChanged = -1 Then System.Threading.Thread.Sleep(150)
        ' Storing the name marks the index as pending; Status_changed_timer_Tick redraws it and
        ' clears the entry.
        StatusChangeQueue(Machine_index) = MachineName

    End Sub

    Private Sub Client_MessageToClient(ByVal Message As String) Handles Client.MessageToClient
        ' Shows the server's message under title Caption(508); a message that contains Caption(71)
        ' also requests a log-off, which LogMeOffTimer carries out.
        MsgBox(Message, , Caption(508))
        If InStr(Message, Caption(71)) <> 0 Then
            LogMeOffPlease = True
        End If
    End Sub

    Private Sub Client_Port_status_changed(ByVal Machine_index As Integer, ByVal MachineName As String, ByVal Status As String) Handles Client.Port_status_changed
        ' Handled the same way as a machine status change: a pause when nothing single is pending,
        ' then the index is marked.
        If StatusChanged = -1 Then System.Threading.Thread.Sleep(150)
        StatusChangeQueue(Machine_index) = MachineName

    End Sub

    Private Sub Client_QueueChanged(ByVal Machine_index As Integer, ByVal MachineName As String) Handles Client.QueueChanged
        ' A queue change also only marks the row; Update_treeview_item works out the queue
        ' difference.
        If StatusChanged = -1 Then System.Threading.Thread.Sleep(150)
        StatusChangeQueue(Machine_index) = MachineName
    End Sub

    Private Sub Client_Security_log_changed() Handles Client.Security_log_changed
        ' Both log flags are set only while the diagnostics form is open, so changes while it is
        ' closed are not recorded.
        If DiagnosticsFormIsOpen Then Security_log_changed = True
    End Sub

    Private Sub Client_Server_error_log_changed() Handles Client.Server_error_log_changed
        If DiagnosticsFormIsOpen Then Server_error_log_changed = True
    End Sub

    Private Sub Client_TerminalModeRX(ByVal Machine_index As Integer, ByVal MachineName As String, ByVal Text As String) Handles Client.TerminalModeRX
        If DiagnosticsFormIsOpen Then
            ' Received terminal text is appended only for the machine the diagnostics form shows;
            ' text for other machines is dropped.
            If DiagnosticsFormMachineIndex = Machine_index Then Terminal_RX_data = Terminal_RX_data & Text
        End If
    End Sub

    Private Sub Status_changed_timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Status_changed_timer.Tick
        Dim Token As Integer
        ' The single pending row goes first; Update_treeview_item resets StatusChanged itself, and
        ' the line after it does so again.
        If Not (StatusChanged = -1) Then
            Update_treeview_item(StatusChanged)
            StatusChanged = -1
        End If
        ' Each marked index is cleared before its redraw, so a mark set during the redraw is kept
        ' for the next tick.
        For Token = 0 To 128
            If StatusChangeQueue(Token) <> "" Then
                StatusChangeQueue(Token) = ""
                Update_treeview_item(Token)
            End If
        Next

    End Sub

    Private Sub Machine_select_timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Machine_select_timer.Tick
    End Sub

    Private Sub Function_timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Function_select_timer.Tick
        ' Interval 10000 is set in LogOn: a function chosen with no machine within 10 seconds is
        ' cancelled.
        If FunctionSelected <> 0 Then
            Function_select_timer.Enabled = False
            Unselect_Functions()
        End If
    End Sub
    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        Dim temp_select_holder As Integer
        temp_select_holder = FunctionSelected
        ' Ignored while the buttons are locked after a dispatch or log-off, until
        ' Unselect_Functions unlocks them.
        If Not LockControls Then
            FunctionSelected = 1
            ' Turning the timer off and on restarts its 10-second countdown from this click.
            Function_select_timer.Enabled = False
            Function_select_timer.Enabled = True
            cmdSend.BackgroundImage = imageListMenu.Images.Item("SendFileOn.jpg")
            ' Only the previously chosen button's image is turned off; the others are already off.
            Select Case temp_select_holder
                Case 2
                    cmdReceive.BackgroundImage = imageListMenu.Images.Item("ReceiveFileOff.jpg")
                Case 3
                    cmdManageFiles.BackgroundImage = imageListMenu.Images.Item("ManageFilesOff.jpg")
                Case 4
                    cmdDiagnostics.BackgroundImage = imageListMenu.Images.Item("DiagOff.jpg")
                Case 5
                    cmdConfig.BackgroundImage = imageListMenu.Images.Item("ConfigOff.jpg")
                Case 6
                    CmdManageQueue.BackgroundImage = imageListMenu.Images.Item("ManageQueueOff.jpg")
            End Select
        End If
    End Sub
    Private Sub cmdReceive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReceive.Click
        Dim temp_select_holder As Integer
        temp_select_holder = FunctionSelected
        If LockControls = False Then
            FunctionSelected = 2
            Function_select_timer.Enabled = False
            Function_select_timer.Enabled = True
            cmdReceive.BackgroundImage = imageListMenu.Images.Item("ReceiveFileOn.jpg")
            Select Case temp_select_holder
                Case 1
                    cmdSend.BackgroundImage = imageListMenu.Images.Item("SendFileOff.jpg")
                Case 3
                    cmdManageFiles.BackgroundImage = imageListMenu.Images.Item("ManageFilesOff.jpg")
                Case 4
                    cmdDiagnostics.BackgroundImage = imageListMenu.Images.Item("DiagOff.jpg")
                Case 5
                    cmdConfig.BackgroundImage = imageListMenu.Images.Item("ConfigOff.jpg")
                Case 6
                    CmdManageQueue.BackgroundImage = imageListMenu.Images.Item("ManageQueueOff.jpg")
            End Select
        End If
    End Sub
    Private Sub cmdManageFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdManageFiles.Click
        Dim temp_select_holder As Integer
        temp_select_holder = FunctionSelected
        If LockControls = False Then
            FunctionSelected = 3
            Function_select_timer.Enabled = False
            Function_select_timer.Enabled = True
            cmdManageFiles.BackgroundImage = imageListMenu.Images.Item("ManageFilesOn.jpg")
            Select Case temp_select_holder
                Case 1
                    cmdSend.BackgroundImage = imageListMenu.Images.Item("SendFileOff.jpg")
                Case 2
                    cmdReceive.BackgroundImage = imageListMenu.Images.Item("ReceiveFileOff.jpg")
                Case 4
                    cmdDiagnostics.BackgroundImage = imageListMenu.Images.Item("DiagOff.jpg")
                Case 5
                    cmdConfig.BackgroundImage = imageListMenu.Images.Item("ConfigOff.jpg")
                Case 6
                    CmdManageQueue.BackgroundImage = imageListMenu.Images.Item("ManageQueueOff.jpg")
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Unlike the send, receive, manage-files and queue buttons, this one does not test
    ''' LockControls.
    ''' </summary>
    Private Sub cmdDiagnostics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDiagnostics.Click
        Dim temp_select_holder As Integer
        temp_select_holder = FunctionSelected
        FunctionSelected = 4
        Function_select_timer.Enabled = False
        Function_select_timer.Enabled = True
        cmdDiagnostics.BackgroundImage = imageListMenu.Images.Item("DiagOn.jpg")
        Select Case temp_select_holder
            Case 1
                cmdSend.BackgroundImage = imageListMenu.Images.Item("SendFileOff.jpg")
            Case 2
                cmdReceive.BackgroundImage = imageListMenu.Images.Item("ReceiveFileOff.jpg")
            Case 3
                cmdManageFiles.BackgroundImage = imageListMenu.Images.Item("ManageFilesOff.jpg")
            Case 5
                cmdConfig.BackgroundImage = imageListMenu.Images.Item("configOff.jpg")
            Case 6
                CmdManageQueue.BackgroundImage = imageListMenu.Images.Item("ManageQueueOff.jpg")
        End Select
    End Sub
    ''' <summary>
    ''' This one also does not test LockControls, so it can be chosen while the buttons are locked.
    ''' </summary>
    Private Sub cmdConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfig.Click
        Dim temp_select_holder As Integer
        temp_select_holder = FunctionSelected
        FunctionSelected = 5
        Function_select_timer.Enabled = False
        Function_select_timer.Enabled = True
        cmdConfig.BackgroundImage = imageListMenu.Images.Item("ConfigOn.jpg")
        Select Case temp_select_holder
            Case 1
                cmdSend.BackgroundImage = imageListMenu.Images.Item("SendFileOff.jpg")
            Case 2
                cmdReceive.BackgroundImage = imageListMenu.Images.Item("ReceiveFileOff.jpg")
            Case 3
                cmdManageFiles.BackgroundImage = imageListMenu.Images.Item("ManageFilesOff.jpg")
            Case 4
                cmdDiagnostics.BackgroundImage = imageListMenu.Images.Item("DiagOff.jpg")
            Case 6
                CmdManageQueue.BackgroundImage = imageListMenu.Images.Item("ManageQueueOff.jpg")
        End Select
    End Sub
    Private Sub CmdManageQueue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdManageQueue.Click
        Dim temp_select_holder As Integer
        temp_select_holder = FunctionSelected
        If LockControls = False Then
            FunctionSelected = 6
            Function_select_timer.Enabled = False
            Function_select_timer.Enabled = True
            CmdManageQueue.BackgroundImage = imageListMenu.Images.Item("ManageQueueOn.jpg")
            Select Case temp_select_holder
                Case 1
                    cmdSend.BackgroundImage = imageListMenu.Images.Item("SendFileOff.jpg")
                Case 2
                    cmdReceive.BackgroundImage = imageListMenu.Images.Item("ReceiveFileOff.jpg")
                Case 3
                    cmdManageFiles.BackgroundImage = imageListMenu.Images.Item("ManageFilesOff.jpg")
                Case 4
                    cmdDiagnostics.BackgroundImage = imageListMenu.Images.Item("DiagOff.jpg")
                Case 5
                    cmdConfig.BackgroundImage = imageListMenu.Images.Item("ConfigOff.jpg")
            End Select
        End If
    End Sub
    ''' <summary>
    ''' True after Hide_functions (end of LogOn, each dispatch, LogOff); False only after
    ''' Unselect_Functions.
    ''' </summary>
    Public LockControls As Boolean = False
    ''' <summary>
    ''' Unlocks the buttons, shows every image off, clears the function choice and restarts the
    ''' 10-second timer.
    ''' </summary>
    Public Sub Unselect_Functions()
        LockControls = False
        cmdSend.BackgroundImage = imageListMenu.Images.Item("SendFileOff.jpg")
        cmdReceive.BackgroundImage = imageListMenu.Images.Item("ReceiveFileOff.jpg")
        cmdManageFiles.BackgroundImage = imageListMenu.Images.Item("ManageFilesOff.jpg")
        cmdDiagnostics.BackgroundImage = imageListMenu.Images.Item("DiagOff.jpg")
        cmdConfig.BackgroundImage = imageListMenu.Images.Item("ConfigOff.jpg")
        CmdManageQueue.BackgroundImage = imageListMenu.Images.Item("ManageQueueOff.jpg")
        Function_select_timer.Enabled = False
        FunctionSelected = 0
        Function_select_timer.Enabled = True
        FunctionSelected = 0
    End Sub
    Public Sub Hide_functions()
        LockControls = True
    End Sub
    Private Sub LogOff_timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogOff_timer.Tick
        ' LogOn sets the interval to 60000 ms, so this counts whole minutes since the last reset;
        ' list clicks and opening a form reset it.
        logonElapsedtime = logonElapsedtime + 1
        ' The client limit is tested first, so when both limits are reached on one tick the
        ' program disconnects and ends instead of just logging off; a limit of 0 turns that check
        ' off.
        If Client.Security.LogOffClientIfInactiveForMinutes <> 0 Then
            If logonElapsedtime >= Client.Security.LogOffClientIfInactiveForMinutes Then
                LogOff_timer.Enabled = False
                logonElapsedtime = 0
                Client.Disconnect()
                End
            End If
        End If
        If Client.Security.LogOffUserIfInactiveForMinutes <> 0 Then
            If logonElapsedtime >= Client.Security.LogOffUserIfInactiveForMinutes Then
                ' LogOff turns this timer off, so the user limit takes effect only once per
                ' log-on.
                LogOff()
            End If
        End If
    End Sub
    Public Sub LogOff()
        ' Button1 shows Caption(76) while logged off, which Button1_Click reads as a request to
        ' log on.
        Button1.Text = Client.Caption(76)
        Label1.Text = Client.Caption(77)
        Label2.Text = ""
        LogOff_timer.Enabled = False
        ' No function is dispatched while logged off; LogOn starts Timer1 again.
        Timer1.Enabled = False
        logonElapsedtime = 0
        Hide_functions()
        ' Keeps the function buttons locked until a new log-on.
        LockControls = True
        ' The machine list is cleared only if security says so; otherwise the last rows stay
        ' visible.
        If Client.Security.MachineListShowsBlank Then CncListControl1.ClearItems()
        Client.Disconnect()
        Me.Text = Client.Caption(84)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Button1 shows Caption(78) only after a successful LogOn, so its text decides the
        ' direction.
        If Button1.Text = Client.Caption(78) Then
            LogOff()
        Else
            LogOn()
        End If
    End Sub
    Private Sub LogOn()
        Dim newServerpath As String
        Try
            Me.Text = Client.Caption(79)
            ' Logon_form sets SelectedServer, SelectedServerPC and SelectedUserName before it
            ' closes.
            Logon_form.ShowDialog()
            ' A blank server path or an invalid security file ends the program at once.
            If SelectedServerPC = "" Then End ' Let's bail if NEW occurred in the security form...
            If Not Client.Security.SecurityFileIsValid Then End
            newServerpath = SelectedServerPC & "\PC-DNC_Pro"
            ' When the chosen server is this computer and its share has no Security.dta, the local
            ' folder is used instead.
            If IO.File.Exists(newServerpath & "\Security.dta") = False AndAlso UCase(SelectedServerPC) = "\\" & UCase(My.Computer.Name) Then
                newServerpath = Server_scratchpad_directory
            End If
            ' Security is read before connecting, so the idle limits and permissions used below
            ' come from this user's entry.
            Client.ReadSecurity(SelectedUserName, newServerpath)
            Client.AttemptToConnect(SelectedServer, newServerpath)
            ' Waits one second after the connection attempt before reading the server's message
            ' and state.
            System.Threading.Thread.Sleep(1000)
            ' Any server message other than "Dummy message" is shown once.
            If Not Client.Server.MessageForClients = "Dummy message" Then
                MsgBox(Client.Server.MessageForClients)
            End If
            ' The idle timer runs only if at least one of the two limits is non-zero.
            If (Client.Security.LogOffClientIfInactiveForMinutes <> 0) Or (Client.Security.LogOffUserIfInactiveForMinutes <> 0) Then
                LogOnTime = Now
                logonElapsedtime = 0
                LogOff_timer.Interval = 60000
                LogOff_timer.Enabled = True
            End If
            ' The configure-client button appears only when this computer's name is a prefix of
            ' the server's computer name.
            If My.Computer.Name = Mid(Client.Server.ServerComputerName, 1, Len(My.Computer.Name)) Then
                cmdConfigClient.Visible = True
                cmdConfigClient.Text = Client.Caption(85)
            End If
            ' On a failed connection the title shows Caption(81) and the dispatch and redraw
            ' timers are not started.
            If Not Client.Server.Connected Then
                Me.Text = Client.Caption(81)
                Exit Sub
            End If
            Button1.Text = Client.Caption(78)
            ' Both timers tick every 200 ms; the two selection timers get 10 seconds but are not
            ' started here.
            Timer1.Enabled = True
            Timer1.Interval = 200
            Status_changed_timer.Interval = 200
            Status_changed_timer.Enabled = True
            Function_select_timer.Interval = 10000
            Machine_select_timer.Interval = 10000
            ' Title joins Caption(82), the client number from the server, Caption(83) and the
            ' quoted server name.
            Me.Text = Client.Caption(82) & Str(Client.Server.AssignedClientNumber) & Client.Caption(83) & "'" & Client.Server.Name & "'"
            Label1.Text = Client.Caption(80)
            Label2.Text = SelectedUserName
            ' Captions are read before the list is filled, since the list uses Caption(50) to
            ' Caption(67) for the status icons.
            Read_Language_File()
            Fill_machine_list()
            ' Locks the buttons until the first list click unlocks them through
            ' Unselect_Functions.
            Hide_functions()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Lists the server's machines, as LogOn does and as TabForm does when it closes.
    ''' </summary>
    Public Sub Fill_machine_list()
        Dim token1 As Integer = 0
        Dim dummy(0) As String
        ' Rows are added between BeginUpdate and EndUpdate so they are drawn once at the end.
        CncListControl1.BeginUpdate()
        CncListControl1.ClearItems()
        CncListControl1.BackColor = Color.Aquamarine
        dummy(0) = ""
        ' A machine count of 0 is raised to 1 on the server object itself, so the loops below
        ' check index 0.
        If Client.Server.MaxNumberOfMachines = 0 Then Client.Server.MaxNumberOfMachines = 1
        For token1 = 0 To Client.Server.MaxNumberOfMachines - 1
            ' Empty names are skipped, so list rows can be fewer than machine slots.
            If Client.Machine_list(token1) <> "" Then
                ' Each row starts as Idle with an empty queue; the Update_treeview_item pass below
                ' sets the real state.
                CncListControl1.AddItem(New CncListControl.CncListItem(Client.Machine_list(token1), CncListControl.PortStatusType.Idle, Client.PortStatus(token1), Client.MachineStatus(token1), dummy, True, False, CncListControl.MonitoringStatusType.No_Monitoring))
            End If
        Next
        CncListControl1.ListBGColor = Brushes.White
        CncListControl1.ListSelectedColor = Brushes.White
        CncListControl1.EndUpdate()
        ' Every slot is refreshed, empty ones included; the last one drawn stays in
        ' Update_treeview_item's static state.
        For token1 = 0 To Client.Server.MaxNumberOfMachines - 1
            Update_treeview_item(token1)
        Next
    End Sub
    Private Sub CncListControl1_Load_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CncListControl1.Load

    End Sub
    Private Sub LogMeOffTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogMeOffTimer.Tick
        ' The flag is cleared before LogOff, so one server request causes one log-off.
        If LogMeOffPlease Then
            LogMeOffPlease = False
            LogOff()
        End If
    End Sub
    Private Sub pictureHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictureHeader.Click

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

End Class
