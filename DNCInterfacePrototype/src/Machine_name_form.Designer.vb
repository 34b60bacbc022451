<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Machine_name_form
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Name_txt = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Copy_lst = New System.Windows.Forms.ComboBox
        Me.OK_button = New System.Windows.Forms.Button
        Me.Cancel_button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        '
        'Name_txt
        '
        Me.Name_txt.Location = New System.Drawing.Point(15, 33)
        Me.Name_txt.Name = "Name_txt"
        Me.Name_txt.Size = New System.Drawing.Size(250, 20)
        Me.Name_txt.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Label2"
        '
        'Copy_lst
        '
        Me.Copy_lst.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Copy_lst.FormattingEnabled = True
        Me.Copy_lst.Location = New System.Drawing.Point(15, 83)
        Me.Copy_lst.Name = "Copy_lst"
        Me.Copy_lst.Size = New System.Drawing.Size(250, 21)
        Me.Copy_lst.TabIndex = 3
        '
        'OK_button
        '
        Me.OK_button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_button.Location = New System.Drawing.Point(52, 120)
        Me.OK_button.Name = "OK_button"
        Me.OK_button.Size = New System.Drawing.Size(85, 28)
        Me.OK_button.TabIndex = 4
        Me.OK_button.Text = "OK"
        Me.OK_button.UseVisualStyleBackColor = True
        '
        'Cancel_button
        '
        Me.Cancel_button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_button.Location = New System.Drawing.Point(143, 120)
        Me.Cancel_button.Name = "Cancel_button"
        Me.Cancel_button.Size = New System.Drawing.Size(85, 28)
        Me.Cancel_button.TabIndex = 5
        Me.Cancel_button.Text = "Cancel"
        Me.Cancel_button.UseVisualStyleBackColor = True
        '
        'Machine_name_form
        '
        Me.AcceptButton = Me.OK_button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_button
        Me.ClientSize = New System.Drawing.Size(280, 160)
        Me.Controls.Add(Me.Cancel_button)
        Me.Controls.Add(Me.OK_button)
        Me.Controls.Add(Me.Copy_lst)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Name_txt)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Machine_name_form"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Machine_name_form"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Name_txt As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Copy_lst As System.Windows.Forms.ComboBox
    Friend WithEvents OK_button As System.Windows.Forms.Button
    Friend WithEvents Cancel_button As System.Windows.Forms.Button
End Class
