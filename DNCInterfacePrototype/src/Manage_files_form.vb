' Lets a user browse the folders configured on the server for one machine, list and preview their
' files, and act on them: copy, paste, delete, rename, add to the machine's queue, open in an
' external editor, or compare two files. Load reads MachineSelected to pick the machine, so that
' value must be in place before the form loads. Load also fills the captions and the folder list.
' ListBox1 then drives the folder tree and file list, and ListView1's selection drives the preview
' pane. SelectedPath, Displayed_path and PathToShow are set by the listing routines and read by
' every file action to build full paths. The preview pane also supports a tool-break edit: ranges
' are marked into Tool_break, sorted by Sort_array, joined into one text, then saved to the server
' scratchpad and put at the top of the queue.
Imports System.IO
Partial Public Class Manage_files_form
    ''' <summary>
    ''' Holds captions 0 to 38 for the labels, buttons, menu items, columns and messages on this
    ''' form. Load copies them from Form1.Caption, and the context menu handler compares clicked
    ''' item text against these same strings.
    ''' </summary>
    Public Manage_files_captions(38) As String
    ''' <summary>
    ''' Index into Form1.Client.Machine_list; copied to Machine_index in Load and written back to
    ''' Form1.StatusChanged when the form closes.
    ''' </summary>
    Public MachineSelected As Integer
    ''' <summary>
    ''' Read by the Rename case after Rename_file_form closes; an empty value leaves the file
    ''' unchanged.
    ''' </summary>
    Public NewFileName As String
    Private MachineNameSelected As String
    Private Machine_index As Integer
    ''' <summary>
    ''' Folder whose files ListView1 currently shows. Handlers join it with a backslash and an
    ''' item's text to build full paths, so it has to match what the list holds.
    ''' </summary>
    Private SelectedPath As String
    ''' <summary>
    ''' Column last sorted on: a click on the same column flips the order, and a click on another
    ''' column starts ascending. Fill_File_listbox resets it to 0.
    ''' </summary>
    Private SortColumn As Integer
    Private TempReader As StreamReader
    Private TempWriter As StreamWriter
    ''' <summary>
    ''' Folder last listed, kept so a column click can list it again with details.
    ''' </summary>
    Private PathToShow As String
    ''' <summary>
    ''' False while the quick two-column list from fill_file_listbox2 is shown. The first column
    ''' click then rebuilds the list through Fill_File_listbox and sets it True.
    ''' </summary>
    Private ShowFileDetails As Boolean = False
    ''' <summary>
    ''' Folder used by EditFiles to build the paths it passes on; it is set by fill_file_listbox2.
    ''' </summary>
    Private Displayed_path As String
    ''' <summary>
    ''' Marked ranges of the preview text: row 0 holds each range's start offset and row 1 its
    ''' length. Entries 0 to ToolBreakIndex - 1 are in use, out of 4097 slots, and the clearing
    ''' loops zero every slot.
    ''' </summary>
    Private Tool_break(1, 4096) As Integer
    ''' <summary>
    ''' Count of marked ranges, and also the slot the next mark is written to.
    ''' </summary>
    Private ToolBreakIndex As UInteger
    ''' <summary>
    ''' File last loaded into the preview pane, which the reset label reloads.
    ''' </summary>
    Private RememberThisFilename As String
    ''' <summary>
    ''' Search text read after Search_form closes; when it is empty no search is made.
    ''' </summary>
    Public SearchFor As String
    ''' <summary>
    ''' True right after a search, so the mark-to-end label works from the found text's start even
    ''' though a selection exists. The other marking labels clear it.
    ''' </summary>
    Private JustSearched As Boolean = False
    ''' <summary>
    ''' True between joining the marked sections and saving them. While it is True the marking
    ''' labels are disabled, and the next click on label 6 saves and queues instead of joining.
    ''' </summary>
    Private ToolBreakEditComplete As Boolean = False

    Private Sub Manage_files_form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Hands control back to the main form: clears its function selection, sets StatusChanged
        ' to this machine's index so it refreshes, and unlocks its controls.
        Form1.Unselect_Functions()
        Form1.StatusChanged = MachineSelected
        Form1.SubMenuShown = False
        Form1.LockControls = False
    End Sub

    Private Sub Manage_files_form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Integer = 0
        Form1.SubMenuShown = True
        Machine_index = MachineSelected
        MachineNameSelected = Form1.Client.Machine_list(Machine_index)
        Me.Text = Form1.Caption(390) & MachineNameSelected
        ' Captions 0 to 20 come from the contiguous block starting at Form1.Caption(390); for
        ' example caption 4 comes from 394. Captions 21 to 23 and 24 to 38 are copied from other
        ' blocks below.
        For i = 0 To 20
            Manage_files_captions(i) = Form1.Caption(i + 390)
        Next i
        Manage_files_captions(21) = Form1.Caption(388)
        Manage_files_captions(22) = Form1.Caption(389)
        Manage_files_captions(23) = Form1.Caption(387)
        Manage_files_captions(24) = Form1.Caption(470)
        Manage_files_captions(25) = Form1.Caption(471)
        Manage_files_captions(26) = Form1.Caption(472)
        Manage_files_captions(27) = Form1.Caption(473)
        Manage_files_captions(28) = Form1.Caption(474)
        Manage_files_captions(29) = Form1.Caption(475)
        Manage_files_captions(30) = Form1.Caption(476)
        Manage_files_captions(31) = Form1.Caption(477)
        Manage_files_captions(32) = Form1.Caption(478)
        Manage_files_captions(33) = Form1.Caption(479)
        Manage_files_captions(34) = Form1.Caption(480)
        Manage_files_captions(35) = Form1.Caption(481)
        Manage_files_captions(36) = Form1.Caption(482)
        Manage_files_captions(37) = Form1.Caption(483)
        Manage_files_captions(38) = Form1.Caption(484)
        Label1.Text = Manage_files_captions(0) & Manage_files_captions(2) & MachineNameSelected
        Label3.Text = Manage_files_captions(5)
        Button1.Text = Manage_files_captions(0)
        Button2.Text = Manage_files_captions(1)
        GroupBox1.Text = Manage_files_captions(11)
        Button4.Text = Manage_files_captions(9)
        Button5.Text = Manage_files_captions(10)
        Button6.Text = Manage_files_captions(14)
        Button7.Text = Manage_files_captions(13)
        GroupBox2.Text = Manage_files_captions(12)
        Button3.Text = Manage_files_captions(3)

        ' Button1 starts disabled because the list loaded next is the one Button1 would load (send
        ' = True).
        Button1.Enabled = False
        Read_directories(True)
        ' The first configured folder is shown at start. Read_directories always adds at least one
        ' item, so index 0 exists.
        Me.LoadFolderTree(CStr(ListBox1.Items(0)))
        fill_file_listbox2(CStr(ListBox1.Items(0)))
        SelectedPath = CStr(ListBox1.Items(0))
        Label2.Text = Manage_files_captions(4) & SelectedPath
        ContextMenuStrip1.Items(0).Text = Manage_files_captions(15)
        ContextMenuStrip1.Items(1).Text = Manage_files_captions(16)
        ContextMenuStrip1.Items(2).Text = Manage_files_captions(17)
        ContextMenuStrip1.Items(3).Text = Manage_files_captions(18)
        ContextMenuStrip1.Items(4).Text = Manage_files_captions(19)
        ContextMenuStrip1.Items(5).Text = Manage_files_captions(23)
        Button8.Text = Manage_files_captions(24)
        StatusStrip2.Items(0).Text = Manage_files_captions(25)
        StatusStrip2.Items(1).Text = Manage_files_captions(26)
        StatusStrip2.Items(2).Text = Manage_files_captions(27)
        StatusStrip2.Items(3).Text = Manage_files_captions(28)
        StatusStrip2.Items(4).Text = Manage_files_captions(29)
        StatusStrip2.Items(5).Text = Manage_files_captions(30)
        ' The tool-break bar stays hidden until Button8 shows it.
        StatusStrip2.Visible = False
    End Sub

    ''' <summary>
    ''' Reads the machine's configs through the client, picks DirectoryConfigs(2) when send is True
    ''' and DirectoryConfigs(1) otherwise, and splits that comma-separated string into ListBox1
    ''' items.
    ''' </summary>
    Private Sub Read_directories(ByVal send As Boolean)

        ' Purpose: This procedure reads a list of directories from
        '           SERVER.CONFIG from the server for the machine selected

        Dim configs As String = ""
        Dim index As Integer = 0
        Dim i As Integer = 0

        If send Then
            index = 2
        Else
            index = 1
        End If
        Form1.Client.Read_configs(MachineNameSelected)
        configs = Form1.Client.DirectoryConfigs(index)
        index = 0  ' start of string 
        i = 0
        ' Split trace for "C:\NC,D:\Prog": InStr gives 6, so "C:\NC" is added and "D:\Prog"
        ' remains; no comma is left, the loop ends, and the line after it adds "D:\Prog". An empty
        ' string yields one empty item, and a trailing comma yields an empty last item.
        index = InStr(configs, ",")
        ListBox1.Items.Clear()
        While index <> 0
            ListBox1.Items.Add(Mid(configs, 1, index - 1))
            i = i + 1
            configs = Mid(configs, index + 1, Len(configs))
            index = InStr(configs, ",")  ' start of new string item
        End While
        ' put the last item in the list read
        ListBox1.Items.Add(configs)

        ' Clear left the index at -1, so setting 0 raises SelectedIndexChanged, which loads the
        ' tree and file list for this folder.
        ListBox1.SelectedIndex = 0

    End Sub


    ''' <summary>
    ''' Shows the chosen configured folder in the tree and the file list, and makes it the working
    ''' folder for file actions.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim index As Integer
        index = ListBox1.SelectedIndex
        LoadFolderTree(CStr(ListBox1.Items(index)))
        fill_file_listbox2(CStr(ListBox1.Items(index)))
        SelectedPath = CStr(ListBox1.Items(index))
        Label2.Text = Manage_files_captions(4) & SelectedPath
    End Sub

    ''' <summary>
    ''' Rebuilds the tree with a single root for path. LoadDir adds the root's subfolders, and
    ''' Expand then raises AfterExpand, which loads the level below those.
    ''' </summary>
    Sub LoadFolderTree(ByVal path As String)
        'Purpose: this procedure populates the tree with the Hierarachy
        'of all the folders and path to the given path
        'If <path> is a root folder - e.g. C:\, Z:\ - the whole path is shown as
        'label for the root node
        'For all other folder, only the last part of the path is used (i.e. the folder name)

        Me.Cursor = Cursors.WaitCursor 'change the mouse cursor to indicate a busy state
        TreeView1.Nodes.Clear()

        'If file or folder is a deleted one exit now
        If My.Computer.FileSystem.DirectoryExists(path) Then
            Dim root As TreeNode 'this will be the start node i.e. label

            'If <path> is already a root folder, add the path
            If path.Length <= 3 Or Mid(path, 1, 2) = "\\" Then 'Z:\ or network path
                root = TreeView1.Nodes.Add(path)
            Else 'it is not a root folder do add just the last folder
                root = TreeView1.Nodes.Add(My.Computer.FileSystem.GetName(path))
            End If
            ' The full path kept in Tag is what LoadDir, AfterExpand and AfterSelect read back,
            ' since node labels hold only folder names.
            root.Tag = path 'copy full path in tag
            LoadDir(path, root) 'do not forget to add subfolders !
            root.Expand()
        Else
            MsgBox("Directory " & path & " not found")
        End If ' if directory exists

        Me.Cursor = Cursors.Default  'make the cursor normal again
    End Sub

    ''' <summary>
    ''' Expanding a node loads the subfolders of each of its children. This keeps the tree one level
    ''' ahead of what is visible, so children that have subfolders show an expand box.
    ''' </summary>
    Private Sub Treeview1_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterExpand
        'Purpose: If you do not ensure that all child nodes are read in then the
        ' TreeView control will show the little '+' box next to a node
        ' but will not display whichis filled whenever a node is expanded

        Me.Cursor = Cursors.WaitCursor
        Dim node As TreeNode

        For Each node In e.Node.Nodes
            LoadDir(CStr(node.Tag), node)
        Next
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Adds one child node per subfolder of DirPath, each labelled with the folder name and tagged
    ''' with its full path.
    ''' </summary>
    Sub LoadDir(ByVal DirPath As String, ByVal Node As TreeNode)
        'Purpose: This procedure will load all the sub-directories within DirPath into Node
        'This is the bit whcih will poxulate the treeview control with subfolders
        On Error Resume Next

        ' A node that already has children is left alone, so repeated expanding never duplicates
        ' nodes; changes on disk after the first load are not picked up.
        If Node.Nodes.Count = 0 Then
            'when a node is expanded several times - ensure that all
            'subnodes are added only once
            Dim FoundDir As String
            Dim lastBackslash As Integer

            For Each FoundDir In My.Computer.FileSystem.GetDirectories(DirPath)
                'if FoundDir contains a full path find the last bacslash and get the directory name only
                lastBackslash = Replace(FoundDir, "/", "\").LastIndexOf("\")
                Node.Nodes.Add(FoundDir.Substring(lastBackslash + 1, FoundDir.Length - lastBackslash - 1))
                Node.LastNode.Tag = FoundDir 'save full path in Tag property of TreeNode
                Node.LastNode.ImageIndex = 1
            Next
        End If
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' Blocks the UI thread for 200 ms, then lists the files of the folder in the selected
        ' node's Tag.
        System.Threading.Thread.Sleep(200) ' Sleep a bit
        fill_file_listbox2(CStr(e.Node.Tag))
    End Sub

    ''' <summary>
    ''' Returns the text after the last slash or backslash, both treated alike. For example
    ''' "C:/NC\P1.nc" gives "P1.nc"; a name with no separator comes back unchanged.
    ''' </summary>
    Private Function Base_filename(ByVal Fname As String) As String

        ' Purpose: This function returns the filename from a full path name

        Dim i As Integer
        Dim Temp_str As String
        Temp_str = Replace(Fname, "/", "\")

        i = InStr(Temp_str, "\")
        Do While i <> 0
            Temp_str = Mid(Temp_str, i + 1, Len(Temp_str))
            i = InStr(Temp_str, "\")
        Loop

        Return Temp_str

    End Function
    ''' <summary>
    ''' Returns the extension filter the client holds for the form's current machine
    ''' (Machine_index).
    ''' </summary>
    Private Function Get_file_filter(ByVal machine As Short) As String

        ' Purpose: This function gets from the server the file extension
        '           filter for files to be displayed.  The file extension
        '           filter will be used to filter the files listed.
        Dim filter As String

        filter = Form1.Client.DirectoryInfo(Machine_index).ExtensionFilter
        Return filter
    End Function
    ''' <summary>
    ''' Fast listing that shows only file names, in the order GetFiles returns them. It also makes
    ''' path the folder used by every file action.
    ''' </summary>
    Private Sub fill_file_listbox2(ByVal path As String)
        Dim i As Integer
        Dim filearray() As String
        Dim lvitems() As ListViewItem
        Dim lvitem As ListViewItem
        ' A one-element array reused for each item, holding the name for the item's first column.
        Dim items As String() = New String(0) {}

        Displayed_path = path
        SelectedPath = path
        ' Marks the list as the quick form, so the next column click switches to the detailed
        ' listing.
        ShowFileDetails = False
        Me.Cursor = Cursors.WaitCursor
        PathToShow = path 'keep a copy so that Listview1_ColumnClick can read the directory file list again
        ListView1.View = View.Details
        ListView1.Columns.Clear()
        ' No sorter is set, so items keep the order in which they are added.
        ListView1.ListViewItemSorter = Nothing
        ListView1.Columns.Add(Manage_files_captions(6), 220)
        ListView1.Columns.Add(Manage_files_captions(21), 200)
        ListView1.Items.Clear()
        If IO.Directory.Exists(path) Then
            filearray = IO.Directory.GetFiles(path)
            ' For a folder with no files this gives a zero-length array, and AddRange adds
            ' nothing.
            ReDim lvitems(filearray.Length - 1)
            For i = 0 To (filearray.Length - 1)
                items(0) = Base_filename(filearray(i))
                lvitem = New ListViewItem(items)
                ' Tag records the file's position in the GetFiles result, as text.
                lvitem.Tag = i.ToString
                lvitems(i) = lvitem
            Next
            ListView1.Items.AddRange(lvitems)
        End If
        Me.Cursor = Cursors.Default  'make the cursor normal again
    End Sub

    ''' <summary>
    ''' Detailed listing with four columns: name, last write time, size, and an untitled column
    ''' holding the minute count that date sorting uses. It starts out sorted ascending on the name
    ''' column.
    ''' </summary>
    Private Sub Fill_File_listbox(ByVal Path As String)
        Dim j As Integer = 0
        Dim fileLastModified As DateTime
        Dim fileLastModifiedString As String
        Dim fileSizeString As String
        Dim fileLength As Long
        Dim begin_date As DateTime
        Dim filearray() As String
        ' Reference point for the minute count. Month and day are both 01, so the text parses to
        ' the same date under month-first or day-first culture settings.
        Dim Start_date As String = "01/01/1980 12:00 AM"
        Dim selection As String

        begin_date = CDate(Start_date)

        Me.Cursor = Cursors.WaitCursor 'change the mouse cursor to indicate a busy state
        PathToShow = Path 'keep a copy so that Listview1_ColumnClick can read the directory file list again
        SelectedPath = Path 'ditto

        ' Fill in the listview control

        Label2.Text = Manage_files_captions(4) & SelectedPath
        ' Clear removes columns and items together, so the columns are rebuilt from scratch below.
        ListView1.Clear()
        SortColumn = 0
        ListView1.Sorting = SortOrder.Ascending
        ListView1.ListViewItemSorter = New ListViewItemComparer(0, ListView1.Sorting)
        ListView1.Columns.Add(Manage_files_captions(6), 210, HorizontalAlignment.Left)
        ListView1.Columns.Add(Manage_files_captions(7), 140, HorizontalAlignment.Left)
        ListView1.Columns.Add(Manage_files_captions(22), 100, HorizontalAlignment.Right)
        ' This untitled column receives the padded minute count; a click on the date column sorts
        ' on it instead of on the formatted date text.
        ListView1.Columns.Add("", 200, HorizontalAlignment.Right)

        'select desired extensions e.g *.* for all or *.pim for only pim files or *.pim;*.h for pim and h files
        'retrieve it from the server.  If no files found in a directory, nothing will be displayed.

        ListView1.BeginUpdate()
        selection = Form1.Client.DirectoryInfo(Machine_index).ExtensionFilter
        If selection = "" Then selection = "*.*"

        If IO.Directory.Exists(Path) Then
            filearray = IO.Directory.GetFiles(Path)
            For j = 0 To (filearray.Length - 1)
                Dim fileinfo As New System.IO.FileInfo(filearray(j))
                fileLength = fileinfo.Length
                fileSizeString = Str(fileLength)
                ' Example: a size of 1234 becomes " 1234" from Str (a leading space for the sign),
                ' which is 5 characters, so 7 spaces are added to make 12. At a fixed width, the
                ' text of a larger number orders after that of a smaller one when compared as
                ' strings.
                fileSizeString = Space((12 - Len(fileSizeString))) + fileSizeString  ' add leading spaces
                Dim Item As ListViewItem = ListView1.Items.Add(Base_filename(filearray(j)))
                fileLastModified = System.IO.File.GetLastWriteTime(filearray(j))
                ' Minutes from the reference date to the last write time; a file written one day
                ' after it gives 1440, padded to 12 characters the same way as the size.
                fileLastModifiedString = Str(DateDiff(DateInterval.Minute, begin_date, fileLastModified))
                fileLastModifiedString = Space((12 - Len(fileLastModifiedString))) + fileLastModifiedString  ' add leading spaces
                ' The visible date is the formatted local time, whose text order does not follow
                ' time order; that is why sorting uses the fourth column.
                Item.SubItems.Add(CType(fileLastModified, String))
                Item.SubItems.Add(fileSizeString)
                Item.SubItems.Add(fileLastModifiedString)
            Next j
        End If ' directory exists
        ListView1.EndUpdate()

        Me.Cursor = Cursors.Default  'make the cursor normal again

    End Sub
    ''' <summary>
    ''' Sorts the list by the clicked column, first switching from the quick listing to the detailed
    ''' one if needed.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        Dim NewColumn As Integer = 0

        ' Purpose: This procedure handles the click event.

        If Not ShowFileDetails Then
            ShowFileDetails = True
            Fill_File_listbox(PathToShow)
        End If
        If e.Column = 1 Then
            NewColumn = 3     ' user clicked on date so actually sort on hidden date field in minutes
        Else
            NewColumn = e.Column
        End If
        ' Change the sort order when same column is clicked.
        ListView1.ListViewItemSorter = New ListViewItemComparer(NewColumn, ListView1.Sorting)
        ' Example: clicking Date maps to column 3, which differs from 0, so the sort is ascending;
        ' clicking Date again finds 3 = 3 and flips the order to descending.
        If NewColumn <> SortColumn Then
            ' Determine the sort column.
            SortColumn = NewColumn
            ' Change the sort order.
            ListView1.Sorting = SortOrder.Ascending
        Else
            If ListView1.Sorting = SortOrder.Ascending Then
                ListView1.Sorting = SortOrder.Descending
            Else
                ListView1.Sorting = SortOrder.Ascending
            End If
        End If

        ' Perform the sort with these new sort options.
        ListView1.Sort()
        ' The comparer is built again after Sorting has changed, so the comparer left on the list
        ' carries the new direction.
        ListView1.ListViewItemSorter = New ListViewItemComparer(NewColumn, ListView1.Sorting)

    End Sub
    ''' <summary>
    ''' Double-click opens the selected files the same way as Button3, subject to the same security
    ''' check.
    ''' </summary>
    Private Sub ListView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDoubleClick

        'Purpose: This procedure handles the doubleclick event.
        ' Tell user if double click isn't permitted
        If Not Form1.Client.Security.EditAndCompareFilesPermitted Then
            MsgBox(Form1.Client.Caption(506)) '506 "Function not permitted due to security level."
            Exit Sub
        End If
        EditFiles()

    End Sub

    ''' <summary>
    ''' Previews the lowest-index selected item, joined to SelectedPath; with nothing selected the
    ''' pane is left as it is.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Dim Index As Integer = -1
        For Index = 0 To ListView1.Items.Count - 1
            If ListView1.Items(Index).Selected Then
                Load_Preview_Pane(SelectedPath & "\" & ListView1.Items(Index).Text)
                Exit Sub
            End If
        Next Index
    End Sub

    ''' <summary>
    ''' Opens the selected files in the editor named in the scratchpad's EditorInfo file; without
    ''' that file nothing is launched.
    ''' </summary>
    Private Sub EditFiles()
        Dim Index As Integer = 0
        Dim Temp_str As String = ""
        Dim File_list As String = ""
        Dim FilesDirectory As String = ""
        Dim original_file As String = ""
        Dim Reader As StreamReader

        For Index = 0 To ListView1.Items.Count - 1
            If ListView1.Items(Index).Selected Then
                If original_file = "" Then
                    original_file = Displayed_path & "\" & ListView1.Items(Index).Text
                End If
                ' Builds a CRLF-separated list of full paths in list order; original_file keeps
                ' the first one.
                File_list = File_list & Displayed_path & "\" & ListView1.Items(Index).Text & vbCrLf
            End If
        Next Index

        ' No selection means nothing to open.
        If File_list = "" Then Exit Sub

        If File.Exists(Form1.Client_scratchpad_directory & "\EditorInfo") Then
            Reader = New StreamReader(Form1.Client_scratchpad_directory & "\EditorInfo")
            FilesDirectory = Reader.ReadLine
            Temp_str = Reader.ReadLine
            Reader.Close()
            ' The name check ignores case. EDITOR.EXE receives every selected path through a
            ' "Files to edit" file in its own folder, which is overwritten each time. Any other
            ' program is started minimized with only the first selected path, quoted so that
            ' spaces in it survive.
            If UCase(Temp_str) = "EDITOR.EXE" Then
                TempWriter = New StreamWriter(FilesDirectory & "\Files to edit", False)
                ' WriteLine adds a line break after the list's own trailing CRLF, so the file ends
                ' with an empty line.
                TempWriter.WriteLine(File_list)
                TempWriter.Close()
                Shell(FilesDirectory & "\" & Temp_str, AppWinStyle.NormalFocus)
            Else
                Shell(FilesDirectory & "\" & Temp_str & " " & Chr(34) & original_file & Chr(34), AppWinStyle.MinimizedFocus)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the file as plain text and updates the pane's label. Any exception is swallowed, so a
    ''' file that fails to load leaves the previous text and label in place.
    ''' </summary>
    Private Sub Load_Preview_Pane(ByVal Fname As String)

        ' Purpose: This procedure displays a selected file in the preview pane.

        Try
            If File.Exists(Fname) Then
                RichTextBox1.LoadFile(Fname, RichTextBoxStreamType.PlainText)
                ' Remembered only after a successful load; the reset label reloads this file.
                RememberThisFilename = Fname
            End If
            Label3.Text = Manage_files_captions(5) & Base_filename(Fname)
        Catch
        End Try

    End Sub

    Private Sub Clear_Preview_Pane()
        RichTextBox1.Text = ""
        Label3.Text = Manage_files_captions(5)
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Tell user if edit isn't permitted
        If Not Form1.Client.Security.EditAndCompareFilesPermitted Then
            MsgBox(Form1.Client.Caption(506)) '506 "Function not permitted due to security level."
            Exit Sub
        End If
        ' Button3 opens the selected files in the editor, like a double-click, after the same
        ' security check.
        EditFiles()

    End Sub

    ''' <summary>
    ''' Button1 and Button2 switch between the two configured folder lists; each disables itself and
    ''' enables the other.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Button1.Enabled = False
        Button2.Enabled = True
        Label1.Text = Manage_files_captions(0) & Manage_files_captions(2) & MachineNameSelected
        Read_directories(True)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Button2.Enabled = False
        Button1.Enabled = True
        Label1.Text = Manage_files_captions(1) & Manage_files_captions(2) & MachineNameSelected
        Read_directories(False)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim Index As Integer = 0

        ' Puts the first selected file's full path into TextBox1, the first file for a comparison.
        For Index = 0 To ListView1.Items.Count - 1
            If ListView1.Items(Index).Selected Then
                TextBox1.Text = SelectedPath & "\" & ListView1.Items(Index).Text
                Exit For
            End If
        Next Index
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim Index As Integer = 0

        ' Puts the first selected file's full path into TextBox2, the second file for a
        ' comparison.
        For Index = 0 To ListView1.Items.Count - 1
            If ListView1.Items(Index).Selected Then
                TextBox2.Text = SelectedPath & "\" & ListView1.Items(Index).Text
                Exit For
            End If
        Next Index
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        FolderBrowserDialog1.ShowDialog()
        ' Loads the tree and the file list for the folder in the dialog when its path is
        ' non-empty.
        If FolderBrowserDialog1.SelectedPath <> "" Then
            LoadFolderTree(FolderBrowserDialog1.SelectedPath)
            fill_file_listbox2(FolderBrowserDialog1.SelectedPath)
            SelectedPath = FolderBrowserDialog1.SelectedPath
            Label2.Text = Manage_files_captions(4) & SelectedPath
        End If
        ShowFileDetails = False
    End Sub

    ''' <summary>
    ''' Compares the files named in TextBox1 and TextBox2 through EDITOR.EXE. If either box is
    ''' empty, nothing happens.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim first_target As String = ""
        Dim second_target As String = ""
        Dim shellreturn As Integer = 0
        Dim FilesDirectory As String = ""
        Dim EditingApplication As String = ""

        ' Tell user if edit isn't permitted
        If Not Form1.Client.Security.EditAndCompareFilesPermitted Then
            MsgBox(Form1.Client.Caption(506)) '506 "Function not permitted due to security level."
            Exit Sub
        End If

        If TextBox1.Text <> "" Then
            If File.Exists(TextBox1.Text) Then
                first_target = TextBox1.Text
            Else
                ' A missing first file is reported with captions 560 and 561 placed around the
                ' path, and nothing else happens.
                MsgBox(Form1.Caption(560) & TextBox1.Text & Form1.Caption(561))
                Exit Sub
            End If
            If TextBox2.Text <> "" Then
                If File.Exists(TextBox2.Text) Then
                    second_target = TextBox2.Text
                Else
                    MsgBox(Form1.Caption(560) & TextBox2.Text & Form1.Caption(561))
                    Exit Sub
                End If
                If File.Exists(Form1.Client_scratchpad_directory & "\EditorInfo") Then 'Read EditInfo (maybe modified by the user to specify a diff editor from Notepad.exe)
                    Dim Reader As New StreamReader(Form1.Client_scratchpad_directory & "\EditorInfo")
                    FilesDirectory = Reader.ReadLine
                    EditingApplication = Reader.ReadLine
                    Reader.Close()
                    ' Only EDITOR.EXE is supported for comparing; any other configured program, or
                    ' a missing EditorInfo, gets caption 562.
                    If UCase(EditingApplication) = "EDITOR.EXE" Then
                        TempWriter = New StreamWriter(FilesDirectory & "\Files to edit", False)
                        TempWriter.WriteLine(first_target)
                        TempWriter.WriteLine(second_target)
                        TempWriter.Close()
                        ' EDITOR.EXE reads the two paths, one per line, from "Files to edit";
                        ' Shell returns the new process's ID.
                        shellreturn = Shell(FilesDirectory & "\" & EditingApplication, Microsoft.VisualBasic.AppWinStyle.NormalFocus)
                    Else
                        MsgBox(Form1.Caption(562))
                    End If
                Else ' couldn't find "EditorInfo" file...Can't be sure an editor is configured ...
                    MsgBox(Form1.Caption(562))
                End If
                ' The one-second wait runs even when no program was started. shellreturn stays 0
                ' in that case, so no window is activated and no keys are sent.
                Threading.Thread.Sleep(1000)
                If shellreturn <> 0 Then
                    AppActivate(shellreturn)
                    ' In SendKeys notation % is Alt and ~ is Enter, so this sends Alt+F, P, P,
                    ' Enter. The keys go to whichever window has focus, so they rely on the
                    ' activation just before them.
                    My.Computer.Keyboard.SendKeys("%FPP~")  'set focus on Editor and load both files
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the clicked item's text, compared with the captions set in Load. Two items
    ''' with the same caption would both run the first matching case.
    ''' </summary>
    Private Sub ContextMenuStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked
        Dim Task As String = ""
        Dim Index As Integer = 0
        Dim Counter As Integer = 0

        ' Select Case evaluates Task once, so reusing Task for file paths inside the cases does
        ' not change which case runs.
        Task = e.ClickedItem.Text
        ContextMenuStrip1.Visible = False

        Select Case Task
            Case Manage_files_captions(15)  ' copy
                ' Copy clears slots 0 to 128 of the main form's file clipboard, then fills from
                ' slot 0 in list order, so the filled slots always form an unbroken run from the
                ' start.
                For Index = 0 To 128
                    Form1.ClipBoardFiles(Index) = ""
                Next Index
                Index = 0
                For Counter = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(Counter).Selected Then
                        Form1.ClipBoardFiles(Index) = SelectedPath & "\" & ListView1.Items(Counter).Text

                        Index = Index + 1
                    End If
                Next
            Case Manage_files_captions(16)  ' Paste
                ' Paste copies every non-empty slot into the current folder and then relists it.
                ' The clipboard is kept, so the same files can be pasted again elsewhere.
                For Index = 0 To 128
                    If Form1.ClipBoardFiles(Index) <> "" Then
                        Copy_file(Form1.ClipBoardFiles(Index), SelectedPath)
                    End If
                Next Index
                fill_file_listbox2(SelectedPath)
            Case Manage_files_captions(17)  ' Delete
                ' Each selected file goes through the shell delete with its dialogs; the list is
                ' rebuilt afterwards so removed names disappear.
                For Counter = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(Counter).Selected Then
                        Task = SelectedPath & "\" & ListView1.Items(Counter).Text
                        ' The shell confirmation dialog is shown, and the file goes to the recycle
                        ' bin rather than being removed outright. A No there leaves the file.
                        My.Computer.FileSystem.DeleteFile(Task, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
                    End If
                Next
                fill_file_listbox2(SelectedPath)
            Case Manage_files_captions(18)  ' Add to queue
                ' Selected files are added to the bottom of the machine's queue in list order.
                For Counter = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(Counter).Selected Then
                        Task = SelectedPath & "\" & ListView1.Items(Counter).Text
                        Form1.Client.AddToBottomOfQueue(MachineNameSelected, Task)
                    End If
                Next
                ' Setting StatusChanged to this machine's index tells the main form that its queue
                ' changed.
                Form1.StatusChanged = Machine_index
            Case Manage_files_captions(19)  ' Select All
                For Counter = 0 To ListView1.Items.Count - 1
                    ListView1.Items(Counter).Selected = True
                Next
            Case Manage_files_captions(23)  ' Rename
                ' Task ends up as the last selected item's path; the Opening handler enables
                ' Rename only when exactly one item is selected.
                For Counter = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(Counter).Selected Then
                        Task = SelectedPath & "\" & ListView1.Items(Counter).Text
                    End If
                Next
                ' The dialog form is hidden first because ShowDialog cannot be called on a form
                ' that is already visible.
                Rename_file_form.Hide()
                Rename_file_form.Label1.Text = Form1.Client.Caption(386)
                Rename_file_form.ShowDialog()
                If NewFileName <> "" Then
                    ' The new name is checked in the same folder, because RenameFile takes only a
                    ' name and keeps the file in its folder.
                    If My.Computer.FileSystem.FileExists(SelectedPath & "\" & NewFileName) = False Then
                        My.Computer.FileSystem.RenameFile(Task, NewFileName)
                        fill_file_listbox2(SelectedPath)
                    Else
                        MsgBox(Form1.Client.Caption(369)) '369 "The renamed file already exists."
                    End If
                End If
            Case Manage_files_captions(31)
                ' An item whose text equals caption 31 just relists the current folder.
                fill_file_listbox2(SelectedPath)
        End Select
    End Sub
    ''' <summary>
    ''' Works out which menu items are enabled each time the menu opens, from the clipboard, the
    ''' security settings and the current selection.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        Dim Counter As Integer = 0

        ContextMenuStrip1.Items(1).Enabled = False 'Paste

        ' Paste is enabled when at least one clipboard slot holds a path.
        For Counter = 0 To 128
            If Form1.ClipBoardFiles(Counter) <> "" Then
                ContextMenuStrip1.Items(1).Enabled = True
            End If
        Next Counter

        ContextMenuStrip1.Items(2).Enabled = False 'Delete
        ' Delete is enabled when the client's security settings permit deleting files.
        If Form1.Client.Security.DeleteFilesPermitted Then
            Counter = ListView1.SelectedItems.Count
            If Counter >= 0 Then
                ContextMenuStrip1.Items(2).Enabled = True
            End If
        End If

        ContextMenuStrip1.Items(5).Enabled = False 'rename
        ' Rename needs the rename permission and exactly one selected item.
        If Form1.Client.Security.RenameFilesPermitted Then
            Counter = ListView1.SelectedItems.Count
            If Counter = 1 Then
                ContextMenuStrip1.Items(5).Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies one file into TargetPath under its own name, asking before overwriting. Copying a
    ''' file onto itself is skipped.
    ''' </summary>
    Private Sub Copy_file(ByVal SourceFile As String, ByVal TargetPath As String)
        Dim filename As String = ""
        Dim index As Integer = 0
        Dim user_response As MsgBoxResult
        Try
            If File.Exists(SourceFile) Then
                ' LastIndexOf is zero-based and Mid is one-based, hence the +2. For "C:\NC\P1.nc",
                ' index 5 gives Mid from 7, which is "P1.nc".
                index = SourceFile.LastIndexOf("\")
                filename = Mid(SourceFile, index + 2, Len(SourceFile))
                If SourceFile <> TargetPath & "\" & filename Then
                    If File.Exists(TargetPath & "\" & filename) Then
                        ' Overwriting needs a Yes; No leaves the existing file untouched.
                        user_response = MsgBox(TargetPath & "\" & filename & vbCrLf & "File already exists.  Overwrite?", vbYesNo, "File already exists")
                        If user_response = vbYes Then
                            File.Copy(SourceFile, TargetPath & "\" & filename, True)
                        End If
                    Else
                        File.Copy(SourceFile, TargetPath & "\" & filename, False)
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any copy failure is reported in a message box, and the remaining paste slots still
            ' run.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
    End Sub

    ''' <summary>
    ''' Toggles the tool-break bar, but only while the preview holds text. Showing the bar makes the
    ''' text editable and clears all marks; hiding it makes the text read-only again.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim Index As Integer
        If RichTextBox1.TextLength <> 0 Then
            StatusStrip2.Visible = Not StatusStrip2.Visible
        End If
        If StatusStrip2.Visible = True Then
            RichTextBox1.ReadOnly = False
            ' Marks made before the bar was hidden are discarded when it is shown again.
            For Index = 0 To 4096
                Tool_break(0, Index) = 0
                Tool_break(1, Index) = 0
            Next Index
            ToolBreakIndex = 0

        Else
            RichTextBox1.ReadOnly = True
        End If

    End Sub
    ''' <summary>
    ''' Clicking a label sinks its border and starts this timer. The first tick raises all six
    ''' borders again and stops the timer, giving a one-shot press effect.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        ToolStripStatusLabel1.BorderStyle = Border3DStyle.Raised
        ToolStripStatusLabel2.BorderStyle = Border3DStyle.Raised
        ToolStripStatusLabel3.BorderStyle = Border3DStyle.Raised
        ToolStripStatusLabel4.BorderStyle = Border3DStyle.Raised
        ToolStripStatusLabel5.BorderStyle = Border3DStyle.Raised
        ToolStripStatusLabel6.BorderStyle = Border3DStyle.Raised
    End Sub

    Private Sub RenameFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenameFileToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Marks the current selection as a kept range, in red bold, unless it overlaps a range already
    ''' marked.
    ''' </summary>
    Private Sub ToolStripStatusLabel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel1.Click
        Dim myFont As Font = RichTextBox1.SelectionFont
        Dim start As Integer = 0
        Dim ending As Integer = 0
        Dim Index As Integer = 0
        Dim myStyle As FontStyle = FontStyle.Bold

        ToolStripStatusLabel1.BorderStyle = Border3DStyle.SunkenInner
        JustSearched = False
        If RichTextBox1.SelectionLength <> 0 Then 'Store most recent RichTextbox1.SelectionstartPosition and Lenght if its not already in there
            start = RichTextBox1.SelectionStart
            ending = RichTextBox1.SelectionLength + start
            ' Rejects the new range [start, ending) if it contains a marked range, lies strictly
            ' inside one, or starts before a marked range's end and runs past it. Example: with a
            ' mark at start 10, length 5 (ending at 15), a selection from 12 to 14 is rejected,
            ' while one from 15 to 20 touches but does not overlap and is accepted.
            For Index = 0 To ToolBreakIndex - 1 'Dont go off the end.  Tool_break contains desired info
                If (start < Tool_break(0, Index) And ending > Tool_break(0, Index) + Tool_break(1, Index)) Or _
                    (start < Tool_break(0, Index) + Tool_break(1, Index) And ending > Tool_break(0, Index) + Tool_break(1, Index)) Or _
                    (start > Tool_break(0, Index) And ending < Tool_break(0, Index) + Tool_break(1, Index)) Or _
                    (start <= Tool_break(0, Index) And ending >= Tool_break(0, Index) + Tool_break(1, Index)) Then
                    MsgBox(Manage_files_captions(32) & vbLf & Manage_files_captions(33), MsgBoxStyle.Exclamation, Manage_files_captions(34))
                    Timer1.Enabled = True
                    Exit Sub
                End If
            Next Index
            ' The range is stored before colouring, and collapsing the selection afterwards keeps
            ' later typing or marks from inheriting the red bold format.
            Tool_break(0, ToolBreakIndex) = RichTextBox1.SelectionStart
            Tool_break(1, ToolBreakIndex) = Len(RichTextBox1.SelectedText)
            RichTextBox1.SelectionColor = Color.Red
            RichTextBox1.SelectionFont = New Font(myFont.FontFamily, myFont.Size, myStyle)
            RichTextBox1.SelectionLength = 0
            ToolBreakIndex = ToolBreakIndex + 1
        End If
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Marks everything from the start of the text up to the caret. It acts only when nothing is
    ''' selected.
    ''' </summary>
    Private Sub ToolStripStatusLabel2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel2.Click

        Dim myFont As Font = RichTextBox1.SelectionFont
        Dim start As Integer = 0
        Dim ending As Integer = 0
        Dim Index As Integer = 0
        Dim myStyle As FontStyle = FontStyle.Bold

        ToolStripStatusLabel2.BorderStyle = Border3DStyle.SunkenInner
        JustSearched = False
        If RichTextBox1.SelectionLength = 0 Then

            ' Checks the range from 0 to the caret; a caret at 40 checks [0, 40).
            start = 0
            ending = RichTextBox1.SelectionStart
            For Index = 0 To ToolBreakIndex - 1 'Dont go off the end.  Tool_break contains desired info
                If (start < Tool_break(0, Index) And ending > Tool_break(0, Index) + Tool_break(1, Index)) Or _
                    (start < Tool_break(0, Index) + Tool_break(1, Index) And ending > Tool_break(0, Index) + Tool_break(1, Index)) Or _
                    (start > Tool_break(0, Index) And ending < Tool_break(0, Index) + Tool_break(1, Index)) Or _
                    (start <= Tool_break(0, Index) And ending >= Tool_break(0, Index) + Tool_break(1, Index)) Then
                    MsgBox(Manage_files_captions(32) & vbLf & Manage_files_captions(33), MsgBoxStyle.Exclamation, Manage_files_captions(34))
                    Timer1.Enabled = True
                    Exit Sub
                End If
            Next Index

            start = RichTextBox1.SelectionStart

            ' Selects that prefix so it can be coloured; with the caret at 40, the mark stored is
            ' start 0, length 40.
            RichTextBox1.SelectionStart = 0
            RichTextBox1.SelectionLength = start

            Tool_break(0, ToolBreakIndex) = 0
            Tool_break(1, ToolBreakIndex) = Len(RichTextBox1.SelectedText)
            RichTextBox1.SelectionColor = Color.Red
            RichTextBox1.SelectionFont = New Font(myFont.FontFamily, myFont.Size, myStyle)
            RichTextBox1.SelectionLength = 0
            ToolBreakIndex = ToolBreakIndex + 1


        End If
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Marks from the caret, or from the start of the text just found, to the end of the text.
    ''' </summary>
    Private Sub ToolStripStatusLabel3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel3.Click
        Dim myFont As Font = RichTextBox1.SelectionFont
        Dim start As Integer = 0
        Dim ending As Integer = 0
        Dim Index As Integer = 0
        Dim myStyle As FontStyle = FontStyle.Bold

        ToolStripStatusLabel3.BorderStyle = Border3DStyle.SunkenInner
        If RichTextBox1.SelectionLength = 0 Or JustSearched = True Then

            start = RichTextBox1.SelectionStart
            ending = RichTextBox1.TextLength

            For Index = 0 To ToolBreakIndex - 1 'Dont go off the end.  Tool_break contains desired info
                If (start < Tool_break(0, Index) And ending > Tool_break(0, Index) + Tool_break(1, Index)) Or _
                    (start < Tool_break(0, Index) + Tool_break(1, Index) And ending > Tool_break(0, Index) + Tool_break(1, Index)) Or _
                    (start > Tool_break(0, Index) And ending < Tool_break(0, Index) + Tool_break(1, Index)) Or _
                    (start <= Tool_break(0, Index) And ending >= Tool_break(0, Index) + Tool_break(1, Index)) Then
                    MsgBox(Manage_files_captions(32) & vbLf & Manage_files_captions(33), MsgBoxStyle.Exclamation, Manage_files_captions(34))
                    Timer1.Enabled = True
                    Exit Sub
                End If
            Next Index

            ' The stored length is the whole text length. Mid in label 6 stops at the end of the
            ' text, so the section still runs from the start to the end. Example: caret at 120 in
            ' 500 characters is stored as (120, 500) and yields 380 characters.
            RichTextBox1.SelectionLength = RichTextBox1.TextLength  'set focus in on the start of the file to the end
            Tool_break(0, ToolBreakIndex) = RichTextBox1.SelectionStart
            Tool_break(1, ToolBreakIndex) = RichTextBox1.TextLength
            RichTextBox1.SelectionColor = Color.Red
            RichTextBox1.SelectionFont = New Font(myFont.FontFamily, myFont.Size, myStyle)
            RichTextBox1.SelectionLength = 0
            ToolBreakIndex = ToolBreakIndex + 1

        End If
        JustSearched = False
        Timer1.Enabled = True
    End Sub

    Private Sub ToolStripStatusLabel4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel4.Click
        ToolStripStatusLabel4.BorderStyle = Border3DStyle.SunkenInner
        ' Shows the search dialog with this form as owner; SearchFor is read when it closes.
        Search_form.ShowDialog(Me)
        JustSearched = False

        If SearchFor <> "" Then
            ' Find searches from the start of the text, so repeated searches always select the
            ' first occurrence.
            If RichTextBox1.Find(SearchFor) >= 0 Then RichTextBox1.Select(RichTextBox1.Find(SearchFor), Len(SearchFor))
        End If
        RichTextBox1.Focus()
        ' Set last, so the next click on label 3 marks from the found text's start despite the
        ' selection.
        JustSearched = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Restores the original file text, clears every mark and re-enables the marking and search
    ''' labels, undoing a join that has not been saved yet.
    ''' </summary>
    Private Sub ToolStripStatusLabel5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel5.Click
        Dim Index As Integer

        JustSearched = False
        ToolStripStatusLabel5.BorderStyle = Border3DStyle.SunkenInner
        RichTextBox1.Text = ""
        RichTextBox1.LoadFile(RememberThisFilename, RichTextBoxStreamType.PlainText)
        For Index = 0 To 4096
            Tool_break(0, Index) = 0
            Tool_break(1, Index) = 0
        Next Index
        ToolBreakIndex = 0
        ToolBreakEditComplete = False
        ToolStripStatusLabel1.Enabled = True
        ToolStripStatusLabel2.Enabled = True
        ToolStripStatusLabel3.Enabled = True
        ToolStripStatusLabel4.Enabled = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Two-step action. Without a pending join it sorts the marks and replaces the text with just
    ''' the marked sections. On the next click it saves that text and puts it at the top of the
    ''' machine's queue.
    ''' </summary>
    Private Sub ToolStripStatusLabel6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel6.Click
        Dim Converted_File As String = ""
        Dim Section As String = ""

        JustSearched = False
        If ToolBreakEditComplete = True Then
            ' The saved file name is fixed per machine, so each save replaces the previous edited
            ' file for that machine.
            RichTextBox1.SaveFile(Form1.Server_scratchpad_directory & "\Tool Break Edited file for " & MachineNameSelected, RichTextBoxStreamType.PlainText)
            Form1.Client.AddToTopOfQueue(MachineNameSelected, Form1.Server_scratchpad_directory & "\Tool Break Edited file for " & MachineNameSelected)
            MsgBox(Manage_files_captions(37) & vbLf & Manage_files_captions(38))
            ToolBreakEditComplete = False
            ToolStripStatusLabel1.Enabled = True
            ToolStripStatusLabel2.Enabled = True
            ToolStripStatusLabel3.Enabled = True
            ToolStripStatusLabel4.Enabled = True
            RichTextBox1.Text = ""
            RichTextBox1.ReadOnly = True
            StatusStrip2.Visible = False
            For Index As Integer = 0 To 4096
                Tool_break(0, Index) = 0
                Tool_break(1, Index) = 0
            Next Index
            ToolBreakIndex = 0
            Exit Sub
        End If
        ToolStripStatusLabel6.BorderStyle = Border3DStyle.SunkenInner
        ' With no marks, the click only gives the press effect.
        If ToolBreakIndex > 0 Then
            ' Sorting by start puts the sections in text order whatever order they were marked in.
            ' For example, marks made as (120, 30) then (0, 40) are joined as (0, 40) followed by
            ' (120, 30).
            Sort_array(0, ToolBreakIndex - 1)
            For Index As Long = 0 To ToolBreakIndex - 1
                ' Offsets are zero-based and Mid is one-based, so (0, 40) takes characters 1 to
                ' 40.
                Section = Mid(RichTextBox1.Text, Tool_break(0, Index) + 1, Tool_break(1, Index))
                ' RichTextBox text separates lines with vbLf alone. A section that stops mid-line
                ' gets a line feed here, so the next section starts on its own line. An empty
                ' section adds nothing.
                If Section <> "" AndAlso Mid(Section, Len(Section), 1) <> vbLf Then Section = Section & vbLf
                Converted_File = Converted_File & Section
            Next
            For Index As Integer = 0 To 4096
                Tool_break(0, Index) = 0
                Tool_break(1, Index) = 0
            Next Index
            ToolBreakIndex = 0

            ' The joined text replaces the preview, and marking is locked until the result is
            ' saved or reset.
            RichTextBox1.Text = Converted_File
            ToolBreakEditComplete = True
            ToolStripStatusLabel1.Enabled = False
            ToolStripStatusLabel2.Enabled = False
            ToolStripStatusLabel3.Enabled = False
            ToolStripStatusLabel4.Enabled = False
            MsgBox(Manage_files_captions(35) & vbLf & Manage_files_captions(36))
        End If
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Quicksort over Tool_break entries lowbound to hibound, ordered by start offset, with each
    ''' length moved together with its start.
    ''' </summary>
    Public Sub Sort_array(ByVal lowbound As Long, ByVal hibound As Long)
        Dim pivot As Long
        Dim Left_index As Long
        Dim Right_index As Long

        Left_index = lowbound
        Right_index = hibound
        ' The "/" yields a Double, which is rounded to the nearest even whole number when used as
        ' an index: bounds 0 and 3 give 1.5, which rounds to 2, and bounds 0 and 1 give 0.5, which
        ' rounds to 0.
        pivot = Tool_break(0, (Left_index + Right_index) / 2)

        Do While Left_index < Right_index
            ' The index tests stop both scans at the bounds of the current range.
            While (Tool_break(0, Left_index) < pivot) And Left_index < hibound
                Left_index += 1
            End While

            While (pivot < Tool_break(0, Right_index)) And Right_index > lowbound
                Right_index -= 1
            End While

            ' Start and length are swapped as a pair so each range stays intact.
            If Left_index <= Right_index Then
                Dim Temp_start As Long = Tool_break(0, Left_index)
                Dim Temp_length As Long = Tool_break(1, Left_index)
                Tool_break(0, Left_index) = Tool_break(0, Right_index)
                Tool_break(1, Left_index) = Tool_break(1, Right_index)
                Tool_break(0, Right_index) = Temp_start
                Tool_break(1, Right_index) = Temp_length

                Left_index += 1
                Right_index -= 1
            End If

        Loop

        ' Recurses into whichever side still holds more than one entry.
        If lowbound < Right_index Then Sort_array(lowbound, Right_index)
        If Left_index < hibound Then Sort_array(Left_index, hibound)

    End Sub
End Class
