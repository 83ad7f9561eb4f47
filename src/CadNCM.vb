Public Class CadNCM

End Class
