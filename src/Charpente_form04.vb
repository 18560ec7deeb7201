''' <summary>
''' Form whose only behaviour is centring itself on the screen when it loads.
''' </summary>
Public Class Charpente_form04
    Private Sub Charpente_form04_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
    End Sub
End Class
