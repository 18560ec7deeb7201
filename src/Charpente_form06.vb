''' <summary>
''' Form whose load handler only centres the window on the screen.
''' </summary>
Public Class Charpente_form06
    Private Sub Charpente_form06_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
    End Sub
End Class
