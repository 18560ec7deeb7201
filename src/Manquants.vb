' Bare declarations of classes and members that files name and no file holds yet.
' Each moves to its own file when the issue that names it fills it.
Partial Public Class Données_définition
    Public CodeStatus As Integer
End Class
