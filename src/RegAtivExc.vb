Public Class RegAtivExc

End Class
