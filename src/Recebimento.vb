Public Class Recebimento

End Class
