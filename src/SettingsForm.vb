Public Class SettingsForm

End Class
