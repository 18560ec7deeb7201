' Bare declaration: the issue that names this form fills it.
Public Class Assemblages_soudure : Inherits Form : End Class
