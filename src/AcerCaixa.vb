Public Class AcerCaixa

End Class
