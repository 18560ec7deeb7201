' Bare declaration: the issue that names this form fills it.
Public Class Résultats_Modale : Inherits Form : End Class
