Public Class Options_Statique

    ' Options du calcul statique : prise en compte de l'énergie de cisaillement
    ' (déformation d'effort tranchant dans la raideur des barres, Solveur).

    Private Sub Options_Statique_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterToParent()
        CheckBox1.Checked = energie_cisaillement
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' OK : la valeur sert au prochain calcul
        energie_cisaillement = CheckBox1.Checked
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
