''' <summary>
''' Centers the form on the screen when it loads, using CenterToScreen in its Load handler.
''' </summary>
Public Class Assemblages_aide_soudures_RCCM

    Private Sub Assemblages_aide_soudures_RCCM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.CenterToScreen()

    End Sub
End Class
