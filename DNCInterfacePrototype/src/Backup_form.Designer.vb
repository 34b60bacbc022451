<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Backup_form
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
        Me.Backup_radio = New System.Windows.Forms.RadioButton
        Me.Restore_radio = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.All_radio = New System.Windows.Forms.RadioButton
        Me.Selected_radio = New System.Windows.Forms.RadioButton
        Me.Folder_label = New System.Windows.Forms.Label
        Me.Folder_txt = New System.Windows.Forms.TextBox
        Me.Browse_button = New System.Windows.Forms.Button
        Me.Go_button = New System.Windows.Forms.Button
        Me.Cancel_button = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Backup_radio
        '
        Me.Backup_radio.AutoSize = True
        Me.Backup_radio.Checked = True
        Me.Backup_radio.Location = New System.Drawing.Point(20, 15)
        Me.Backup_radio.Name = "Backup_radio"
        Me.Backup_radio.Size = New System.Drawing.Size(90, 17)
        Me.Backup_radio.TabIndex = 0
        Me.Backup_radio.TabStop = True
        Me.Backup_radio.Text = "Backup_radio"
        Me.Backup_radio.UseVisualStyleBackColor = True
        '
        'Restore_radio
        '
        Me.Restore_radio.AutoSize = True
        Me.Restore_radio.Location = New System.Drawing.Point(220, 15)
        Me.Restore_radio.Name = "Restore_radio"
        Me.Restore_radio.Size = New System.Drawing.Size(90, 17)
        Me.Restore_radio.TabIndex = 1
        Me.Restore_radio.Text = "Restore_radio"
        Me.Restore_radio.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.All_radio)
        Me.GroupBox1.Controls.Add(Me.Selected_radio)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(410, 70)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'All_radio
        '
        Me.All_radio.AutoSize = True
        Me.All_radio.Checked = True
        Me.All_radio.Location = New System.Drawing.Point(15, 20)
        Me.All_radio.Name = "All_radio"
        Me.All_radio.Size = New System.Drawing.Size(90, 17)
        Me.All_radio.TabIndex = 0
        Me.All_radio.TabStop = True
        Me.All_radio.Text = "All_radio"
        Me.All_radio.UseVisualStyleBackColor = True
        '
        'Selected_radio
        '
        Me.Selected_radio.AutoSize = True
        Me.Selected_radio.Location = New System.Drawing.Point(15, 43)
        Me.Selected_radio.Name = "Selected_radio"
        Me.Selected_radio.Size = New System.Drawing.Size(90, 17)
        Me.Selected_radio.TabIndex = 1
        Me.Selected_radio.Text = "Selected_radio"
        Me.Selected_radio.UseVisualStyleBackColor = True
        '
        'Folder_label
        '
        Me.Folder_label.AutoSize = True
        Me.Folder_label.Location = New System.Drawing.Point(12, 128)
        Me.Folder_label.Name = "Folder_label"
        Me.Folder_label.Size = New System.Drawing.Size(39, 13)
        Me.Folder_label.TabIndex = 3
        Me.Folder_label.Text = "Folder_label"
        '
        'Folder_txt
        '
        Me.Folder_txt.Location = New System.Drawing.Point(15, 146)
        Me.Folder_txt.Name = "Folder_txt"
        Me.Folder_txt.Size = New System.Drawing.Size(320, 20)
        Me.Folder_txt.TabIndex = 4
        '
        'Browse_button
        '
        Me.Browse_button.Location = New System.Drawing.Point(341, 144)
        Me.Browse_button.Name = "Browse_button"
        Me.Browse_button.Size = New System.Drawing.Size(84, 23)
        Me.Browse_button.TabIndex = 5
        Me.Browse_button.Text = "Browse_button"
        Me.Browse_button.UseVisualStyleBackColor = True
        '
        'Go_button
        '
        Me.Go_button.Location = New System.Drawing.Point(120, 185)
        Me.Go_button.Name = "Go_button"
        Me.Go_button.Size = New System.Drawing.Size(95, 30)
        Me.Go_button.TabIndex = 6
        Me.Go_button.Text = "Go_button"
        Me.Go_button.UseVisualStyleBackColor = True
        '
        'Cancel_button
        '
        Me.Cancel_button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_button.Location = New System.Drawing.Point(225, 185)
        Me.Cancel_button.Name = "Cancel_button"
        Me.Cancel_button.Size = New System.Drawing.Size(95, 30)
        Me.Cancel_button.TabIndex = 7
        Me.Cancel_button.Text = "Cancel_button"
        Me.Cancel_button.UseVisualStyleBackColor = True
        '
        'Backup_form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_button
        Me.ClientSize = New System.Drawing.Size(440, 228)
        Me.Controls.Add(Me.Cancel_button)
        Me.Controls.Add(Me.Go_button)
        Me.Controls.Add(Me.Browse_button)
        Me.Controls.Add(Me.Folder_txt)
        Me.Controls.Add(Me.Folder_label)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Restore_radio)
        Me.Controls.Add(Me.Backup_radio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Backup_form"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Backup_form"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Backup_radio As System.Windows.Forms.RadioButton
    Friend WithEvents Restore_radio As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents All_radio As System.Windows.Forms.RadioButton
    Friend WithEvents Selected_radio As System.Windows.Forms.RadioButton
    Friend WithEvents Folder_label As System.Windows.Forms.Label
    Friend WithEvents Folder_txt As System.Windows.Forms.TextBox
    Friend WithEvents Browse_button As System.Windows.Forms.Button
    Friend WithEvents Go_button As System.Windows.Forms.Button
    Friend WithEvents Cancel_button As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
