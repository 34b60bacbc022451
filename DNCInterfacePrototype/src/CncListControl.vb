' A user control that shows CNC machines as owner-drawn list rows and turns selection,
' double-click and context-menu choices into events and port commands. Each row is a CncListItem
' value stored directly in ListBox1.Items; callers add, replace and remove rows by index or by
' CncName, and DrawItemHandler paints each row from that value at the fixed height
' MeasureItemHandler gives. SelectedIndexChanged keeps RightClickSelection in step with the
' selected row's name before raising ItemSelected. The context menu is rebuilt on every opening
' and its items are enabled from the port status of the row at Form1.MachineSelected - 1. A click
' is matched by its text against Form1.Caption entries and becomes a flag on
' Form1.Client.PortCommand, a queue clear or a launched helper program.
Option Explicit On
Option Strict On

Imports System.Drawing
Imports System.Collections
Imports System.Diagnostics

Public Class CncListControl

    ''' <summary>
    ''' Both events pass a copy of the stored structure, so a handler that changes it alters nothing
    ''' in the list until the value is passed back through UpdateItem.
    ''' </summary>
    Event ItemSelected(ByVal selectedIndex As Integer, ByVal selectedItem As CncListItem)
    Event ItemDoubleClick(ByVal selectedIndex As Integer, ByVal selectedItem As CncListItem)
    Private internalFilterString As String = ""
    ''' <summary>
    ''' Brushes that DrawItemHandler uses to fill unselected and selected rows; the constructor sets
    ''' only the background to white, and the selected brush is taken from ListSelectedColor.
    ''' </summary>
    Private internalBackgroundColor, internalSelectedColor As Brush
    ' The fonts of an item's text, made once and used by every draw.
    Private ReadOnly NameFont As New Font(FontFamily.GenericSansSerif, 16, FontStyle.Bold)
    Private ReadOnly LineFont As New Font(FontFamily.GenericSansSerif, 8, FontStyle.Regular)
    Private ReadOnly QueueFont As New Font(FontFamily.GenericSansSerif, 12, FontStyle.Bold)
    Private ReadOnly InboxFont As New Font(FontFamily.GenericSansSerif, 12, FontStyle.Regular)

    ''' <summary>
    ''' Name of the selected row, written by SelectedIndexChanged and emptied by Unselect or when
    ''' the selection drops to -1.
    ''' </summary>
    Public RightClickSelection As String

    ''' <summary>
    ''' DrawItemHandler picks the status image from this value and ContextMenuStrip1_Opening enables
    ''' menu items from it; Error_Occured is -1 while the others run from 0 to 7.
    ''' </summary>
    Enum PortStatusType As Short
        Closed = 0
        Idle = 1
        Closing = 2
        Opening = 3
        Sending = 4
        Receiving = 5
        DNC = 6
        Terminal = 7
        Error_Occured = -1
    End Enum

    Enum MonitoringStatusType As Short
        Disconnected = 0
        Idle = 1
        Running = 2
        Paused = 3
        Alarm = 4
        No_Monitoring = -1
    End Enum

    ''' <summary>
    ''' A value type, so reading a row out of Items gives a copy; to change a row, build or edit a
    ''' value and write it back with UpdateItem.
    ''' </summary>
    Structure CncListItem
        Dim CncName As String
        Dim PortStatus As PortStatusType
        Dim MonitoringStatus As MonitoringStatusType
        Dim Line2 As String
        Dim Line3 As String
        ''' <summary>
        ''' GetQueueCount counts only the entries that are neither Nothing nor empty.
        ''' </summary>
        Dim QueueList() As String
        ''' <summary>
        ''' DrawItemHandler shows -1 as a missing inbox and any other value as a file count.
        ''' </summary>
        Dim InfileCount As Short
        Dim Visible As Boolean
        Dim Selected As Boolean

        ''' <summary>
        ''' InfileCount is not set here, so a freshly built item has 0 inbox files until the caller
        ''' assigns it.
        ''' </summary>
        Sub New(ByVal inCncName As String, ByVal inPortStatus As PortStatusType, ByVal inLine2 As String, ByVal inLine3 As String, ByVal inQueueList() As String,
            ByVal inVisible As Boolean, ByVal inSelected As Boolean, ByVal inMonitoringStatus As MonitoringStatusType)

            CncName = inCncName
            PortStatus = inPortStatus
            QueueList = inQueueList
            MonitoringStatus = inMonitoringStatus
            Line2 = inLine2
            Line3 = inLine3
            Selected = inSelected
            Visible = inVisible

        End Sub

    End Structure


    Public Property ListBGColor() As Brush
        Get
            Return Me.internalBackgroundColor
        End Get
        Set(ByVal colorValue As Brush)
            Me.internalBackgroundColor = colorValue
        End Set
    End Property
    Public Property ListSelectedColor() As Brush
        Get
            Return Me.internalSelectedColor
        End Get
        Set(ByVal colorValue As Brush)
            Me.internalSelectedColor = colorValue
        End Set
    End Property

    ''' <summary>
    ''' With no selection this returns a placeholder with an empty name, Closed port, Disconnected
    ''' monitoring and a one-slot queue holding "", which GetQueueCount counts as 0 files.
    ''' </summary>
    Public ReadOnly Property CurrentItem() As CncListItem
        Get
            Dim tempCncItem As CncListItem
            If Me.ListBox1.SelectedIndex >= 0 Then
                tempCncItem = CType(Me.ListBox1.SelectedItem, CncListItem)
            Else
                Dim queueTempList(0) As String
                queueTempList(0) = ""
                tempCncItem = New CncListItem("", PortStatusType.Closed, "", "", queueTempList, False, False, MonitoringStatusType.Disconnected)
            End If
            Return (tempCncItem)
        End Get
    End Property

    ''' <summary>
    ''' Pair with EndUpdate around a batch of AddItem calls so the list repaints once instead of
    ''' once per item.
    ''' </summary>
    Public Sub BeginUpdate()
        Me.ListBox1.BeginUpdate()
    End Sub

    Public Sub EndUpdate()
        Me.ListBox1.EndUpdate()
    End Sub

    Public Sub Unselect()
        Me.ListBox1.ClearSelected()
        RightClickSelection = ""
    End Sub

    Public Sub AddItem(ByVal inNewItem As CncListItem)
        Me.ListBox1.Items.Add(inNewItem)
    End Sub

    Public Sub ClearItems()
        Me.ListBox1.Items.Clear()
    End Sub

    ''' <summary>
    ''' The Items collection throws for an index outside 0 to Count - 1; Refresh repaints every row,
    ''' not only the replaced one.
    ''' </summary>
    Public Sub UpdateItem(ByVal inItemIndex As Integer, ByVal updatedItem As CncListItem)
        Me.ListBox1.Items(inItemIndex) = updatedItem
        Me.ListBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Only the first row whose CncName matches is replaced; if no name matches, nothing changes.
    ''' </summary>
    Public Sub UpdateItem(ByVal inItemName As String, ByVal updatedItem As CncListItem)
        Dim tempItem As CncListItem
        For i = 0 To Me.ListBox1.Items.Count - 1
            tempItem = CType(Me.ListBox1.Items(i), CncListItem)
            If tempItem.CncName = inItemName Then
                Me.ListBox1.Items(i) = updatedItem
                Me.ListBox1.Refresh()
                Exit For
            End If
        Next i
    End Sub

    ''' <summary>
    ''' An index outside the list is ignored rather than raising an error.
    ''' </summary>
    Public Sub DeleteItem(ByVal inItemIndex As Integer)
        If inItemIndex >= 0 AndAlso inItemIndex < Me.ListBox1.Items.Count Then
            Me.ListBox1.Items.RemoveAt(inItemIndex)
        End If
    End Sub

    Public Sub DeleteItem(ByVal inItemName As String)
        Dim tempItem As CncListItem
        ' The loop bound is fixed when the loop starts, so Exit For after the removal is what
        ' stops later passes from reading beyond the shortened list; only the first match is
        ' removed.
        For i = 0 To Me.ListBox1.Items.Count - 1
            tempItem = CType(Me.ListBox1.Items(i), CncListItem)
            If tempItem.CncName = inItemName Then
                Me.ListBox1.Items.RemoveAt(i)
                Exit For
            End If
        Next i
    End Sub

    Public WriteOnly Property FilterString() As String
        Set(ByVal value As String)
            internalFilterString = ""
        End Set
    End Property

    ''' <summary>
    ''' The list box is sized to fill the control, and the repaint is needed because the counts are
    ''' placed from each row's right edge.
    ''' </summary>
    Private Sub CncListControl_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        Me.ListBox1.Size = Me.Size
        Me.ListBox1.Refresh()
    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox1.DoubleClick
        If Me.ListBox1.SelectedIndex >= 0 Then
            RaiseEvent ItemDoubleClick(Me.ListBox1.SelectedIndex, CType(Me.ListBox1.Items(Me.ListBox1.SelectedIndex), CncListItem))
        End If
    End Sub

    ''' <summary>
    ''' The setter swallows any exception from an invalid index, so setting 10 on a three-row list
    ''' leaves the selection as it was.
    ''' </summary>
    Public Property SelectedIndex() As Integer
        Get
            Return Me.ListBox1.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            Try
                Me.ListBox1.SelectedIndex = value
            Catch ex As Exception
            End Try
        End Set
    End Property

    Public ReadOnly Property SelectedCncName() As String
        Get
            If Me.ListBox1.SelectedIndex >= 0 Then
                Return CType(Me.ListBox1.Items(Me.ListBox1.SelectedIndex), CncListItem).CncName
            Else
                Return ""
            End If

        End Get
    End Property

    Private Sub ListBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then
            If Me.RightClickSelection <> "" Then
            End If
        End If

    End Sub

    ''' <summary>
    ''' RightClickSelection is updated before ItemSelected is raised, so handlers that read it see
    ''' the newly selected name.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedIndex >= 0 Then
            RightClickSelection = CType(Me.ListBox1.Items(Me.ListBox1.SelectedIndex), CncListItem).CncName
            RaiseEvent ItemSelected(Me.ListBox1.SelectedIndex, CType(Me.ListBox1.Items(Me.ListBox1.SelectedIndex), CncListItem))
        Else
            RightClickSelection = ""
        End If

    End Sub

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        internalBackgroundColor = Brushes.White

        ' Add any initialization after the InitializeComponent() call.
        AddHandler ListBox1.DrawItem, AddressOf DrawItemHandler
        AddHandler ListBox1.MeasureItem, AddressOf MeasureItemHandler

    End Sub


    ''' <summary>
    ''' Lays out one 75-pixel row: a 50x50 status image at left, the name in large bold type, two
    ''' small text lines under it, and the queue and inbox counts placed 160 pixels in from the
    ''' right edge.
    ''' </summary>
    Private Sub DrawItemHandler(ByVal sender As Object, ByVal e As DrawItemEventArgs)
        ' Draw the background of the ListBox control for each item.
        e.DrawBackground()
        ' An empty list is drawn with index -1, which has no item.
        If e.Index < 0 Then Exit Sub
        Dim thisItem As CncListItem = CType(ListBox1.Items(e.Index), CncListItem)

        ' A selected row gets three black rectangles inset by 0, 1 and 2 pixels to form a thick
        ' border; their heights shrink by 1, 3 and 5 so each bottom edge lands inside the row, at
        ' Top + Height - 1, - 2 and - 3.
        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            e.Graphics.FillRectangle(Me.internalSelectedColor, New Rectangle(e.Bounds.Left, e.Bounds.Top, e.Bounds.Width, e.Bounds.Height))
            e.Graphics.DrawRectangle(Pens.Black, New Rectangle(e.Bounds.Left + 2, e.Bounds.Top + 2, e.Bounds.Width - 4, e.Bounds.Height - 5))
            e.Graphics.DrawRectangle(Pens.Black, New Rectangle(e.Bounds.Left + 1, e.Bounds.Top + 1, e.Bounds.Width - 2, e.Bounds.Height - 3))
            e.Graphics.DrawRectangle(Pens.Black, New Rectangle(e.Bounds.Left, e.Bounds.Top, e.Bounds.Width, e.Bounds.Height - 1))
        Else
            e.Graphics.FillRectangle(Me.internalBackgroundColor, New Rectangle(e.Bounds.Left, e.Bounds.Top, e.Bounds.Width, e.Bounds.Height))
        End If

        'Line 1
        e.Graphics.DrawString(thisItem.CncName, NameFont, Brushes.Black, e.Bounds.Left + 68, 5 + e.Bounds.Top)

        'Line 2
        e.Graphics.DrawString(thisItem.Line2, LineFont, Brushes.Black, e.Bounds.Left + 70, e.Bounds.Top + 30)

        'Line 3
        e.Graphics.DrawString(thisItem.Line3, LineFont, Brushes.Black, e.Bounds.Left + 70, e.Bounds.Top + 45)

        Dim queueNum As Int16 = GetQueueCount(thisItem.QueueList)
        Dim queueInfile As String = ""
        ' Picks the singular wording only for exactly one file: 1 gives "1 file in queue", while 0
        ' or 3 give "0 files in queue" or "3 files in queue".
        If queueNum = 1 Then
            queueInfile = "1 file in queue"
        Else
            queueInfile = queueNum.ToString.Trim & " files in queue"
        End If
        e.Graphics.DrawString(queueInfile, QueueFont, Brushes.Black, e.Bounds.Right - 160, e.Bounds.Top + 8)

        Dim infileCount As Int16 = thisItem.InfileCount
        If infileCount = -1 Then
            queueInfile = "Inbox doesn't exist"
        Else
            ' Str puts a leading space before a non-negative number, so 4 is drawn as " 4 Inbox
            ' files".
            queueInfile = Str(infileCount) & " Inbox files"
        End If

        e.Graphics.DrawString(queueInfile, InboxFont, Brushes.Red, e.Bounds.Right - 160, e.Bounds.Top + 32)

        Dim thisImage As Image

        ' Opening and Idle share the blue image; Closed, Closing and Error_Occured all fall
        ' through to the black image.
        If thisItem.PortStatus = PortStatusType.Opening Or thisItem.PortStatus = PortStatusType.Idle Then
            thisImage = ImageList1.Images("BlueBall.jpg")

        ElseIf thisItem.PortStatus = PortStatusType.Receiving Then
            thisImage = ImageList1.Images("RedBall.jpg")

        ElseIf thisItem.PortStatus = PortStatusType.Sending Then
            thisImage = ImageList1.Images("GreenBall.jpg")

        ElseIf thisItem.PortStatus = PortStatusType.DNC Then
            thisImage = ImageList1.Images("GreenBall-DNC.jpg")

        ElseIf thisItem.PortStatus = PortStatusType.Terminal Then
            thisImage = ImageList1.Images("YellowBall.jpg")
        Else
            thisImage = ImageList1.Images("BlackBall.jpg")
        End If

        ' The image is scaled into a 50x50 square 10 pixels in from the row's top-left corner.
        e.Graphics.DrawImage(thisImage, e.Bounds.Left + 10, e.Bounds.Top + 10, 50, 50)


    End Sub

    Private Sub MeasureItemHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs)
        ' Every row gets the same height, which the fixed text offsets in DrawItemHandler are
        ' placed within.
        e.ItemHeight = 75
    End Sub

    ''' <summary>
    ''' Counts the entries that are neither Nothing nor empty, so {"a", "", Nothing, "b"} gives 2; a
    ''' Nothing array throws on Length, which is caught, and 0 is returned.
    ''' </summary>
    Private Function GetQueueCount(ByVal inQueueList() As String) As Int16
        Dim queueCount As Int16 = 0

        Try
            For i = 0 To inQueueList.Length - 1
                If inQueueList(i) <> vbNullString AndAlso inQueueList(i) <> "" Then
                    queueCount += 1S
                End If
            Next i

        Catch ex As Exception
        End Try

        Return queueCount

    End Function

    ''' <summary>
    ''' Menu items are matched by their text against Form1.Caption, so those captions must be
    ''' distinct. Any exception raised while handling the click is shown in a message box.
    ''' </summary>
    Private Sub ContextMenuStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked

        ' Path of the helper program that the Caption(26) item launches.
        Dim client_ulp_file As String = Form1.Client_scratchpad_directory & "\Cycle_time_pro.exe"

        Try

            ' MachineSelected is 1-based and a value below 1 means no machine, so every array
            ' index below uses MachineSelected - 1.
            If Form1.MachineSelected < 1 Then Exit Sub

            Dim menuText As String
            menuText = e.ClickedItem.Text

            Select Case menuText
                Case Form1.Caption(13)
                    ' These cases only set a flag on the machine's PortCommand entry; nothing here
                    ' waits for the port to act on it.
                    Form1.Client.PortCommand(Form1.MachineSelected - 1).OpenPort = True
                Case Form1.Caption(14)
                    Form1.Client.PortCommand(Form1.MachineSelected - 1).ClosePort = True
                Case Form1.Caption(12)
                    Form1.Client.PortCommand(Form1.MachineSelected - 1).ResetPort = True
                Case Form1.Caption(18)
                    Form1.Client.PortCommand(Form1.MachineSelected - 1).HaltResetPort = True
                Case Form1.Caption(19)
                    Form1.Client.PortCommand(Form1.MachineSelected - 1).SendNow = True
                Case Form1.Caption(24)
                    Form1.Client.ClearQueue(Form1.Client.Machine_list(Form1.MachineSelected - 1))
                    ' StatusChanged receives the 0-based machine index after the queue for that
                    ' machine's name is cleared.
                    Form1.StatusChanged = Form1.MachineSelected - 1
                Case Form1.Caption(26) 'tool timing command for monitoring process
                    ' The program path is quoted and followed by one quoted argument made of the
                    ' machine name, a "|" and the server scratchpad directory; Wait is False, so
                    ' the handler returns without waiting for the program.
                    Shell("""" & client_ulp_file & """ """ _
                                             & Form1.Client.Machine_list(Form1.MachineSelected - 1) & "|" & Form1.Server_scratchpad_directory & """", AppWinStyle.NormalFocus, False)

            End Select

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' Items are rebuilt in a fixed order, and the enabling code below addresses them by
        ' position: 0 open, 1 close, 2 reset, 3 halt-reset, 4 send-now, 5 clear queue, 6 tool
        ' timing.
        ContextMenuStrip1.Items.Clear()
        ContextMenuStrip1.Items.Add(Form1.Caption(13))
        ContextMenuStrip1.Items.Add(Form1.Caption(14))
        ContextMenuStrip1.Items.Add(Form1.Caption(12))
        ContextMenuStrip1.Items.Add(Form1.Caption(18))
        ContextMenuStrip1.Items.Add(Form1.Caption(19))
        ContextMenuStrip1.Items.Add(Form1.Caption(24))
        ContextMenuStrip1.Items.Add(Form1.Caption(26))

        ' With no machine selected, all seven items are disabled and the status checks are
        ' skipped.
        If Form1.MachineSelected < 1 Then
            ContextMenuStrip1.Items(0).Enabled = False
            ContextMenuStrip1.Items(1).Enabled = False
            ContextMenuStrip1.Items(2).Enabled = False
            ContextMenuStrip1.Items(3).Enabled = False
            ContextMenuStrip1.Items(4).Enabled = False
            ContextMenuStrip1.Items(5).Enabled = False
            ContextMenuStrip1.Items(6).Enabled = False
            Exit Sub
        End If

        ' The row is found from Form1.MachineSelected, not from ListBox1's own selection, so the
        ' two must share the same ordering.
        Dim thisItem As CncListItem = CType(Me.ListBox1.Items(Form1.MachineSelected - 1), CncListItem)

        ' Each PortStatusType value matches exactly one of the blocks that follow, and each block
        ' sets items 0 to 4; for Closed, only open (0) and halt-reset (3) stay enabled.
        If thisItem.PortStatus = PortStatusType.Closed Then
            ContextMenuStrip1.Items(0).Enabled = True
            ContextMenuStrip1.Items(1).Enabled = False
            ContextMenuStrip1.Items(2).Enabled = False
            ContextMenuStrip1.Items(3).Enabled = True
            ContextMenuStrip1.Items(4).Enabled = False
        End If

        If thisItem.PortStatus = PortStatusType.Idle Then
            ContextMenuStrip1.Items(0).Enabled = False
            ContextMenuStrip1.Items(1).Enabled = True
            ContextMenuStrip1.Items(2).Enabled = True
            ContextMenuStrip1.Items(3).Enabled = True
            ContextMenuStrip1.Items(4).Enabled = True
        End If

        If thisItem.PortStatus = PortStatusType.Sending Then
            ContextMenuStrip1.Items(0).Enabled = False
            ContextMenuStrip1.Items(1).Enabled = False
            ContextMenuStrip1.Items(2).Enabled = True
            ContextMenuStrip1.Items(3).Enabled = True
            ContextMenuStrip1.Items(4).Enabled = True
        End If

        If thisItem.PortStatus = PortStatusType.Receiving Then
            ContextMenuStrip1.Items(0).Enabled = False
            ContextMenuStrip1.Items(1).Enabled = False
            ContextMenuStrip1.Items(2).Enabled = True
            ContextMenuStrip1.Items(3).Enabled = True
            ContextMenuStrip1.Items(4).Enabled = True
        End If

        If thisItem.PortStatus = PortStatusType.DNC Then
            ContextMenuStrip1.Items(0).Enabled = False
            ContextMenuStrip1.Items(1).Enabled = False
            ContextMenuStrip1.Items(2).Enabled = True
            ContextMenuStrip1.Items(3).Enabled = True
            ContextMenuStrip1.Items(4).Enabled = True
        End If

        If thisItem.PortStatus = PortStatusType.Error_Occured Then
            ContextMenuStrip1.Items(0).Enabled = False
            ContextMenuStrip1.Items(1).Enabled = False
            ContextMenuStrip1.Items(2).Enabled = True
            ContextMenuStrip1.Items(3).Enabled = True
            ContextMenuStrip1.Items(4).Enabled = True
        End If

        If thisItem.PortStatus = PortStatusType.Opening Then
            ContextMenuStrip1.Items(0).Enabled = False
            ContextMenuStrip1.Items(1).Enabled = False
            ContextMenuStrip1.Items(2).Enabled = False
            ContextMenuStrip1.Items(3).Enabled = True
            ContextMenuStrip1.Items(4).Enabled = False
        End If

        If thisItem.PortStatus = PortStatusType.Closing Then
            ContextMenuStrip1.Items(0).Enabled = False
            ContextMenuStrip1.Items(1).Enabled = False
            ContextMenuStrip1.Items(2).Enabled = False
            ContextMenuStrip1.Items(3).Enabled = False
            ContextMenuStrip1.Items(4).Enabled = False
        End If
        If thisItem.PortStatus = PortStatusType.Terminal Then
            ContextMenuStrip1.Items(0).Enabled = False
            ContextMenuStrip1.Items(1).Enabled = False
            ContextMenuStrip1.Items(2).Enabled = False
            ContextMenuStrip1.Items(3).Enabled = False
            ContextMenuStrip1.Items(4).Enabled = False
        End If

        ' Clear queue is offered only when the first queue slot for this machine holds a file
        ' name.
        If Form1.Client.Queue(Form1.MachineSelected - 1, 0) <> "" Then
            ContextMenuStrip1.Items(5).Enabled = True
        Else
            ContextMenuStrip1.Items(5).Enabled = False
        End If
        ' This check runs after the status blocks, so it disables reset and halt-reset even for a
        ' status that enabled them.
        If Form1.Client.Security.ResetDncWindowPermitted = False Then
            ContextMenuStrip1.Items(2).Enabled = False
            ContextMenuStrip1.Items(3).Enabled = False
        End If

        ' When DisplayMonitoringData is false, item 6 keeps the enabled state it had when it was
        ' added; otherwise it is enabled only if the file "Monitor file for " followed by the
        ' machine name exists in the server scratchpad directory.
        If Form1.Client.Security.DisplayMonitoringData = True Then
            If System.IO.File.Exists(Form1.Server_scratchpad_directory & "\Monitor file for " & thisItem.CncName) _
                Then
                ContextMenuStrip1.Items(6).Enabled = True
            Else
                ContextMenuStrip1.Items(6).Enabled = False
            End If
        End If

    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click

    End Sub

    Private Sub HaltResetToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HaltResetToolStripMenuItem.Click

    End Sub


End Class
