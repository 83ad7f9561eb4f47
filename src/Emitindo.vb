''' <summary>
''' "Emitindo NF-e, aguarde..." notice that Cupom and NFe show while they emit an NF-e and close
''' when it is done; the default instance is made again on its next use.
''' </summary>
Public Class Emitindo

End Class
