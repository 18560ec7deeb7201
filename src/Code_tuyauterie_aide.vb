''' <summary>
''' Form that centers itself on the screen whenever it loads.
''' </summary>
Public Class Code_tuyauterie_aide

    Private Sub Activation_Code_Calcul_aide_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
    End Sub
End Class
