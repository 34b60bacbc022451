Public Class Backup_form

    Private Sub Backup_form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = TabForm.Tab_Caption(210)
        GroupBox1.Text = TabForm.Tab_Caption(211)
        Backup_radio.Text = TabForm.Tab_Caption(212)
        Restore_radio.Text = TabForm.Tab_Caption(213)
        All_radio.Text = TabForm.Tab_Caption(214)
        Selected_radio.Text = TabForm.Tab_Caption(215)
        Browse_button.Text = TabForm.Tab_Caption(218)
        Cancel_button.Text = TabForm.Tab_Caption(209)
        Backup_radio_CheckedChanged(Nothing, Nothing)
    End Sub

    Private Sub Backup_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Backup_radio.CheckedChanged
        If Backup_radio.Checked Then
            Folder_label.Text = TabForm.Tab_Caption(216)
            Go_button.Text = TabForm.Tab_Caption(207)
        Else
            Folder_label.Text = TabForm.Tab_Caption(217)
            Go_button.Text = TabForm.Tab_Caption(208)
        End If
    End Sub

    Private Sub Browse_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Browse_button.Click
        If FolderBrowserDialog1.ShowDialog(Me) = DialogResult.OK Then Folder_txt.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    ''' <summary>
    ''' A backup may create its folder; a restore needs it. After a restore the form answers OK, so
    ''' that TabForm shows the restored machines.
    ''' </summary>
    Private Sub Go_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Go_button.Click
        Dim Machine As String = "All machines"

        If Selected_radio.Checked Then Machine = TabForm.IO_device_lst.Text
        If Restore_radio.Checked Then
            If Not IO.Directory.Exists(Folder_txt.Text) Then
                MsgBox(Form1.Caption(537), , Form1.Caption(538))
            ElseIf Form1.Client.Restore_configurations(Machine, Folder_txt.Text) Then
                MsgBox(Form1.Caption(539))
                DialogResult = DialogResult.OK
            Else
                MsgBox(Form1.Caption(538))
            End If
            Exit Sub
        End If
        If Not IO.Directory.Exists(Folder_txt.Text) Then
            If MsgBox(Form1.Caption(530) & vbCrLf & Form1.Caption(531), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            If Not Form1.Client.Create_directory(Folder_txt.Text) Then
                MsgBox(Form1.Caption(532), , Form1.Caption(533))
                Exit Sub
            End If
        End If
        If Form1.Client.Backup_configurations(Machine, Folder_txt.Text) Then
            MsgBox(Form1.Caption(534))
            Close()
        Else
            MsgBox(Form1.Caption(535) & vbCrLf & Form1.Caption(536))
        End If
    End Sub
End Class
