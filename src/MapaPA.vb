Public Class MapaPA

End Class
