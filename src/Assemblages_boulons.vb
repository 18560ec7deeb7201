' Bare declaration: the issue that names this form fills it.
Public Class Assemblages_boulons : Inherits Form : End Class
