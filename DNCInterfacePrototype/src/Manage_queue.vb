' Lets the user reorder, delete and clear the file queue of one machine, then write it back.
' Read_queue_list copies the 129 slots of Form1.Client.Queue for MachineSelected into a
' three-column list (name, folder, last write time) and into a snapshot. The button handlers
' change only the list rows, and Button6 writes the rows back in order and calls WriteToQueue.
' Timer1 watches the port status and marks the first row as being sent, which shields it from
' moving, deleting and clearing. Timer2 reloads the list whenever the live queue no longer matches
' the snapshot. The caller must set the captions and machine fields before the form loads.
Imports System.IO

Public Class Manage_queue
    ''' <summary>
    ''' Row index into Form1.Client.Queue and PortStatus. Read at load and on every tick, so it must
    ''' be set before the form is shown.
    ''' </summary>
    Public MachineSelected As Integer = 0
    ''' <summary>
    ''' Appended to the window title and passed to WriteToQueue on save.
    ''' </summary>
    Public MachineNameSelected As String = ""
    ''' <summary>
    ''' Indices 0 to 11 are read: title prefix, seven button texts, three column headers, and the
    ''' message shown when the row being sent is clicked.
    ''' </summary>
    Public Manage_queue_captions(0 To 20) As String
    ''' <summary>
    ''' Set by Timer1 while the port status shows the first row is being sent. While true, row 0
    ''' cannot be moved, deleted or cleared.
    ''' </summary>
    Private Sending As Boolean = False
    Private ChangesInProgress As Boolean = False
    ''' <summary>
    ''' Snapshot of the queue slots as last loaded. Timer2 compares it with the live queue to detect
    ''' outside changes.
    ''' </summary>
    Private TempQueue(0 To 128) As String


    Private Sub Manage_queue_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the locks and the open flag that the Load handler set on Form1.
        Form1.Unselect_Functions()
        Form1.LockControls = False
        Form1.Manage_queue_form_open = False
    End Sub

    Private Sub Manage_queue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Form1.LockControls = True
        Form1.Manage_queue_form_open = True
        ' The caption comes first and the machine name is appended directly after it, so any
        ' separator has to be inside the caption.
        Me.Text = Manage_queue_captions(0) & MachineNameSelected
        Button1.Text = Manage_queue_captions(1)
        Button2.Text = Manage_queue_captions(2)
        Button3.Text = Manage_queue_captions(3)
        Button4.Text = Manage_queue_captions(4)
        Button5.Text = Manage_queue_captions(5)
        Button6.Text = Manage_queue_captions(6)
        Button7.Text = Manage_queue_captions(7)
        ListView1.Columns.Add(Manage_queue_captions(8), 180)
        ListView1.Columns.Add(Manage_queue_captions(9), 180)
        ListView1.Columns.Add(Manage_queue_captions(10), 300)

        Call Read_queue_list()


    End Sub

    Sub Read_queue_list()
        Dim dt As Date
        Dim Fname, Fname2 As String
        Dim A As Integer = 0

        Fname = ""
        Fname2 = ""
        ChangesInProgress = False

        For A = 0 To 128
            TempQueue(A) = ""
        Next

        ListView1.Items.Clear()

        For A = 0 To 128
            ' A filled slot becomes a row. An empty string marks a free slot, and free slots may
            ' sit between filled ones.
            Fname = Form1.Client.Queue(MachineSelected, A)
            TempQueue(A) = Fname
            If Fname <> "" Then
                ' Empty slots get no row, so the row just added is the last one, not Items(A).
                Dim Item As ListViewItem = ListView1.Items.Add(Base_Filename(Fname))
                Item.SubItems.Add(Directory_of(Fname))
                ' Drip-fed entries carry the suffix " (DRIP FEED)". It is removed only for the
                ' file check, and the name column keeps it, so a save writes the suffix back
                ' unchanged.
                If InStr(Fname, " (DRIP FEED)") <> 0 Then
                    Fname2 = Mid(Fname, 1, InStr(Fname, " (DRIP FEED)") - 1)
                Else
                    Fname2 = Fname
                End If
                If File.Exists(Fname2) = True Then
                    dt = File.GetLastWriteTime(Fname2)
                    Item.SubItems.Add(CStr(dt))
                Else
                    Item.SubItems.Add("(File does not exist)")
                End If
            End If
        Next

        ' The buttons enabled here depend on how many rows exist: none, one (only Up All, Delete
        ' and Clear All, unless sending) or several.
        If ListView1.Items.Count = 0 Then
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = False
            Button5.Enabled = False
        End If

        If ListView1.Items.Count = 1 Then
            If Sending Then
                Button1.Enabled = False
                Button2.Enabled = False
                Button3.Enabled = False
                Button4.Enabled = False
                Button5.Enabled = False
            Else
                Button1.Enabled = False
                Button2.Enabled = False
                Button3.Enabled = True
                Button4.Enabled = True
                Button5.Enabled = True
            End If
        End If

        ' A fresh load has nothing to save. Save is enabled again by the first edit.
        Button6.Enabled = False

        If ListView1.Items.Count = 2 Then
            If Sending Then
            End If
        End If

        ' Two or more rows: the buttons that fewer rows disabled are enabled again.
        If ListView1.Items.Count > 1 Then
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
            Button4.Enabled = True
            Button5.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Mid is 1-based and LastIndexOf is 0-based, so A + 2 starts just after the last backslash.
    ''' For "C:\NC\part.nc", A is 5 and the result is "part.nc". A path with no backslash gives "".
    ''' </summary>
    Private Function Base_Filename(ByVal Fname As String)
        Base_Filename = ""
        If InStr(Fname, "\") <> 0 Then
            Dim A As Integer = Fname.LastIndexOf("\")
            Base_Filename = Mid(Fname, A + 2, Len(Fname))
        End If
    End Function

    ''' <summary>
    ''' Returns the text before the last backslash. For "C:\NC\part.nc", A is 5 and Mid takes the
    ''' first 5 characters, "C:\NC". Button6 joins the name back on with a backslash.
    ''' </summary>
    Private Function Directory_of(ByVal Fname As String)
        Directory_of = ""
        If InStr(Fname, "\") <> 0 Then
            Dim A As Integer = Fname.LastIndexOf("\")
            Directory_of = Mid(Fname, 1, A)
        End If
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'UP
        Dim A As Integer = 0
        Button6.Enabled = True
        For A = 0 To ListView1.Items.Count - 1
            If ListView1.Items(A).Selected = True Then
                ' While sending, row 1 may not rise, so row 0 keeps the file in transfer.
                If Sending = False Then
                    If A > 0 Then
                        Call SwapItems(A, A - 1)
                        ListView1.Items(A - 1).Selected = True
                        Exit For
                    End If
                Else
                    If A > 1 Then
                        Call SwapItems(A, A - 1)
                        ListView1.Items(A - 1).Selected = True
                        Exit For
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'DOWN
        Dim A As Integer = 0
        Button6.Enabled = True
        For A = 0 To ListView1.Items.Count - 1
            If ListView1.Items(A).Selected = True Then
                ' Moves only the first selected row and stops. While sending, row 0 stays in
                ' place.
                If Sending = False Then
                    If A >= 0 Then
                        If ListView1.Items.Count > A + 1 Then
                            Call SwapItems(A, A + 1)
                            ListView1.Items(A + 1).Selected = True
                            Exit For
                        End If
                    End If
                Else
                    If A > 0 Then
                        If ListView1.Items.Count > A + 1 Then
                            Call SwapItems(A, A + 1)
                            ListView1.Items(A + 1).Selected = True
                            Exit For
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub ListView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.Click
        ' Row 0 cannot be selected while its file is being sent. The user is told why, and the
        ' selection is removed.
        If ListView1.Items(0).Selected = True AndAlso Sending Then
            MsgBox(Manage_queue_captions(11))
            If ListView1.Items.Count Then
                ListView1.Items(0).Selected = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swaps only the texts of the three columns, so the ListViewItem objects stay at their
    ''' indices. Each row built by Read_queue_list has subitems 1 and 2.
    ''' </summary>
    Private Sub SwapItems(ByVal n As Integer, ByVal n1 As Integer)
        Dim Temp1 As String = ListView1.Items(n).Text
        Dim Temp2 As String = ListView1.Items(n).SubItems(1).Text
        Dim Temp3 As String = ListView1.Items(n).SubItems(2).Text
        ListView1.Items(n).Text = ListView1.Items(n1).Text
        ListView1.Items(n).SubItems(1).Text = ListView1.Items(n1).SubItems(1).Text
        ListView1.Items(n).SubItems(2).Text = ListView1.Items(n1).SubItems(2).Text
        ListView1.Items(n1).Text = Temp1
        ListView1.Items(n1).SubItems(1).Text = Temp2
        ListView1.Items(n1).SubItems(2).Text = Temp3
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim S As String = Form1.Client.PortStatus(MachineSelected)
        If ListView1.Items.Count <> 0 Then
            ' The port status is treated as sending when it contains Form1.Caption(53).
            If InStr(S, Form1.Caption(53)) <> 0 Then
                ListView1.Items(0).BackColor = Color.LightGreen
                ListView1.Items(0).Selected = False
                Sending = True
            Else
                ListView1.Items(0).BackColor = Color.White
                Sending = False
            End If
        End If

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'DELETE
        Dim A As Integer = 0
        Button6.Enabled = True
        For A = 0 To ListView1.Items.Count - 1
            ' Removes the first selected row, unless that row is row 0 while it is being sent.
            ' Then the row that shifted into its index is selected.
            If (ListView1.Items(A).Selected = True) AndAlso ((A <> 0) Or (Sending = False)) Then
                ListView1.Items(A).Remove()
                If ListView1.Items.Count > A Then
                    ListView1.Items(A).Selected = True
                End If
                Exit For
            End If
        Next
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Up All
        Dim A As Integer = 0
        Button6.Enabled = True
        If Sending = False AndAlso ListView1.Items.Count > 0 Then
            ' Copies each row's texts from the row below, then drops the last row. The net effect
            ' removes the first entry: rows A, B, C become B, C.
            For A = 0 To ListView1.Items.Count - 2
                ListView1.Items(A).Text = ListView1.Items(A + 1).Text
                ListView1.Items(A).SubItems(1).Text = ListView1.Items(A + 1).SubItems(1).Text
                ListView1.Items(A).SubItems(2).Text = ListView1.Items(A + 1).SubItems(2).Text
            Next
            ListView1.Items(ListView1.Items.Count - 1).Remove()
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Clear All
        Dim A As Integer = 0
        Button6.Enabled = True
        Dim B As Integer = ListView1.Items.Count
        If Sending Then
            A = 1
        End If
        ' The loop's end value is taken before A changes. The loop runs from the last row down to
        ' 0, or down to 1 while sending, so the row being sent survives.
        For A = B - 1 To A Step -1
            ListView1.Items(A).Remove()
        Next
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.Close()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim A As Integer
        Dim Fname As String
        For A = 0 To ListView1.Items.Count - 1
            ' A row whose name or folder is empty is skipped, and its queue slot is not
            ' overwritten.
            If ListView1.Items(A).Text <> "" AndAlso ListView1.Items(A).SubItems(1).Text <> "" Then
                Fname = ListView1.Items(A).SubItems(1).Text & "\" & ListView1.Items(A).Text
                Form1.Client.Queue(MachineSelected, A) = Fname
            End If
        Next
        ' After the loop, A equals the row count. Every later slot up to 128 is cleared, so
        ' removed rows do not survive in the queue.
        For A = A To 128
            Form1.Client.Queue(MachineSelected, A) = ""
        Next
        Call Form1.Client.WriteToQueue(MachineNameSelected)
        ' Tells Form1 which machine's status changed.
        Form1.StatusChanged = MachineSelected
        Me.Close()
    End Sub

    ' timer 2 - tick updates form if anything changes
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Dim A As Integer = 0
        Dim Change_flag As Boolean = False
        ' The timer is stopped while it works and restarted on both the normal and the exception
        ' path, so ticks do not overlap.
        Timer2.Enabled = False
        Try
            For A = 0 To 128
                If TempQueue(A) <> Form1.Client.Queue(MachineSelected, A) Then
                    Change_flag = True
                    Exit For
                End If
            Next
            If Change_flag Then
                ' An outside change reloads the list, and any unsaved edits in it are dropped, so
                ' Save is disabled.
                Button6.Enabled = False
                Call Read_queue_list()
            End If
            Timer2.Enabled = True
        Catch ex As Exception
            Timer2.Enabled = True
        End Try
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub
End Class
