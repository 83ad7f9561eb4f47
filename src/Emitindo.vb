''' <summary>
''' "Emitindo NF-e, aguarde..." notice that Cupom and NFe close when their NF-e is done. Nothing
''' shows it before, so Close may come without a Show: the form then is only disposed, and the
''' default instance is made again on its next use.
''' </summary>
Public Class Emitindo

End Class
