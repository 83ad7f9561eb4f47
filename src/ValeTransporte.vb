Public Class ValeTransporte

End Class
