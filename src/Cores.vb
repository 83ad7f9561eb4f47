Public Class Cores

End Class
