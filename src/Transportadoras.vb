Public Class Transportadoras

End Class
