Public Class PrevFinanceira

End Class
