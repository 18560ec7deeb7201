''' <summary>
''' Positions this form at the center of the screen when it loads.
''' </summary>
Public Class Charpente_form11
    Private Sub Charpente_form11_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
    End Sub
End Class
