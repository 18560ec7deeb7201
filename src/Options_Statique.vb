' Bare declaration: the issue that names this form fills it.
Public Class Options_Statique : Inherits Form : End Class
