Public Class FolhaCaixa

End Class
