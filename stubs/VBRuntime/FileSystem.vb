' Stand-in for the Visual Basic runtime's My.Computer.FileSystem in the program, compiled in by DNCInterfacePrototype.vbproj:
' under Mono, DeleteFile with a UIOption and a RecycleOption throws (it calls DeleteDirectory). Here DeleteFile asks before
' deleting, as the shell's dialog does, and deletes the file; a No throws OperationCanceledException, as the runtime's does,
' unless onUserCancel is DoNothing. The other members forward to the runtime's own FileSystem.
Namespace My
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem() As FileSystemStandIn
            Get
                Return New FileSystemStandIn(MyBase.FileSystem)
            End Get
        End Property
    End Class

    Friend Class FileSystemStandIn
        Private Runtime As Microsoft.VisualBasic.MyServices.FileSystemProxy

        Public Sub New(ByVal Proxy As Microsoft.VisualBasic.MyServices.FileSystemProxy)
            Runtime = Proxy
        End Sub

        Public Sub DeleteFile(ByVal file As String, ByVal showUI As FileIO.UIOption, ByVal recycle As FileIO.RecycleOption, Optional ByVal onUserCancel As FileIO.UICancelOption = FileIO.UICancelOption.ThrowException)
            If MsgBox(file & vbCrLf & "Are you sure you want to permanently delete this file?", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, "Delete File") = MsgBoxResult.Yes Then
                IO.File.Delete(file)
            ElseIf onUserCancel = FileIO.UICancelOption.ThrowException Then
                Throw New OperationCanceledException()
            End If
        End Sub

        Public Function FileExists(ByVal file As String) As Boolean
            Return Runtime.FileExists(file)
        End Function

        Public Function DirectoryExists(ByVal directory As String) As Boolean
            Return Runtime.DirectoryExists(directory)
        End Function

        Public Sub CreateDirectory(ByVal directory As String)
            Runtime.CreateDirectory(directory)
        End Sub

        Public Function GetName(ByVal path As String) As String
            Return Runtime.GetName(path)
        End Function

        Public Function GetDirectories(ByVal directory As String) As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
            Return Runtime.GetDirectories(directory)
        End Function

        Public Sub RenameFile(ByVal file As String, ByVal newName As String)
            Runtime.RenameFile(file, newName)
        End Sub
    End Class
End Namespace
