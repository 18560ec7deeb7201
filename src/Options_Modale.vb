' Bare declaration: the issue that names this form fills it.
Public Class Options_Modale : Inherits Form : End Class
