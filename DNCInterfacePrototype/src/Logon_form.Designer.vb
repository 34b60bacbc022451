<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Logon_form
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
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.Label2 = New System.Windows.Forms.Label
        Me.UserName_txt = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Password_txt = New System.Windows.Forms.TextBox
        Me.Add_button = New System.Windows.Forms.Button
        Me.Edit_button = New System.Windows.Forms.Button
        Me.Delete_button = New System.Windows.Forms.Button
        Me.Connect_button = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ServerName_txt = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ServerPC_txt = New System.Windows.Forms.TextBox
        Me.Save_button = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Available Servers:"
        '
        'ListView1
        '
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.MultiSelect = False
        Me.ListView1.Location = New System.Drawing.Point(12, 27)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(400, 150)
        Me.ListView1.TabIndex = 1
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 190)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "User name:"
        '
        'UserName_txt
        '
        Me.UserName_txt.Location = New System.Drawing.Point(100, 187)
        Me.UserName_txt.Name = "UserName_txt"
        Me.UserName_txt.Size = New System.Drawing.Size(150, 20)
        Me.UserName_txt.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 216)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Password:"
        '
        'Password_txt
        '
        Me.Password_txt.Location = New System.Drawing.Point(100, 213)
        Me.Password_txt.Name = "Password_txt"
        Me.Password_txt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Password_txt.Size = New System.Drawing.Size(150, 20)
        Me.Password_txt.TabIndex = 5
        '
        'Add_button
        '
        Me.Add_button.Location = New System.Drawing.Point(430, 27)
        Me.Add_button.Name = "Add_button"
        Me.Add_button.Size = New System.Drawing.Size(100, 28)
        Me.Add_button.TabIndex = 6
        Me.Add_button.Text = "Add Server"
        Me.Add_button.UseVisualStyleBackColor = True
        '
        'Edit_button
        '
        Me.Edit_button.Location = New System.Drawing.Point(430, 61)
        Me.Edit_button.Name = "Edit_button"
        Me.Edit_button.Size = New System.Drawing.Size(100, 28)
        Me.Edit_button.TabIndex = 7
        Me.Edit_button.Text = "Edit Server"
        Me.Edit_button.UseVisualStyleBackColor = True
        '
        'Delete_button
        '
        Me.Delete_button.Location = New System.Drawing.Point(430, 95)
        Me.Delete_button.Name = "Delete_button"
        Me.Delete_button.Size = New System.Drawing.Size(100, 28)
        Me.Delete_button.TabIndex = 8
        Me.Delete_button.Text = "Delete"
        Me.Delete_button.UseVisualStyleBackColor = True
        '
        'Connect_button
        '
        Me.Connect_button.Location = New System.Drawing.Point(430, 200)
        Me.Connect_button.Name = "Connect_button"
        Me.Connect_button.Size = New System.Drawing.Size(100, 28)
        Me.Connect_button.TabIndex = 9
        Me.Connect_button.Text = "Connect"
        Me.Connect_button.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ServerName_txt)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.ServerPC_txt)
        Me.GroupBox1.Controls.Add(Me.Save_button)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 245)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(518, 80)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(230, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Server name (can be anything you want)"
        '
        'ServerName_txt
        '
        Me.ServerName_txt.Location = New System.Drawing.Point(245, 17)
        Me.ServerName_txt.Name = "ServerName_txt"
        Me.ServerName_txt.Size = New System.Drawing.Size(150, 20)
        Me.ServerName_txt.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(230, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Server PC name on your network"
        '
        'ServerPC_txt
        '
        Me.ServerPC_txt.Location = New System.Drawing.Point(245, 45)
        Me.ServerPC_txt.Name = "ServerPC_txt"
        Me.ServerPC_txt.Size = New System.Drawing.Size(150, 20)
        Me.ServerPC_txt.TabIndex = 14
        '
        'Save_button
        '
        Me.Save_button.Location = New System.Drawing.Point(410, 30)
        Me.Save_button.Name = "Save_button"
        Me.Save_button.Size = New System.Drawing.Size(90, 28)
        Me.Save_button.TabIndex = 15
        Me.Save_button.Text = "Save"
        Me.Save_button.UseVisualStyleBackColor = True
        '
        'Logon_form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(545, 335)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Connect_button)
        Me.Controls.Add(Me.Delete_button)
        Me.Controls.Add(Me.Edit_button)
        Me.Controls.Add(Me.Add_button)
        Me.Controls.Add(Me.Password_txt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.UserName_txt)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Logon_form"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Logon to Server"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents UserName_txt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Password_txt As System.Windows.Forms.TextBox
    Friend WithEvents Add_button As System.Windows.Forms.Button
    Friend WithEvents Edit_button As System.Windows.Forms.Button
    Friend WithEvents Delete_button As System.Windows.Forms.Button
    Friend WithEvents Connect_button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ServerName_txt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ServerPC_txt As System.Windows.Forms.TextBox
    Friend WithEvents Save_button As System.Windows.Forms.Button
End Class
