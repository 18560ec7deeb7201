Imports Microsoft.DirectX.DirectInput

''' <summary>
''' Keyboard and mouse of the 3D window, read through the Windows Forms events of the window and
''' of its render PictureBox (in place of DirectInput). Between two calls of Acquisition it gathers
''' the mouse motion, the wheel, the buttons pressed and the keys that went down.
''' </summary>
Public Class CaptureEntree
    'déplacement relatif, molette et boutons (0 gauche, 1 milieu, 2 droit) lus par Acquisition
    Public Souris_X, Souris_Y, Souris_Z As Single
    Public Bouton(2), Bouton_Appuye(2) As Boolean
    Private dx, dy, dz As Single, appuis(2) As Boolean, derniere As Drawing.Point
    Private ReadOnly touches As New List(Of Keys), enfoncees As New List(Of Keys), appuyees As New List(Of Keys)
    Private ReadOnly zone As Control = Graphique.PictureBox_Render, fenetre As Form = Graphique

    Public Sub New()
        fenetre.KeyPreview = True
        AddHandler fenetre.KeyDown, AddressOf Touche_Bas
        AddHandler fenetre.KeyUp, AddressOf Touche_Haut
        AddHandler zone.MouseDown, AddressOf Souris_Bas
        AddHandler zone.MouseUp, AddressOf Souris_Haut
        AddHandler zone.MouseMove, AddressOf Souris_Deplace
        AddHandler zone.MouseWheel, AddressOf Souris_Molette
    End Sub

    Public Sub Acquisition()
        Souris_X = dx
        Souris_Y = dy
        Souris_Z = dz
        dx = 0
        dy = 0
        dz = 0
        For i As Integer = 0 To 2
            Bouton_Appuye(i) = appuis(i)
            appuis(i) = False
        Next
        appuyees.Clear()
        appuyees.AddRange(enfoncees)
        enfoncees.Clear()
    End Sub

    'touche tenue (Ctrl et Maj aussi d'après l'état du clavier, quel que soit le focus)
    Public Function ScanTouche(ByVal touche As Key) As Boolean
        Return touches.Contains(CType(touche, Keys)) OrElse (touche = Key.LeftControl AndAlso (Control.ModifierKeys And Keys.Control) <> 0) OrElse (touche = Key.LeftShift AndAlso (Control.ModifierKeys And Keys.Shift) <> 0)
    End Function

    'touche enfoncée depuis l'acquisition précédente
    Public Function Key_Pressed(ByVal touche As Key) As Boolean
        Return appuyees.Contains(CType(touche, Keys))
    End Function

    Public Function NoKey() As Boolean
        Return touches.Count = 0 AndAlso Control.ModifierKeys = Keys.None
    End Function

    Private Sub Touche_Bas(ByVal sender As Object, ByVal e As KeyEventArgs)
        If Not touches.Contains(e.KeyCode) Then
            touches.Add(e.KeyCode)
            enfoncees.Add(e.KeyCode)
        End If
    End Sub
    Private Sub Touche_Haut(ByVal sender As Object, ByVal e As KeyEventArgs)
        touches.Remove(e.KeyCode)
    End Sub
    Private Sub Souris_Bas(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim i As Integer = Array.IndexOf({MouseButtons.Left, MouseButtons.Middle, MouseButtons.Right}, e.Button)
        derniere = e.Location
        If i >= 0 Then
            Bouton(i) = True
            appuis(i) = True
        End If
    End Sub
    Private Sub Souris_Haut(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim i As Integer = Array.IndexOf({MouseButtons.Left, MouseButtons.Middle, MouseButtons.Right}, e.Button)
        If i >= 0 Then Bouton(i) = False
    End Sub
    Private Sub Souris_Deplace(ByVal sender As Object, ByVal e As MouseEventArgs)
        dx += e.X - derniere.X
        dy += e.Y - derniere.Y
        derniere = e.Location
    End Sub
    Private Sub Souris_Molette(ByVal sender As Object, ByVal e As MouseEventArgs)
        dz += e.Delta
    End Sub

    Public Sub Dispose()
        RemoveHandler fenetre.KeyDown, AddressOf Touche_Bas
        RemoveHandler fenetre.KeyUp, AddressOf Touche_Haut
        RemoveHandler zone.MouseDown, AddressOf Souris_Bas
        RemoveHandler zone.MouseUp, AddressOf Souris_Haut
        RemoveHandler zone.MouseMove, AddressOf Souris_Deplace
        RemoveHandler zone.MouseWheel, AddressOf Souris_Molette
    End Sub
End Class
