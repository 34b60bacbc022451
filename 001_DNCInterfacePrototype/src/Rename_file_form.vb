Public Class Rename_file_form

End Class
