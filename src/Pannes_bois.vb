' Bare declaration: the issue that names this form fills it.
Public Class Pannes_bois : Inherits Form : End Class
