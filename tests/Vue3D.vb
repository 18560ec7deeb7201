Imports System.Reflection
Imports System.Threading
Imports Microsoft.DirectX
Imports Garsavik.My.MyProject

' The 3D view (issue 3) on a portal frame opened through Ouvrir: loop, camera, input as Windows
' Forms events of the render PictureBox and of the window, picking and the edit tools.
Public Class Vue3D
    Shared ReadOnly Portique As String = Calcul.Flm({"1;0;0;0;Encastrement", "2;0;0;3000;Libre", "3;5000;0;3000;Libre", "4;5000;0;0;Encastrement"},
        {"1;1;2;IPE 200;Enc-Enc;S235", "2;2;3;IPE 200;Enc-Enc;S235", "3;3;4;IPE 200;Enc-Enc;S235"}, {"1;P;Nodal;3;1000;0;0;0;0;0"}, {})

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

    ' Opens the model and makes the home window the active one, as a window manager would (the
    ' root's _NET_ACTIVE_WINDOW; Xvfb has none): the view reads input only then.
    Shared Sub Ouvrir()
        Erreurs.Clear()
        Assert.DoesNotContain("le device a été mal détruit", Calcul.Ouvrir(Portique))
        UI(Sub()
               Dim x11 = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11"), th = GetType(Form).Assembly.GetType("System.Windows.Forms.Hwnd")
               Dim d = CType(x11.GetField("DisplayHandle", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing), IntPtr)
               Dim hw = th.GetMethod("ObjectFromHandle", BindingFlags.Static Or BindingFlags.Public).Invoke(Nothing, {Forms.Accueil.Handle})
               XChangeProperty(d, XDefaultRootWindow(d), XInternAtom(d, "_NET_ACTIVE_WINDOW", False), New IntPtr(33), 32, 0, CType(th.GetProperty("WholeWindow").GetValue(hw), IntPtr), 1)
           End Sub)
        Trames()
    End Sub

    Shared Sub Trames()
        Thread.Sleep(300)
    End Sub

    ' A mouse event of the render area ("Down", "Move", "Up", "Wheel"), then a few frames.
    Shared Sub Souris(ByVal quoi As String, ByVal p As Point, Optional ByVal bouton As MouseButtons = MouseButtons.None, Optional ByVal molette As Integer = 0)
        UI(Sub() GetType(Control).GetMethod("OnMouse" & quoi, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(G.PictureBox_Render, {New MouseEventArgs(bouton, 1, p.X, p.Y, molette)}))
        Trames()
    End Sub

    Shared Sub Touche(ByVal bas As Boolean, ByVal k As Keys)
        UI(Sub() GetType(Control).GetMethod(If(bas, "OnKeyDown", "OnKeyUp"), BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(G, {New KeyEventArgs(k)}))
    End Sub

    ' Ctrl + left click at p (the pointer is moved there and Ctrl held for a frame first).
    Shared Sub Ctrl_clic(ByVal p As Point)
        Souris("Move", p) : Touche(True, Keys.ControlKey) : Trames()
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
    Sub La_vue_demarre_puis_vues_predefinies_orbite_panoramique_et_zoom()
        Try
            Ouvrir()
            UI(Sub()
                   Assert.True(G.DirectX_Initialisé)
                   Forms.Accueil.VueMenu.ShowDropDown()
                   Assert.True(Forms.Accueil.VueMenu.DropDownItems.Cast(Of ToolStripItem).All(Function(i) i.Enabled))
                   Forms.Accueil.VueMenu.HideDropDown()
               End Sub)
            ' Reset: the model's centre in the middle of the view, every node inside it.
            Dim vp = UI(Function() DirectX9.Viewport), c = Ecran(2500, 0, 1500)
            Assert.InRange(c.X, vp.Width \ 2 - 1, vp.Width \ 2 + 1) : Assert.InRange(c.Y, vp.Height \ 2 - 1, vp.Height \ 2 + 1)
            For Each n In {Ecran(0, 0, 0), Ecran(0, 0, 3000), Ecran(5000, 0, 3000), Ecran(5000, 0, 0)}
                Assert.InRange(n.X, 0, vp.Width) : Assert.InRange(n.Y, 0, vp.Height)
            Next
            UI(Sub() G.Button4.PerformClick())    ' Ha: X to the right, Y up
            Assert.True(Ecran(5000, 0, 0).X > Ecran(0, 0, 0).X + 100) : Assert.True(Ecran(0, 1000, 0).Y < Ecran(0, 0, 0).Y - 50)
            UI(Sub() G.Bouton_vue.PerformClick()) ' Av: X to the right, Z up
            Assert.True(Ecran(0, 0, 3000).Y < Ecran(0, 0, 0).Y - 100) : Assert.Equal(Ecran(0, 0, 0).X, Ecran(0, 0, 3000).X)
            UI(Sub() G.Button2.PerformClick())    ' Ga: looking along +X, Y to the left
            Assert.True(Ecran(0, 1000, 0).X < Ecran(0, 0, 0).X - 50)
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
            Calcul.Fermer()
        End Try
    End Sub
End Class
