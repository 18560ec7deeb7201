''' <summary>
''' Form that does nothing but centre itself on the screen at load.
''' </summary>
Public Class Charpente_form08
    Private Sub Charpente_form08_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
    End Sub
End Class
