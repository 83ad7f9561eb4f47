Public Class Conf

End Class
