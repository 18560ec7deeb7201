' Bare declarations of classes and members that files name and no file holds yet.
' Each moves to its own file when the issue that names it fills it.
Partial Public Class Graphique
    Friend m_Accueil As Form
    Public Sub Camera_View(ByVal vue As eCameraView)
    End Sub
    Public Sub Reset_Variable()
    End Sub
    Private Sub boucle()
    End Sub
    Private Function ScanTouche(ByVal k As Microsoft.DirectX.DirectInput.Key) As Boolean
        Return False
    End Function
End Class
Partial Public Class Graphique_Coordonnee
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
End Class
Partial Public Class Données_définition
    Public CodeStatus As Integer
End Class
Partial Module Structures3D
    Friend Sub Efface_Rendu3D()
    End Sub
    Friend Sub Dessin_Cylindre_Repere(ByVal v As Microsoft.DirectX.Vector3, ByVal r As Single, ByVal c As Integer)
    End Sub
    Friend Sub dessin_cone_Repere(ByVal a As Microsoft.DirectX.Vector3, ByVal b As Microsoft.DirectX.Vector3, ByVal r As Single, ByVal c As Integer)
    End Sub
End Module
