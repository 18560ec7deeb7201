''' <summary>
''' Form for viewing and editing the APPUIS catalogue (Catalogue_table does the database side): the
''' name, the six blocked directions, and the spring stiffnesses in N/mm and N.m/rad, as
''' noeuds_récupération reads them. The list and the adapter query are both sorted by Nom.
''' </summary>
Public Class Catalogue_Appuis

    Private ReadOnly mots() As String = {"l'appui", "un appui", "appuis", "Nouvel appui"}

    Private Function champs() As Control()
        Return New Control() {nom, dx, dy, dz, rx, ry, rz, kdx, kdy, kdz, krx, kry, krz}
    End Function

    Private Sub Catalogue_Appuis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
        recharge_liste(ListBox1, "APPUIS", "Nom")
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        affiche(ListBox1, "APPUIS", "Nom", champs())
    End Sub

    Private Sub Modifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Modifier.Click
        modifie(ListBox1, "APPUIS", "Nom", champs(), mots)
    End Sub

    Private Sub Supprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Supprimer.Click
        supprime(ListBox1, "APPUIS", "Nom", mots)
    End Sub

    Private Sub nouveau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nouveau.Click
        ' As for a new profile, the node grid's support list gains the name.
        If ajoute(ListBox1, "APPUIS", "Nom", champs(), mots) Then Données_définition.Appui.Items.Add(nom.Text)
    End Sub

    Private Sub fermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fermer.Click
        Me.Close()
    End Sub

End Class
