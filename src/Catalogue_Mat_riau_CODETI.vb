''' <summary>
''' Window that centers itself on the screen whenever it loads.
''' </summary>
Public Class Catalogue_Matériau_CODETI

    Private Sub Catalogue_Matériau_CODETI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CenterToScreen()
    End Sub
End Class
