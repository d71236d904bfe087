Public Class PlstByColorsDelete

End Class
