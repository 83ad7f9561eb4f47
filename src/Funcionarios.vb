Public Class Funcionarios

End Class
