' Bare declaration: the issue that names this form fills it.
Public Class Charpente_form05 : Inherits Form : End Class
