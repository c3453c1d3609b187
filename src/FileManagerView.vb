Public Class FileManagerView

End Class
