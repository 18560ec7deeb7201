' Bare declaration: the issue that names this form fills it.
Public Class Catalogue_Appuis : Inherits Form : End Class
