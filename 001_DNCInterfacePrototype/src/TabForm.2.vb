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

    Private Sub TabForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clears the flag set in Load and passes the current machine index back to Form1.
        Form1.SubMenuShown = False
        Form1.StatusChanged = Machineselected
        Form1.Unselect_Functions()
    End Sub

    Private Sub TabForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Machine As String = ""
        Dim TabMode As TabSizeMode
        Dim MaxMachines As Integer
        Const MaxConfigs As Int16 = 256
        Dim Machines(MaxConfigs) As String
        ' This flag is cleared again when the form closes.
        Form1.SubMenuShown = True

        TabMode = TabSizeMode.Normal
        With TabControl1
            .SizeMode = TabMode
            .ItemSize = New Size(150, 20)
            .SelectTab(0)
            Load_captions()
            ' Entries 0 to 128 of Machine_list are read, and empty names are skipped.
            For MaxMachines = 0 To 128
                If Form1.Client.Machine_list(MaxMachines) <> "" Then IO_device_lst.Items.Add(Form1.Client.Machine_list(MaxMachines))
            Next MaxMachines
            IO_device_lst.SelectedIndex = Machineselected
            For MaxMachines = 0 To 255
                ' Str puts a leading space before positive numbers, which Trim removes, so 4
                ' becomes "COM5" rather than "COM 5". The list runs COM1 to COM256.
                COM_lst.Items.Add("COM" & Trim(Str(MaxMachines + 1)))
            Next MaxMachines

            ' Rates are stored as Integers, fastest first.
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

            ' Clearing first leaves the list holding only the controller types added below.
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
            ' T32 is the type shown until a configuration sets another.
            ComboBox1.Text = "T32"
        End With


        ' The client reads the configuration for the selected machine's name before the form's own
        ' read_configs runs with the same index.
        Form1.Client.Read_configs(Form1.Client.Machine_list(Machineselected))
        read_configs(Machineselected)


        TextBox70.Text = Form1.Client.Server.Name
        TextBox71.Text = Form1.Client.Server.Path
        TextBox72.Text = Form1.Client.Server.Version
        TextBox73.Text = Form1.Client.Server.CustomerName
        ' InStr returns 0 when the text is absent, so the customer name box is editable only for a
        ' demo licence.
        If InStr(TextBox73.Text, "-day demo") <> 0 Then
            TextBox73.Enabled = True
        Else
            TextBox73.Enabled = False
        End If
        TextBox74.Text = Form1.Client.Server.CustomerCityState
        ' Only the exact text "N/A" leaves the location box editable.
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

        ' "All machines" takes index 0, so each entry here sits one index above the same machine
        ' in IO_device_lst.
        Machine_lst.Items.Add("All machines")
        For MaxMachines = 0 To 128
            Machine = Form1.Client.Machine_list(MaxMachines)
            If Machine <> "" Then Machine_lst.Items.Add(Machine)
        Next MaxMachines

        Load_Security_settings()

    End Sub

    Private Sub Load_Security_settings()
        Dim Loop_constant As Integer
        Dim Temp_string As String = ""
        Dim Temp_count As Integer = 0

        For Loop_constant = 0 To 128
            Temp_string = Form1.Client.Users(Loop_constant)

            If Temp_string <> "" Then
                ' Only entries containing "|" are listed, under the text before the first bar; for
                ' "Ann|rest", InStr returns 4 and Mid(…, 1, 3) gives "Ann". Entries with no bar
                ' are skipped.
                Temp_count = InStr(Temp_string, "|")
                If Temp_count <> 0 Then
                    User_lst.Items.Add(Mid(Temp_string, 1, Temp_count - 1))
                End If
            End If
        Next
        Break_down_string(Form1.Client.Users(0))
        ' At least one user must have been listed, or SetSelected(0) throws on the empty list.
        User_lst.SetSelected(0, True)

    End Sub
End Class
