Public Class TextQuery

End Class
