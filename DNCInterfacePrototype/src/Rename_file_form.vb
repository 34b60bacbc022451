Public Class Rename_file_form

    Private Sub Rename_file_form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = Form1.Caption(387)
        Button1.Text = Form1.Caption(286)
        Button2.Text = Form1.Caption(288)
    End Sub

    Private Sub Rename_file_form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Manage_files_form.NewFileName = ""
        If Me.DialogResult = DialogResult.OK Then Manage_files_form.NewFileName = TextBox1.Text
        TextBox1.Text = ""
    End Sub
End Class
