Public Class AtuFPgto

End Class
