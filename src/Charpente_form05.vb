''' <summary>
''' Form that centres itself on the screen as it loads, with nothing else.
''' </summary>
Public Class Charpente_form05
    Private Sub Charpente_form05_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
    End Sub
End Class
