Public Class FormaPgto

End Class
