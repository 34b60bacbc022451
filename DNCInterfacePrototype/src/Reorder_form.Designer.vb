<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Reorder_form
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
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Up_button = New System.Windows.Forms.Button
        Me.Down_button = New System.Windows.Forms.Button
        Me.Save_button = New System.Windows.Forms.Button
        Me.Cancel_button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(12, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(200, 264)
        Me.ListBox1.TabIndex = 0
        '
        'Up_button
        '
        Me.Up_button.Location = New System.Drawing.Point(225, 12)
        Me.Up_button.Name = "Up_button"
        Me.Up_button.Size = New System.Drawing.Size(110, 30)
        Me.Up_button.TabIndex = 1
        Me.Up_button.Text = "Up_button"
        Me.Up_button.UseVisualStyleBackColor = True
        '
        'Down_button
        '
        Me.Down_button.Location = New System.Drawing.Point(225, 48)
        Me.Down_button.Name = "Down_button"
        Me.Down_button.Size = New System.Drawing.Size(110, 30)
        Me.Down_button.TabIndex = 2
        Me.Down_button.Text = "Down_button"
        Me.Down_button.UseVisualStyleBackColor = True
        '
        'Save_button
        '
        Me.Save_button.Location = New System.Drawing.Point(225, 210)
        Me.Save_button.Name = "Save_button"
        Me.Save_button.Size = New System.Drawing.Size(110, 30)
        Me.Save_button.TabIndex = 3
        Me.Save_button.Text = "Save_button"
        Me.Save_button.UseVisualStyleBackColor = True
        '
        'Cancel_button
        '
        Me.Cancel_button.Location = New System.Drawing.Point(225, 246)
        Me.Cancel_button.Name = "Cancel_button"
        Me.Cancel_button.Size = New System.Drawing.Size(110, 30)
        Me.Cancel_button.TabIndex = 4
        Me.Cancel_button.Text = "Cancel_button"
        Me.Cancel_button.UseVisualStyleBackColor = True
        '
        'Reorder_form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(347, 290)
        Me.Controls.Add(Me.Cancel_button)
        Me.Controls.Add(Me.Save_button)
        Me.Controls.Add(Me.Down_button)
        Me.Controls.Add(Me.Up_button)
        Me.Controls.Add(Me.ListBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Reorder_form"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reorder_form"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Up_button As System.Windows.Forms.Button
    Friend WithEvents Down_button As System.Windows.Forms.Button
    Friend WithEvents Save_button As System.Windows.Forms.Button
    Friend WithEvents Cancel_button As System.Windows.Forms.Button
End Class
