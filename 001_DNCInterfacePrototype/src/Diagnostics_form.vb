Public Class Diagnostics_form
    Public MachineSelected As Integer = 0
    Public MachineNameSelected As String = ""

End Class
