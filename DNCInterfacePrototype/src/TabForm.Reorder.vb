' Part of TabForm that opens Reorder_form when the reorder button is clicked.
Partial Public Class TabForm
    Inherits System.Windows.Forms.Form

    Private Sub FolderBrowserDialog2_HelpRequest(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Chk_abbreviate_list_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_abbreviate_list.CheckedChanged

    End Sub
    Private Sub ToolTip1_Popup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup

    End Sub
    Private Sub Reorder_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reorder_button.Click
        ' Show(Me) opens the form without blocking and makes TabForm its owner, so it stays above
        ' TabForm and minimizes and closes with it, while TabForm stays usable.
        Reorder_form.Show(Me)
    End Sub
End Class
