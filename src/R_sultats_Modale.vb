Public Class Résultats_Modale

    ' Cette feuille affiche les fréquences propres de l'analyse modale, sous forme de tableau.
    ' matrice_diagonalisee(i,i) est la valeur propre de K-1.M en kg.mm/N (10-3 s²),
    ' d'où f = racine(1000 / lambda) / 2pi en Hz.

    ' Variables de la classe
    Dim precision As Integer = 3

    Private Sub Résultats_Modale_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cette sub centre la feuille par rapport à la fenêtre mère.
        CenterToParent()
        TextBox1.Text = precision
        remplissage()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Bouton OK : nombre de décimales saisi par l'utilisateur ; un nombre négatif rend les 3 décimales de départ
        precision = Val(TextBox1.Text)
        If precision < 0 Then precision = 3
        remplissage()
    End Sub

    Sub remplissage()
        ' Un mode par ligne, au plus modale_nombre modes
        Dim i As Integer
        Tableau_résultats_modale.RowCount = System.Math.Min(modale_nombre, UBound(matrice_diagonalisee))
        For i = 1 To Tableau_résultats_modale.RowCount
            Tableau_résultats_modale.Item(0, i - 1).Value = i
            Tableau_résultats_modale.Item(1, i - 1).Value = System.Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / (2 * System.Math.PI)
        Next i
        Fréquence.DefaultCellStyle.Format = "0." & StrDup(precision, "0")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
