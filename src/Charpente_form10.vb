''' <summary>
''' Form that only centres itself on the screen when it loads.
''' </summary>
Public Class Charpente_form10
    Private Sub Charpente_form10_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
    End Sub
End Class
