Public Class Machine_name_form

End Class
