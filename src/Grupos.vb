Public Class Grupos

End Class
