Public Class Receive_form
    Public MachineSelected As Integer = 0
    Private MachineNameSelected As String = ""
    Private SelectedPath As String = ""

    Private Sub Receive_form_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Form1.Unselect_Functions()
    End Sub

    Private Sub Receive_form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MachineNameSelected = Form1.Client.Machine_list(MachineSelected - 1)
        Me.Text = Form1.Caption(440) & MachineNameSelected
        Label1.Text = Me.Text
        Label2.Text = Form1.Caption(441) & MachineNameSelected
        GroupBox1.Text = Form1.Caption(444)
        RadioButton1.Text = Form1.Caption(445)
        RadioButton2.Text = Form1.Caption(446)
        RadioButton3.Text = Form1.Caption(447)
        Label4.Text = Form1.Caption(454)
        Button1.Text = Form1.Caption(453)
        Button2.Text = Form1.Caption(457)
        ColumnHeader1.Text = Form1.Caption(455)
        ColumnHeader2.Text = Form1.Caption(456)
        ' DirectoryConfigs(1) holds the machine's receive folders, separated by commas.
        Form1.Client.Read_configs(MachineNameSelected)
        ListBox1.Items.AddRange(Split(Form1.Client.DirectoryConfigs(1), ","))
        ListBox1.SelectedIndex = 0
    End Sub

    Private Sub Fill_file_list(ByVal Path As String)
        SelectedPath = Path
        Label3.Text = Form1.Caption(442) & Path
        ListView1.Items.Clear()
        If IO.Directory.Exists(Path) Then
            For Each Fname As String In IO.Directory.GetFiles(Path)
                ListView1.Items.Add(IO.Path.GetFileName(Fname)).SubItems.Add(CStr(IO.File.GetLastWriteTime(Fname)))
            Next
        End If
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Fill_file_list(CStr(ListBox1.SelectedItem))
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If ListView1.SelectedItems.Count <> 0 Then TextBox1.Text = ListView1.SelectedItems(0).Text
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then Fill_file_list(FolderBrowserDialog1.SelectedPath)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'RECEIVE
        Dim Fname As String = SelectedPath & "\" & TextBox1.Text
        If TextBox1.Text = "" Then Exit Sub
        If RadioButton1.Checked Then Form1.Client.ReceiveUntilTimeout(MachineNameSelected, Fname)
        If RadioButton2.Checked Then Form1.Client.ReceiveUntilPercent(MachineNameSelected, Fname)
        If RadioButton3.Checked Then Form1.Client.ReceiveUntilReset(MachineNameSelected, Fname)
        Form1.StatusChanged = MachineSelected - 1
        Me.Close()
    End Sub
End Class
