Public Class Diagnostics_form
    Public MachineSelected As Integer = 0
    Public MachineNameSelected As String = ""
    Dim Shown_RX_data As String = ""
    Dim Control_names() As String = Split("NUL SOH STX ETX EOT ENQ ACK BEL BS HT LF VT FF CR SO SI DLE DC1 DC2 DC3 DC4 NAK SYN ETB CAN EM SUB ESC FS GS RS US")

    Private Sub Diagnostics_form_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        Form1.DiagnosticsFormIsOpen = True
        Form1.Terminal_RX_data = ""
        Me.Text = Form1.Caption(410) & MachineNameSelected
        Label1.Text = Form1.Caption(410) & MachineNameSelected
        GroupBox1.Text = Form1.Caption(414)
        GroupBox2.Text = Form1.Caption(415)
        Label4.Text = Form1.Caption(413)
        RadioButton1.Text = Form1.Caption(417)
        RadioButton2.Text = Form1.Caption(418)
        RadioButton3.Text = Form1.Caption(429)
        Button1.Text = Form1.Caption(419)
        Button2.Text = Form1.Caption(420)
        Button3.Text = Form1.Caption(421)
        Button4.Text = Form1.Caption(431)
        Button5.Text = Form1.Caption(432)
        Button6.Text = Form1.Caption(422)
        Button7.Text = Form1.Caption(423)
        Button8.Text = Form1.Caption(424)
        RadioButton4.Text = Form1.Caption(425)
        RadioButton5.Text = Form1.Caption(426)
        RadioButton6.Text = Form1.Caption(427)
        Show_status()
        Show_log()
        Timer1.Enabled = True
    End Sub

    Private Sub Diagnostics_form_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Form1.DiagnosticsFormIsOpen = False
        If TextBox3.Enabled Then Form1.Client.PortCommand(MachineSelected).ExitTerminalMode = True
        Form1.Unselect_Functions()
    End Sub

    Private Sub Show_status()
        Label2.Text = Form1.Caption(411) & Form1.Client.PortStatus(MachineSelected) & "    " & Form1.Client.MachineStatus(MachineSelected)
    End Sub

    Private Sub Show_log()
        If RadioButton1.Checked Then
            Label3.Text = Form1.Caption(416) & MachineNameSelected
            TextBox1.Text = Form1.Client.Get_Activity_log_text(MachineNameSelected)
        ElseIf RadioButton2.Checked Then
            Label3.Text = Form1.Caption(428)
            TextBox1.Text = Form1.Client.Get_Security_log_text()
        Else
            Label3.Text = Form1.Caption(430)
            TextBox1.Text = Form1.Client.Get_Exception_log_text()
        End If
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
    End Sub

    Private Sub Show_terminal()
        Dim Shown As String = ""
        Dim c As Char
        Shown_RX_data = Form1.Terminal_RX_data
        For Each c In Shown_RX_data
            If RadioButton6.Checked Then
                Shown &= Hex(AscW(c)).PadLeft(2, "0"c) & " "
            ElseIf RadioButton5.Checked And AscW(c) < 32 Then
                Shown &= "<" & Control_names(AscW(c)) & ">"
                If c = vbLf Then Shown &= vbCrLf
            Else
                Shown &= c
            End If
        Next
        TextBox2.Text = Shown
        TextBox2.SelectionStart = TextBox2.TextLength
        TextBox2.ScrollToCaret()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Show_status()
        If Form1.Activity_log_changed Then
            Form1.Activity_log_changed = False
            If RadioButton1.Checked Then Show_log()
        End If
        If Form1.Security_log_changed Then
            Form1.Security_log_changed = False
            If RadioButton2.Checked Then Show_log()
        End If
        If Form1.Server_error_log_changed Then
            Form1.Server_error_log_changed = False
            If RadioButton3.Checked Then Show_log()
        End If
        If Form1.Terminal_RX_data <> Shown_RX_data Then Show_terminal()
    End Sub

    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click, RadioButton2.Click, RadioButton3.Click
        Show_log()
    End Sub

    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click, RadioButton5.Click, RadioButton6.Click
        Show_terminal()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form1.Client.PortCommand(MachineSelected).OpenPort = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form1.Client.PortCommand(MachineSelected).ClosePort = True
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Form1.Client.PortCommand(MachineSelected).HaltResetPort = True
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Form1.Client.Server.OpenAllPorts = True
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Form1.Client.Server.CloseAllPorts = True
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Form1.Terminal_RX_data = ""
        Form1.Client.PortCommand(MachineSelected).EnterTerminalMode = True
        Label4.Text = Form1.Caption(412)
        TextBox3.Enabled = True
        TextBox3.Focus()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Form1.Client.PortCommand(MachineSelected).ExitTerminalMode = True
        Label4.Text = Form1.Caption(413)
        TextBox3.Enabled = False
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        Form1.Client.PortCommand(MachineSelected).TerminalTXString &= e.KeyChar
        If e.KeyChar = vbCr Then TextBox3.Clear()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Me.Close()
    End Sub
End Class
