''' <summary>
''' Declares Suporte with no fields, methods or event handlers of its own.
''' </summary>
Public Class Suporte

End Class
