Public Class AtivSoft

End Class
