Public Class FeriasExames

End Class
