Public Class Options_Modale

    ' Options de l'analyse modale : nombre de modes, nombre maximal d'itérations
    ' et précision de la méthode des puissances itérées (diagonalisation_matrice).

    Private Sub Options_Modale_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterToParent()
        TextBox1.Text = modale_nombre
        TextBox2.Text = modale_iterations
        TextBox3.Text = modale_precision
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' OK : les valeurs servent au prochain calcul ; une saisie non numérique ou moins d'un mode est refusée
        Try
            Dim nombre As Integer = TextBox1.Text
            If nombre < 1 Then Throw New ArgumentOutOfRangeException("nombre")
            Dim iterations As Integer = TextBox2.Text
            Dim precision As Double = TextBox3.Text
            modale_nombre = nombre
            modale_iterations = iterations
            modale_precision = precision
            Me.Close()
        Catch ex As Exception
            MsgBox("Une erreur de saisie a été commise.")
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
