''' <summary>
''' Form whose single handler centres the window on the screen at load.
''' </summary>
Public Class Charpente_form09
    Private Sub Charpente_form09_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
    End Sub
End Class
