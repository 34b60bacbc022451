' Runs the security tab of a settings form. On load it fills the machine, port, baud and model
' lists and the server details from Form1.Client, then shows the user records as
' "name|password|machine...||low|high" strings. Edits go into the Users array, which stays
' index-aligned with User_lst. SecurityChangeMade marks pending edits, and Showing_user stops the
' change handlers from setting it while a record is loaded into the controls. Apply_security
' copies the array and the settings back to Form1.Client and writes them out. Leaving the tab or
' closing the form asks whether to apply or discard pending edits.
Option Strict Off
Option Explicit On
Partial Public Class TabForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Password_txt As System.Windows.Forms.TextBox
    Friend WithEvents User_lst As System.Windows.Forms.ListBox
    Friend WithEvents Log_off_txt As System.Windows.Forms.TextBox
    Friend WithEvents Max_size_txt As System.Windows.Forms.TextBox
    Friend WithEvents Command5 As System.Windows.Forms.Button
    Friend WithEvents Command4 As System.Windows.Forms.Button
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Command3 As System.Windows.Forms.Button
    Friend WithEvents Chk_blank_list As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_abbreviate_list As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_disconnect_client As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_log_off As System.Windows.Forms.CheckBox
    Friend WithEvents Disconnect_client_txt As System.Windows.Forms.TextBox
    Friend WithEvents Command2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Chk0 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk10 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk8 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk7 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk6 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk12 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk5 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk11 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk4 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk3 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk2 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk1 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk14 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk13 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk9 As System.Windows.Forms.CheckBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Chk_all As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox82 As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Reorder_button As System.Windows.Forms.Button

    ''' <summary>
    ''' The close is cancelled when Leave_security returns False, for example when the user chose to
    ''' apply but the two password boxes differ. Otherwise Form1 gets its menu state and machine
    ''' list back.
    ''' </summary>
    Private Sub TabForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not Leave_security() Then e.Cancel = True : Exit Sub
        Form1.SubMenuShown = False
        Form1.Fill_machine_list()
        Form1.StatusChanged = Machineselected
        Form1.Unselect_Functions()
    End Sub

    Private Sub TabForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Machine As String = ""
        Dim TabMode As TabSizeMode
        Dim Token As Integer
        Form1.SubMenuShown = True

        TabMode = TabSizeMode.Normal
        With TabControl1
            .SizeMode = TabMode
            .ItemSize = New Size(150, 20)
            .SelectTab(0)
            Load_captions()
            ' Machine_list has slots 0 to 128, and empty slots are skipped, so the list holds only
            ' the machines that are configured.
            For Token = 0 To 128
                If Form1.Client.Machine_list(Token) <> "" Then IO_device_lst.Items.Add(Form1.Client.Machine_list(Token))
            Next Token
            IO_device_lst.SelectedIndex = Machineselected
            ' Adds 256 entries, COM1 to COM256, because Token + 1 turns the zero-based counter
            ' into the port number.
            For Token = 0 To 255
                COM_lst.Items.Add("COM" & Trim(Str(Token + 1)))
            Next Token

            Baud_lst.Items.Add(115200)
            Baud_lst.Items.Add(57600)
            Baud_lst.Items.Add(38400)
            Baud_lst.Items.Add(28800)
            Baud_lst.Items.Add(19200)
            Baud_lst.Items.Add(9600)
            Baud_lst.Items.Add(4800)
            Baud_lst.Items.Add(2400)
            Baud_lst.Items.Add(1200)
            Baud_lst.Items.Add(600)
            Baud_lst.Items.Add(300)
            Baud_lst.Items.Add(110)

            ComboBox1.Items.Clear()

            ComboBox1.Items.Add("M1")
            ComboBox1.Items.Add("M2")
            ComboBox1.Items.Add("M3")
            ComboBox1.Items.Add("M4")
            ComboBox1.Items.Add("M4B")
            ComboBox1.Items.Add("M+")
            ComboBox1.Items.Add("M32")
            ComboBox1.Items.Add("T1")
            ComboBox1.Items.Add("T2")
            ComboBox1.Items.Add("T3")
            ComboBox1.Items.Add("T4")
            ComboBox1.Items.Add("T4B")
            ComboBox1.Items.Add("T+")
            ComboBox1.Items.Add("T32")
            ComboBox1.Items.Add("Fusion")
            ' Sets the shown model after the list is filled, so the entry it names exists.
            ComboBox1.Text = "T32"
        End With


        ' The client's config for the selected machine is read before read_configs fills the
        ' controls from it.
        Form1.Client.Read_configs(Form1.Client.Machine_list(Machineselected))
        read_configs(Machineselected)


        TextBox70.Text = Form1.Client.Server.Name
        TextBox71.Text = Form1.Client.Server.Path
        TextBox72.Text = Form1.Client.Server.Version
        TextBox73.Text = Form1.Client.Server.CustomerName
        ' The customer name box can be edited only while the name contains "-day demo", and the
        ' city box only while it reads "N/A".
        If InStr(TextBox73.Text, "-day demo") <> 0 Then
            TextBox73.Enabled = True
        Else
            TextBox73.Enabled = False
        End If
        TextBox74.Text = Form1.Client.Server.CustomerCityState
        If TextBox74.Text = "N/A" Then
            TextBox74.Enabled = True
        Else
            TextBox74.Enabled = False
        End If
        TextBox75.Text = Form1.Client.Server.MaxNumberOfMachines
        TextBox76.Text = Form1.Client.Server.NumberOfMachinesConfigured
        TextBox77.Text = Form1.Client.Server.MaxNumberOfClients
        TextBox78.Text = Form1.Client.Server.SecurityNumber
        TextBox81.Text = Form1.Client.Server.License

        ' "All machines" must stay at index 0, because Store_shown_user checks GetSelected(0) for
        ' it.
        Machine_lst.Items.Add("All machines")
        For Token = 0 To 128
            Machine = Form1.Client.Machine_list(Token)
            If Machine <> "" Then Machine_lst.Items.Add(Machine)
        Next Token

        ' Runs last, because Break_down_string selects machines in Machine_lst by name and needs
        ' the list already filled.
        Load_Security_settings()

    End Sub

    ''' <summary>
    ''' Lists each user entry that contains a "|" and shows its name, the text before the first
    ''' pipe. Users is filled at User_lst.Items.Count rather than at Token, so gaps in
    ''' Form1.Client.Users don't break the index match between the list and the array. Without full
    ''' permission the list stays empty.
    ''' </summary>
    Private Sub Load_Security_settings()
        Dim Token As Integer
        Dim Temp_string As String = ""
        Dim Temp_count As Integer = 0

        Load_security_captions()
        If Not Form1.Client.Security.AllFunctionsPermitted Then Exit Sub
        For Token = 0 To 128
            Temp_string = Form1.Client.Users(Token)

            If Temp_string <> "" Then
                Temp_count = InStr(Temp_string, "|")
                If Temp_count <> 0 Then
                    Users(User_lst.Items.Count) = Temp_string
                    User_lst.Items.Add(Mid(Temp_string, 1, Temp_count - 1))
                End If
            End If
        Next
        ' With no user listed there is nothing to show, and SetSelected(0) would throw on the
        ' empty list.
        If User_lst.Items.Count = 0 Then Exit Sub
        ' Selecting index 0 fires User_lst_SelectedIndexChanged. Shown_user is -1 at that point,
        ' so it stores nothing, sets Shown_user to 0 and shows Users(0).
        Break_down_string(Form1.Client.Users(0))
        User_lst.SetSelected(0, True)

    End Sub

    ''' <summary>
    ''' Index into Users and User_lst of the record now in the editor, or -1 when none is shown, so
    ''' nothing gets stored back.
    ''' </summary>
    Dim Shown_user As Integer = -1
    ''' <summary>
    ''' True while Break_down_string writes to the controls, so the change events it raises are not
    ''' counted as user edits.
    ''' </summary>
    Dim Showing_user As Boolean = False

    ''' <summary>
    ''' The array position is the permission bit: Chk0 is bit 0 and Chk14 is bit 14.
    ''' </summary>
    Private Function Permission_boxes() As CheckBox()
        Return New CheckBox() {Chk0, Chk1, Chk2, Chk3, Chk4, Chk5, Chk6, Chk7, Chk8, Chk9, Chk10, Chk11, Chk12, Chk13, Chk14}
    End Function

    Private Sub Load_security_captions()
        ' The order here follows caption numbers 590 to 622, not bit order (Chk11 comes before
        ' Chk5), so moving a control changes which caption it gets. There are 33 controls, which
        ' matches Token 0 to 32.
        Dim Texts() As Control = {Label89, Label90, Label91, Label92, Label93, Label94, Chk_log_off, Label95, Chk_disconnect_client, Label96, Chk_abbreviate_list, Chk_blank_list, Command1, Command2, Command3, Command4, Command5, GroupBox12, Chk0, Chk1, Chk2, Chk3, Chk4, Chk11, Chk5, Chk12, Chk6, Chk7, Chk8, Chk10, Chk9, Chk13, Chk14}
        Dim Token As Integer

        For Token = 0 To 32
            Texts(Token).Text = Form1.Caption(590 + Token)
        Next
        ' Chk_all shares caption 622 with Chk14.
        Chk_all.Text = Form1.Caption(622)
        ' Without full permission, every control on the tab page is disabled and a three-line
        ' notice is laid over it.
        If Not Form1.Client.Security.AllFunctionsPermitted Then
            For Each Item As Control In User_lst.Parent.Controls
                Item.Enabled = False
            Next
            TextBox82.Text = Form1.Caption(625) & vbCrLf & Form1.Caption(626) & vbCrLf & Form1.Caption(627)
            TextBox82.SetBounds(14, 180, 570, 90)
            TextBox82.Visible = True
            TextBox82.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Splits a record into its fields: 0 is the name, 1 the password, 2 through UBound-3 the
    ''' machines, then an empty field and the low and high permission bytes. For
    ''' "bob|pw|M1|M2||5|1", UBound is 6, so M1 and M2 get selected.
    ''' </summary>
    Private Sub Break_down_string(ByVal User As String)
        Dim Parts() As String = Split(User, "|")
        Dim Boxes() As CheckBox = Permission_boxes()
        Dim Permissions As Integer = 0
        Dim Token As Integer

        Showing_user = True
        Password_txt.Text = Parts(1)
        Password2_txt.Text = Parts(1)
        Machine_lst.ClearSelected()
        ' Machine names not in Machine_lst are ignored, and so is the empty field that a record
        ' with no machines has at index 2.
        For Token = 2 To UBound(Parts) - 3
            If Machine_lst.Items.Contains(Parts(Token)) Then Machine_lst.SetSelected(Machine_lst.Items.IndexOf(Parts(Token)), True)
        Next
        ' Low byte plus high byte times 256. With 5 and 1 this gives 261, which sets bits 0, 2 and
        ' 8, so Chk0, Chk2 and Chk8 are ticked.
        Permissions = Val(Parts(UBound(Parts) - 1)) + Val(Parts(UBound(Parts))) * 256
        For Token = 0 To 14
            Boxes(Token).Checked = (Permissions And (1 << Token)) <> 0
        Next
        ' Chk_all_CheckedChanged returns early while Showing_user is True. Without that, this line
        ' would overwrite all 15 boxes.
        Chk_all.Checked = Chk14.Checked
        ' The tab-wide settings are reloaded from the client only when nothing is pending, so
        ' switching users keeps unsaved edits to them.
        If Not SecurityChangeMade Then
            With Form1.Client.Security
                Max_size_txt.Text = .MaxSizeOfSecurityLogBytes / 1024
                Log_off_txt.Text = .LogOffUserIfInactiveForMinutes
                Chk_log_off.Checked = .LogOffUserIfInactiveForMinutes > 0
                Disconnect_client_txt.Text = .LogOffClientIfInactiveForMinutes
                Chk_disconnect_client.Checked = .LogOffClientIfInactiveForMinutes > 0
                Chk_abbreviate_list.Checked = .MachineListShowsOnlyPermittedMachines
                Chk_blank_list.Checked = .MachineListShowsBlank
            End With
        End If
        Showing_user = False
    End Sub

    ''' <summary>
    ''' Rebuilds the record at Shown_user from the controls, in the format Break_down_string reads.
    ''' It returns False and changes nothing when the two passwords differ.
    ''' </summary>
    Private Function Store_shown_user() As Boolean
        Dim Machines As String = ""
        Dim Boxes() As CheckBox = Permission_boxes()
        Dim Permissions As Integer = 0
        Dim Token As Integer

        If Password_txt.Text <> Password2_txt.Text Then
            MsgBox(Form1.Caption(550))
            Return False
        End If
        For Each Item As String In Machine_lst.SelectedItems
            Machines = Machines & "|" & Item
        Next
        ' Choosing "All machines" replaces any other selection, so the record then names only that
        ' entry.
        If Machine_lst.GetSelected(0) Then Machines = "|All machines"
        For Token = 0 To 14
            If Boxes(Token).Checked Then Permissions = Permissions + (1 << Token)
        Next
        ' Mid(Machines, 2) drops the leading pipe. The "||" gives the empty field before the two
        ' bytes. Permissions 261 is written as "|5|1".
        Users(Shown_user) = User_lst.Items(Shown_user) & "|" & Password_txt.Text & "|" & Mid(Machines, 2) & "||" & (Permissions And 255) & "|" & (Permissions >> 8)
        Return True
    End Function

    ''' <summary>
    ''' Returns False before anything is copied if the shown record can't be stored. The callers
    ''' then keep the form open or keep the tab selected.
    ''' </summary>
    Private Function Apply_security() As Boolean
        Dim Token As Integer

        ' Slots 0 to 256 are copied, so removed users are cleared in the client as well.
        If Shown_user >= 0 AndAlso Not Store_shown_user() Then Return False
        For Token = 0 To 256
            Form1.Client.Users(Token) = Users(Token)
        Next
        With Form1.Client.Security
            ' The box holds kilobytes and the client holds bytes: 64 becomes 65536. Val turns text
            ' that is not a number into 0.
            .MaxSizeOfSecurityLogBytes = Val(Max_size_txt.Text) * 1024
            ' An unticked box stores 0 minutes, whatever its text box holds. Break_down_string
            ' reads 0 back as unticked.
            .LogOffUserIfInactiveForMinutes = IIf(Chk_log_off.Checked, Val(Log_off_txt.Text), 0)
            .LogOffClientIfInactiveForMinutes = IIf(Chk_disconnect_client.Checked, Val(Disconnect_client_txt.Text), 0)
            .MachineListShowsOnlyPermittedMachines = Chk_abbreviate_list.Checked
            .MachineListShowsBlank = Chk_blank_list.Checked
        End With
        Form1.Client.WriteUserNames(Form1.Client.Server.Path)
        SecurityChangeMade = False
        Return True
    End Function

    ''' <summary>
    ''' Drops all pending edits. The array is emptied and rebuilt from the client. Shown_user is
    ''' reset before the list is cleared, so the selection events don't store the old editor
    ''' contents.
    ''' </summary>
    Private Sub Cancel_security()
        SecurityChangeMade = False
        ReDim Users(256)
        Shown_user = -1
        User_lst.Items.Clear()
        Load_Security_settings()
    End Sub

    ''' <summary>
    ''' Returns True when nothing is pending or the edits were discarded. When the user chose Yes,
    ''' it returns what Apply_security returned.
    ''' </summary>
    Private Function Leave_security() As Boolean
        If Not SecurityChangeMade Then Return True
        If MsgBox(Form1.Caption(623) & vbCrLf & Form1.Caption(624), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Return Apply_security()
        Cancel_security()
        Return True
    End Function

    ''' <summary>
    ''' Any edit to a permission, setting, password or machine selection marks the tab as changed,
    ''' unless a record is only being shown.
    ''' </summary>
    Private Sub Security_changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk0.CheckedChanged, Chk1.CheckedChanged, Chk2.CheckedChanged, Chk3.CheckedChanged, Chk4.CheckedChanged, Chk5.CheckedChanged, Chk6.CheckedChanged, Chk7.CheckedChanged, Chk8.CheckedChanged, Chk9.CheckedChanged, Chk10.CheckedChanged, Chk11.CheckedChanged, Chk12.CheckedChanged, Chk13.CheckedChanged, Chk14.CheckedChanged, _
            Chk_log_off.CheckedChanged, Chk_disconnect_client.CheckedChanged, Chk_abbreviate_list.CheckedChanged, Chk_blank_list.CheckedChanged, Password_txt.TextChanged, Password2_txt.TextChanged, Machine_lst.SelectedIndexChanged, Max_size_txt.TextChanged, Log_off_txt.TextChanged, Disconnect_client_txt.TextChanged
        If Not Showing_user Then SecurityChangeMade = True
    End Sub

    Private Sub Chk_all_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_all.CheckedChanged
        ' When it is not suppressed, ticking or clearing it sets all 15 permission boxes to match.
        If Showing_user Then Exit Sub
        For Each Box As CheckBox In Permission_boxes()
            Box.Checked = Chk_all.Checked
        Next
        SecurityChangeMade = True
    End Sub

    Private Sub User_lst_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles User_lst.SelectedIndexChanged
        ' Reselecting the shown user does nothing. This also ends the re-entry caused by the
        ' rollback below.
        If User_lst.SelectedIndex < 0 Or User_lst.SelectedIndex = Shown_user Then Exit Sub
        ' If the current record can't be stored because the passwords differ, the selection goes
        ' back to it so that the edits are not lost.
        If Shown_user >= 0 AndAlso Not Store_shown_user() Then
            User_lst.SelectedIndex = Shown_user
            Exit Sub
        End If
        Shown_user = User_lst.SelectedIndex
        Break_down_string(Users(Shown_user))
    End Sub

    Private Sub Security_tab_Deselecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Deselecting
        If e.TabPage Is User_lst.Parent AndAlso Not Leave_security() Then e.Cancel = True
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Apply_security()
    End Sub

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        Cancel_security()
    End Sub

    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click
        If Apply_security() Then Me.Close()
    End Sub

    ''' <summary>
    ''' Adds a user with no password, no machines and permissions 0|0. Names that are empty or
    ''' already listed are ignored.
    ''' </summary>
    Private Sub Command4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command4.Click
        Dim Name As String = Trim(New_User_txt.Text)

        If Name = "" Or User_lst.Items.Contains(Name) Then Exit Sub
        ' The record is written before the item is added and selected. Selecting it stores the
        ' previous user and then reads this slot.
        Users(User_lst.Items.Count) = Name & "||||0|0"
        User_lst.Items.Add(Name)
        User_lst.SelectedIndex = User_lst.Items.Count - 1
        New_User_txt.Text = ""
        SecurityChangeMade = True
    End Sub

    ''' <summary>
    ''' Deletes the selected user by shifting each later slot down one place and clearing slot 256,
    ''' which keeps Users aligned with User_lst.
    ''' </summary>
    Private Sub Command5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command5.Click
        Dim Index As Integer = User_lst.SelectedIndex
        Dim Token As Integer

        If Index < 0 Then Exit Sub
        For Token = Index To 255
            Users(Token) = Users(Token + 1)
        Next
        Users(256) = ""
        ' Cleared before the removal, so the selection events that follow don't store the editor
        ' contents into the record that has shifted into this slot.
        Shown_user = -1
        User_lst.Items.RemoveAt(Index)
        ' Shows the first remaining user. Because Shown_user is -1, the handler loads Users(0)
        ' without storing anything.
        If User_lst.Items.Count > 0 Then User_lst.SelectedIndex = 0
        SecurityChangeMade = True
    End Sub
End Class
