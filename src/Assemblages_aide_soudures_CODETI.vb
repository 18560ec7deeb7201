''' <summary>
''' Centers this form on the screen each time it loads.
''' </summary>
Public Class Assemblages_aide_soudures_CODETI

    Private Sub Assemblages_aide_soudures_CODETI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.CenterToScreen()

    End Sub
End Class
