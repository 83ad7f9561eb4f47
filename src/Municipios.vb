Public Class Municipios

End Class
