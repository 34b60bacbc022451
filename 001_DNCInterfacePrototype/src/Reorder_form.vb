Public Class Reorder_form

End Class
