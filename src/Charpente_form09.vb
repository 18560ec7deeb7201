' Bare declaration: the issue that names this form fills it.
Public Class Charpente_form09 : Inherits Form : End Class
