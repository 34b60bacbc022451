Public Class Reorder_form

    Private Sub Reorder_form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = TabForm.Tab_Caption(206)
        Up_button.Text = Form1.Caption(371)
        Down_button.Text = Form1.Caption(372)
        Save_button.Text = Form1.Caption(376)
        Cancel_button.Text = Form1.Caption(377)
        ListBox1.Items.AddRange(Form1.Client.Get_IO_Device_list_text().Split(New Char() {vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries))
    End Sub

    Private Sub Move_machine(ByVal Steps As Integer)
        Dim index As Integer = ListBox1.SelectedIndex
        Dim Machine As Object

        If index = -1 Or index + Steps < 0 Or index + Steps >= ListBox1.Items.Count Then Exit Sub
        Machine = ListBox1.Items(index)
        ListBox1.Items.RemoveAt(index)
        ListBox1.Items.Insert(index + Steps, Machine)
        ListBox1.SelectedIndex = index + Steps
    End Sub

    Private Sub Up_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Up_button.Click
        Move_machine(-1)
    End Sub

    Private Sub Down_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Down_button.Click
        Move_machine(1)
    End Sub

    Private Sub Save_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_button.Click
        Dim Machines(ListBox1.Items.Count - 1) As String

        ListBox1.Items.CopyTo(Machines, 0)
        Form1.Client.Write_IO_device_list_text(Join(Machines, vbCrLf))
        TabForm.Show_machines(TabForm.IO_device_lst.Text)
        Close()
    End Sub

    Private Sub Cancel_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_button.Click
        Close()
    End Sub
End Class
