<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the stand-in server on a folder of each test's own, the forms on a
''' thread of their own, and the message boxes they raise.
''' </summary>
Public Class StandIn
    Implements IDisposable
    Public Share As String
    Private Server As Process

    ''' <summary>
    ''' A new ALLUSERSPROFILE folder for each server: the client then looks for a server on this
    ''' PC in its folder PC-DNC_Pro, where this one runs.
    ''' </summary>
    Public Sub New(ByVal ParamArray Machines() As String)
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "dnctest" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Environment.SetEnvironmentVariable("ALLUSERSPROFILE", Folder)
        Share = IO.Path.Combine(Folder, "PC-DNC_Pro")
        Dim Start As New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PlusServer.exe") & """ """ & Share & """ " & Join(Machines, " "))
        Start.UseShellExecute = False
        Start.RedirectStandardOutput = True
        Server = Process.Start(Start)
        Server.StandardOutput.ReadLine()
    End Sub

    Public Function Path(ByVal Name As String) As String
        Return IO.Path.Combine(Share, Name)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Server.HasExited Then Server.Kill()
    End Sub
End Class

Public Module TestSupport
    Public Messages As New List(Of String)
    ''' <summary>
    ''' Buttons to click, in turn, in the message boxes that offer them; other boxes are closed.
    ''' </summary>
    Public Answers As New Queue(Of String)

    ''' <summary>
    ''' Runs Body on a new STA thread, whose forms are the program's default instances for that
    ''' thread; message boxes are closed as they open and their texts kept in Messages. The forms
    ''' left open are closed after Body.
    ''' </summary>
    Public Sub OnUiThread(ByVal Body As Action)
        Dim Failure As Exception = Nothing
        Dim T As New Threading.Thread(Sub()
                                          Dim Boxes As New Timer With {.Interval = 100}
                                          AddHandler Boxes.Tick, Sub()
                                                                     For Each F As Form In OpenForms()
                                                                         If F.GetType().Name = "MessageBoxForm" Then
                                                                             Messages.Add(CStr(F.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F)))
                                                                             Dim Answer As Button = F.Controls.OfType(Of Button)().FirstOrDefault(Function(B) Answers.Count > 0 AndAlso B.Text = Answers.Peek())
                                                                             If Answer Is Nothing Then
                                                                                 F.Close()
                                                                             Else
                                                                                 Answers.Dequeue()
                                                                                 Answer.PerformClick()
                                                                             End If
                                                                         End If
                                                                     Next
                                                                 End Sub
                                          Boxes.Start()
                                          Try
                                              Body()
                                          Catch ex As Exception
                                              Failure = ex
                                          End Try
                                          Boxes.Stop()
                                          For Each F As Form In OpenForms()
                                              F.Close()
                                              If TypeOf F Is Form1 Then Stop_watching(CType(F, Form1).Client)
                                          Next
                                      End Sub)
        Messages.Clear()
        Answers.Clear()
        T.SetApartmentState(Threading.ApartmentState.STA)
        T.Start()
        T.Join()
        If Failure IsNot Nothing Then Throw New Exception(Failure.ToString())
    End Sub

    ''' <summary>
    ''' Each test's client has folder watchers of its own, which the program would reuse at its
    ''' next logon; they are stopped so that they do not hold up the next test's events.
    ''' </summary>
    Private Sub Stop_watching(ByVal Client As PlusClient)
        For Each Field As Reflection.FieldInfo In GetType(PlusClient).GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If Field.FieldType Is GetType(IO.FileSystemWatcher) Then CType(Field.GetValue(Client), IO.FileSystemWatcher).EnableRaisingEvents = False
        Next
    End Sub

    Public Function OpenForms() As Form()
        Return Application.OpenForms.Cast(Of Form)().ToArray()
    End Function

    ''' <summary>
    ''' Pumps this thread's messages until Condition holds; False when the time runs out.
    ''' </summary>
    Public Function WaitUntil(ByVal Condition As Func(Of Boolean), Optional ByVal Seconds As Double = 10) As Boolean
        Dim Limit As DateTime = Now.AddSeconds(Seconds)
        Do Until Condition()
            If Now > Limit Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Runs Action once on the form named FormName when it is shown on this thread; a timer of this
    ''' thread looks for it, so a modal dialog's own loop runs it too.
    ''' </summary>
    Public Sub WhenShown(ByVal FormName As String, ByVal Action As Action(Of Form))
        Dim Watch As New Timer With {.Interval = 100}
        AddHandler Watch.Tick, Sub()
                                   For Each F As Form In OpenForms()
                                       If F.Name = FormName AndAlso F.Visible Then
                                           Watch.Stop()
                                           Action(F)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        Watch.Start()
    End Sub

    ''' <summary>
    ''' Starts the program's main form as the program does; its LogOn shows Logon_form, where the
    ''' server on this PC is added and the user logs on. Returns Form1 once it shows the machines.
    ''' </summary>
    Public Function LogOn(Optional ByVal User As String = "Admin", Optional ByVal Password As String = "admin") As Form1
        Dim Main As Form1 = DNC_Interface_Prototype.My.MyProject.Forms.Form1
        AnswerLogon(User, Password)
        Main.Show()
        WaitUntil(Function() Main.CncListControl1.ListBox1.Items.Count > 0)
        Return Main
    End Function

    ''' <summary>
    ''' Adds the server on this PC in Logon_form when it is next shown, and connects as User.
    ''' </summary>
    Public Sub AnswerLogon(ByVal User As String, ByVal Password As String)
        WhenShown("Logon_form", Sub(F)
                                    Dim Dialog As Logon_form = CType(F, Logon_form)
                                    Dialog.Add_button.PerformClick()
                                    Dialog.ServerName_txt.Text = "Test server"
                                    Dialog.ServerPC_txt.Text = My.Computer.Name
                                    Dialog.Save_button.PerformClick()
                                    Dialog.UserName_txt.Text = User
                                    Dialog.Password_txt.Text = Password
                                    Dialog.Connect_button.PerformClick()
                                End Sub)
    End Sub
    ''' <summary>
    ''' Clicks a menu item as the mouse does, through the menu's ItemClicked.
    ''' </summary>
    Public Sub ClickMenu(ByVal Menu As ToolStrip, ByVal Index As Integer)
        Menu.GetType().GetMethod("OnItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Menu, {New ToolStripItemClickedEventArgs(Menu.Items(Index))})
    End Sub
    ''' <summary>
    ''' Raises a control's event as the mouse or keyboard does, through its protected On... method
    ''' (Form1's function buttons are pictures, which have no PerformClick).
    ''' </summary>
    Public Sub Raise(ByVal Target As Control, ByVal Method As String, ByVal Args As EventArgs)
        Target.GetType().GetMethod(Method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {Args})
    End Sub
    ''' <summary>
    ''' Opens one of Form1's functions for the first machine as the user does: the machine, then the
    ''' function's button; returns the form that Form1 shows.
    ''' </summary>
    Public Function OpenFunction(Of T As Form)(ByVal Main As Form1, ByVal Button As PictureBox) As T
        Main.CncListControl1.ListBox1.SelectedIndex = 0
        Raise(Button, "OnClick", EventArgs.Empty)
        Assert.True(WaitUntil(Function() OpenForms().OfType(Of T)().Any(Function(F) F.Visible)))
        Return OpenForms().OfType(Of T)().First()
    End Function
End Module
