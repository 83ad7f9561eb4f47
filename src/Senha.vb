Public Class Senha

End Class
