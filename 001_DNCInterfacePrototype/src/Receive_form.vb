Public Class Receive_form
    Public MachineSelected As Integer = 0

End Class
