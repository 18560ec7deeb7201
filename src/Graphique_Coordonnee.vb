''' <summary>
''' Dialog for entering an X, Y, Z destination. Letters are filtered out while typing; confirming
''' builds a Vector3, sets Validé to 1 and passes both to Graphique before closing, while cancelling
''' only sets Validé to 0.
''' </summary>
Public Class Graphique_Coordonnee

    ''' <summary>
    ''' Stays -1 until a button is pressed, becomes 1 on confirm and 0 on cancel; Load resets it to
    ''' -1 each time the form loads.
    ''' </summary>
    Public Validé As Integer = -1
    Public Vecteur_Destination As Microsoft.DirectX.Vector3

    Public Sub New()
        InitializeComponent()
        AddHandler Button1.Click, AddressOf Button1_Click
        AddHandler Button2.Click, AddressOf Button2_Click
    End Sub

    Private Sub Graphique_Coordonnee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Validé = -1
    End Sub

    Private Sub TextBox_Coord_X_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Coord_X.KeyPress
        Check_Numerique(e.KeyChar)
    End Sub

    Private Sub TextBox_Coord_Y_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Coord_Y.KeyPress
        Check_Numerique(e.KeyChar)
    End Sub

    Private Sub TextBox_Coord_Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Coord_Z.KeyPress
        Check_Numerique(e.KeyChar)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Val reads only the leading number and always uses a period as the decimal mark, so
        ' "12.5" gives 12.5, "3,5" gives 3 and an empty box gives 0.
        Vecteur_Destination = New Microsoft.DirectX.Vector3(CSng(Val(TextBox_Coord_X.Text)), CSng(Val(TextBox_Coord_Y.Text)), CSng(Val(TextBox_Coord_Z.Text)))
        Validé = 1
        Graphique.Selection_Valide_Coordonnée(Validé, Vecteur_Destination)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Validé = 0
        Me.Close()
    End Sub

    ''' <summary>
    ''' KeyChar is passed ByRef, so a letter is written back as the null character; digits, signs
    ''' and periods come through unchanged.
    ''' </summary>
    Private Sub Check_Numerique(ByRef myChar As Char)
        If Char.IsLetter(myChar) Then
            myChar = Nothing
        End If
    End Sub
End Class
