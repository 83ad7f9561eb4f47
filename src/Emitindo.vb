Public Class Emitindo

End Class
