''' <summary>
''' Form that centres itself on the screen when its Load event fires.
''' </summary>
Public Class Assemblages_aide_boulons_CODETI

    Private Sub Assemblages_aide_boulons_CODETI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Me.CenterToScreen()
    End Sub

End Class
