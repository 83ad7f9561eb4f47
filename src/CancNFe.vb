Public Class CancNFe

End Class
