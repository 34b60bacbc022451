Public Class Logon_form

End Class
