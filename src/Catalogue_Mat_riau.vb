' Bare declaration: the issue that names this form fills it.
Public Class Catalogue_Matériau : Inherits Form : End Class
