' Bare declaration: the issue that names this form fills it.
Public Class Sortie : Inherits Form : End Class
