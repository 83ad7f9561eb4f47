Public Class MapaFinance

End Class
