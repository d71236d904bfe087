Public Class Tutorial

End Class
