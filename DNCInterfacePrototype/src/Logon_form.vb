Public Class Logon_form
    Dim EditIndex As Integer = -1

    ''' <summary>
    ''' Runs each time the dialog is shown, so that closing it without Connect leaves
    ''' SelectedServerPC empty.
    ''' </summary>
    Private Sub Logon_form_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Dim Token As Integer
        Dim Servers() As String
        If Not Me.Visible Then Exit Sub
        Form1.SelectedServerPC = ""
        Password_txt.Text = ""
        GroupBox1.Visible = False
        Me.Text = Text_of(362, Me.Text)
        Label1.Text = Text_of(352, Label1.Text)
        Label2.Text = Text_of(353, Label2.Text)
        Label3.Text = Text_of(354, Label3.Text)
        Add_button.Text = Text_of(355, Add_button.Text)
        Edit_button.Text = Text_of(356, Edit_button.Text)
        Delete_button.Text = Text_of(357, Delete_button.Text)
        Connect_button.Text = Text_of(358, Connect_button.Text)
        Label4.Text = Text_of(359, Label4.Text)
        Label5.Text = Text_of(360, Label5.Text)
        Save_button.Text = Text_of(361, Save_button.Text)
        ListView1.Columns.Clear()
        ListView1.Columns.Add(Text_of(350, "Server Name"), 190)
        ListView1.Columns.Add(Text_of(351, "Server PC Name"), 190)
        For Token = 0 To 128
            Form1.ListOfServers(Token) = ""
        Next
        If IO.File.Exists(Form1.Client_scratchpad_directory & "\Servers") Then
            Servers = IO.File.ReadAllLines(Form1.Client_scratchpad_directory & "\Servers")
            For Token = 0 To Math.Min(UBound(Servers), 128)
                Form1.ListOfServers(Token) = Servers(Token)
            Next
        End If
        Fill_server_list()
    End Sub

    ''' <summary>
    ''' The client holds no captions before its first connection; the designer's English texts
    ''' stand until then.
    ''' </summary>
    Private Function Text_of(ByVal Index As Integer, ByVal English As String) As String
        If Form1.Client.Caption(Index) <> "" Then Return Form1.Client.Caption(Index)
        Return English
    End Function

    Private Sub Fill_server_list()
        Dim Token As Integer
        ListView1.Items.Clear()
        For Token = 0 To 128
            If Form1.ListOfServers(Token) <> "" Then
                ListView1.Items.Add(Split(Form1.ListOfServers(Token), "|")(0)).SubItems.Add(Split(Form1.ListOfServers(Token), "|")(1))
            End If
        Next
        If ListView1.Items.Count > 0 Then ListView1.Items(0).Selected = True
    End Sub

    ''' <summary>
    ''' Entries stay packed from index 0, so a list row's index is its entry's index.
    ''' </summary>
    Private Sub Save_server_list()
        Dim Lines As New List(Of String)
        Dim Token As Integer
        For Token = 0 To 128
            If Form1.ListOfServers(Token) <> "" Then Lines.Add(Form1.ListOfServers(Token))
        Next
        IO.File.WriteAllLines(Form1.Client_scratchpad_directory & "\Servers", Lines.ToArray)
        For Token = 0 To 128
            If Token < Lines.Count Then Form1.ListOfServers(Token) = Lines(Token) Else Form1.ListOfServers(Token) = ""
        Next
        Fill_server_list()
    End Sub

    Private Sub Add_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Add_button.Click
        EditIndex = -1
        ServerName_txt.Text = ""
        ServerPC_txt.Text = ""
        GroupBox1.Visible = True
    End Sub

    Private Sub Edit_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Edit_button.Click
        If ListView1.SelectedIndices.Count = 0 Then Exit Sub
        EditIndex = ListView1.SelectedIndices(0)
        ServerName_txt.Text = ListView1.Items(EditIndex).Text
        ServerPC_txt.Text = ListView1.Items(EditIndex).SubItems(1).Text
        GroupBox1.Visible = True
    End Sub

    Private Sub Delete_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delete_button.Click
        If ListView1.SelectedIndices.Count = 0 Then Exit Sub
        Form1.ListOfServers(ListView1.SelectedIndices(0)) = ""
        EditIndex = -1
        GroupBox1.Visible = False
        Save_server_list()
    End Sub

    Private Sub Save_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_button.Click
        If ServerName_txt.Text = "" Or ServerPC_txt.Text = "" Then Exit Sub
        If EditIndex = -1 Then EditIndex = 128
        Form1.ListOfServers(EditIndex) = ServerName_txt.Text & "|" & ServerPC_txt.Text
        Save_server_list()
        GroupBox1.Visible = False
    End Sub

    ''' <summary>
    ''' The users are read from the folder that LogOn will use: the server's share, or this PC's
    ''' own server folder when the share holds no security file.
    ''' </summary>
    Private Sub Connect_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Connect_button.Click
        Dim Token As Integer
        Dim PasswordIsValid As Boolean = False
        Dim ServerPC As String
        Dim ServerPath As String
        If ListView1.SelectedIndices.Count = 0 Then Exit Sub
        ServerPC = "\\" & ListView1.SelectedItems(0).SubItems(1).Text
        ServerPath = ServerPC & "\PC-DNC_Pro"
        If IO.File.Exists(ServerPath & "\Security.dta") = False AndAlso UCase(ServerPC) = "\\" & UCase(My.Computer.Name) Then
            ServerPath = Form1.Server_scratchpad_directory
        End If
        If Not IO.File.Exists(ServerPath & "\Security.dta") Then
            MsgBox(Text_of(551, "No Security data file found at this network location.") & vbCrLf & Text_of(552, "Server PC name may be invalid, or server") & vbCrLf & Text_of(553, "on that PC may not have established a shared folder."))
            Exit Sub
        End If
        Form1.Client.Read_UserNames(ServerPath)
        If Form1.Client.Security.Enabled Then
            For Token = 0 To UBound(Form1.Client.Security.UserNames)
                If Form1.Client.Security.UserNames(Token) <> "" And Form1.Client.Security.UserNames(Token) = UserName_txt.Text And Form1.Client.Security.Passwords(Token) = Password_txt.Text Then PasswordIsValid = True
            Next
            If Not PasswordIsValid Then
                MsgBox(Text_of(550, "Incorrect password"))
                Exit Sub
            End If
        End If
        Form1.SelectedServer = ListView1.SelectedItems(0).Text
        Form1.SelectedServerPC = ServerPC
        Form1.SelectedUserName = UserName_txt.Text
        Me.Close()
    End Sub
End Class
