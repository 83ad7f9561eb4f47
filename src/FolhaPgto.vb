Public Class FolhaPgto

End Class
