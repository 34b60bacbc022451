' Stand-in for the outside editor that Manage_files_form starts for Edit and Compare (the program named in EditorInfo):
' it only shows the files it was given, from its command line or else from the "Files to edit" list in its own folder.
Module Editor
    Sub Main(ByVal args() As String)
        Dim Files As New List(Of String)
        Dim List As String = IO.Path.Combine(IO.Path.GetDirectoryName(Application.ExecutablePath.Replace("\", "/")), "Files to edit")
        Dim Text As String = ""

        If args.Length > 0 Then
            Files.Add(Join(args, " "))
        ElseIf IO.File.Exists(List) Then
            Files.AddRange(IO.File.ReadAllLines(List))
        End If
        For Each F As String In Files
            If IO.File.Exists(F) Then Text = Text & "==== " & F & vbCrLf & IO.File.ReadAllText(F) & vbCrLf
        Next
        Dim Window As New Form With {.Text = "Editor", .Width = 600, .Height = 400}
        Window.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .Text = Text})
        Application.Run(Window)
    End Sub
End Module
