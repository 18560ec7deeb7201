''' <summary>
''' Help window that centres itself on the screen when it loads.
''' </summary>
Public Class Graphique_aide

    Private Sub Graphique_aide_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterToScreen()
    End Sub

End Class
