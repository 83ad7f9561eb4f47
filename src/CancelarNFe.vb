Public Class CancelarNFe

End Class
