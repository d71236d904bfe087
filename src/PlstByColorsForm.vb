Public Class PlstByColorsForm

End Class
