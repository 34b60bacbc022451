Partial Class TabForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TextBox82 = New System.Windows.Forms.TextBox
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.Chk_all = New System.Windows.Forms.CheckBox
        Me.Chk14 = New System.Windows.Forms.CheckBox
        Me.Chk13 = New System.Windows.Forms.CheckBox
        Me.Chk9 = New System.Windows.Forms.CheckBox
        Me.Chk10 = New System.Windows.Forms.CheckBox
        Me.Chk8 = New System.Windows.Forms.CheckBox
        Me.Chk7 = New System.Windows.Forms.CheckBox
        Me.Chk6 = New System.Windows.Forms.CheckBox
        Me.Chk12 = New System.Windows.Forms.CheckBox
        Me.Chk5 = New System.Windows.Forms.CheckBox
        Me.Chk11 = New System.Windows.Forms.CheckBox
        Me.Chk4 = New System.Windows.Forms.CheckBox
        Me.Chk3 = New System.Windows.Forms.CheckBox
        Me.Chk2 = New System.Windows.Forms.CheckBox
        Me.Chk1 = New System.Windows.Forms.CheckBox
        Me.Chk0 = New System.Windows.Forms.CheckBox
        Me.Command2 = New System.Windows.Forms.Button
        Me.Command1 = New System.Windows.Forms.Button
        Me.Command3 = New System.Windows.Forms.Button
        Me.Chk_blank_list = New System.Windows.Forms.CheckBox
        Me.Chk_abbreviate_list = New System.Windows.Forms.CheckBox
        Me.Chk_disconnect_client = New System.Windows.Forms.CheckBox
        Me.Chk_log_off = New System.Windows.Forms.CheckBox
        Me.Disconnect_client_txt = New System.Windows.Forms.TextBox
        Me.Log_off_txt = New System.Windows.Forms.TextBox
        Me.Max_size_txt = New System.Windows.Forms.TextBox
        Me.Command5 = New System.Windows.Forms.Button
        Me.Command4 = New System.Windows.Forms.Button
        Me.New_User_txt = New System.Windows.Forms.TextBox
        Me.Machine_lst = New System.Windows.Forms.ListBox
        Me.Password2_txt = New System.Windows.Forms.TextBox
        Me.Password_txt = New System.Windows.Forms.TextBox
        Me.User_lst = New System.Windows.Forms.ListBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.RadioButton19 = New System.Windows.Forms.RadioButton
        Me.RadioButton18 = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.RadioButton17 = New System.Windows.Forms.RadioButton
        Me.RadioButton16 = New System.Windows.Forms.RadioButton
        Me.RadioButton15 = New System.Windows.Forms.RadioButton
        Me.RadioButton14 = New System.Windows.Forms.RadioButton
        Me.RadioButton13 = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.RadioButton12 = New System.Windows.Forms.RadioButton
        Me.RadioButton11 = New System.Windows.Forms.RadioButton
        Me.RadioButton10 = New System.Windows.Forms.RadioButton
        Me.RadioButton9 = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Baud_lst = New System.Windows.Forms.ListBox
        Me.COM_lst = New System.Windows.Forms.ListBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.CheckBox34 = New System.Windows.Forms.CheckBox
        Me.CheckBox33 = New System.Windows.Forms.CheckBox
        Me.CheckBox32 = New System.Windows.Forms.CheckBox
        Me.CheckBox31 = New System.Windows.Forms.CheckBox
        Me.CheckBox30 = New System.Windows.Forms.CheckBox
        Me.CheckBox29 = New System.Windows.Forms.CheckBox
        Me.CheckBox28 = New System.Windows.Forms.CheckBox
        Me.CheckBox27 = New System.Windows.Forms.CheckBox
        Me.CheckBox26 = New System.Windows.Forms.CheckBox
        Me.CheckBox25 = New System.Windows.Forms.CheckBox
        Me.CheckBox24 = New System.Windows.Forms.CheckBox
        Me.CheckBox23 = New System.Windows.Forms.CheckBox
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.RadioButton21 = New System.Windows.Forms.RadioButton
        Me.RadioButton20 = New System.Windows.Forms.RadioButton
        Me.Label21 = New System.Windows.Forms.Label
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TextBox42 = New System.Windows.Forms.TextBox
        Me.TextBox41 = New System.Windows.Forms.TextBox
        Me.TextBox40 = New System.Windows.Forms.TextBox
        Me.TextBox39 = New System.Windows.Forms.TextBox
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.TextBox35 = New System.Windows.Forms.TextBox
        Me.TextBox34 = New System.Windows.Forms.TextBox
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.TextBox46 = New System.Windows.Forms.TextBox
        Me.TextBox45 = New System.Windows.Forms.TextBox
        Me.TextBox44 = New System.Windows.Forms.TextBox
        Me.TextBox43 = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.RadioButton25 = New System.Windows.Forms.RadioButton
        Me.RadioButton24 = New System.Windows.Forms.RadioButton
        Me.RadioButton23 = New System.Windows.Forms.RadioButton
        Me.RadioButton22 = New System.Windows.Forms.RadioButton
        Me.CheckBox42 = New System.Windows.Forms.CheckBox
        Me.CheckBox41 = New System.Windows.Forms.CheckBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.CheckBox40 = New System.Windows.Forms.CheckBox
        Me.CheckBox39 = New System.Windows.Forms.CheckBox
        Me.CheckBox38 = New System.Windows.Forms.CheckBox
        Me.CheckBox37 = New System.Windows.Forms.CheckBox
        Me.CheckBox36 = New System.Windows.Forms.CheckBox
        Me.CheckBox35 = New System.Windows.Forms.CheckBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TextBox69 = New System.Windows.Forms.TextBox
        Me.TextBox68 = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label63 = New System.Windows.Forms.Label
        Me.TextBox55 = New System.Windows.Forms.TextBox
        Me.TextBox54 = New System.Windows.Forms.TextBox
        Me.TextBox53 = New System.Windows.Forms.TextBox
        Me.TextBox52 = New System.Windows.Forms.TextBox
        Me.TextBox51 = New System.Windows.Forms.TextBox
        Me.TextBox50 = New System.Windows.Forms.TextBox
        Me.TextBox49 = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.TextBox48 = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.CheckBox46 = New System.Windows.Forms.CheckBox
        Me.CheckBox45 = New System.Windows.Forms.CheckBox
        Me.CheckBox44 = New System.Windows.Forms.CheckBox
        Me.CheckBox43 = New System.Windows.Forms.CheckBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox47 = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.RadioButton29 = New System.Windows.Forms.RadioButton
        Me.RadioButton28 = New System.Windows.Forms.RadioButton
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.TextBox67 = New System.Windows.Forms.TextBox
        Me.TextBox66 = New System.Windows.Forms.TextBox
        Me.TextBox65 = New System.Windows.Forms.TextBox
        Me.TextBox64 = New System.Windows.Forms.TextBox
        Me.TextBox63 = New System.Windows.Forms.TextBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.TextBox62 = New System.Windows.Forms.TextBox
        Me.TextBox61 = New System.Windows.Forms.TextBox
        Me.TextBox60 = New System.Windows.Forms.TextBox
        Me.TextBox59 = New System.Windows.Forms.TextBox
        Me.TextBox58 = New System.Windows.Forms.TextBox
        Me.TextBox57 = New System.Windows.Forms.TextBox
        Me.TextBox56 = New System.Windows.Forms.TextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.RadioButton27 = New System.Windows.Forms.RadioButton
        Me.RadioButton26 = New System.Windows.Forms.RadioButton
        Me.Label64 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Label88 = New System.Windows.Forms.Label
        Me.TextBox81 = New System.Windows.Forms.TextBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.TextBox80 = New System.Windows.Forms.TextBox
        Me.TextBox79 = New System.Windows.Forms.TextBox
        Me.TextBox78 = New System.Windows.Forms.TextBox
        Me.TextBox77 = New System.Windows.Forms.TextBox
        Me.TextBox76 = New System.Windows.Forms.TextBox
        Me.TextBox75 = New System.Windows.Forms.TextBox
        Me.TextBox74 = New System.Windows.Forms.TextBox
        Me.TextBox73 = New System.Windows.Forms.TextBox
        Me.TextBox72 = New System.Windows.Forms.TextBox
        Me.TextBox71 = New System.Windows.Forms.TextBox
        Me.TextBox70 = New System.Windows.Forms.TextBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.IO_device_lst = New System.Windows.Forms.ListBox
        Me.Add_machine_button = New System.Windows.Forms.Button
        Me.Rename_machine_button = New System.Windows.Forms.Button
        Me.Delete_machine_button = New System.Windows.Forms.Button
        Me.Backup_button = New System.Windows.Forms.Button
        Me.OK_button = New System.Windows.Forms.Button
        Me.Apply_button = New System.Windows.Forms.Button
        Me.Cancel_button = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Reorder_button = New System.Windows.Forms.Button
        Dim TabPage7 As System.Windows.Forms.TabPage = New System.Windows.Forms.TabPage
        TabPage7.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPage7
        '
        TabPage7.Controls.Add(Me.TextBox82)
        TabPage7.Controls.Add(Me.Label96)
        TabPage7.Controls.Add(Me.Label95)
        TabPage7.Controls.Add(Me.Label94)
        TabPage7.Controls.Add(Me.Label93)
        TabPage7.Controls.Add(Me.Label92)
        TabPage7.Controls.Add(Me.Label91)
        TabPage7.Controls.Add(Me.Label90)
        TabPage7.Controls.Add(Me.Label89)
        TabPage7.Controls.Add(Me.GroupBox12)
        TabPage7.Controls.Add(Me.Command2)
        TabPage7.Controls.Add(Me.Command1)
        TabPage7.Controls.Add(Me.Command3)
        TabPage7.Controls.Add(Me.Chk_blank_list)
        TabPage7.Controls.Add(Me.Chk_abbreviate_list)
        TabPage7.Controls.Add(Me.Chk_disconnect_client)
        TabPage7.Controls.Add(Me.Chk_log_off)
        TabPage7.Controls.Add(Me.Disconnect_client_txt)
        TabPage7.Controls.Add(Me.Log_off_txt)
        TabPage7.Controls.Add(Me.Max_size_txt)
        TabPage7.Controls.Add(Me.Command5)
        TabPage7.Controls.Add(Me.Command4)
        TabPage7.Controls.Add(Me.New_User_txt)
        TabPage7.Controls.Add(Me.Machine_lst)
        TabPage7.Controls.Add(Me.Password2_txt)
        TabPage7.Controls.Add(Me.Password_txt)
        TabPage7.Controls.Add(Me.User_lst)
        TabPage7.Location = New System.Drawing.Point(4, 22)
        TabPage7.Name = "TabPage7"
        TabPage7.Size = New System.Drawing.Size(600, 517)
        TabPage7.TabIndex = 6
        TabPage7.Text = "Security"
        TabPage7.UseVisualStyleBackColor = True
        AddHandler TabPage7.Click, AddressOf Me.TabPage7_Click
        '
        'TextBox82
        '
        Me.TextBox82.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox82.Location = New System.Drawing.Point(241, 426)
        Me.TextBox82.Multiline = True
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.Size = New System.Drawing.Size(100, 20)
        Me.TextBox82.TabIndex = 9
        Me.TextBox82.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox82.Visible = False
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(244, 381)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(45, 13)
        Me.Label96.TabIndex = 25
        Me.Label96.Text = "Label96"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(244, 356)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(45, 13)
        Me.Label95.TabIndex = 24
        Me.Label95.Text = "Label95"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(244, 330)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(45, 13)
        Me.Label94.TabIndex = 23
        Me.Label94.Text = "Label94"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(14, 330)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(45, 13)
        Me.Label93.TabIndex = 22
        Me.Label93.Text = "Label93"
        '
        'Label92
        '
        Me.Label92.Location = New System.Drawing.Point(14, 186)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(71, 47)
        Me.Label92.TabIndex = 21
        Me.Label92.Text = "Label92"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(14, 160)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(45, 13)
        Me.Label91.TabIndex = 20
        Me.Label91.Text = "Label91"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(14, 134)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(45, 13)
        Me.Label90.TabIndex = 19
        Me.Label90.Text = "Label90"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(14, 13)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(45, 13)
        Me.Label89.TabIndex = 18
        Me.Label89.Text = "Label89"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Chk_all)
        Me.GroupBox12.Controls.Add(Me.Chk14)
        Me.GroupBox12.Controls.Add(Me.Chk13)
        Me.GroupBox12.Controls.Add(Me.Chk9)
        Me.GroupBox12.Controls.Add(Me.Chk10)
        Me.GroupBox12.Controls.Add(Me.Chk8)
        Me.GroupBox12.Controls.Add(Me.Chk7)
        Me.GroupBox12.Controls.Add(Me.Chk6)
        Me.GroupBox12.Controls.Add(Me.Chk12)
        Me.GroupBox12.Controls.Add(Me.Chk5)
        Me.GroupBox12.Controls.Add(Me.Chk11)
        Me.GroupBox12.Controls.Add(Me.Chk4)
        Me.GroupBox12.Controls.Add(Me.Chk3)
        Me.GroupBox12.Controls.Add(Me.Chk2)
        Me.GroupBox12.Controls.Add(Me.Chk1)
        Me.GroupBox12.Controls.Add(Me.Chk0)
        Me.GroupBox12.Location = New System.Drawing.Point(374, 45)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(199, 416)
        Me.GroupBox12.TabIndex = 17
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "GroupBox12"
        '
        'Chk_all
        '
        Me.Chk_all.AutoSize = True
        Me.Chk_all.Location = New System.Drawing.Point(15, 384)
        Me.Chk_all.Name = "Chk_all"
        Me.Chk_all.Size = New System.Drawing.Size(60, 17)
        Me.Chk_all.TabIndex = 16
        Me.Chk_all.Text = "chk_all"
        Me.Chk_all.UseVisualStyleBackColor = True
        '
        'Chk14
        '
        Me.Chk14.AutoSize = True
        Me.Chk14.Location = New System.Drawing.Point(15, 360)
        Me.Chk14.Name = "Chk14"
        Me.Chk14.Size = New System.Drawing.Size(57, 17)
        Me.Chk14.TabIndex = 15
        Me.Chk14.Text = "Chk14"
        Me.Chk14.UseVisualStyleBackColor = True
        '
        'Chk13
        '
        Me.Chk13.AutoSize = True
        Me.Chk13.Location = New System.Drawing.Point(15, 335)
        Me.Chk13.Name = "Chk13"
        Me.Chk13.Size = New System.Drawing.Size(57, 17)
        Me.Chk13.TabIndex = 14
        Me.Chk13.Text = "Chk13"
        Me.Chk13.UseVisualStyleBackColor = True
        '
        'Chk9
        '
        Me.Chk9.AutoSize = True
        Me.Chk9.Location = New System.Drawing.Point(15, 312)
        Me.Chk9.Name = "Chk9"
        Me.Chk9.Size = New System.Drawing.Size(51, 17)
        Me.Chk9.TabIndex = 13
        Me.Chk9.Text = "Chk9"
        Me.Chk9.UseVisualStyleBackColor = True
        '
        'Chk10
        '
        Me.Chk10.AutoSize = True
        Me.Chk10.Location = New System.Drawing.Point(15, 288)
        Me.Chk10.Name = "Chk10"
        Me.Chk10.Size = New System.Drawing.Size(57, 17)
        Me.Chk10.TabIndex = 12
        Me.Chk10.Text = "Chk10"
        Me.Chk10.UseVisualStyleBackColor = True
        '
        'Chk8
        '
        Me.Chk8.AutoSize = True
        Me.Chk8.Location = New System.Drawing.Point(15, 264)
        Me.Chk8.Name = "Chk8"
        Me.Chk8.Size = New System.Drawing.Size(51, 17)
        Me.Chk8.TabIndex = 11
        Me.Chk8.Text = "Chk8"
        Me.Chk8.UseVisualStyleBackColor = True
        '
        'Chk7
        '
        Me.Chk7.AutoSize = True
        Me.Chk7.Location = New System.Drawing.Point(15, 240)
        Me.Chk7.Name = "Chk7"
        Me.Chk7.Size = New System.Drawing.Size(51, 17)
        Me.Chk7.TabIndex = 10
        Me.Chk7.Text = "Chk7"
        Me.Chk7.UseVisualStyleBackColor = True
        '
        'Chk6
        '
        Me.Chk6.AutoSize = True
        Me.Chk6.Location = New System.Drawing.Point(15, 216)
        Me.Chk6.Name = "Chk6"
        Me.Chk6.Size = New System.Drawing.Size(51, 17)
        Me.Chk6.TabIndex = 9
        Me.Chk6.Text = "Chk6"
        Me.Chk6.UseVisualStyleBackColor = True
        '
        'Chk12
        '
        Me.Chk12.AutoSize = True
        Me.Chk12.Location = New System.Drawing.Point(15, 192)
        Me.Chk12.Name = "Chk12"
        Me.Chk12.Size = New System.Drawing.Size(57, 17)
        Me.Chk12.TabIndex = 8
        Me.Chk12.Text = "Chk12"
        Me.Chk12.UseVisualStyleBackColor = True
        '
        'Chk5
        '
        Me.Chk5.AutoSize = True
        Me.Chk5.Location = New System.Drawing.Point(15, 169)
        Me.Chk5.Name = "Chk5"
        Me.Chk5.Size = New System.Drawing.Size(51, 17)
        Me.Chk5.TabIndex = 6
        Me.Chk5.Text = "Chk5"
        Me.Chk5.UseVisualStyleBackColor = True
        '
        'Chk11
        '
        Me.Chk11.AutoSize = True
        Me.Chk11.Location = New System.Drawing.Point(15, 145)
        Me.Chk11.Name = "Chk11"
        Me.Chk11.Size = New System.Drawing.Size(57, 17)
        Me.Chk11.TabIndex = 5
        Me.Chk11.Text = "Chk11"
        Me.Chk11.UseVisualStyleBackColor = True
        '
        'Chk4
        '
        Me.Chk4.AutoSize = True
        Me.Chk4.Location = New System.Drawing.Point(15, 120)
        Me.Chk4.Name = "Chk4"
        Me.Chk4.Size = New System.Drawing.Size(51, 17)
        Me.Chk4.TabIndex = 4
        Me.Chk4.Text = "Chk4"
        Me.Chk4.UseVisualStyleBackColor = True
        '
        'Chk3
        '
        Me.Chk3.AutoSize = True
        Me.Chk3.Location = New System.Drawing.Point(15, 96)
        Me.Chk3.Name = "Chk3"
        Me.Chk3.Size = New System.Drawing.Size(51, 17)
        Me.Chk3.TabIndex = 3
        Me.Chk3.Text = "Chk3"
        Me.Chk3.UseVisualStyleBackColor = True
        '
        'Chk2
        '
        Me.Chk2.AutoSize = True
        Me.Chk2.Location = New System.Drawing.Point(15, 72)
        Me.Chk2.Name = "Chk2"
        Me.Chk2.Size = New System.Drawing.Size(51, 17)
        Me.Chk2.TabIndex = 2
        Me.Chk2.Text = "Chk2"
        Me.Chk2.UseVisualStyleBackColor = True
        '
        'Chk1
        '
        Me.Chk1.AutoSize = True
        Me.Chk1.Location = New System.Drawing.Point(15, 48)
        Me.Chk1.Name = "Chk1"
        Me.Chk1.Size = New System.Drawing.Size(51, 17)
        Me.Chk1.TabIndex = 1
        Me.Chk1.Text = "Chk1"
        Me.Chk1.UseVisualStyleBackColor = True
        '
        'Chk0
        '
        Me.Chk0.AutoSize = True
        Me.Chk0.Location = New System.Drawing.Point(15, 24)
        Me.Chk0.Name = "Chk0"
        Me.Chk0.Size = New System.Drawing.Size(51, 17)
        Me.Chk0.TabIndex = 0
        Me.Chk0.Text = "Chk0"
        Me.Chk0.UseVisualStyleBackColor = True
        '
        'Command2
        '
        Me.Command2.Location = New System.Drawing.Point(410, 467)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(97, 34)
        Me.Command2.TabIndex = 16
        Me.Command2.Text = "Command2"
        Me.Command2.UseVisualStyleBackColor = True
        '
        'Command1
        '
        Me.Command1.Location = New System.Drawing.Point(247, 467)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(97, 34)
        Me.Command1.TabIndex = 15
        Me.Command1.Text = "Command1"
        Me.Command1.UseVisualStyleBackColor = True
        '
        'Command3
        '
        Me.Command3.Location = New System.Drawing.Point(78, 467)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(97, 34)
        Me.Command3.TabIndex = 14
        Me.Command3.Text = "Command3"
        Me.Command3.UseVisualStyleBackColor = True
        '
        'Chk_blank_list
        '
        Me.Chk_blank_list.AutoSize = True
        Me.Chk_blank_list.Location = New System.Drawing.Point(17, 429)
        Me.Chk_blank_list.Name = "Chk_blank_list"
        Me.Chk_blank_list.Size = New System.Drawing.Size(95, 17)
        Me.Chk_blank_list.TabIndex = 13
        Me.Chk_blank_list.Text = "Chk_blank_list"
        Me.Chk_blank_list.UseVisualStyleBackColor = True
        '
        'Chk_abbreviate_list
        '
        Me.Chk_abbreviate_list.AutoSize = True
        Me.Chk_abbreviate_list.Location = New System.Drawing.Point(17, 406)
        Me.Chk_abbreviate_list.Name = "Chk_abbreviate_list"
        Me.Chk_abbreviate_list.Size = New System.Drawing.Size(119, 17)
        Me.Chk_abbreviate_list.TabIndex = 12
        Me.Chk_abbreviate_list.Text = "Chk_abbreviate_list"
        Me.Chk_abbreviate_list.UseVisualStyleBackColor = True
        '
        'Chk_disconnect_client
        '
        Me.Chk_disconnect_client.AutoSize = True
        Me.Chk_disconnect_client.Location = New System.Drawing.Point(17, 377)
        Me.Chk_disconnect_client.Name = "Chk_disconnect_client"
        Me.Chk_disconnect_client.Size = New System.Drawing.Size(128, 17)
        Me.Chk_disconnect_client.TabIndex = 11
        Me.Chk_disconnect_client.Text = "Chk_disonnect_client"
        Me.Chk_disconnect_client.UseVisualStyleBackColor = True
        '
        'Chk_log_off
        '
        Me.Chk_log_off.AutoSize = True
        Me.Chk_log_off.Location = New System.Drawing.Point(17, 352)
        Me.Chk_log_off.Name = "Chk_log_off"
        Me.Chk_log_off.Size = New System.Drawing.Size(83, 17)
        Me.Chk_log_off.TabIndex = 10
        Me.Chk_log_off.Text = "Chk_log_off"
        Me.Chk_log_off.UseVisualStyleBackColor = True
        '
        'Disconnect_client_txt
        '
        Me.Disconnect_client_txt.Location = New System.Drawing.Point(188, 375)
        Me.Disconnect_client_txt.Name = "Disconnect_client_txt"
        Me.Disconnect_client_txt.Size = New System.Drawing.Size(49, 20)
        Me.Disconnect_client_txt.TabIndex = 9
        '
        'Log_off_txt
        '
        Me.Log_off_txt.Location = New System.Drawing.Point(188, 350)
        Me.Log_off_txt.Name = "Log_off_txt"
        Me.Log_off_txt.Size = New System.Drawing.Size(49, 20)
        Me.Log_off_txt.TabIndex = 8
        '
        'Max_size_txt
        '
        Me.Max_size_txt.Location = New System.Drawing.Point(188, 327)
        Me.Max_size_txt.Name = "Max_size_txt"
        Me.Max_size_txt.Size = New System.Drawing.Size(49, 20)
        Me.Max_size_txt.TabIndex = 7
        '
        'Command5
        '
        Me.Command5.Location = New System.Drawing.Point(265, 13)
        Me.Command5.Name = "Command5"
        Me.Command5.Size = New System.Drawing.Size(76, 23)
        Me.Command5.TabIndex = 6
        Me.Command5.Text = "Command5"
        Me.Command5.UseVisualStyleBackColor = True
        '
        'Command4
        '
        Me.Command4.Location = New System.Drawing.Point(354, 13)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(68, 23)
        Me.Command4.TabIndex = 5
        Me.Command4.Text = "Command4"
        Me.Command4.UseVisualStyleBackColor = True
        '
        'New_User_txt
        '
        Me.New_User_txt.Location = New System.Drawing.Point(428, 16)
        Me.New_User_txt.Name = "New_User_txt"
        Me.New_User_txt.Size = New System.Drawing.Size(146, 20)
        Me.New_User_txt.TabIndex = 4
        '
        'Machine_lst
        '
        Me.Machine_lst.FormattingEnabled = True
        Me.Machine_lst.Location = New System.Drawing.Point(87, 179)
        Me.Machine_lst.Name = "Machine_lst"
        Me.Machine_lst.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.Machine_lst.Size = New System.Drawing.Size(172, 134)
        Me.Machine_lst.TabIndex = 3
        '
        'Password2_txt
        '
        Me.Password2_txt.Location = New System.Drawing.Point(159, 153)
        Me.Password2_txt.Name = "Password2_txt"
        Me.Password2_txt.Size = New System.Drawing.Size(100, 20)
        Me.Password2_txt.TabIndex = 2
        '
        'Password_txt
        '
        Me.Password_txt.Location = New System.Drawing.Point(159, 127)
        Me.Password_txt.Name = "Password_txt"
        Me.Password_txt.Size = New System.Drawing.Size(100, 20)
        Me.Password_txt.TabIndex = 1
        '
        'User_lst
        '
        Me.User_lst.FormattingEnabled = True
        Me.User_lst.Location = New System.Drawing.Point(87, 13)
        Me.User_lst.Name = "User_lst"
        Me.User_lst.Size = New System.Drawing.Size(172, 108)
        Me.User_lst.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(TabPage7)
        Me.TabControl1.ItemSize = New System.Drawing.Size(200, 18)
        Me.TabControl1.Location = New System.Drawing.Point(177, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(608, 543)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.CheckBox4)
        Me.TabPage1.Controls.Add(Me.CheckBox3)
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.RadioButton19)
        Me.TabPage1.Controls.Add(Me.RadioButton18)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Baud_lst)
        Me.TabPage1.Controls.Add(Me.COM_lst)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(600, 517)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Serial ports"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(319, 467)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Label4"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(238, 464)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(66, 20)
        Me.TextBox3.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(391, 396)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Label3"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(305, 393)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(66, 20)
        Me.TextBox2.TabIndex = 15
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(52, 467)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox4.TabIndex = 14
        Me.CheckBox4.Text = "CheckBox4"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(52, 443)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox3.TabIndex = 13
        Me.CheckBox3.Text = "CheckBox3"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(52, 419)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox2.TabIndex = 12
        Me.CheckBox2.Text = "CheckBox2"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(52, 395)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox1.TabIndex = 11
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'RadioButton19
        '
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.Location = New System.Drawing.Point(322, 355)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton19.TabIndex = 10
        Me.RadioButton19.TabStop = True
        Me.RadioButton19.Text = "RadioButton19"
        Me.RadioButton19.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.Location = New System.Drawing.Point(52, 355)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton18.TabIndex = 9
        Me.RadioButton18.TabStop = True
        Me.RadioButton18.Text = "RadioButton18"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TextBox1)
        Me.GroupBox5.Controls.Add(Me.RadioButton17)
        Me.GroupBox5.Controls.Add(Me.RadioButton16)
        Me.GroupBox5.Controls.Add(Me.RadioButton15)
        Me.GroupBox5.Controls.Add(Me.RadioButton14)
        Me.GroupBox5.Controls.Add(Me.RadioButton13)
        Me.GroupBox5.Location = New System.Drawing.Point(363, 220)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(210, 117)
        Me.GroupBox5.TabIndex = 8
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "GroupBox5"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(121, 70)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(83, 20)
        Me.TextBox1.TabIndex = 5
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Location = New System.Drawing.Point(19, 70)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton17.TabIndex = 4
        Me.RadioButton17.TabStop = True
        Me.RadioButton17.Text = "RadioButton17"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(116, 46)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton16.TabIndex = 3
        Me.RadioButton16.TabStop = True
        Me.RadioButton16.Text = "RadioButton16"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Location = New System.Drawing.Point(18, 46)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton15.TabIndex = 2
        Me.RadioButton15.TabStop = True
        Me.RadioButton15.Text = "RadioButton15"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(116, 23)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton14.TabIndex = 1
        Me.RadioButton14.TabStop = True
        Me.RadioButton14.Text = "RadioButton14"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(18, 22)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton13.TabIndex = 0
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Text = "RadioButton13"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButton12)
        Me.GroupBox4.Controls.Add(Me.RadioButton11)
        Me.GroupBox4.Controls.Add(Me.RadioButton10)
        Me.GroupBox4.Controls.Add(Me.RadioButton9)
        Me.GroupBox4.Location = New System.Drawing.Point(189, 220)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(150, 117)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "GroupBox4"
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(19, 94)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton12.TabIndex = 3
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "RadioButton12"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(19, 69)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton11.TabIndex = 2
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "RadioButton11"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(19, 46)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton10.TabIndex = 1
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "RadioButton10"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(19, 19)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton9.TabIndex = 0
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "RadioButton9"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton8)
        Me.GroupBox3.Controls.Add(Me.RadioButton7)
        Me.GroupBox3.Controls.Add(Me.RadioButton6)
        Me.GroupBox3.Controls.Add(Me.RadioButton5)
        Me.GroupBox3.Location = New System.Drawing.Point(32, 220)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(123, 117)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "GroupBox3"
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(20, 91)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton8.TabIndex = 3
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "RadioButton8"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(20, 68)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton7.TabIndex = 2
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "RadioButton7"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(20, 45)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton6.TabIndex = 1
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "RadioButton6"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(20, 23)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton5.TabIndex = 0
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "RadioButton5"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton4)
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Location = New System.Drawing.Point(450, 41)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(114, 83)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox2"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(18, 43)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton4.TabIndex = 1
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "RadioButton4"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(18, 20)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton3.TabIndex = 0
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "RadioButton3"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(322, 41)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(110, 83)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(18, 43)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "RadioButton2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(18, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "RadioButton1"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(153, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Label2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Label1"
        '
        'Baud_lst
        '
        Me.Baud_lst.FormattingEnabled = True
        Me.Baud_lst.Location = New System.Drawing.Point(222, 41)
        Me.Baud_lst.Name = "Baud_lst"
        Me.Baud_lst.Size = New System.Drawing.Size(71, 160)
        Me.Baud_lst.TabIndex = 1
        '
        'COM_lst
        '
        Me.COM_lst.FormattingEnabled = True
        Me.COM_lst.Location = New System.Drawing.Point(73, 41)
        Me.COM_lst.Name = "COM_lst"
        Me.COM_lst.Size = New System.Drawing.Size(74, 160)
        Me.COM_lst.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(600, 517)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = " Advanced"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.CheckBox34)
        Me.GroupBox8.Controls.Add(Me.CheckBox33)
        Me.GroupBox8.Controls.Add(Me.CheckBox32)
        Me.GroupBox8.Controls.Add(Me.CheckBox31)
        Me.GroupBox8.Controls.Add(Me.CheckBox30)
        Me.GroupBox8.Controls.Add(Me.CheckBox29)
        Me.GroupBox8.Controls.Add(Me.CheckBox28)
        Me.GroupBox8.Controls.Add(Me.CheckBox27)
        Me.GroupBox8.Controls.Add(Me.CheckBox26)
        Me.GroupBox8.Controls.Add(Me.CheckBox25)
        Me.GroupBox8.Controls.Add(Me.CheckBox24)
        Me.GroupBox8.Controls.Add(Me.CheckBox23)
        Me.GroupBox8.Controls.Add(Me.CheckBox22)
        Me.GroupBox8.Location = New System.Drawing.Point(306, 261)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(284, 250)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "GroupBox8"
        '
        'CheckBox34
        '
        Me.CheckBox34.AutoSize = True
        Me.CheckBox34.Location = New System.Drawing.Point(25, 219)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox34.TabIndex = 12
        Me.CheckBox34.Text = "CheckBox34"
        Me.CheckBox34.UseVisualStyleBackColor = True
        '
        'CheckBox33
        '
        Me.CheckBox33.AutoSize = True
        Me.CheckBox33.Location = New System.Drawing.Point(25, 195)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox33.TabIndex = 11
        Me.CheckBox33.Text = "CheckBox33"
        Me.CheckBox33.UseVisualStyleBackColor = True
        '
        'CheckBox32
        '
        Me.CheckBox32.AutoSize = True
        Me.CheckBox32.Location = New System.Drawing.Point(25, 171)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox32.TabIndex = 10
        Me.CheckBox32.Text = "CheckBox32"
        Me.CheckBox32.UseVisualStyleBackColor = True
        '
        'CheckBox31
        '
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.Location = New System.Drawing.Point(25, 148)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox31.TabIndex = 9
        Me.CheckBox31.Text = "CheckBox31"
        Me.CheckBox31.UseVisualStyleBackColor = True
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.Location = New System.Drawing.Point(25, 124)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox30.TabIndex = 8
        Me.CheckBox30.Text = "CheckBox30"
        Me.CheckBox30.UseVisualStyleBackColor = True
        '
        'CheckBox29
        '
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.Location = New System.Drawing.Point(179, 92)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox29.TabIndex = 7
        Me.CheckBox29.Text = "CheckBox29"
        Me.CheckBox29.UseVisualStyleBackColor = True
        '
        'CheckBox28
        '
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.Location = New System.Drawing.Point(179, 68)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox28.TabIndex = 6
        Me.CheckBox28.Text = "CheckBox28"
        Me.CheckBox28.UseVisualStyleBackColor = True
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.Location = New System.Drawing.Point(179, 44)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox27.TabIndex = 5
        Me.CheckBox27.Text = "CheckBox27"
        Me.CheckBox27.UseVisualStyleBackColor = True
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.Location = New System.Drawing.Point(179, 20)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox26.TabIndex = 4
        Me.CheckBox26.Text = "CheckBox26"
        Me.CheckBox26.UseVisualStyleBackColor = True
        '
        'CheckBox25
        '
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.Location = New System.Drawing.Point(25, 90)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox25.TabIndex = 3
        Me.CheckBox25.Text = "CheckBox25"
        Me.CheckBox25.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.Location = New System.Drawing.Point(25, 63)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox24.TabIndex = 2
        Me.CheckBox24.Text = "CheckBox24"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Location = New System.Drawing.Point(25, 40)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox23.TabIndex = 1
        Me.CheckBox23.Text = "CheckBox23"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Location = New System.Drawing.Point(25, 20)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox22.TabIndex = 0
        Me.CheckBox22.Text = "CheckBox22"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TextBox19)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Controls.Add(Me.TextBox18)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Controls.Add(Me.CheckBox21)
        Me.GroupBox7.Controls.Add(Me.CheckBox20)
        Me.GroupBox7.Controls.Add(Me.CheckBox19)
        Me.GroupBox7.Controls.Add(Me.CheckBox18)
        Me.GroupBox7.Controls.Add(Me.CheckBox17)
        Me.GroupBox7.Controls.Add(Me.CheckBox16)
        Me.GroupBox7.Controls.Add(Me.CheckBox15)
        Me.GroupBox7.Controls.Add(Me.CheckBox14)
        Me.GroupBox7.Controls.Add(Me.CheckBox13)
        Me.GroupBox7.Location = New System.Drawing.Point(306, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(284, 249)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "GroupBox7"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(206, 207)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(31, 20)
        Me.TextBox19.TabIndex = 12
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(22, 214)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(45, 13)
        Me.Label25.TabIndex = 11
        Me.Label25.Text = "Label25"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(206, 167)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(31, 20)
        Me.TextBox18.TabIndex = 10
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(19, 170)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(45, 13)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "Label24"
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Location = New System.Drawing.Point(22, 192)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox21.TabIndex = 8
        Me.CheckBox21.Text = "CheckBox21"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Location = New System.Drawing.Point(22, 146)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox20.TabIndex = 7
        Me.CheckBox20.Text = "CheckBox20"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Location = New System.Drawing.Point(22, 123)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox19.TabIndex = 6
        Me.CheckBox19.Text = "CheckBox19"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Location = New System.Drawing.Point(165, 101)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox18.TabIndex = 5
        Me.CheckBox18.Text = "CheckBox18"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Location = New System.Drawing.Point(22, 101)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox17.TabIndex = 4
        Me.CheckBox17.Text = "CheckBox17"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Location = New System.Drawing.Point(22, 78)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox16.TabIndex = 3
        Me.CheckBox16.Text = "CheckBox16"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Location = New System.Drawing.Point(22, 58)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox15.TabIndex = 2
        Me.CheckBox15.Text = "CheckBox15"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Location = New System.Drawing.Point(22, 36)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox14.TabIndex = 1
        Me.CheckBox14.Text = "CheckBox14"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(22, 16)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox13.TabIndex = 0
        Me.CheckBox13.Text = "CheckBox13"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TextBox17)
        Me.GroupBox6.Controls.Add(Me.TextBox16)
        Me.GroupBox6.Controls.Add(Me.TextBox15)
        Me.GroupBox6.Controls.Add(Me.TextBox14)
        Me.GroupBox6.Controls.Add(Me.TextBox13)
        Me.GroupBox6.Controls.Add(Me.TextBox12)
        Me.GroupBox6.Controls.Add(Me.TextBox11)
        Me.GroupBox6.Controls.Add(Me.TextBox10)
        Me.GroupBox6.Controls.Add(Me.TextBox9)
        Me.GroupBox6.Controls.Add(Me.TextBox8)
        Me.GroupBox6.Controls.Add(Me.TextBox7)
        Me.GroupBox6.Controls.Add(Me.TextBox6)
        Me.GroupBox6.Controls.Add(Me.TextBox5)
        Me.GroupBox6.Controls.Add(Me.TextBox4)
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.RadioButton21)
        Me.GroupBox6.Controls.Add(Me.RadioButton20)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.CheckBox12)
        Me.GroupBox6.Controls.Add(Me.CheckBox11)
        Me.GroupBox6.Controls.Add(Me.CheckBox10)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.CheckBox9)
        Me.GroupBox6.Controls.Add(Me.CheckBox8)
        Me.GroupBox6.Controls.Add(Me.CheckBox7)
        Me.GroupBox6.Controls.Add(Me.CheckBox6)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.CheckBox5)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(294, 505)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "GroupBox6"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(204, 365)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(29, 20)
        Me.TextBox17.TabIndex = 42
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(120, 365)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(29, 20)
        Me.TextBox16.TabIndex = 41
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(214, 263)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(29, 20)
        Me.TextBox15.TabIndex = 40
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(214, 242)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(29, 20)
        Me.TextBox14.TabIndex = 39
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(109, 242)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(29, 20)
        Me.TextBox13.TabIndex = 38
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(120, 194)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(34, 20)
        Me.TextBox12.TabIndex = 37
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(156, 167)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(132, 20)
        Me.TextBox11.TabIndex = 36
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(156, 147)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(132, 20)
        Me.TextBox10.TabIndex = 35
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(156, 124)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(132, 20)
        Me.TextBox9.TabIndex = 34
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(156, 102)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(132, 20)
        Me.TextBox8.TabIndex = 33
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(156, 80)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(132, 20)
        Me.TextBox7.TabIndex = 32
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(156, 58)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(22, 20)
        Me.TextBox6.TabIndex = 31
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(78, 36)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(210, 20)
        Me.TextBox5.TabIndex = 30
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(78, 13)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(210, 20)
        Me.TextBox4.TabIndex = 29
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(222, 472)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(45, 13)
        Me.Label23.TabIndex = 28
        Me.Label23.Text = "Label23"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(18, 472)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 13)
        Me.Label22.TabIndex = 27
        Me.Label22.Text = "Label22"
        '
        'RadioButton21
        '
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.Location = New System.Drawing.Point(147, 468)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton21.TabIndex = 26
        Me.RadioButton21.TabStop = True
        Me.RadioButton21.Text = "RadioButton21"
        Me.RadioButton21.UseVisualStyleBackColor = True
        '
        'RadioButton20
        '
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.Location = New System.Drawing.Point(93, 468)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton20.TabIndex = 25
        Me.RadioButton20.TabStop = True
        Me.RadioButton20.Text = "RadioButton20"
        Me.RadioButton20.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(239, 368)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 13)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "Label21"
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(18, 440)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox12.TabIndex = 23
        Me.CheckBox12.Text = "CheckBox12"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(18, 414)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox11.TabIndex = 22
        Me.CheckBox11.Text = "CheckBox11"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(18, 391)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox10.TabIndex = 21
        Me.CheckBox10.Text = "CheckBox10"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(153, 368)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(45, 13)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "Label20"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(18, 266)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(45, 13)
        Me.Label19.TabIndex = 19
        Me.Label19.Text = "Label19"
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(18, 368)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox9.TabIndex = 18
        Me.CheckBox9.Text = "CheckBox9"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(18, 345)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox8.TabIndex = 17
        Me.CheckBox8.Text = "CheckBox8"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(18, 318)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox7.TabIndex = 16
        Me.CheckBox7.Text = "CheckBox7"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(18, 295)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox6.TabIndex = 15
        Me.CheckBox6.Text = "CheckBox6"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(249, 245)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 13)
        Me.Label18.TabIndex = 14
        Me.Label18.Text = "Label18"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(144, 245)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 13)
        Me.Label17.TabIndex = 13
        Me.Label17.Text = "Label17"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(18, 245)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 13)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "Label16"
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(18, 224)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox5.TabIndex = 11
        Me.CheckBox5.Text = "CheckBox5"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(160, 197)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 13)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "Label15"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(15, 197)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(45, 13)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Label14"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(15, 174)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Label13"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(15, 150)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 13)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Label12"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 127)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Label11"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 105)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Label10"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 83)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Label9"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(182, 61)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Label8"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 61)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Label7"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Label6"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Label5"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TextBox42)
        Me.TabPage3.Controls.Add(Me.TextBox41)
        Me.TabPage3.Controls.Add(Me.TextBox40)
        Me.TabPage3.Controls.Add(Me.TextBox39)
        Me.TabPage3.Controls.Add(Me.TextBox38)
        Me.TabPage3.Controls.Add(Me.TextBox37)
        Me.TabPage3.Controls.Add(Me.TextBox36)
        Me.TabPage3.Controls.Add(Me.TextBox35)
        Me.TabPage3.Controls.Add(Me.TextBox34)
        Me.TabPage3.Controls.Add(Me.TextBox33)
        Me.TabPage3.Controls.Add(Me.TextBox32)
        Me.TabPage3.Controls.Add(Me.TextBox31)
        Me.TabPage3.Controls.Add(Me.TextBox30)
        Me.TabPage3.Controls.Add(Me.TextBox29)
        Me.TabPage3.Controls.Add(Me.TextBox28)
        Me.TabPage3.Controls.Add(Me.TextBox27)
        Me.TabPage3.Controls.Add(Me.TextBox26)
        Me.TabPage3.Controls.Add(Me.TextBox25)
        Me.TabPage3.Controls.Add(Me.TextBox24)
        Me.TabPage3.Controls.Add(Me.TextBox23)
        Me.TabPage3.Controls.Add(Me.TextBox22)
        Me.TabPage3.Controls.Add(Me.TextBox21)
        Me.TabPage3.Controls.Add(Me.TextBox20)
        Me.TabPage3.Controls.Add(Me.GroupBox9)
        Me.TabPage3.Controls.Add(Me.Label48)
        Me.TabPage3.Controls.Add(Me.Label47)
        Me.TabPage3.Controls.Add(Me.Label46)
        Me.TabPage3.Controls.Add(Me.Label45)
        Me.TabPage3.Controls.Add(Me.CheckBox40)
        Me.TabPage3.Controls.Add(Me.CheckBox39)
        Me.TabPage3.Controls.Add(Me.CheckBox38)
        Me.TabPage3.Controls.Add(Me.CheckBox37)
        Me.TabPage3.Controls.Add(Me.CheckBox36)
        Me.TabPage3.Controls.Add(Me.CheckBox35)
        Me.TabPage3.Controls.Add(Me.Label44)
        Me.TabPage3.Controls.Add(Me.Label43)
        Me.TabPage3.Controls.Add(Me.Label42)
        Me.TabPage3.Controls.Add(Me.Label41)
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.TabPage3.Controls.Add(Me.Label36)
        Me.TabPage3.Controls.Add(Me.Label35)
        Me.TabPage3.Controls.Add(Me.Label34)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(600, 517)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "IO Commands"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(487, 355)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(98, 20)
        Me.TextBox42.TabIndex = 52
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(487, 336)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(98, 20)
        Me.TextBox41.TabIndex = 51
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(487, 313)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(98, 20)
        Me.TextBox40.TabIndex = 50
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(543, 282)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(42, 20)
        Me.TextBox39.TabIndex = 49
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(543, 120)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(42, 20)
        Me.TextBox38.TabIndex = 48
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(543, 95)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(42, 20)
        Me.TextBox37.TabIndex = 47
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(543, 72)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(42, 20)
        Me.TextBox36.TabIndex = 46
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(487, 45)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(100, 20)
        Me.TextBox35.TabIndex = 45
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(487, 18)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(100, 20)
        Me.TextBox34.TabIndex = 44
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(161, 358)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(122, 20)
        Me.TextBox33.TabIndex = 43
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(161, 332)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(122, 20)
        Me.TextBox32.TabIndex = 42
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(183, 306)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(100, 20)
        Me.TextBox31.TabIndex = 41
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(183, 278)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(100, 20)
        Me.TextBox30.TabIndex = 40
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(183, 250)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(52, 20)
        Me.TextBox29.TabIndex = 39
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(183, 224)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(100, 20)
        Me.TextBox28.TabIndex = 38
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(183, 193)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(100, 20)
        Me.TextBox27.TabIndex = 37
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(183, 167)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(100, 20)
        Me.TextBox26.TabIndex = 36
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(183, 141)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(100, 20)
        Me.TextBox25.TabIndex = 35
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(183, 116)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(100, 20)
        Me.TextBox24.TabIndex = 34
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(183, 91)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(100, 20)
        Me.TextBox23.TabIndex = 33
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(183, 65)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(100, 20)
        Me.TextBox22.TabIndex = 32
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(183, 41)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(100, 20)
        Me.TextBox21.TabIndex = 31
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(183, 18)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(100, 20)
        Me.TextBox20.TabIndex = 30
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.TextBox46)
        Me.GroupBox9.Controls.Add(Me.TextBox45)
        Me.GroupBox9.Controls.Add(Me.TextBox44)
        Me.GroupBox9.Controls.Add(Me.TextBox43)
        Me.GroupBox9.Controls.Add(Me.Label52)
        Me.GroupBox9.Controls.Add(Me.Label51)
        Me.GroupBox9.Controls.Add(Me.Label50)
        Me.GroupBox9.Controls.Add(Me.Label49)
        Me.GroupBox9.Controls.Add(Me.RadioButton25)
        Me.GroupBox9.Controls.Add(Me.RadioButton24)
        Me.GroupBox9.Controls.Add(Me.RadioButton23)
        Me.GroupBox9.Controls.Add(Me.RadioButton22)
        Me.GroupBox9.Controls.Add(Me.CheckBox42)
        Me.GroupBox9.Controls.Add(Me.CheckBox41)
        Me.GroupBox9.Location = New System.Drawing.Point(22, 381)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(563, 131)
        Me.GroupBox9.TabIndex = 29
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "GroupBox9"
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(459, 95)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(98, 20)
        Me.TextBox46.TabIndex = 55
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(459, 68)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(98, 20)
        Me.TextBox45.TabIndex = 54
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(459, 42)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(98, 20)
        Me.TextBox44.TabIndex = 53
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(396, 19)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(161, 20)
        Me.TextBox43.TabIndex = 10
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(292, 102)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(45, 13)
        Me.Label52.TabIndex = 9
        Me.Label52.Text = "Label52"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(292, 75)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(45, 13)
        Me.Label51.TabIndex = 8
        Me.Label51.Text = "Label51"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(292, 49)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(45, 13)
        Me.Label50.TabIndex = 7
        Me.Label50.Text = "Label50"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(292, 26)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(45, 13)
        Me.Label49.TabIndex = 6
        Me.Label49.Text = "Label49"
        '
        'RadioButton25
        '
        Me.RadioButton25.AutoSize = True
        Me.RadioButton25.Location = New System.Drawing.Point(16, 95)
        Me.RadioButton25.Name = "RadioButton25"
        Me.RadioButton25.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton25.TabIndex = 5
        Me.RadioButton25.TabStop = True
        Me.RadioButton25.Text = "RadioButton25"
        Me.RadioButton25.UseVisualStyleBackColor = True
        '
        'RadioButton24
        '
        Me.RadioButton24.AutoSize = True
        Me.RadioButton24.Location = New System.Drawing.Point(16, 67)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton24.TabIndex = 4
        Me.RadioButton24.TabStop = True
        Me.RadioButton24.Text = "RadioButton24"
        Me.RadioButton24.UseVisualStyleBackColor = True
        '
        'RadioButton23
        '
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.Location = New System.Drawing.Point(161, 43)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton23.TabIndex = 3
        Me.RadioButton23.TabStop = True
        Me.RadioButton23.Text = "RadioButton23"
        Me.RadioButton23.UseVisualStyleBackColor = True
        '
        'RadioButton22
        '
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.Location = New System.Drawing.Point(16, 43)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton22.TabIndex = 2
        Me.RadioButton22.TabStop = True
        Me.RadioButton22.Text = "RadioButton22"
        Me.RadioButton22.UseVisualStyleBackColor = True
        '
        'CheckBox42
        '
        Me.CheckBox42.AutoSize = True
        Me.CheckBox42.Location = New System.Drawing.Point(161, 20)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox42.TabIndex = 1
        Me.CheckBox42.Text = "CheckBox42"
        Me.CheckBox42.UseVisualStyleBackColor = True
        '
        'CheckBox41
        '
        Me.CheckBox41.AutoSize = True
        Me.CheckBox41.Location = New System.Drawing.Point(16, 19)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox41.TabIndex = 0
        Me.CheckBox41.Text = "CheckBox41"
        Me.CheckBox41.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(314, 352)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(45, 13)
        Me.Label48.TabIndex = 28
        Me.Label48.Text = "Label48"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(314, 332)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(45, 13)
        Me.Label47.TabIndex = 27
        Me.Label47.Text = "Label47"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(314, 306)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(45, 13)
        Me.Label46.TabIndex = 26
        Me.Label46.Text = "Label46"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(314, 282)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(45, 13)
        Me.Label45.TabIndex = 25
        Me.Label45.Text = "Label45"
        '
        'CheckBox40
        '
        Me.CheckBox40.AutoSize = True
        Me.CheckBox40.Location = New System.Drawing.Point(317, 261)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox40.TabIndex = 24
        Me.CheckBox40.Text = "CheckBox40"
        Me.CheckBox40.UseVisualStyleBackColor = True
        '
        'CheckBox39
        '
        Me.CheckBox39.AutoSize = True
        Me.CheckBox39.Location = New System.Drawing.Point(317, 231)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox39.TabIndex = 23
        Me.CheckBox39.Text = "CheckBox39"
        Me.CheckBox39.UseVisualStyleBackColor = True
        '
        'CheckBox38
        '
        Me.CheckBox38.AutoSize = True
        Me.CheckBox38.Location = New System.Drawing.Point(317, 204)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox38.TabIndex = 22
        Me.CheckBox38.Text = "CheckBox38"
        Me.CheckBox38.UseVisualStyleBackColor = True
        '
        'CheckBox37
        '
        Me.CheckBox37.AutoSize = True
        Me.CheckBox37.Location = New System.Drawing.Point(317, 177)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox37.TabIndex = 21
        Me.CheckBox37.Text = "CheckBox37"
        Me.CheckBox37.UseVisualStyleBackColor = True
        '
        'CheckBox36
        '
        Me.CheckBox36.AutoSize = True
        Me.CheckBox36.Location = New System.Drawing.Point(317, 148)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox36.TabIndex = 20
        Me.CheckBox36.Text = "CheckBox36"
        Me.CheckBox36.UseVisualStyleBackColor = True
        '
        'CheckBox35
        '
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.Location = New System.Drawing.Point(317, 119)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox35.TabIndex = 19
        Me.CheckBox35.Text = "CheckBox35"
        Me.CheckBox35.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(314, 98)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(45, 13)
        Me.Label44.TabIndex = 18
        Me.Label44.Text = "Label44"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(314, 68)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(45, 13)
        Me.Label43.TabIndex = 17
        Me.Label43.Text = "Label43"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(314, 41)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(45, 13)
        Me.Label42.TabIndex = 16
        Me.Label42.Text = "Label42"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(314, 18)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(45, 13)
        Me.Label41.TabIndex = 15
        Me.Label41.Text = "Label41"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(19, 362)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(45, 13)
        Me.Label40.TabIndex = 14
        Me.Label40.Text = "Label40"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(19, 339)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(45, 13)
        Me.Label39.TabIndex = 13
        Me.Label39.Text = "Label39"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(19, 313)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(45, 13)
        Me.Label38.TabIndex = 12
        Me.Label38.Text = "Label38"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(19, 285)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(45, 13)
        Me.Label37.TabIndex = 11
        Me.Label37.Text = "Label37"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(238, 257)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(45, 13)
        Me.Label36.TabIndex = 10
        Me.Label36.Text = "Label36"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(19, 257)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(45, 13)
        Me.Label35.TabIndex = 9
        Me.Label35.Text = "Label35"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(19, 231)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(45, 13)
        Me.Label34.TabIndex = 8
        Me.Label34.Text = "Label34"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(19, 200)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(45, 13)
        Me.Label33.TabIndex = 7
        Me.Label33.Text = "Label33"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(19, 174)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(45, 13)
        Me.Label32.TabIndex = 6
        Me.Label32.Text = "Label32"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(19, 149)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(45, 13)
        Me.Label31.TabIndex = 5
        Me.Label31.Text = "Label31"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(19, 123)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(45, 13)
        Me.Label30.TabIndex = 4
        Me.Label30.Text = "Label30"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(19, 98)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(45, 13)
        Me.Label29.TabIndex = 3
        Me.Label29.Text = "Label29"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(19, 72)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(45, 13)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "Label28"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(19, 48)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(45, 13)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Label27"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(19, 25)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(45, 13)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Label26"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TextBox69)
        Me.TabPage4.Controls.Add(Me.TextBox68)
        Me.TabPage4.Controls.Add(Me.Button4)
        Me.TabPage4.Controls.Add(Me.Label63)
        Me.TabPage4.Controls.Add(Me.TextBox55)
        Me.TabPage4.Controls.Add(Me.TextBox54)
        Me.TabPage4.Controls.Add(Me.TextBox53)
        Me.TabPage4.Controls.Add(Me.TextBox52)
        Me.TabPage4.Controls.Add(Me.TextBox51)
        Me.TabPage4.Controls.Add(Me.TextBox50)
        Me.TabPage4.Controls.Add(Me.TextBox49)
        Me.TabPage4.Controls.Add(Me.Label62)
        Me.TabPage4.Controls.Add(Me.Label61)
        Me.TabPage4.Controls.Add(Me.Label60)
        Me.TabPage4.Controls.Add(Me.Label59)
        Me.TabPage4.Controls.Add(Me.Label58)
        Me.TabPage4.Controls.Add(Me.Label57)
        Me.TabPage4.Controls.Add(Me.TextBox48)
        Me.TabPage4.Controls.Add(Me.Label56)
        Me.TabPage4.Controls.Add(Me.CheckBox46)
        Me.TabPage4.Controls.Add(Me.CheckBox45)
        Me.TabPage4.Controls.Add(Me.CheckBox44)
        Me.TabPage4.Controls.Add(Me.CheckBox43)
        Me.TabPage4.Controls.Add(Me.Button3)
        Me.TabPage4.Controls.Add(Me.Button2)
        Me.TabPage4.Controls.Add(Me.Button1)
        Me.TabPage4.Controls.Add(Me.TextBox47)
        Me.TabPage4.Controls.Add(Me.Label55)
        Me.TabPage4.Controls.Add(Me.Label54)
        Me.TabPage4.Controls.Add(Me.Label53)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(600, 517)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "IO directories"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TextBox69
        '
        Me.TextBox69.Location = New System.Drawing.Point(25, 120)
        Me.TextBox69.Multiline = True
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox69.Size = New System.Drawing.Size(435, 83)
        Me.TextBox69.TabIndex = 31
        Me.TextBox69.WordWrap = False
        '
        'TextBox68
        '
        Me.TextBox68.Location = New System.Drawing.Point(25, 26)
        Me.TextBox68.Multiline = True
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox68.Size = New System.Drawing.Size(435, 75)
        Me.TextBox68.TabIndex = 30
        Me.TextBox68.WordWrap = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(483, 246)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(89, 23)
        Me.Button4.TabIndex = 29
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(34, 492)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(45, 13)
        Me.Label63.TabIndex = 28
        Me.Label63.Text = "Label63"
        '
        'TextBox55
        '
        Me.TextBox55.Location = New System.Drawing.Point(171, 244)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(289, 20)
        Me.TextBox55.TabIndex = 27
        Me.TextBox55.WordWrap = False
        '
        'TextBox54
        '
        Me.TextBox54.Location = New System.Drawing.Point(358, 485)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(170, 20)
        Me.TextBox54.TabIndex = 26
        '
        'TextBox53
        '
        Me.TextBox53.Location = New System.Drawing.Point(358, 459)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(170, 20)
        Me.TextBox53.TabIndex = 25
        '
        'TextBox52
        '
        Me.TextBox52.Location = New System.Drawing.Point(358, 433)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(170, 20)
        Me.TextBox52.TabIndex = 24
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(358, 407)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(170, 20)
        Me.TextBox51.TabIndex = 23
        '
        'TextBox50
        '
        Me.TextBox50.Location = New System.Drawing.Point(358, 381)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(170, 20)
        Me.TextBox50.TabIndex = 22
        '
        'TextBox49
        '
        Me.TextBox49.Location = New System.Drawing.Point(358, 355)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(170, 20)
        Me.TextBox49.TabIndex = 21
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(34, 466)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(45, 13)
        Me.Label62.TabIndex = 20
        Me.Label62.Text = "Label62"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(34, 440)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(45, 13)
        Me.Label61.TabIndex = 19
        Me.Label61.Text = "Label61"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(34, 414)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(45, 13)
        Me.Label60.TabIndex = 18
        Me.Label60.Text = "Label60"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(34, 388)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(45, 13)
        Me.Label59.TabIndex = 17
        Me.Label59.Text = "Label59"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(34, 362)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(45, 13)
        Me.Label58.TabIndex = 16
        Me.Label58.Text = "Label58"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(382, 329)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(45, 13)
        Me.Label57.TabIndex = 15
        Me.Label57.Text = "Label57"
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(336, 323)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(40, 20)
        Me.TextBox48.TabIndex = 14
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(22, 251)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(45, 13)
        Me.Label56.TabIndex = 13
        Me.Label56.Text = "Label56"
        '
        'CheckBox46
        '
        Me.CheckBox46.AutoSize = True
        Me.CheckBox46.Location = New System.Drawing.Point(37, 325)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox46.TabIndex = 12
        Me.CheckBox46.Text = "CheckBox46"
        Me.CheckBox46.UseVisualStyleBackColor = True
        '
        'CheckBox45
        '
        Me.CheckBox45.AutoSize = True
        Me.CheckBox45.Location = New System.Drawing.Point(247, 301)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox45.TabIndex = 11
        Me.CheckBox45.Text = "CheckBox45"
        Me.CheckBox45.UseVisualStyleBackColor = True
        '
        'CheckBox44
        '
        Me.CheckBox44.AutoSize = True
        Me.CheckBox44.Location = New System.Drawing.Point(37, 301)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox44.TabIndex = 10
        Me.CheckBox44.Text = "CheckBox44"
        Me.CheckBox44.UseVisualStyleBackColor = True
        '
        'CheckBox43
        '
        Me.CheckBox43.AutoSize = True
        Me.CheckBox43.Location = New System.Drawing.Point(37, 277)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox43.TabIndex = 9
        Me.CheckBox43.Text = "CheckBox43"
        Me.CheckBox43.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(483, 216)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(89, 23)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(483, 145)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(89, 23)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(483, 56)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(89, 23)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(171, 218)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(289, 20)
        Me.TextBox47.TabIndex = 5
        Me.TextBox47.WordWrap = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(22, 225)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(45, 13)
        Me.Label55.TabIndex = 4
        Me.Label55.Text = "Label55"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(22, 104)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(45, 13)
        Me.Label54.TabIndex = 3
        Me.Label54.Text = "Label54"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(22, 10)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(45, 13)
        Me.Label53.TabIndex = 2
        Me.Label53.Text = "Label53"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox10)
        Me.TabPage5.Controls.Add(Me.TextBox62)
        Me.TabPage5.Controls.Add(Me.TextBox61)
        Me.TabPage5.Controls.Add(Me.TextBox60)
        Me.TabPage5.Controls.Add(Me.TextBox59)
        Me.TabPage5.Controls.Add(Me.TextBox58)
        Me.TabPage5.Controls.Add(Me.TextBox57)
        Me.TabPage5.Controls.Add(Me.TextBox56)
        Me.TabPage5.Controls.Add(Me.Label71)
        Me.TabPage5.Controls.Add(Me.Label70)
        Me.TabPage5.Controls.Add(Me.Label69)
        Me.TabPage5.Controls.Add(Me.Label68)
        Me.TabPage5.Controls.Add(Me.Label67)
        Me.TabPage5.Controls.Add(Me.Label66)
        Me.TabPage5.Controls.Add(Me.Label65)
        Me.TabPage5.Controls.Add(Me.RadioButton27)
        Me.TabPage5.Controls.Add(Me.RadioButton26)
        Me.TabPage5.Controls.Add(Me.Label64)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(600, 517)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "File names"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.ComboBox1)
        Me.GroupBox10.Controls.Add(Me.RadioButton29)
        Me.GroupBox10.Controls.Add(Me.RadioButton28)
        Me.GroupBox10.Controls.Add(Me.Label76)
        Me.GroupBox10.Controls.Add(Me.Label75)
        Me.GroupBox10.Controls.Add(Me.Label74)
        Me.GroupBox10.Controls.Add(Me.TextBox67)
        Me.GroupBox10.Controls.Add(Me.TextBox66)
        Me.GroupBox10.Controls.Add(Me.TextBox65)
        Me.GroupBox10.Controls.Add(Me.TextBox64)
        Me.GroupBox10.Controls.Add(Me.TextBox63)
        Me.GroupBox10.Controls.Add(Me.Label73)
        Me.GroupBox10.Controls.Add(Me.Label72)
        Me.GroupBox10.Location = New System.Drawing.Point(14, 301)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(571, 211)
        Me.GroupBox10.TabIndex = 17
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "GroupBox10"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(376, 175)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(114, 21)
        Me.ComboBox1.TabIndex = 27
        '
        'RadioButton29
        '
        Me.RadioButton29.AutoSize = True
        Me.RadioButton29.Location = New System.Drawing.Point(34, 176)
        Me.RadioButton29.Name = "RadioButton29"
        Me.RadioButton29.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton29.TabIndex = 26
        Me.RadioButton29.TabStop = True
        Me.RadioButton29.Text = "RadioButton29"
        Me.RadioButton29.UseVisualStyleBackColor = True
        '
        'RadioButton28
        '
        Me.RadioButton28.AutoSize = True
        Me.RadioButton28.Location = New System.Drawing.Point(34, 152)
        Me.RadioButton28.Name = "RadioButton28"
        Me.RadioButton28.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton28.TabIndex = 25
        Me.RadioButton28.TabStop = True
        Me.RadioButton28.Text = "RadioButton28"
        Me.RadioButton28.UseVisualStyleBackColor = True
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(31, 133)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(45, 13)
        Me.Label76.TabIndex = 24
        Me.Label76.Text = "Label76"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(31, 106)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(45, 13)
        Me.Label75.TabIndex = 23
        Me.Label75.Text = "Label75"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(31, 80)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(45, 13)
        Me.Label74.TabIndex = 22
        Me.Label74.Text = "Label74"
        '
        'TextBox67
        '
        Me.TextBox67.Location = New System.Drawing.Point(376, 126)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(68, 20)
        Me.TextBox67.TabIndex = 21
        '
        'TextBox66
        '
        Me.TextBox66.Location = New System.Drawing.Point(376, 99)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(68, 20)
        Me.TextBox66.TabIndex = 20
        '
        'TextBox65
        '
        Me.TextBox65.Location = New System.Drawing.Point(376, 73)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(152, 20)
        Me.TextBox65.TabIndex = 19
        '
        'TextBox64
        '
        Me.TextBox64.Location = New System.Drawing.Point(376, 47)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(152, 20)
        Me.TextBox64.TabIndex = 18
        '
        'TextBox63
        '
        Me.TextBox63.Location = New System.Drawing.Point(376, 21)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(152, 20)
        Me.TextBox63.TabIndex = 17
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(31, 54)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(45, 13)
        Me.Label73.TabIndex = 1
        Me.Label73.Text = "Label73"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(31, 28)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(45, 13)
        Me.Label72.TabIndex = 0
        Me.Label72.Text = "Label72"
        '
        'TextBox62
        '
        Me.TextBox62.Location = New System.Drawing.Point(390, 260)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(152, 20)
        Me.TextBox62.TabIndex = 16
        '
        'TextBox61
        '
        Me.TextBox61.Location = New System.Drawing.Point(390, 234)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(152, 20)
        Me.TextBox61.TabIndex = 15
        '
        'TextBox60
        '
        Me.TextBox60.Location = New System.Drawing.Point(390, 208)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New System.Drawing.Size(152, 20)
        Me.TextBox60.TabIndex = 14
        '
        'TextBox59
        '
        Me.TextBox59.Location = New System.Drawing.Point(390, 179)
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Size = New System.Drawing.Size(152, 20)
        Me.TextBox59.TabIndex = 13
        '
        'TextBox58
        '
        Me.TextBox58.Location = New System.Drawing.Point(390, 153)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(152, 20)
        Me.TextBox58.TabIndex = 12
        '
        'TextBox57
        '
        Me.TextBox57.Location = New System.Drawing.Point(390, 127)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(152, 20)
        Me.TextBox57.TabIndex = 11
        '
        'TextBox56
        '
        Me.TextBox56.Location = New System.Drawing.Point(185, 102)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(25, 20)
        Me.TextBox56.TabIndex = 10
        Me.TextBox56.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox56, "0=None, 1=(REV.n) highest=newest, 2=(REV.n) highest=oldest, 3=.BAK")
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(45, 270)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(45, 13)
        Me.Label71.TabIndex = 9
        Me.Label71.Text = "Label71"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(45, 241)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(45, 13)
        Me.Label70.TabIndex = 8
        Me.Label70.Text = "Label70"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(45, 215)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(45, 13)
        Me.Label69.TabIndex = 7
        Me.Label69.Text = "Label69"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(45, 186)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(45, 13)
        Me.Label68.TabIndex = 6
        Me.Label68.Text = "Label68"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(45, 160)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(45, 13)
        Me.Label67.TabIndex = 5
        Me.Label67.Text = "Label67"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(45, 134)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(45, 13)
        Me.Label66.TabIndex = 4
        Me.Label66.Text = "Label66"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(45, 109)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(45, 13)
        Me.Label65.TabIndex = 3
        Me.Label65.Text = "Label65"
        '
        'RadioButton27
        '
        Me.RadioButton27.AutoSize = True
        Me.RadioButton27.Location = New System.Drawing.Point(287, 58)
        Me.RadioButton27.Name = "RadioButton27"
        Me.RadioButton27.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton27.TabIndex = 2
        Me.RadioButton27.TabStop = True
        Me.RadioButton27.Text = "RadioButton27"
        Me.RadioButton27.UseVisualStyleBackColor = True
        '
        'RadioButton26
        '
        Me.RadioButton26.AutoSize = True
        Me.RadioButton26.Location = New System.Drawing.Point(287, 35)
        Me.RadioButton26.Name = "RadioButton26"
        Me.RadioButton26.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton26.TabIndex = 1
        Me.RadioButton26.TabStop = True
        Me.RadioButton26.Text = "RadioButton26"
        Me.RadioButton26.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(117, 39)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(45, 13)
        Me.Label64.TabIndex = 0
        Me.Label64.Text = "Label64"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label88)
        Me.TabPage6.Controls.Add(Me.TextBox81)
        Me.TabPage6.Controls.Add(Me.GroupBox11)
        Me.TabPage6.Controls.Add(Me.TextBox78)
        Me.TabPage6.Controls.Add(Me.TextBox77)
        Me.TabPage6.Controls.Add(Me.TextBox76)
        Me.TabPage6.Controls.Add(Me.TextBox75)
        Me.TabPage6.Controls.Add(Me.TextBox74)
        Me.TabPage6.Controls.Add(Me.TextBox73)
        Me.TabPage6.Controls.Add(Me.TextBox72)
        Me.TabPage6.Controls.Add(Me.TextBox71)
        Me.TabPage6.Controls.Add(Me.TextBox70)
        Me.TabPage6.Controls.Add(Me.Label85)
        Me.TabPage6.Controls.Add(Me.Label84)
        Me.TabPage6.Controls.Add(Me.Label83)
        Me.TabPage6.Controls.Add(Me.Label82)
        Me.TabPage6.Controls.Add(Me.Label81)
        Me.TabPage6.Controls.Add(Me.Label80)
        Me.TabPage6.Controls.Add(Me.Label79)
        Me.TabPage6.Controls.Add(Me.Label78)
        Me.TabPage6.Controls.Add(Me.Label77)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(600, 517)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Server Information"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(83, 333)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(45, 13)
        Me.Label88.TabIndex = 20
        Me.Label88.Text = "Label88"
        '
        'TextBox81
        '
        Me.TextBox81.Enabled = False
        Me.TextBox81.Location = New System.Drawing.Point(280, 326)
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.Size = New System.Drawing.Size(276, 20)
        Me.TextBox81.TabIndex = 19
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Button6)
        Me.GroupBox11.Controls.Add(Me.Button5)
        Me.GroupBox11.Controls.Add(Me.Label87)
        Me.GroupBox11.Controls.Add(Me.Label86)
        Me.GroupBox11.Controls.Add(Me.TextBox80)
        Me.GroupBox11.Controls.Add(Me.TextBox79)
        Me.GroupBox11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox11.Location = New System.Drawing.Point(41, 365)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(515, 136)
        Me.GroupBox11.TabIndex = 18
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "GroupBox11"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(61, 105)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(111, 23)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "Reboot server"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(288, 105)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(131, 23)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(42, 73)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(45, 13)
        Me.Label87.TabIndex = 3
        Me.Label87.Text = "Label87"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(42, 33)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(45, 13)
        Me.Label86.TabIndex = 2
        Me.Label86.Text = "Label86"
        '
        'TextBox80
        '
        Me.TextBox80.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox80.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox80.Location = New System.Drawing.Point(239, 65)
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.Size = New System.Drawing.Size(225, 24)
        Me.TextBox80.TabIndex = 1
        '
        'TextBox79
        '
        Me.TextBox79.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox79.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox79.Location = New System.Drawing.Point(239, 26)
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Size = New System.Drawing.Size(225, 24)
        Me.TextBox79.TabIndex = 0
        '
        'TextBox78
        '
        Me.TextBox78.Enabled = False
        Me.TextBox78.Location = New System.Drawing.Point(280, 292)
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(276, 20)
        Me.TextBox78.TabIndex = 17
        '
        'TextBox77
        '
        Me.TextBox77.Enabled = False
        Me.TextBox77.Location = New System.Drawing.Point(280, 252)
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.Size = New System.Drawing.Size(276, 20)
        Me.TextBox77.TabIndex = 16
        '
        'TextBox76
        '
        Me.TextBox76.Enabled = False
        Me.TextBox76.Location = New System.Drawing.Point(280, 219)
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(276, 20)
        Me.TextBox76.TabIndex = 15
        '
        'TextBox75
        '
        Me.TextBox75.Enabled = False
        Me.TextBox75.Location = New System.Drawing.Point(280, 183)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(276, 20)
        Me.TextBox75.TabIndex = 14
        '
        'TextBox74
        '
        Me.TextBox74.Enabled = False
        Me.TextBox74.Location = New System.Drawing.Point(280, 147)
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Size = New System.Drawing.Size(276, 20)
        Me.TextBox74.TabIndex = 13
        '
        'TextBox73
        '
        Me.TextBox73.Enabled = False
        Me.TextBox73.Location = New System.Drawing.Point(280, 112)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(276, 20)
        Me.TextBox73.TabIndex = 12
        '
        'TextBox72
        '
        Me.TextBox72.Enabled = False
        Me.TextBox72.Location = New System.Drawing.Point(280, 81)
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Size = New System.Drawing.Size(276, 20)
        Me.TextBox72.TabIndex = 11
        '
        'TextBox71
        '
        Me.TextBox71.Enabled = False
        Me.TextBox71.Location = New System.Drawing.Point(280, 50)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(276, 20)
        Me.TextBox71.TabIndex = 10
        '
        'TextBox70
        '
        Me.TextBox70.Enabled = False
        Me.TextBox70.Location = New System.Drawing.Point(280, 18)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(276, 20)
        Me.TextBox70.TabIndex = 9
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(83, 299)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(45, 13)
        Me.Label85.TabIndex = 8
        Me.Label85.Text = "Label85"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(83, 259)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(45, 13)
        Me.Label84.TabIndex = 7
        Me.Label84.Text = "Label84"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(83, 226)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(45, 13)
        Me.Label83.TabIndex = 6
        Me.Label83.Text = "Label83"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(83, 190)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(45, 13)
        Me.Label82.TabIndex = 5
        Me.Label82.Text = "Label82"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(83, 154)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(45, 13)
        Me.Label81.TabIndex = 4
        Me.Label81.Text = "Label81"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(83, 119)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(45, 13)
        Me.Label80.TabIndex = 3
        Me.Label80.Text = "Label80"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(83, 88)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(45, 13)
        Me.Label79.TabIndex = 2
        Me.Label79.Text = "Label79"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(83, 57)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(45, 13)
        Me.Label78.TabIndex = 1
        Me.Label78.Text = "Label78"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(83, 25)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(45, 13)
        Me.Label77.TabIndex = 0
        Me.Label77.Text = "Label77"
        '
        'IO_device_lst
        '
        Me.IO_device_lst.FormattingEnabled = True
        Me.IO_device_lst.Location = New System.Drawing.Point(12, 12)
        Me.IO_device_lst.Name = "IO_device_lst"
        Me.IO_device_lst.Size = New System.Drawing.Size(159, 212)
        Me.IO_device_lst.TabIndex = 1
        '
        'Add_machine_button
        '
        Me.Add_machine_button.BackColor = System.Drawing.SystemColors.Control
        Me.Add_machine_button.Location = New System.Drawing.Point(26, 230)
        Me.Add_machine_button.Name = "Add_machine_button"
        Me.Add_machine_button.Size = New System.Drawing.Size(124, 35)
        Me.Add_machine_button.TabIndex = 2
        Me.Add_machine_button.Text = "Add Machine"
        Me.Add_machine_button.UseVisualStyleBackColor = False
        '
        'Rename_machine_button
        '
        Me.Rename_machine_button.Location = New System.Drawing.Point(26, 271)
        Me.Rename_machine_button.Name = "Rename_machine_button"
        Me.Rename_machine_button.Size = New System.Drawing.Size(124, 34)
        Me.Rename_machine_button.TabIndex = 3
        Me.Rename_machine_button.Text = "Rename Machine"
        Me.Rename_machine_button.UseVisualStyleBackColor = True
        '
        'Delete_machine_button
        '
        Me.Delete_machine_button.Location = New System.Drawing.Point(26, 312)
        Me.Delete_machine_button.Name = "Delete_machine_button"
        Me.Delete_machine_button.Size = New System.Drawing.Size(122, 34)
        Me.Delete_machine_button.TabIndex = 4
        Me.Delete_machine_button.Text = "Delete Machine"
        Me.Delete_machine_button.UseVisualStyleBackColor = True
        '
        'Backup_button
        '
        Me.Backup_button.Location = New System.Drawing.Point(27, 352)
        Me.Backup_button.Name = "Backup_button"
        Me.Backup_button.Size = New System.Drawing.Size(123, 34)
        Me.Backup_button.TabIndex = 5
        Me.Backup_button.Text = "Backup/Restore"
        Me.Backup_button.UseVisualStyleBackColor = True
        '
        'OK_button
        '
        Me.OK_button.Location = New System.Drawing.Point(28, 445)
        Me.OK_button.Name = "OK_button"
        Me.OK_button.Size = New System.Drawing.Size(122, 34)
        Me.OK_button.TabIndex = 6
        Me.OK_button.Text = "OK"
        Me.OK_button.UseVisualStyleBackColor = True
        '
        'Apply_button
        '
        Me.Apply_button.Location = New System.Drawing.Point(28, 487)
        Me.Apply_button.Name = "Apply_button"
        Me.Apply_button.Size = New System.Drawing.Size(122, 34)
        Me.Apply_button.TabIndex = 7
        Me.Apply_button.Text = "Apply"
        Me.Apply_button.UseVisualStyleBackColor = True
        '
        'Cancel_button
        '
        Me.Cancel_button.Location = New System.Drawing.Point(28, 527)
        Me.Cancel_button.Name = "Cancel_button"
        Me.Cancel_button.Size = New System.Drawing.Size(122, 36)
        Me.Cancel_button.TabIndex = 8
        Me.Cancel_button.Text = "Cancel"
        Me.Cancel_button.UseVisualStyleBackColor = True
        '
        'Reorder_button
        '
        Me.Reorder_button.Location = New System.Drawing.Point(26, 392)
        Me.Reorder_button.Name = "Reorder_button"
        Me.Reorder_button.Size = New System.Drawing.Size(122, 34)
        Me.Reorder_button.TabIndex = 9
        Me.Reorder_button.Text = "Reorder Machines"
        Me.Reorder_button.UseVisualStyleBackColor = True
        '
        'TabForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ClientSize = New System.Drawing.Size(797, 575)
        Me.Controls.Add(Me.Reorder_button)
        Me.Controls.Add(Me.OK_button)
        Me.Controls.Add(Me.Cancel_button)
        Me.Controls.Add(Me.Apply_button)
        Me.Controls.Add(Me.Backup_button)
        Me.Controls.Add(Me.Delete_machine_button)
        Me.Controls.Add(Me.Rename_machine_button)
        Me.Controls.Add(Me.Add_machine_button)
        Me.Controls.Add(Me.IO_device_lst)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TabForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configure DNC windows"
        Me.TopMost = True
        TabPage7.ResumeLayout(False)
        TabPage7.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents New_User_txt As System.Windows.Forms.TextBox
    Friend WithEvents Machine_lst As System.Windows.Forms.ListBox
    Friend WithEvents Password2_txt As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton19 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton18 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Baud_lst As System.Windows.Forms.ListBox
    Friend WithEvents COM_lst As System.Windows.Forms.ListBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox34 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox33 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox32 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents RadioButton21 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton20 As System.Windows.Forms.RadioButton
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents RadioButton25 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton24 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton23 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton22 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox42 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox41 As System.Windows.Forms.CheckBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents CheckBox40 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox39 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox38 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox37 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox36 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox35 As System.Windows.Forms.CheckBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox68 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents CheckBox46 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox45 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox44 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox43 As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton29 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton28 As System.Windows.Forms.RadioButton
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents TextBox67 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox66 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox65 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox64 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox63 As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents TextBox62 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox60 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox59 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents RadioButton27 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton26 As System.Windows.Forms.RadioButton
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents TextBox81 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents TextBox80 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox79 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox78 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox77 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox76 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox75 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox74 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox73 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox72 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox71 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents IO_device_lst As System.Windows.Forms.ListBox
    Friend WithEvents Add_machine_button As System.Windows.Forms.Button
    Friend WithEvents Rename_machine_button As System.Windows.Forms.Button
    Friend WithEvents Delete_machine_button As System.Windows.Forms.Button
    Friend WithEvents Backup_button As System.Windows.Forms.Button
    Friend WithEvents OK_button As System.Windows.Forms.Button
    Friend WithEvents Apply_button As System.Windows.Forms.Button
    Friend WithEvents Cancel_button As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
