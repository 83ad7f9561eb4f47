Public Class AtribPro

End Class
