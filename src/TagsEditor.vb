Public Class TagsEditor

End Class
