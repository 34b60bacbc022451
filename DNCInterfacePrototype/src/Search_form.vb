Public Class Search_form

    Private Sub Search_form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = Form1.Caption(474)
        Button1.Text = Form1.Caption(286)
        Button2.Text = Form1.Caption(288)
    End Sub

    Private Sub Search_form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Manage_files_form.SearchFor = ""
        If Me.DialogResult = DialogResult.OK Then Manage_files_form.SearchFor = TextBox1.Text
    End Sub
End Class
