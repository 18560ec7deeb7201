' Bare declaration: the issue that names this module fills it.
Public Module Calcul_Platine
    Public Sub calcul_platines()
    End Sub
End Module
