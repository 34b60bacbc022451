Public Class Search_form

End Class
