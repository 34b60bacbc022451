<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.cmdConfigClient = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.panelHeader = New System.Windows.Forms.Panel
        Me.pictureHeader = New System.Windows.Forms.PictureBox
        Me.imageListMenu = New System.Windows.Forms.ImageList(Me.components)
        Me.Status_changed_timer = New System.Windows.Forms.Timer(Me.components)
        Me.Function_select_timer = New System.Windows.Forms.Timer(Me.components)
        Me.Machine_select_timer = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CmdManageQueue = New System.Windows.Forms.PictureBox
        Me.cmdConfig = New System.Windows.Forms.PictureBox
        Me.cmdDiagnostics = New System.Windows.Forms.PictureBox
        Me.cmdManageFiles = New System.Windows.Forms.PictureBox
        Me.cmdReceive = New System.Windows.Forms.PictureBox
        Me.cmdSend = New System.Windows.Forms.PictureBox
        Me.LogOff_timer = New System.Windows.Forms.Timer(Me.components)
        Me.LogMeOffTimer = New System.Windows.Forms.Timer(Me.components)
        Me.CncListControl1 = New DNC_Interface_Prototype.CncListControl
        Me.panelHeader.SuspendLayout()
        CType(Me.pictureHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.CmdManageQueue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdConfig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDiagnostics, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdManageFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdReceive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdSend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdConfigClient
        '
        Me.cmdConfigClient.Location = New System.Drawing.Point(375, 613)
        Me.cmdConfigClient.Name = "cmdConfigClient"
        Me.cmdConfigClient.Size = New System.Drawing.Size(175, 23)
        Me.cmdConfigClient.TabIndex = 14
        Me.cmdConfigClient.Text = "Display Server PC name"
        Me.cmdConfigClient.UseVisualStyleBackColor = True
        Me.cmdConfigClient.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'panelHeader
        '
        Me.panelHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelHeader.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panelHeader.BackgroundImage = CType(resources.GetObject("panelHeader.BackgroundImage"), System.Drawing.Image)
        Me.panelHeader.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panelHeader.Controls.Add(Me.pictureHeader)
        Me.panelHeader.Location = New System.Drawing.Point(0, 0)
        Me.panelHeader.Margin = New System.Windows.Forms.Padding(0)
        Me.panelHeader.Name = "panelHeader"
        Me.panelHeader.Size = New System.Drawing.Size(1225, 75)
        Me.panelHeader.TabIndex = 18
        '
        'pictureHeader
        '
        Me.pictureHeader.BackgroundImage = CType(resources.GetObject("pictureHeader.BackgroundImage"), System.Drawing.Image)
        Me.pictureHeader.Dock = System.Windows.Forms.DockStyle.Left
        Me.pictureHeader.Location = New System.Drawing.Point(0, 0)
        Me.pictureHeader.Margin = New System.Windows.Forms.Padding(0)
        Me.pictureHeader.Name = "pictureHeader"
        Me.pictureHeader.Size = New System.Drawing.Size(399, 75)
        Me.pictureHeader.TabIndex = 18
        Me.pictureHeader.TabStop = False
        '
        'imageListMenu
        '
        Me.imageListMenu.ImageStream = CType(resources.GetObject("imageListMenu.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageListMenu.TransparentColor = System.Drawing.Color.Transparent
        Me.imageListMenu.Images.SetKeyName(0, "SendFileOff.jpg")
        Me.imageListMenu.Images.SetKeyName(1, "SendFileOn.jpg")
        Me.imageListMenu.Images.SetKeyName(2, "ReceiveFileOff.jpg")
        Me.imageListMenu.Images.SetKeyName(3, "ReceiveFileOn.jpg")
        Me.imageListMenu.Images.SetKeyName(4, "ManageFilesOff.jpg")
        Me.imageListMenu.Images.SetKeyName(5, "ManageFilesOn.jpg")
        Me.imageListMenu.Images.SetKeyName(6, "DiagOff.jpg")
        Me.imageListMenu.Images.SetKeyName(7, "DiagOn.jpg")
        Me.imageListMenu.Images.SetKeyName(8, "ConfigOff.jpg")
        Me.imageListMenu.Images.SetKeyName(9, "ConfigOn.jpg")
        Me.imageListMenu.Images.SetKeyName(10, "ManageQueueOff.jpg")
        Me.imageListMenu.Images.SetKeyName(11, "ManageQueueOn.jpg")
        Me.imageListMenu.Images.SetKeyName(12, "Background.jpg")
        '
        'Status_changed_timer
        '
        '
        'Function_select_timer
        '
        Me.Function_select_timer.Interval = 5000
        '
        'Machine_select_timer
        '
        Me.Machine_select_timer.Interval = 5000
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.CmdManageQueue)
        Me.Panel1.Controls.Add(Me.cmdConfig)
        Me.Panel1.Controls.Add(Me.cmdDiagnostics)
        Me.Panel1.Controls.Add(Me.cmdManageFiles)
        Me.Panel1.Controls.Add(Me.cmdReceive)
        Me.Panel1.Controls.Add(Me.cmdSend)
        Me.Panel1.Location = New System.Drawing.Point(1002, 70)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(223, 594)
        Me.Panel1.TabIndex = 27
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Blue
        Me.Button1.Location = New System.Drawing.Point(101, 47)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(109, 39)
        Me.Button1.TabIndex = 31
        Me.Button1.Text = "Log Out"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 18)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "You are not logged on"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(20, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 18)
        Me.Label2.TabIndex = 29
        '
        'CmdManageQueue
        '
        Me.CmdManageQueue.BackgroundImage = CType(resources.GetObject("CmdManageQueue.BackgroundImage"), System.Drawing.Image)
        Me.CmdManageQueue.Location = New System.Drawing.Point(0, 328)
        Me.CmdManageQueue.Name = "CmdManageQueue"
        Me.CmdManageQueue.Size = New System.Drawing.Size(218, 75)
        Me.CmdManageQueue.TabIndex = 27
        Me.CmdManageQueue.TabStop = False
        '
        'cmdConfig
        '
        Me.cmdConfig.BackgroundImage = CType(resources.GetObject("cmdConfig.BackgroundImage"), System.Drawing.Image)
        Me.cmdConfig.Location = New System.Drawing.Point(0, 409)
        Me.cmdConfig.Name = "cmdConfig"
        Me.cmdConfig.Size = New System.Drawing.Size(218, 76)
        Me.cmdConfig.TabIndex = 26
        Me.cmdConfig.TabStop = False
        '
        'cmdDiagnostics
        '
        Me.cmdDiagnostics.BackgroundImage = CType(resources.GetObject("cmdDiagnostics.BackgroundImage"), System.Drawing.Image)
        Me.cmdDiagnostics.Location = New System.Drawing.Point(0, 491)
        Me.cmdDiagnostics.Name = "cmdDiagnostics"
        Me.cmdDiagnostics.Size = New System.Drawing.Size(218, 76)
        Me.cmdDiagnostics.TabIndex = 25
        Me.cmdDiagnostics.TabStop = False
        '
        'cmdManageFiles
        '
        Me.cmdManageFiles.BackgroundImage = CType(resources.GetObject("cmdManageFiles.BackgroundImage"), System.Drawing.Image)
        Me.cmdManageFiles.Location = New System.Drawing.Point(0, 245)
        Me.cmdManageFiles.Name = "cmdManageFiles"
        Me.cmdManageFiles.Size = New System.Drawing.Size(218, 76)
        Me.cmdManageFiles.TabIndex = 24
        Me.cmdManageFiles.TabStop = False
        '
        'cmdReceive
        '
        Me.cmdReceive.BackgroundImage = CType(resources.GetObject("cmdReceive.BackgroundImage"), System.Drawing.Image)
        Me.cmdReceive.InitialImage = CType(resources.GetObject("cmdReceive.InitialImage"), System.Drawing.Image)
        Me.cmdReceive.Location = New System.Drawing.Point(0, 163)
        Me.cmdReceive.Name = "cmdReceive"
        Me.cmdReceive.Size = New System.Drawing.Size(218, 76)
        Me.cmdReceive.TabIndex = 23
        Me.cmdReceive.TabStop = False
        '
        'cmdSend
        '
        Me.cmdSend.BackgroundImage = CType(resources.GetObject("cmdSend.BackgroundImage"), System.Drawing.Image)
        Me.cmdSend.Location = New System.Drawing.Point(0, 81)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(218, 76)
        Me.cmdSend.TabIndex = 22
        Me.cmdSend.TabStop = False
        '
        'LogOff_timer
        '
        Me.LogOff_timer.Interval = 60000
        '
        'LogMeOffTimer
        '
        Me.LogMeOffTimer.Enabled = True
        Me.LogMeOffTimer.Interval = 1000
        '
        'CncListControl1
        '
        Me.CncListControl1.BackColor = System.Drawing.Color.Transparent
        Me.CncListControl1.ListSelectedColor = Nothing
        Me.CncListControl1.Location = New System.Drawing.Point(0, 84)
        Me.CncListControl1.Margin = New System.Windows.Forms.Padding(6)
        Me.CncListControl1.Name = "CncListControl1"
        Me.CncListControl1.SelectedIndex = -1
        Me.CncListControl1.Size = New System.Drawing.Size(720, 520)
        Me.CncListControl1.TabIndex = 13
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1224, 662)
        Me.Controls.Add(Me.cmdConfigClient)
        Me.Controls.Add(Me.CncListControl1)
        Me.Controls.Add(Me.panelHeader)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PC-DNC Pro*"
        Me.panelHeader.ResumeLayout(False)
        CType(Me.pictureHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.CmdManageQueue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdConfig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDiagnostics, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdManageFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdReceive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdSend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CncListControl1 As DNC_Interface_Prototype.CncListControl
    Friend WithEvents cmdConfigClient As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents panelHeader As System.Windows.Forms.Panel
    Friend WithEvents imageListMenu As System.Windows.Forms.ImageList
    Friend WithEvents Status_changed_timer As System.Windows.Forms.Timer
    Friend WithEvents Function_select_timer As System.Windows.Forms.Timer
    Friend WithEvents Machine_select_timer As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CmdManageQueue As System.Windows.Forms.PictureBox
    Friend WithEvents cmdConfig As System.Windows.Forms.PictureBox
    Friend WithEvents cmdDiagnostics As System.Windows.Forms.PictureBox
    Friend WithEvents cmdManageFiles As System.Windows.Forms.PictureBox
    Friend WithEvents cmdReceive As System.Windows.Forms.PictureBox
    Friend WithEvents cmdSend As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LogOff_timer As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LogMeOffTimer As System.Windows.Forms.Timer
    Friend WithEvents pictureHeader As System.Windows.Forms.PictureBox
End Class
