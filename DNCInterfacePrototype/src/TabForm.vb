Partial Public Class TabForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Upper bounds are inclusive, so this holds 513 captions, indices 0 to 512; the arrays below
    ''' follow the same rule.
    ''' </summary>
    Public Tab_Caption(512) As String
    ''' <summary>
    ''' Set by Setting_changed whenever a shown setting is edited outside a load. It is cleared by
    ''' read_configs and Save_configs, and it is read when the user picks another machine to decide
    ''' whether to offer a save.
    ''' </summary>
    Dim ChangeMade As Boolean = False
    Dim SecurityChangeMade As Boolean = False
    ''' <summary>
    ''' Starts True so the change events raised while the form and its controls are first filled do
    ''' not count as edits. read_configs and Show_machines set it again while they fill controls
    ''' from code.
    ''' </summary>
    Dim InitialBoot As Boolean = True

    Dim Users(256) As String
    Dim server_paths(128) As String
    Dim server_names(128) As String
    ''' <summary>
    ''' Index in IO_device_lst of the machine whose settings are on the tabs. Save_configs saves
    ''' under this index, not under the current list selection.
    ''' </summary>
    Public Machineselected As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, so the base form is released even if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private Sub TabPage7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The control at position i of Captioned takes Tab_Caption(i), so order here is the caption
    ''' numbering. A Nothing entry holds a position without a control, so the controls after it keep
    ''' their caption numbers.
    ''' </summary>
    Private Sub Load_captions()
        ' Captions 100 to 293 in order; Nothing where a caption has no control on these tabs.
        Dim Captioned() As Control = {Label1, Label2, GroupBox1, GroupBox2, RadioButton1, RadioButton2, RadioButton3, RadioButton4, _
            GroupBox3, RadioButton5, RadioButton6, RadioButton7, RadioButton8, RadioButton9, RadioButton10, RadioButton11, RadioButton12, _
            GroupBox5, RadioButton13, RadioButton14, RadioButton15, RadioButton16, RadioButton17, RadioButton18, RadioButton19, _
            CheckBox1, Label3, CheckBox2, CheckBox3, CheckBox4, Label4, Label5, Label6, Label7, Label8, Label9, Label10, Label11, Label12, _
            Label13, Label14, Label15, CheckBox5, Label16, Label17, Label19, CheckBox6, CheckBox7, CheckBox8, CheckBox9, Label20, Label21, _
            CheckBox10, CheckBox11, CheckBox12, Label22, RadioButton20, RadioButton21, Label23, CheckBox13, CheckBox14, CheckBox15, _
            CheckBox16, CheckBox17, CheckBox18, CheckBox19, CheckBox20, Label24, CheckBox21, Label25, CheckBox22, CheckBox23, CheckBox24, _
            CheckBox25, CheckBox26, CheckBox27, CheckBox28, CheckBox30, CheckBox31, CheckBox32, CheckBox33, CheckBox34, GroupBox6, GroupBox7, _
            GroupBox8, Label26, Label27, Label28, Label29, Label30, Label31, Label32, Label33, Label34, Label35, Label36, Label37, Label38, _
            Label39, Label40, Label41, Label42, Label43, Label44, CheckBox35, CheckBox36, CheckBox37, CheckBox38, CheckBox39, CheckBox40, _
            Label45, Label46, Label47, Label48, GroupBox9, CheckBox41, CheckBox42, RadioButton22, RadioButton23, RadioButton24, RadioButton25, _
            Nothing, Label49, Label50, Label51, Label52, Nothing, Label53, Label54, Label55, Label56, CheckBox43, CheckBox44, CheckBox45, _
            CheckBox46, Label57, Label58, Label59, Label60, Label61, Label62, Label63, Label64, RadioButton26, RadioButton27, Nothing, Nothing, _
            Nothing, Label65, Label66, Label67, Label68, Label69, Label70, Label71, GroupBox10, Label72, Label73, Label74, Label75, Label76, _
            RadioButton28, RadioButton29, GroupBox4, TabPage1, TabPage2, TabPage3, TabPage4, TabPage5, Label18, CheckBox29, Button1, TabPage6, _
            Label77, Label78, Label79, Label80, Label81, Label82, Label83, Label84, Label85, Add_machine_button, Rename_machine_button, _
            Delete_machine_button, Backup_button, OK_button, Apply_button, Cancel_button, Button6, GroupBox11, Label86, Label87, Button5}
        ' Set by the For loop below to each position in Captioned, from 0 to its upper bound.
        Dim index As Integer

        For index = 0 To UBound(Captioned)
            If Captioned(index) IsNot Nothing Then Captioned(index).Text = Tab_Caption(index)
        Next
        ' Runs after the loop, so the three other browse buttons copy the caption that Button1 has
        ' just received.
        Button2.Text = Button1.Text
        Button3.Text = Button1.Text
        Button4.Text = Button1.Text
        Label88.Text = Tab_Caption(204)
        Reorder_button.Text = Tab_Caption(206)
    End Sub

    ''' <summary>
    ''' Where each setting shown on the tabs is kept, in the order of Setting_controls: S, C or D for
    ''' SerialConfigs, CommandConfigs or DirectoryConfigs and the index; a radio button also names
    ''' the value it stands for. The baud rate (S1) and the halt and reset check box (S14) are done
    ''' apart.
    ''' The settings that PlusClient names no place for are kept in its unnamed, empty slots S52 to
    ''' S68 and C38 on, in caption order.
    ''' </summary>
    Const Setting_places As String = "S0 S4=1 S4=2 S2=1 S2=2 S5=1 S5=2 S5=3 S5=0 S3=0/7 S3=1/7 S3=2/7 S3=3/7 S6=%LF S6=%LFCR " & _
        "S6=%CR S6=%CRLF S6=% S7 S9=NO S9=YES S10 S11 S12 S14 " & _
        "S15 S16 S17 S18 S21 S19 S20 S22 S23 S27 S28 S29 S24 S26 S25 S51=CTS S51=DSR S30 S32 S35 S36 S38 S13 " & _
        "C0 C1 C2 C3 C4 C8 C11 C21 C12 C15 C16 C17 C19 C22 C23 C24 C9 C10 C14 C13 C18 C20 C25 C31 C33 C26 C27 C29 C30 C34 C36 " & _
        "C37=0 C37=1 C37=2 C37=3 C28 C5 C6 C7 " & _
        "D1 D2 D7 D8 D9 D10 S48 D12 D13 D3 D4 D14 D15 D16 D17 " & _
        "D0=Windows D0=DOS S44 D5 D6 D11 D18 D20 D21 D19 S45 D22 D26 D28 S47=1 S47=0 D25 " & _
        "S52 S53 S54 S55 S56 S57 S58 S59 S60 S61 S62 S63 S64 S65 S66 S67 S68 C38 C39 C40 C41 C42 C43 C44 C45 C46"

    ''' <summary>
    ''' Entry i is the control for token i of Setting_places, and read_configs and Save_configs pair
    ''' them only by position. A control added or removed here needs a token added or removed at the
    ''' same place in Setting_places, or every later setting shifts onto the wrong control.
    ''' </summary>
    Private Function Setting_controls() As Control()
        Return New Control() {COM_lst, RadioButton1, RadioButton2, RadioButton3, RadioButton4, RadioButton5, RadioButton6, _
            RadioButton7, RadioButton8, RadioButton9, RadioButton10, RadioButton11, RadioButton12, RadioButton13, RadioButton14, _
            RadioButton15, RadioButton16, RadioButton17, TextBox1, RadioButton18, RadioButton19, CheckBox1, TextBox2, CheckBox2, TextBox3, _
            TextBox4, TextBox5, TextBox6, TextBox7, TextBox9, TextBox10, TextBox11, TextBox12, CheckBox5, TextBox13, TextBox14, TextBox15, _
            CheckBox9, TextBox16, TextBox17, RadioButton20, RadioButton21, CheckBox15, CheckBox16, TextBox18, CheckBox21, TextBox19, CheckBox33, _
            TextBox20, TextBox21, TextBox22, TextBox23, TextBox24, TextBox25, TextBox26, TextBox27, TextBox28, TextBox29, TextBox30, _
            TextBox31, TextBox32, TextBox33, TextBox34, TextBox35, TextBox36, TextBox37, CheckBox35, TextBox38, CheckBox36, CheckBox37, _
            CheckBox38, CheckBox39, CheckBox40, TextBox39, TextBox40, TextBox41, TextBox42, CheckBox41, CheckBox42, _
            RadioButton22, RadioButton23, RadioButton24, RadioButton25, TextBox43, TextBox44, TextBox45, TextBox46, _
            TextBox68, TextBox69, TextBox47, TextBox55, CheckBox43, CheckBox44, CheckBox45, CheckBox46, TextBox48, TextBox49, TextBox50, _
            TextBox51, TextBox52, TextBox53, TextBox54, _
            RadioButton26, RadioButton27, TextBox56, TextBox57, TextBox58, TextBox59, TextBox60, TextBox61, TextBox62, TextBox63, _
            TextBox64, TextBox65, TextBox66, TextBox67, RadioButton28, RadioButton29, ComboBox1, _
            CheckBox3, TextBox8, CheckBox6, CheckBox7, CheckBox8, CheckBox10, CheckBox11, CheckBox12, CheckBox13, CheckBox14, CheckBox17, _
            CheckBox18, CheckBox19, CheckBox20, CheckBox22, CheckBox23, CheckBox24, CheckBox25, CheckBox26, CheckBox27, CheckBox28, CheckBox30, _
            CheckBox31, CheckBox32, CheckBox34, CheckBox29}
    End Function

    ''' <summary>
    ''' Only the first letter of a place picks the array: "S" gives SerialConfigs, "C" gives
    ''' CommandConfigs, and any other letter gives DirectoryConfigs, as for "D0=Windows".
    ''' </summary>
    Private Function Configs(ByVal Place As String) As String()
        If Place.StartsWith("S") Then Return Form1.Client.SerialConfigs
        If Place.StartsWith("C") Then Return Form1.Client.CommandConfigs
        Return Form1.Client.DirectoryConfigs
    End Function

    ''' <summary>
    ''' Fills every setting control from the client's three config arrays. The caller must have
    ''' loaded those arrays for the wanted machine first, as IO_device_lst_SelectedIndexChanged and
    ''' Show_machines do.
    ''' </summary>
    Private Sub read_configs(ByVal index As Integer)
        Dim Places() As String = Split(Setting_places, " ")
        Dim Shown() As Control = Setting_controls()
        Dim Value As String = ""
        Dim i As Integer

        ' While this is True, the events raised by filling the controls below reach
        ' Setting_changed without marking a change.
        InitialBoot = True
        For i = 0 To UBound(Places)
            ' Val reads only the leading digits after the letter, so it stops at "=". For "S4=1",
            ' Mid gives "4=1" and Val gives 4; for "S3=2/7" it gives 3.
            Value = Configs(Places(i))(Val(Mid(Places(i), 2)))
            If TypeOf Shown(i) Is RadioButton Then
                ' A radio button is checked only when the stored value equals the text after "=".
                ' For "S6=%CR" that means SerialConfigs(6) = "%CR". Several tokens share one
                ' index, and only the matching button ends up checked.
                CType(Shown(i), RadioButton).Checked = (Value = Mid(Places(i), InStr(Places(i), "=") + 1))
            ElseIf TypeOf Shown(i) Is CheckBox Then
                ' Only "YES" and "1" count as on. Any other text, including an empty entry, leaves
                ' the box unchecked.
                CType(Shown(i), CheckBox).Checked = (Value = "YES" Or Value = "1")
            ElseIf TypeOf Shown(i) Is ListBox Then
                ' FindStringExact gives -1 for a value not in the list, which leaves the list with
                ' no selection.
                CType(Shown(i), ListBox).SelectedIndex = CType(Shown(i), ListBox).FindStringExact(Value)
            ElseIf TypeOf Shown(i) Is TextBox AndAlso CType(Shown(i), TextBox).Multiline Then
                ' Multiline boxes hold a comma-separated list, shown one item per line.
                ' Save_configs joins the lines back with commas.
                CType(Shown(i), TextBox).Lines = Split(Value, ",")
            Else
                ' Everything else, including ComboBox1 and the single-line text boxes, takes the
                ' stored text as it stands.
                Shown(i).Text = Value
            End If
        Next
        ' BAUD1 is the first rate of Baud_lst.
        Baud_lst.SelectedIndex = Val(Mid(Form1.Client.SerialConfigs(1), 5)) - 1
        ' The box shows whether S14 holds any text at all.
        CheckBox4.Checked = (Form1.Client.SerialConfigs(14) <> "")
        InitialBoot = False
        ' Cleared last, after InitialBoot is False again, so the freshly loaded values count as
        ' unchanged.
        ChangeMade = False
    End Sub

    ''' <summary>
    ''' Writes the controls back into the client's config arrays in Setting_places order. It then
    ''' saves them under the machine at Machineselected.
    ''' </summary>
    Private Sub Save_configs()
        Dim Places() As String = Split(Setting_places, " ")
        Dim Shown() As Control = Setting_controls()
        Dim Target() As String
        Dim Number As Integer
        Dim i As Integer

        For i = 0 To UBound(Places)
            Target = Configs(Places(i))
            Number = Val(Mid(Places(i), 2))
            If TypeOf Shown(i) Is RadioButton Then
                ' Only the checked button of a group writes its value. If no button in a group is
                ' checked, the stored entry stays as it was.
                If CType(Shown(i), RadioButton).Checked Then Target(Number) = Mid(Places(i), InStr(Places(i), "=") + 1)
            ElseIf TypeOf Shown(i) Is CheckBox Then
                ' Flag keeps the entry's existing YES/NO or 1/0 style.
                Target(Number) = Flag(Target(Number), CType(Shown(i), CheckBox).Checked)
            ElseIf TypeOf Shown(i) Is ListBox Then
                ' A list with no selection leaves the stored value untouched.
                If CType(Shown(i), ListBox).SelectedIndex <> -1 Then Target(Number) = CType(Shown(i), ListBox).Text
            ElseIf TypeOf Shown(i) Is TextBox AndAlso CType(Shown(i), TextBox).Multiline Then
                Target(Number) = Join(CType(Shown(i), TextBox).Lines, ",")
            Else
                Target(Number) = Shown(i).Text
            End If
        Next
        ' The inverse of the read in read_configs: selected index 2 is written as "BAUD3".
        If Baud_lst.SelectedIndex <> -1 Then Form1.Client.SerialConfigs(1) = "BAUD" & (Baud_lst.SelectedIndex + 1)
        ' Unchecking clears S14. A checked box leaves whatever S14 already holds.
        If Not CheckBox4.Checked Then Form1.Client.SerialConfigs(14) = ""
        ' This uses the name at Machineselected, so a save made from the machine-change prompt
        ' goes to the machine being left, not the one just picked.
        Form1.Client.Save_Configs(IO_device_lst.Items(Machineselected))
        ChangeMade = False
    End Sub

    ''' <summary>
    ''' A flag keeps its stored text while the check box agrees with it; a changed one is written in
    ''' the stored style, YES/NO or 1/0.
    ''' </summary>
    Private Function Flag(ByVal Value As String, ByVal Checked As Boolean) As String
        ' For example, Value "NO" with Checked True does not agree, so the next line returns
        ' "YES". Value "" with Checked False agrees and is returned unchanged as "".
        If Checked = (Value = "YES" Or Value = "1") Then Return Value
        If Value = "YES" Or Value = "NO" Then Return IIf(Checked, "YES", "NO")
        ' Every value other than YES or NO, an empty one included, is rewritten as "1" or "0". For
        ' example, "" with Checked True becomes "1".
        Return IIf(Checked, "1", "0")
    End Function

    ''' <summary>
    ''' Shared handler for every setting control, the baud list and the halt and reset check box.
    ''' </summary>
    Private Sub Setting_changed(ByVal sender As Object, ByVal e As EventArgs) Handles COM_lst.SelectedIndexChanged, _
        Baud_lst.SelectedIndexChanged, ComboBox1.TextChanged, CheckBox1.CheckedChanged, CheckBox2.CheckedChanged, CheckBox4.CheckedChanged, _
        CheckBox5.CheckedChanged, CheckBox9.CheckedChanged, CheckBox15.CheckedChanged, CheckBox16.CheckedChanged, CheckBox21.CheckedChanged, _
        CheckBox33.CheckedChanged, CheckBox35.CheckedChanged, CheckBox36.CheckedChanged, CheckBox37.CheckedChanged, CheckBox38.CheckedChanged, _
        CheckBox39.CheckedChanged, CheckBox40.CheckedChanged, CheckBox41.CheckedChanged, CheckBox42.CheckedChanged, CheckBox43.CheckedChanged, _
        CheckBox44.CheckedChanged, CheckBox45.CheckedChanged, CheckBox46.CheckedChanged, RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged, RadioButton4.CheckedChanged, _
        RadioButton5.CheckedChanged, RadioButton6.CheckedChanged, RadioButton7.CheckedChanged, RadioButton8.CheckedChanged, _
        RadioButton9.CheckedChanged, RadioButton10.CheckedChanged, RadioButton11.CheckedChanged, RadioButton12.CheckedChanged, _
        RadioButton13.CheckedChanged, RadioButton14.CheckedChanged, RadioButton15.CheckedChanged, RadioButton16.CheckedChanged, _
        RadioButton17.CheckedChanged, RadioButton18.CheckedChanged, RadioButton19.CheckedChanged, RadioButton20.CheckedChanged, RadioButton21.CheckedChanged, RadioButton22.CheckedChanged, _
        RadioButton23.CheckedChanged, RadioButton24.CheckedChanged, RadioButton25.CheckedChanged, RadioButton26.CheckedChanged, _
        RadioButton27.CheckedChanged, RadioButton28.CheckedChanged, RadioButton29.CheckedChanged, _
        TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged, TextBox4.TextChanged, TextBox5.TextChanged, TextBox6.TextChanged, _
        TextBox7.TextChanged, TextBox9.TextChanged, TextBox10.TextChanged, TextBox11.TextChanged, TextBox12.TextChanged, TextBox13.TextChanged, _
        TextBox14.TextChanged, TextBox15.TextChanged, TextBox16.TextChanged, TextBox17.TextChanged, TextBox18.TextChanged, TextBox19.TextChanged, _
        TextBox20.TextChanged, TextBox21.TextChanged, TextBox22.TextChanged, TextBox23.TextChanged, TextBox24.TextChanged, TextBox25.TextChanged, _
        TextBox26.TextChanged, TextBox27.TextChanged, TextBox28.TextChanged, TextBox29.TextChanged, TextBox30.TextChanged, TextBox31.TextChanged, _
        TextBox32.TextChanged, TextBox33.TextChanged, TextBox34.TextChanged, TextBox35.TextChanged, TextBox36.TextChanged, TextBox37.TextChanged, _
        TextBox38.TextChanged, TextBox39.TextChanged, TextBox40.TextChanged, TextBox41.TextChanged, TextBox42.TextChanged, TextBox43.TextChanged, _
        TextBox44.TextChanged, TextBox45.TextChanged, TextBox46.TextChanged, TextBox47.TextChanged, TextBox48.TextChanged, TextBox49.TextChanged, _
        TextBox50.TextChanged, TextBox51.TextChanged, TextBox52.TextChanged, TextBox53.TextChanged, TextBox54.TextChanged, TextBox55.TextChanged, _
        TextBox56.TextChanged, TextBox57.TextChanged, TextBox58.TextChanged, TextBox59.TextChanged, TextBox60.TextChanged, TextBox61.TextChanged, _
        TextBox62.TextChanged, TextBox63.TextChanged, TextBox64.TextChanged, TextBox65.TextChanged, TextBox66.TextChanged, TextBox67.TextChanged, _
        TextBox68.TextChanged, TextBox69.TextChanged, CheckBox3.CheckedChanged, TextBox8.TextChanged, CheckBox6.CheckedChanged, CheckBox7.CheckedChanged, _
        CheckBox8.CheckedChanged, CheckBox10.CheckedChanged, CheckBox11.CheckedChanged, CheckBox12.CheckedChanged, CheckBox13.CheckedChanged, _
        CheckBox14.CheckedChanged, CheckBox17.CheckedChanged, CheckBox18.CheckedChanged, CheckBox19.CheckedChanged, CheckBox20.CheckedChanged, _
        CheckBox22.CheckedChanged, CheckBox23.CheckedChanged, CheckBox24.CheckedChanged, CheckBox25.CheckedChanged, CheckBox26.CheckedChanged, _
        CheckBox27.CheckedChanged, CheckBox28.CheckedChanged, CheckBox29.CheckedChanged, CheckBox30.CheckedChanged, CheckBox31.CheckedChanged, _
        CheckBox32.CheckedChanged, CheckBox34.CheckedChanged
        ' Edits made by code during a load are ignored through InitialBoot.
        If Not InitialBoot Then ChangeMade = True
    End Sub

    Private Sub IO_device_lst_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles IO_device_lst.SelectedIndexChanged
        ' Nothing happens during a load, when the list has no selection, or when the machine
        ' already shown is picked again.
        If InitialBoot Or IO_device_lst.SelectedIndex = -1 Or IO_device_lst.SelectedIndex = Machineselected Then Exit Sub
        If ChangeMade Then
            ' Offers to save the machine being left, before Machineselected moves on, so the edits
            ' are stored under that machine's name.
            If MsgBox(Tab_Caption(199) & "'" & IO_device_lst.Items(Machineselected) & "' " & Tab_Caption(200), MsgBoxStyle.YesNo, Tab_Caption(201)) = MsgBoxResult.Yes Then Save_configs()
        End If
        Machineselected = IO_device_lst.SelectedIndex
        ' The client's arrays must hold the new machine before read_configs copies them onto the
        ' tabs.
        Form1.Client.Read_configs(IO_device_lst.Text)
        read_configs(Machineselected)
    End Sub

    ''' <summary>
    ''' Lists the server's machines again and shows Machine, or the first machine when it is gone.
    ''' </summary>
    Friend Sub Show_machines(ByVal Machine As String)
        Dim Name As String = ""

        ' The machine list is read again from the server, so additions, renames and deletions made
        ' just before show up.
        Form1.Client.Read_IO_device_list(Form1.Client.Server.Name, Form1.Client.Server.Path)
        ' Setting SelectedIndex below raises IO_device_lst_SelectedIndexChanged. With this True,
        ' that handler returns at once, with no save prompt and no load.
        InitialBoot = True
        IO_device_lst.Items.Clear()
        For Each Name In Form1.Client.Machine_list
            ' Empty names in Machine_list are left out of the list box.
            If Name <> "" Then IO_device_lst.Items.Add(Name)
        Next
        ' FindStringExact gives -1 for an empty or missing name, and Math.Max turns that into 0,
        ' the first machine. For example, Show_machines("") after a deletion shows the first
        ' machine.
        Machineselected = Math.Max(IO_device_lst.FindStringExact(Machine), 0)
        IO_device_lst.SelectedIndex = Machineselected
        InitialBoot = False
        ' Settings are reloaded only when the shown machine differs from the one the client holds
        ' in its arrays. Backup_button_Click clears that name to force a reload.
        If IO_device_lst.Text <> Form1.Client.MachineLoadedInArrays Then
            Form1.Client.Read_configs(IO_device_lst.Text)
            read_configs(Machineselected)
        End If
    End Sub

    Private Sub OK_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_button.Click
        ' The save comes before the close, so the edits reach the client first.
        Save_configs()
        Close()
    End Sub

    Private Sub Apply_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Apply_button.Click
        Save_configs()
    End Sub

    Private Sub Cancel_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_button.Click
        ' Closes without saving and without asking, so pending edits are dropped.
        Close()
    End Sub

    ''' <summary>
    ''' Button1 fills TextBox68 by default. Button2 to Button4 each pick their own box.
    ''' </summary>
    Private Sub Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click
        Dim Box As TextBox = TextBox68

        If sender Is Button2 Then Box = TextBox69
        If sender Is Button3 Then Box = TextBox47
        If sender Is Button4 Then Box = TextBox55
        ' A cancelled folder dialog leaves the box unchanged.
        If FolderBrowserDialog1.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' The receive and send boxes hold a list of folders, one a line.
        If Box.Multiline And Box.Text <> "" Then
            ' Adds the folder as a new line, so earlier folders in the list are kept.
            Box.AppendText(vbCrLf & FolderBrowserDialog1.SelectedPath)
        Else
            Box.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Collects a name and an optional machine to copy from, adds the machine through the client,
    ''' then lists the machines again showing the new one.
    ''' </summary>
    Private Sub Add_machine_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Add_machine_button.Click
        Dim Dialog As New Machine_name_form
        Dim Machine As Object

        Dialog.Text = Tab_Caption(182)
        Dialog.Label1.Text = Tab_Caption(196)
        Dialog.Label2.Text = Tab_Caption(197)
        ' Entry 0 is the caption meaning no source machine. The machines follow it in list order.
        Dialog.Copy_lst.Items.Add(Tab_Caption(198))
        For Each Machine In IO_device_lst.Items
            Dialog.Copy_lst.Items.Add(Machine)
        Next
        Dialog.Copy_lst.SelectedIndex = 0
        Dialog.OK_button.Text = Tab_Caption(186)
        Dialog.Cancel_button.Text = Tab_Caption(188)
        ' A cancelled dialog or an empty name adds nothing.
        If Dialog.ShowDialog(Me) <> DialogResult.OK Or Dialog.Name_txt.Text = "" Then Exit Sub
        If Dialog.Copy_lst.SelectedIndex = 0 Then
            ' An empty source name is passed when entry 0 is chosen.
            Form1.Client.Add_Machine(Dialog.Name_txt.Text, "")
        Else
            Form1.Client.Add_Machine(Dialog.Name_txt.Text, Dialog.Copy_lst.Text)
        End If
        Show_machines(Dialog.Name_txt.Text)
    End Sub

    ''' <summary>
    ''' Renames the selected machine. The name stays unchanged when the dialog is cancelled, the new
    ''' name is empty, or it matches the current name.
    ''' </summary>
    Private Sub Rename_machine_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rename_machine_button.Click
        Dim Dialog As New Machine_name_form

        Dialog.Text = Tab_Caption(183)
        Dialog.Label1.Text = Tab_Caption(202)
        Dialog.Name_txt.Text = IO_device_lst.Text
        Dialog.Label2.Visible = False
        Dialog.Copy_lst.Visible = False
        Dialog.OK_button.Text = Tab_Caption(203)
        Dialog.Cancel_button.Text = Tab_Caption(188)
        If Dialog.ShowDialog(Me) <> DialogResult.OK Or Dialog.Name_txt.Text = "" Or Dialog.Name_txt.Text = IO_device_lst.Text Then Exit Sub
        ' A name already in Full_Machine_list is refused with message 205 before the client is
        ' asked to rename.
        If Array.IndexOf(Form1.Client.Full_Machine_list, Dialog.Name_txt.Text) <> -1 Then
            MsgBox(Tab_Caption(205))
            Exit Sub
        End If
        Form1.Client.Rename_Machine(IO_device_lst.Text, Dialog.Name_txt.Text)
        ' The list is reread and the machine is shown under its new name.
        Show_machines(Dialog.Name_txt.Text)
    End Sub

    Private Sub Delete_machine_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delete_machine_button.Click
        ' Asks with the machine's name inside the message. Any answer but Yes leaves the machine
        ' in place.
        If MsgBox(Form1.Caption(520) & IO_device_lst.Text & "'", MsgBoxStyle.YesNo, Form1.Caption(521)) <> MsgBoxResult.Yes Then Exit Sub
        Form1.Client.Delete_Machine(IO_device_lst.Text)
        ' An empty name makes Show_machines fall back to the first machine left in the list.
        Show_machines("")
    End Sub

    Private Sub Backup_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Backup_button.Click
        ' Backup_form answers OK after a restore, whose files are then shown.
        If Backup_form.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' Clearing the loaded name makes Show_machines reload the settings, even when the shown
        ' machine stays the same, so the restored values appear.
        Form1.Client.MachineLoadedInArrays = ""
        Show_machines(IO_device_lst.Text)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Only sets the flag on the client's server object. Nothing else is done here.
        Form1.Client.Server.HaltResetServer = True
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Checks run in order and stop at the first failure, each with its own message. The first
        ' text must be exactly 9 characters long and the second exactly 12.
        If Len(TextBox79.Text) <> 9 Then
            MsgBox(Form1.Caption(522))
        ElseIf Len(TextBox80.Text) <> 12 Then
            MsgBox(Form1.Caption(523))
        ElseIf TextBox73.Text = "" Or InStr(TextBox73.Text, "-day demo") <> 0 Then
            MsgBox(Form1.Caption(524))
        ElseIf TextBox74.Text = "" Or TextBox74.Text = "N/A" Then
            MsgBox(Form1.Caption(525))
        Else
            ' The client is asked for a new key only after all four checks pass.
            Form1.Client.CreateNewLicenseKey(TextBox79.Text, TextBox80.Text, TextBox73.Text, TextBox74.Text)
        End If
    End Sub
End Class
