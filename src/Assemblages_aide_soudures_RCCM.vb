' Bare declaration: the issue that names this form fills it.
Public Class Assemblages_aide_soudures_RCCM : Inherits Form : End Class
