' Bare declaration: the issue that names this form fills it.
Public Class Pannes_acier : Inherits Form : End Class
