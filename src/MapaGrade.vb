Public Class MapaGrade

End Class
