Imports System.Reflection
Imports System.Threading
Imports Microsoft.DirectX
Imports Garsavik.My.MyProject

' The 3D view on a portal frame opened through Ouvrir: loop, camera, input as Windows
' Forms events of the render PictureBox and of the window, picking and the edit tools.
Public Class Vue3D
    Shared ReadOnly Portique As String = Calcul.Flm({"1;0;0;0;Encastrement", "2;0;0;3000;Libre", "3;5000;0;3000;Libre", "4;5000;0;0;Encastrement"},
        {"1;1;2;IPE 200;Enc-Enc;S235", "2;2;3;IPE 200;Enc-Enc;S235", "3;3;4;IPE 200;Enc-Enc;S235"}, {"1;P;Nodal;3;1000;0;0;0;0;0"}, {"101;ELU;1;1.5;7;1"})

    Shared ReadOnly Property G As Garsavik.Graphique
        Get
            Return Forms.Graphique
        End Get
    End Property

    <Runtime.InteropServices.DllImport("libX11")> Private Shared Function XInternAtom(ByVal d As IntPtr, ByVal nom As String, ByVal existant As Boolean) As IntPtr
    End Function
    <Runtime.InteropServices.DllImport("libX11")> Private Shared Function XChangeProperty(ByVal d As IntPtr, ByVal w As IntPtr, ByVal p As IntPtr, ByVal t As IntPtr, ByVal format As Integer, ByVal mode As Integer, ByRef valeur As IntPtr, ByVal n As Integer) As Integer
    End Function
    <Runtime.InteropServices.DllImport("libX11")> Private Shared Function XDefaultRootWindow(ByVal d As IntPtr) As IntPtr
    End Function
    <Runtime.InteropServices.DllImport("libX11")> Private Shared Function XDeleteProperty(ByVal d As IntPtr, ByVal w As IntPtr, ByVal p As IntPtr) As Integer
    End Function

    ' Opens the model and makes the home window the active one, as a window manager would (the
    ' root's _NET_ACTIVE_WINDOW; Xvfb has none): the view reads input only then.
    Shared Sub Ouvrir()
        Erreurs.Clear()
        Assert.DoesNotContain("le device a été mal détruit", Calcul.Ouvrir(Portique))
        Active(True)
        Trames()
    End Sub

    Shared Sub Active(ByVal oui As Boolean)
        UI(Sub()
               Dim x11 = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11"), th = GetType(Form).Assembly.GetType("System.Windows.Forms.Hwnd")
               Dim d = CType(x11.GetField("DisplayHandle", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing), IntPtr), a = XInternAtom(d, "_NET_ACTIVE_WINDOW", False)
               Dim hw = th.GetMethod("ObjectFromHandle", BindingFlags.Static Or BindingFlags.Public).Invoke(Nothing, {Forms.Accueil.Handle})
               If oui Then XChangeProperty(d, XDefaultRootWindow(d), a, New IntPtr(33), 32, 0, CType(th.GetProperty("WholeWindow").GetValue(hw), IntPtr), 1) Else XDeleteProperty(d, XDefaultRootWindow(d), a)
           End Sub)
    End Sub

    Shared Sub Fermer()
        Active(False)
        UI(Sub() G.TabControl_Menu.SelectedIndex = 0)
        Calcul.Fermer()
    End Sub

    Shared Sub Trames()
        Thread.Sleep(300)
    End Sub

    ' A mouse event of the render area ("Down", "Move", "Up", "Wheel", "Hover"), then a few frames.
    Shared Sub Souris(ByVal quoi As String, ByVal p As Point, Optional ByVal bouton As MouseButtons = MouseButtons.None, Optional ByVal molette As Integer = 0)
        UI(Sub() GetType(Control).GetMethod("OnMouse" & quoi, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(G.PictureBox_Render, {If(quoi = "Hover", EventArgs.Empty, New MouseEventArgs(bouton, 1, p.X, p.Y, molette))}))
        Trames()
    End Sub

    Shared Sub Touche(ByVal bas As Boolean, ByVal k As Keys)
        UI(Sub() GetType(Control).GetMethod(If(bas, "OnKeyDown", "OnKeyUp"), BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(G, {New KeyEventArgs(k)}))
    End Sub

    ' Ctrl + left click at p (the pointer is moved there and Ctrl held for a frame first).
    Shared Sub Ctrl_clic(ByVal p As Point)
        Souris("Move", p) : Souris("Hover", p) : Touche(True, Keys.ControlKey) : Trames()
        Souris("Down", p, MouseButtons.Left) : Souris("Up", p, MouseButtons.Left)
        Touche(False, Keys.ControlKey)
    End Sub

    ' Screen position of a model point (model Z is drawn vertical).
    Shared Function Ecran(ByVal x As Single, ByVal y As Single, ByVal z As Single) As Point
        Return UI(Function()
                      Dim v = Vector3.Project(New Vector3(x, z, y), DirectX9.Viewport, matrice_Projection, matrice_Camera, matrice_World)
                      Return New Point(CInt(v.X), CInt(v.Y))
                  End Function)
    End Function

    Shared Function Etiquette(ByVal texte As String) As Point
        Return UI(Function() Structures3D.Ecriture_Array.Where(Function(e) e.Texte = texte AndAlso e.WriteType <> Garsavik.Graphique.eEcritureType.Info).Select(Function(e) New Point(e.Cadre.X + e.Cadre.Width \ 2, e.Cadre.Y + e.Cadre.Height \ 2)).First)
    End Function

    Shared Function Textes() As List(Of String)
        Return UI(Function() Structures3D.Ecriture_Array.Select(Function(e) e.Texte).ToList)
    End Function

    Shared Function Sommets(ByVal liste As String) As List(Of Direct3D.CustomVertex.PositionColored)
        Return UI(Function() New List(Of Direct3D.CustomVertex.PositionColored)(CType(GetType(Structures3D).GetField(liste, BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing), List(Of Direct3D.CustomVertex.PositionColored))))
    End Function

    Shared Function Ligne(ByVal grille As DataGridView, ByVal numero As Integer) As String
        Return UI(Function() String.Join(";", grille.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(0).Value) = numero).Cells.Cast(Of DataGridViewCell).Take(4).Select(Function(c) Val(c.Value))))
    End Function

    <Fact>
    Sub La_vue_demarre_puis_orbite_panoramique_et_zoom()
        Try
            Ouvrir()
            UI(Sub()
                   Assert.True(G.DirectX_Initialisé)
                   Forms.Accueil.VueMenu.ShowDropDown()
                   Assert.True(Forms.Accueil.VueMenu.DropDownItems.Cast(Of ToolStripItem).All(Function(i) i.Enabled))
                   Forms.Accueil.VueMenu.HideDropDown()
               End Sub)
            ' Right drag pans 1:1 at the default speed, left drag turns, the wheel zooms by 7.5 %.
            Dim avant = Ecran(5000, 0, 3000)
            Souris("Move", New Point(100, 100)) : Souris("Down", New Point(100, 100), MouseButtons.Right)
            Souris("Move", New Point(130, 120)) : Souris("Up", New Point(130, 120), MouseButtons.Right)
            Dim apres = Ecran(5000, 0, 3000)
            Assert.InRange(apres.X - avant.X, 29, 31) : Assert.InRange(apres.Y - avant.Y, 19, 21)
            Souris("Down", New Point(130, 120), MouseButtons.Left) : Souris("Move", New Point(180, 120)) : Souris("Up", New Point(180, 120), MouseButtons.Left)
            Assert.NotEqual(apres, Ecran(5000, 0, 3000))
            Dim zoom = UI(Function() G.Camera_Zoom)
            Souris("Wheel", New Point(180, 120), molette:=-120)
            Assert.Equal(zoom * 0.925F, UI(Function() G.Camera_Zoom), 3)
            UI(Sub() G.Button6.PerformClick())
            Assert.True(UI(Function() Form.ActiveForm Is Forms.Accueil))
            Assert.Empty(Erreurs)
        Finally
            Fermer()
        End Try
    End Sub

    <Fact>
    Sub Selection_recherche_affichages_chargement_deformee_et_capture()
        Try
            Ouvrir()
            UI(Sub() G.Bouton_vue.PerformClick())
            ' Ctrl + click on the beam selects it: its info line and its grid row.
            Ctrl_clic(Ecran(2500, 0, 3000)) : Trames()
            Assert.Equal(2, UI(Function() Barre_Selectionnee))
            Assert.Contains("Barre 2 : IPE 200  5000 mm", Textes())
            Assert.Equal(1, UI(Function() Forms.Données_définition.Tableau_barre.CurrentRow.Index))
            ' Where two bars lie under the pointer (side view), the nearer one is taken.
            UI(Sub() G.Button3.PerformClick())   ' Dr: looking along -X, bar 3 in front of bar 1
            Ctrl_clic(Ecran(0, 0, 1500)) : Trames()
            Assert.Equal(3, UI(Function() Barre_Selectionnee))
            Dialogues.Enqueue(Sub(f)
                                  f.Controls.OfType(Of TextBox).First.Text = "1"
                                  f.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                              End Sub)
            UI(Sub() G.Bouton_jumelle.PerformClick()) : Trames()
            Assert.Equal(1, UI(Function() Barre_Selectionnee))
            Assert.Contains("Barre 1 : IPE 200  3000 mm", Textes())
            ' Numbers, local axes, wireframe.
            UI(Sub()
                   G.Bouton_noeud.PerformClick() : G.Bouton_barre.PerformClick() : G.Bouton_local.PerformClick()
               End Sub)
            Trames()
            Dim t = Textes()
            Assert.True({"1", "2", "3", "4", "u", "v", "w"}.All(Function(x) t.Contains(x)))
            Assert.Equal(4 + 3 + 9, t.Where(Function(x) "1234uvw".Contains(x) AndAlso x.Length = 1).Count)
            Dim triangles = Sommets("Triangle_Array").Count
            UI(Sub() G.Bouton_3D.PerformClick()) : Trames()
            Assert.True(Sommets("Triangle_Array").Count < triangles)
            UI(Sub() G.Bouton_3D.PerformClick())
            ' A load case drawn as opened, then as typed in the loads grid; the deformed shape once calculated.
            UI(Sub() G.Combo_charge.SelectedIndex = 1) : Trames()
            Assert.Contains(Textes(), Function(x) x.StartsWith("Chargement n° "))
            Assert.Contains("FX = 1000 N", Textes())
            UI(Sub() Fichiers.Saisir(Forms.Données_définition.Tableau_charge, 4, 0, "2000")) : Trames()
            Assert.Contains("FX = 2000 N", Textes())
            ' A combination naming a case that does not exist (7) draws the cases it can find.
            UI(Sub() G.Combo_charge.SelectedIndex = 2) : Trames()
            Assert.Contains("FX = 3000 N", Textes())
            UI(Sub() Fichiers.Saisir(Forms.Données_définition.Tableau_combi, 4, 0, "1"))
            Assert.Contains("Le calcul a été effectué en", Calcul.Calculer()(0))
            UI(Sub() G.Combo_deformee.SelectedIndex = 1) : Trames()
            Assert.Contains(Textes(), Function(x) x.StartsWith("Affichage déformée : chargement1"))
            Assert.Contains(Sommets("Line_Array"), Function(v) v.Color = Color.Magenta.ToArgb AndAlso v.Position.X > 5000)
            ' A minus sign typed first in the deformation zoom waits for the number.
            UI(Sub()
                   G.Textbox_zoom_deformee.Text = "-"
                   G.Textbox_zoom_deformee.Text = "-2"
               End Sub)
            Assert.Equal(-2, UI(Function() zoom_deformee))
            ' The JPG view next to the calculation file.
            Dim jpg = IO.Path.Combine(IO.Path.GetTempPath(), "garsavik_calcul_1.jpg")
            IO.File.Delete(jpg)
            UI(Sub() G.Bouton_screenshot.PerformClick())
            Assert.True(IO.File.Exists(jpg))
            Assert.Empty(Erreurs)
        Finally
            Fermer()
        End Try
    End Sub

    <Fact>
    Sub Edition_plan_pivot_noeuds_barre_deplacer_dupliquer_supprimer()
        Try
            Ouvrir()
            Dim noeuds = UI(Function() Forms.Données_définition.Tableau_noeud), barres = UI(Function() Forms.Données_définition.Tableau_barre)
            UI(Sub()
                   G.Button3.PerformClick()                 ' Dr: label 3 over label 2, 3 nearer
                   G.TabControl_Menu.SelectedIndex = 1      ' Edition, plane mode: node numbers shown
               End Sub)
            Trames()
            ' Pivot on node 3 (Ctrl + click on its label), then a node added on the plane at Z 3000.
            Ctrl_clic(Etiquette("3"))
            Assert.Equal(3, UI(Function() Etiquette_Noeud_Selectionne))
            UI(Sub()
                   G.TabControl_Menu.SelectedIndex = 0 : G.Button6.PerformClick()
                   G.TabControl_Menu.SelectedIndex = 1 : G.Button7.PerformClick()
               End Sub)
            UI(Sub()
                   G.TabControl_Edition.SelectedIndex = 1 : G.CheckBox_Ajouter_Noeud.Checked = True
               End Sub)
            Ctrl_clic(Ecran(1000, 0, 3000)) : Trames()
            Assert.Equal("5;1000;0;3000", Ligne(noeuds, 5))
            UI(Sub()                                          ' pivot back to the origin: Z 0
                   G.TabControl_Edition.SelectedIndex = 0 : G.Button8.PerformClick()
                   G.TabControl_Edition.SelectedIndex = 1 : G.CheckBox_Ajouter_Noeud.Checked = True
               End Sub)
            Ctrl_clic(Ecran(1000, 0, 0)) : Trames()
            Assert.Equal("6;1000;0;0", Ligne(noeuds, 6))
            ' A bar drawn between the two new nodes.
            UI(Sub()
                   G.TabControl_Edition.SelectedIndex = 2 : G.CheckBox_Lier_Noeuds.Checked = True
               End Sub)
            Trames()
            Ctrl_clic(Etiquette("5")) : Ctrl_clic(Etiquette("6")) : Trames()
            Assert.Equal("4;5;6", Ligne(barres, 4).Substring(0, 5))
            ' Moved by (0, 100, 0), then duplicated by (500, 0, 0), through the coordinate window.
            UI(Sub() G.CheckBox_Lier_Noeuds.Checked = False) : Trames()
            Ctrl_clic(Etiquette("4")) : Trames()
            Assert.Equal(4, UI(Function() Barre_Selectionnee))
            For Each vecteur In {"0;100;0", "500;0;0"}
                UI(Sub()
                       If vecteur.StartsWith("0") Then G.CheckBox_Deplacer_Barre.Checked = True Else G.CheckBox_Dupliquer_Barre.Checked = True
                       Dim c = Forms.Graphique_Coordonnee, v = vecteur.Split(";"c)
                       c.TextBox_Coord_X.Text = v(0) : c.TextBox_Coord_Y.Text = v(1) : c.TextBox_Coord_Z.Text = v(2)
                       c.Button1.PerformClick()
                   End Sub)
                Trames()
            Next
            Assert.Equal("5;1000;100;3000", Ligne(noeuds, 5)) : Assert.Equal("6;1000;100;0", Ligne(noeuds, 6))
            Assert.Equal(5, UI(Function() barres.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Cells(1).Value IsNot Nothing)))
            ' Annuler closes without moving; then the bar is deleted.
            UI(Sub()
                   G.CheckBox_Deplacer_Barre.Checked = True
                   Forms.Graphique_Coordonnee.Button2.PerformClick()
               End Sub)
            Assert.Equal("5;1000;100;3000", Ligne(noeuds, 5))
            MessagesDe(Sub() G.Button_Supprimer_Barre.PerformClick(), DialogResult.OK)
            Trames()
            Assert.False(UI(Function() barres.Rows.Cast(Of DataGridViewRow).Any(Function(r) CInt(r.Cells(0).Value) = 4)))
            Assert.Empty(Erreurs)
        Finally
            Fermer()
        End Try
    End Sub
End Class
