Public Class Franquias

End Class
