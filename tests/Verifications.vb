Imports Garsavik

' Piping code, anchor plates and bar-end connections, through the program's windows.
Public Class Vérifications
    ' The program's forms, as the UI thread sees them (My.Forms is per thread).
    Private Shared ReadOnly Property F As Garsavik.My.MyProject.MyForms
        Get
            Return Garsavik.My.MyProject.Forms
        End Get
    End Property

    ' A click on a control that has no PerformClick (picture buttons).
    Private Shared Sub Cliquer(c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ' Chooses a code in Code_tuyauterie and confirms with its OK.
    Private Shared Sub Choisir_code(code As String)
        F.Code_tuyauterie.Show()
        F.Code_tuyauterie.ListBox1.SelectedItem = code
        F.Code_tuyauterie.OK.PerformClick()
    End Sub

    <Fact>
    Sub Code_tuyauterie_active_CODETI_puis_aucun()
        MessagesDe(Sub() F.Accueil.Nouveau.PerformClick(), DialogResult.Yes)
        UI(Sub()
               Dim d = F.Données_définition
               Dim colonnes = {d.Tableau_barre.ColumnCount, d.Tableau_charge.ColumnCount, d.Tableau_combi.ColumnCount}
               Try
                   F.Code_tuyauterie.Show()
                   F.Code_tuyauterie.ListBox1.SelectedItem = "CODETI"
                   Assert.True(F.Code_tuyauterie.ListBox2.Visible)
                   F.Code_tuyauterie.ListBox2.SelectedItem = "f2"
                   F.Code_tuyauterie.listbox_ELS_CODETI.SelectedItem = "ELS"
                   Cliquer(F.Code_tuyauterie.aide_zone)
                   Assert.True(F.Code_tuyauterie_aide.Visible)
                   F.Code_tuyauterie_aide.Close()
                   F.Code_tuyauterie.OK.PerformClick()
                   Assert.Equal("CODETI activé", F.Accueil.TuyauterieToolStripMenuItem.Text)
                   Assert.Equal({"CODETI", "f2", "ELS"}, {activation_code, contrainte_codeti, ELS_CODETI})
                   Assert.Equal({colonnes(0) + 2, colonnes(1) + 1, colonnes(2) + 1}, {d.Tableau_barre.ColumnCount, d.Tableau_charge.ColumnCount, d.Tableau_combi.ColumnCount})
               Finally
                   Choisir_code("aucun")
               End Try
               Assert.Equal("Code désactivé", F.Accueil.TuyauterieToolStripMenuItem.Text)
               Assert.Equal(colonnes, {d.Tableau_barre.ColumnCount, d.Tableau_charge.ColumnCount, d.Tableau_combi.ColumnCount})
               Assert.Empty(Erreurs)
           End Sub)
    End Sub
    ' Opens a CODETI f1 file (under a name of its own in the temporary folder): a 1 m HEA 200 column in S235 along Z, fixed at node 1, pulled up by FZ = 10000 N at node 2
    ' unless other forces and moments "FX;FY;FZ;MX;MY;MZ" are given.
    Shared Sub Poteau(Optional efforts As String = "0;0;10000;0;0;0")
        Dim n = {"", "False", "0", "", "", "0", "0", "0", "0", "0", "0", "", "", "", "0", "False"}, s = {"", "0", "", "", "0", "0", "0", "0", "0", "0", "0", "0", ""}
        Dim l As New List(Of String) From {"VERSION", "8.2.0", "CODE", "CODETI", "f1", "ELU", "NOEUDS", "2", "1", "0", "0", "0", "Encastrement"}
        l.AddRange(n) : l.AddRange({"2", "0", "0", "1000", "Libre"}) : l.AddRange(n)
        l.AddRange({"BARRES", "1", "1", "1", "2", "HEA 200", "Enc-Enc", "S235", "0", "2", "2000"}) : l.AddRange(s) : l.AddRange(s)
        l.AddRange({"CHARGEMENTS", "1", "1", "P", "Nodal", "2"}) : l.AddRange(efforts.Split(";"c)) : l.AddRange({"normal", "COMBINAISONS", "0", "0"})
        Dim f = IO.Path.Combine(IO.Path.GetTempPath, "garsavik_poteau_" & Process.GetCurrentProcess.Id & ".flm")
        IO.File.WriteAllText(f, String.Join(vbCrLf, l) & vbCrLf)
        Fichiers.Ouvrir(f)
    End Sub

    ' Ancrage from the node grid's Platine button on node 1: normal Z, tension, anchors 300 mm apart (b across the other way), plate 200 x 200 x 20.
    Shared Sub Platine(chevilles As String, Optional b As String = "300")
        Fichiers.Clic(F.Données_définition.Tableau_noeud, 5, 0)
        Dim a = F.Ancrage
        Assert.True(a.Visible And a.type_chevilles.Visible)
        a.normale_platine.SelectedItem = "Z" : a.CheckBox1_traction.Checked = True
        a.val_nombre_chevilles.SelectedItem = chevilles : a.val_axe_chevilles.SelectedItem = "X" : a.val_axe_bord.SelectedItem = "Aucun"
        a.val_l.Text = "200" : a.val_h.Text = "200" : a.val_a.Text = "300" : a.val_b.Text = b : a.val_ep.Text = "20"
        a.type_chevilles.SelectedIndex = 0 : a.beton_fissure.SelectedIndex = 0 : a.beton_durete.SelectedIndex = 0 : a.beton_profondeur.Text = "200"
        a.validation.PerformClick()
        Assert.Equal(CInt(chevilles), données_noeuds(1).nombre_chevilles)
    End Sub

    ' Réactions, node 1, case 1: lever arm, diffusion length, plate stress, ratio (or the columns asked for; 9 is the largest anchor shear).
    Shared Function Platine_resultats(Optional premiere As Integer = 10, Optional nombre As Integer = 4) As Double()
        Return UI(Function()
                      F.Accueil.Réactions.PerformClick()
                      Dim g = F.Résultats_Réactions.Tableau_résultats_réactions
                      Dim v = Enumerable.Range(premiere, nombre).Select(Function(c) CDbl(g(c, 0).Value)).ToArray
                      F.Résultats_Réactions.Close()
                      Return v
                  End Function)
    End Function

    <Fact>
    Sub Platine_sous_CODETI_donne_bras_de_levier_diffusion_contrainte_et_ratio()
        Try
            Poteau()
            ' 2 anchors: T = 10000/2, m = (300 - 190)/2 = 55, l = min(2m, 200) = 110, σ = 6·T·m/(l·e²), f1 = min(235/1.5, 360/2.4) = 150.
            UI(Sub() Platine("2"))
            Assert.StartsWith("Le calcul a été effectué en", Calcul.Calculer().Single)
            Assert.Equal({55, 110, 37.5, 0.25}, Platine_resultats())
            ' 4 anchors: T = 10000/4, l = min(110, 200·2/4) = 100.
            UI(Sub() Platine("4"))
            Calcul.Calculer()
            Assert.Equal({55, 100, 20.625, 0.1375}, Platine_resultats())
            ' 4 anchors 300 x 200 under FY = 4000 N and a torque MZ = 2000 N.m (T = 2e6 N.mm): the torsion shear is tangential, T·(b/2, a/2)/(a² + b²),
            ' so the most loaded anchor takes √((4000/4 + T·100/Σ)² + (T·150/Σ)²).
            Poteau("0;4000;0;0;0;2000")
            UI(Sub() Platine("4", "200"))
            Calcul.Calculer()
            Dim T = 2000000.0, Σ = 300 ^ 2 + 200 ^ 2
            Calcul.Proche(Math.Sqrt((4000 / 4 + T * 100 / Σ) ^ 2 + (T * 150 / Σ) ^ 2), Platine_resultats(9, 1).Single)
            ' A plate on a Libre node is refused.
            Assert.Equal({"Vous ne pouvez définir une platine que pour les rotules ou encastrements."}, MessagesDe(Sub() Fichiers.Clic(F.Données_définition.Tableau_noeud, 5, 1)))
            Assert.False(UI(Function() F.m_Ancrage IsNot Nothing AndAlso F.Ancrage.Visible))
        Finally
            UI(Sub() Choisir_code("aucun"))
            Calcul.Fermer()
        End Try
    End Sub
    ' Opens a help picture of Assemblages and closes the window it shows.
    Shared Sub Aide(bouton As PictureBox, fenetre As Func(Of Form))
        Assert.True(bouton.Visible)
        Cliquer(bouton)
        Assert.True(fenetre().Visible)
        fenetre().Close()
    End Sub

    <Fact>
    Sub Assemblages_boulons_et_soudures_calcules_dans_Efforts_et_aides()
        Try
            Poteau()
            ' A dimension that is not a number is refused before anything is stored.
            Assert.Equal({"Une valeur saisie n'est pas un nombre valide."}, MessagesDe(Sub()
                                                                                        Fichiers.Clic(F.Données_définition.Tableau_barre, 7, 0)
                                                                                        Dim a = F.Assemblages
                                                                                        a.noeud.SelectedIndex = 0 : a.type_assemblages.SelectedItem = "Boulons" : a.val_a.Text = "100" : a.val_b.Text = "cent"
                                                                                        a.validation.PerformClick()
                                                                                        a.Bouton_fermer.PerformClick()
                                                                                    End Sub))
            Assert.Equal(0.0, UI(Function() données_barres(1).a1))
            ' Node 1: 4 bolts M16 (CODETI 157 mm²), normal Z, 100 x 100; node 2: 2 welds along X, b = 100, throat 5.
            Dim m = MessagesDe(Sub()
                                   Fichiers.Clic(F.Données_définition.Tableau_barre, 7, 0)
                                   Dim a = F.Assemblages
                                   a.noeud.SelectedIndex = 0 : a.type_assemblages.SelectedItem = "Boulons" : a.nombre.SelectedItem = "4" : a.normale.SelectedItem = "Z"
                                   a.val_a.Text = "100" : a.val_b.Text = "100" : a.diametre_boulons.SelectedItem = "M16"
                                   a.val_contrainte_adm_traction.Text = "100" : a.val_contrainte_adm_cisaillement.Text = "100"
                                   a.validation.PerformClick()
                                   Aide(a.aide_boulons_CODETI, Function() F.Assemblages_aide_boulons_CODETI)
                                   a.noeud.SelectedIndex = 1 : a.type_assemblages.SelectedItem = "Soudures" : a.nombre.SelectedItem = "2" : a.normale.SelectedItem = "Z"
                                   a.orientation.SelectedItem = "X" : a.val_a.Text = "100" : a.val_b.Text = "100" : a.val_apotheme.Text = "5"
                                   a.validation.PerformClick()
                                   Aide(a.aide_soudure_CODETI, Function() F.Assemblages_aide_soudures_CODETI)
                                   a.Bouton_fermer.PerformClick()
                               End Sub)
            Assert.Equal({"Assemblage défini pour la barre et le noeud sélectionnés."}, m.Distinct)
            Calcul.Calculer()
            UI(Sub()
                   F.Accueil.Efforts.PerformClick()
                   Dim g = F.Résultats_efforts.Tableau_résultats_efforts
                   ' Bolts: T = 10000/4 each, ratio 1.25·T/157/100, combined √(T²)/157/100.
                   Calcul.Proche(2500, CDbl(g(19, 0).Value))
                   Calcul.Proche(1.25 * 2500 / 157 / 100, CDbl(g(21, 0).Value))
                   Calcul.Proche(2500 / 157 / 100, CDbl(g(23, 0).Value))
                   ' Welds: σ⊥ = 10000/2/5/100/√2, β = 0.7 for S235, σ = β·√(σ⊥² + 3σ⊥²), allowable f = 150.
                   Dim s = 10000 / 2 / 5 / 100 / Math.Sqrt(2)
                   Calcul.Proche(s, CDbl(g(12, 1).Value))
                   Calcul.Proche(0.7 * 2 * s, CDbl(g(15, 1).Value))
                   Calcul.Proche(0.7 * 2 * s / 150, CDbl(g(17, 1).Value))
                   F.Résultats_efforts.Close()
                   ' The RCC-M helps, shown under RCC-M.
                   Choisir_code("RCC-M")
                   Fichiers.Clic(F.Données_définition.Tableau_barre, 7, 0)
                   Dim a = F.Assemblages
                   a.noeud.SelectedIndex = 0
                   Aide(a.aide_boulons_RCCM, Function() F.Assemblages_aide_boulons_RCCM)
                   a.noeud.SelectedIndex = 1
                   Aide(a.aide_soudure_RCCM, Function() F.Assemblages_aide_soudures_RCCM)
                   a.Bouton_fermer.PerformClick()
               End Sub)
        Finally
            UI(Sub() Choisir_code("aucun"))
            Calcul.Fermer()
        End Try
    End Sub
    ' Contraintes: column headers and the first row's values.
    Shared Function Contraintes() As Tuple(Of String(), Double())
        Return UI(Function()
                      F.Accueil.Contraintes.PerformClick()
                      Dim g = F.Résultats_Contraintes.Tableau_résultats_contraintes
                      Dim r = Tuple.Create(g.Columns.Cast(Of DataGridViewColumn).Skip(12).Select(Function(c) c.HeaderText).ToArray, Enumerable.Range(12, g.ColumnCount - 12).Select(Function(c) CDbl(g(c, 0).Value)).ToArray)
                      F.Résultats_Contraintes.Close()
                      Return r
                  End Function)
    End Function

    <Fact>
    Sub Ratios_du_code_dans_Contraintes_apres_un_calcul_sous_CODETI()
        Try
            Poteau()
            Calcul.Calculer()
            ' Pure tension N/A = 10000/5383 on HEA 200: combined ratio (|σN| + |σMy| + |σMz|)/f, no bending, max of all.
            Dim c = Contraintes()
            Assert.Equal({"Ratio axial", "Ratio flexion", "Ratio cisai.", "Ratio combiné", "Ratio max"}, c.Item1)
            Calcul.Proche(10000 / 5383 / 150, c.Item2(3))
            Assert.Equal(0, c.Item2(1))
            Assert.Equal(c.Item2.Take(4).Max, c.Item2(4))
            ' Without a code the next calculation gives no ratio columns.
            UI(Sub() Choisir_code("aucun"))
            Calcul.Calculer()
            Assert.Empty(Contraintes().Item1)
        Finally
            UI(Sub() Choisir_code("aucun"))
            Calcul.Fermer()
        End Try
    End Sub
End Class
