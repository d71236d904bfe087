Public Class WelcomeBox

End Class
