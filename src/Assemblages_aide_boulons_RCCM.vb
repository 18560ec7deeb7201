''' <summary>
''' Form that recentres itself on the screen as it loads.
''' </summary>
Public Class Assemblages_aide_boulons_RCCM

    Private Sub Assemblages_aide_boulons_RCCM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Me.CenterToScreen()
    End Sub
End Class
