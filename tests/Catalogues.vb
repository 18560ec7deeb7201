Imports System.Reflection
Imports Garsavik.My.MyProject

' Catalogue menu: profiles, materials, supports and (behind the "internet" gate) anchors, kept in base.mdb.
Public Class Catalogues

    ' Runs a test on base.mdb and puts the file back afterwards, with the program's connection closed meanwhile.
    Private Sub Sur_la_base(ByVal test As Action)
        ' Démarrer runs first, before repertoire_base is read to locate the file.
        Démarrer()
        ' GetTempFileName already creates an empty file under that name, which is why the copy
        ' below must be allowed to overwrite it.
        Dim base = repertoire_base.Replace("\", "/") & "/base.mdb", copie = IO.Path.GetTempFileName()
        ' Without the overwrite flag, copying onto the empty temporary file would throw, and the
        ' test would start without a backup to restore.
        IO.File.Copy(base, copie, True)
        Try
            ' Erreurs is cleared so that only errors raised by this test can fail the check after
            ' it.
            Erreurs.Clear()
            test()
            ' This check sits inside the Try, so a failing test still restores base.mdb in the
            ' Finally block.
            Assert.Empty(Erreurs)
        Finally
            ' The restore runs on the program's thread through UI, like every other access to
            ' forms and to the connection in these tests.
            UI(Sub()
                   ' ToList takes a snapshot first, because closing a form removes it from
                   ' OpenForms while the loop would still be walking that collection.
                   For Each f In Windows.Forms.Application.OpenForms.Cast(Of Form).Where(Function(x) x.Name.StartsWith("Catalogue") Or x.Name.StartsWith("Aide")).ToList : f.Close() : Next
                   ' The backing field is tested rather than Forms.Données_définition, because
                   ' reading the My.Forms property would create a new instance just to close it.
                   If Forms.m_Données_définition IsNot Nothing Then Forms.Données_définition.fermeture()
                   ' The program's connection is closed while the file is overwritten, then
                   ' reopened so that the next test finds it open again.
                   MyConnexion.Close()
                   IO.File.Copy(copie, base, True)
                   MyConnexion.Open()
               End Sub)
        End Try
    End Sub

    ' The rows of a query read through a new connection, as after a restart; n columns joined by "|".
    Private Function Lire(ByVal sql As String, Optional ByVal n As Integer = 1) As List(Of String)
        ' A second connection is created from the program's connection type and connection string.
        ' The values therefore come from the file itself, not from ObjetDataset in memory. The
        ' calls are late-bound through Object.
        Dim c As Object = Activator.CreateInstance(MyConnexion.GetType, strConn), l As New List(Of String)
        c.Open()
        Dim cmd As Object = c.CreateCommand()
        cmd.CommandText = sql
        Dim r As Object = cmd.ExecuteReader()
        ' Each value goes through ToString, so a null field gives an empty string. For example,
        ' with n = 2 the row IPE 200 / 3000 becomes "IPE 200|3000".
        While r.Read : l.Add(String.Join("|", Enumerable.Range(0, n).Select(Function(i) CStr(r.GetValue(i).ToString)))) : End While
        ' The reader is closed before its connection.
        r.Close() : c.Close()
        Return l
    End Function

    ''' <summary>
    ''' Setting SelectedIndex raises SelectedIndexChanged, which is how the form's fields get filled
    ''' before the assertions that follow. A name that is not in the list gives -1 and clears the
    ''' selection.
    ''' </summary>
    Private Sub Choisir(ByVal liste As ListBox, ByVal nom As String)
        liste.SelectedIndex = liste.Items.IndexOf(nom)
    End Sub

    ' Picks an item (Nothing: none), types the texts (control, text, ...), clicks; the messages shown.
    Private Function Clic(ByVal bouton As Control, ByVal liste As ListBox, ByVal nom As String, ByVal ParamArray saisies() As Object) As List(Of String)
        Return MessagesDe(Sub()
                              ' When nom is Nothing, the selection is cleared (-1). Tests use this
                              ' to reach the "sans l'avoir choisi" messages.
                              If liste IsNot Nothing Then liste.SelectedIndex = If(nom Is Nothing, -1, liste.Items.IndexOf(nom))
                              ' The inputs come in (control, value) pairs, so their count must be
                              ' even, or the pair read would go past the end of the array.
                              For i = 0 To saisies.Length - 1 Step 2
                                  ' A CheckBox takes the value as Checked (for example f.dx,
                                  ' True). Any other control takes the value as Text.
                                  If TypeOf saisies(i) Is CheckBox Then CType(saisies(i), CheckBox).Checked = saisies(i + 1) Else CType(saisies(i), Control).Text = saisies(i + 1)
                              Next
                              ' Button.PerformClick raises Click only when the button can be
                              ' selected, which needs its form visible. Other controls have no
                              ' PerformClick and go through Cliquer.
                              If TypeOf bouton Is Button Then CType(bouton, Button).PerformClick() Else Cliquer(bouton)
                          End Sub)
    End Function

    Private Sub Cliquer(ByVal c As Control)
        ' OnClick is protected, so it is reached by reflection. Calling it raises the control's
        ' Click event.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    <Fact>
    Sub Profiles_liste_dessin_aide_modification_et_suppression_gardees_dans_la_base()
        Sur_la_base(Sub()
            UI(Sub() Forms.Accueil.Profilés.PerformClick())
            Dim f = UI(Function() Forms.Catalogue_Profilé)
            UI(Sub()
                   ' This is the starting content of the copied base, in list order.
                   Assert.Equal({"HEA 200", "IPE 100", "IPE 200", "IPE 300", "L 50x50x5", "Tube 114.3x6.3"}, f.ListBox1.Items.Cast(Of String))
                   Choisir(f.ListBox1, "L 50x50x5")
                   ' TextBox7 is the field written to the AX column, as the change to 3000 below
                   ' and the query at the end of this test show.
                   Assert.Equal("480", f.TextBox7.Text)
                   Assert.True(f.corniere.Visible)
                   Choisir(f.ListBox1, "Tube 114.3x6.3")
                   Assert.Equal("114.3", f.TextBox2.Text)
                   ' Choosing a round tube swaps the visible drawing from corniere to rond.
                   Assert.True(f.rond.Visible) : Assert.False(f.corniere.Visible)
                   Cliquer(f.aide_caractéristiques)
                   Assert.True(Forms.Aide_caracteristiques.Visible)
               End Sub)
            ' With nothing selected, only the warning appears and no confirmation is asked.
            Assert.Equal({"Vous ne pouvez pas supprimer un profilé sans l'avoir choisi au préalable."}, Clic(f.Bouton_supprimer, f.ListBox1, Nothing))
            ' A new name with a dimension that is not a number is refused, and nothing of it is written, even by the next change.
            Assert.Equal("Opération avortée car les champs ne sont pas remplis correctement.", Clic(f.Bouton_modifier, f.ListBox1, "IPE 300", f.TextBox1, "IPE 300 faux", f.TextBox2, "x").Last)
            ' No answer is queued, and the success message shows that the confirmation was
            ' accepted.
            Assert.Equal({"Etes-vous certain de vouloir modifier le profilé ?", "Modifications effectuées dans la base des profilés."}, Clic(f.Bouton_modifier, f.ListBox1, "IPE 200", f.TextBox7, "3000"))
            Clic(f.Bouton_modifier, f.ListBox1, "HEA 200", f.TextBox1, "HEA 200 B")
            ' Cancel keeps the profile; OK deletes it.
            Réponses.Enqueue(DialogResult.Cancel)
            ' The queued Cancel answers the confirmation, so that question is the only message and
            ' IPE 100 stays until the next click.
            Assert.Single(Clic(f.Bouton_supprimer, f.ListBox1, "IPE 100"))
            Assert.Equal({"Etes-vous certain de vouloir supprimer le profilé ?", "Suppression effectuée de la base des profilés."}, Clic(f.Bouton_supprimer, f.ListBox1, "IPE 100"))
            Clic(f.Bouton_supprimer, f.ListBox1, "L 50x50x5")
            ' Each change reads the table afresh: the rows do not pile up.
            Assert.Equal(4, UI(Function() ObjetDataset.Tables("OMARO").Rows.Count))
            ' Reopened, the catalogue shows the saved state.
            Clic(f.Bouton_fermer, Nothing, Nothing)
            UI(Sub() Forms.Accueil.Profilés.PerformClick())
            Assert.Equal({"HEA 200 B", "IPE 200", "IPE 300", "Tube 114.3x6.3"}, UI(Function() Forms.Catalogue_Profilé.ListBox1.Items.Cast(Of String).ToArray))
            ' IPE 200 holds the 3000 typed into TextBox7, while IPE 300 keeps 5381 after the
            ' refused change.
            Assert.Equal({"IPE 200|3000", "IPE 300|5381"}, Lire("SELECT PROFILE, AX FROM OMARO WHERE PROFILE LIKE 'IPE%' ORDER BY PROFILE", 2))
        End Sub)
    End Sub

    ' Fichier > Nouveau, then a two-node model: node 1 with support a1, node 2 with a2, one bar, one nodal load at node 2.
    Private Function Modele(ByVal a1 As String, ByVal a2 As String, ByVal profil As String, ByVal materiau As String, ByVal fx As String, ByVal fz As String) As Données_définition
        ' Whatever question Nouveau asks is answered Yes.
        MessagesDe(Sub() Forms.Accueil.Nouveau.PerformClick(), DialogResult.Yes)
        Return UI(Function()
                      Dim d = Forms.Données_définition
                      ' The grids are indexed (column, row). Column 1 takes the coordinate and
                      ' column 4 the support, so node 1 sits at 0 and node 2 at 1000.
                      d.Tableau_noeud(1, 0).Value = "0" : d.Tableau_noeud(4, 0).Value = a1
                      d.Tableau_noeud(1, 1).Value = "1000" : d.Tableau_noeud(4, 1).Value = a2
                      ' The bar runs from node 1 to node 2, with its profile in column 3 and its
                      ' material in column 5.
                      d.Tableau_barre(1, 0).Value = 1 : d.Tableau_barre(2, 0).Value = 2
                      d.Tableau_barre(3, 0).Value = profil : d.Tableau_barre(5, 0).Value = materiau
                      ' There is one nodal load of type "P" at node 2. fx goes in column 4, which
                      ' the supports test later clears, and fz goes in column 6.
                      d.Tableau_charge(1, 0).Value = "P" : d.Tableau_charge(3, 0).Value = "2"
                      d.Tableau_charge(4, 0).Value = fx : d.Tableau_charge(6, 0).Value = fz
                      Return d
                  End Function)
    End Function

    <Fact>
    Sub Nouveau_profile_calcule_s_enregistre_rejoint_catalogue_et_grille_et_sert_au_calcul()
        Sur_la_base(Sub()
            ' The model is built before the catalogue is opened, so its bar grid already exists
            ' when the new profile has to appear in it.
            Dim d = Modele("Encastrement", "Libre", "IPE 200", "S235", "0", "-1000")
            UI(Sub() Forms.Accueil.Profilés.PerformClick())
            Dim f = UI(Function() Forms.Catalogue_Profilé)
            UI(Sub() f.Bouton_nouveau.PerformClick())
            Dim n = UI(Function() Forms.Catalogue_Profilé_nouveau)
            ' A solid rectangle: area, inertias and moduli are computed as it is typed.
            Assert.Equal({"Nouveau profilé intégré à la base."}, Clic(n.Button1, n.ListBox1, "REC plein", n.val_h, "200", n.val_b, "100", n.nom, "REC 200x100"))
            ' A successful creation hides the form.
            UI(Sub() Assert.False(n.Visible))
            ' The form is fetched again through Forms and shown, so that its button is clickable
            ' for the next creation.
            n = UI(Function() Forms.Catalogue_Profilé_nouveau)
            UI(Sub() n.Show())
            ' For the tube, the query expects AX = π/4·(100² − 90²) = 1492.26, IY = IZ = 168.81,
            ' and J twice IY (337.62).
            Clic(n.Button1, n.ListBox1, "Tube creux", n.val_h, "100", n.val_tw, "5", n.nom, "Tube 100x5")
            ' A non-numeric dimension is refused.
            n = UI(Function() Forms.Catalogue_Profilé_nouveau)
            UI(Sub() n.Show())
            ' A non-numeric dimension gives only the refusal, with no confirmation before it.
            Assert.Equal({"Opération avortée car les champs ne sont pas remplis correctement."}, Clic(n.Button1, n.ListBox1, "H", n.val_h, "abc", n.nom, "H faux"))
            ' Numeric fields are rounded to two decimals before comparing, because the stored
            ' values are floating point. Names and other text pass through unchanged.
            Assert.Equal({"REC 200x100|50|20000|4577.6|6666.67|1666.67|666.67|333.33|16666.67", "Tube 100x5|20|1492.26|337.62|168.81|168.81|33.76|33.76|746.13"},
                         Lire("SELECT PROFILE, CODE_IMAGE, AX, J, IY, IZ, WFY, WFZ, AY FROM OMARO WHERE PROFILE IN ('REC 200x100', 'Tube 100x5') ORDER BY PROFILE", 9).Select(Function(l) String.Join("|", l.Split("|"c).Select(Function(x) If(IsNumeric(x), Math.Round(CDbl(x), 2).ToString, x)))))
            ' The catalogue's list is reloaded: deleting the last profile by its place in the list deletes that one.
            UI(Sub() Assert.Contains("REC 200x100", f.ListBox1.Items.Cast(Of String)))
            ' Tube 114.3x6.3 sorts last, after the two new profiles. The query below shows that it
            ' is the one removed and that Tube 100x5 stays.
            Clic(f.Bouton_supprimer, f.ListBox1, "Tube 114.3x6.3")
            Assert.Equal({"HEA 200", "IPE 100", "IPE 200", "IPE 300", "L 50x50x5", "REC 200x100", "Tube 100x5"}, Lire("SELECT PROFILE FROM OMARO ORDER BY PROFILE"))
            ' The bar grid offers it, and a calculation reads its values.
            UI(Sub()
                   Assert.Contains("REC 200x100", d.Profilé.Items.Cast(Of String))
                   d.Tableau_barre(3, 0).Value = "REC 200x100"
                   d.Lancement_calculs.PerformClick()
                   ' données_barres(1) is the model's only bar. AX is compared as stored, while IY
                   ' is compared with the catalogue value times 10000.
                   Assert.Equal(20000, données_barres(1).AX)
                   Assert.Equal(6666.67 * 10000, données_barres(1).IY, 0)
                   Assert.Equal(16666.67, données_barres(1).AY, 2)
               End Sub)
        End Sub)
    End Sub

    <Fact>
    Sub Materiaux_liste_modification_suppression_creation_aide_et_grille_des_barres()
        Sur_la_base(Sub()
            Dim d = Modele("Encastrement", "Libre", "IPE 200", "S235", "0", "-1000")
            UI(Sub() Forms.Accueil.Matériaux.PerformClick())
            Dim f = UI(Function() Forms.Catalogue_Matériau)
            UI(Sub()
                   Assert.Equal({"S235", "S355"}, f.ListBox1.Items.Cast(Of String))
                   Choisir(f.ListBox1, "S355")
                   ' This is the row of the copied base, read field by field.
                   Assert.Equal({"S355", "210000", "7850", "0.3", "355", "470", "156.7"}, {f.nom, f.young, f.volumique, f.poisson, f.elastique, f.rupture, f.admissible}.Select(Function(c) c.Text))
                   Cliquer(f.aide)
                   Assert.True(Forms.Catalogue_Matériau_CODETI.Visible)
               End Sub)
            Assert.Equal({"Vous ne pouvez pas modifier un matériau sans l'avoir choisi au préalable."}, Clic(f.Modifier, f.ListBox1, Nothing))
            ' The confirmation is asked first, and the non-numeric Young modulus is refused after
            ' it.
            Assert.Equal({"Etes-vous certain de vouloir ajouter un matériau ?", "Opération avortée car les champs ne sont pas remplis correctement."}, Clic(f.nouveau, Nothing, Nothing, f.nom, "Alu", f.young, "soixante-dix"))
            ' Empty strength fields are accepted and stored as 0, as the Alu row of the query
            ' below shows.
            Assert.Equal({"Etes-vous certain de vouloir ajouter un matériau ?", "Nouveau matériau intégré à la base."}, Clic(f.nouveau, Nothing, Nothing, f.nom, "Alu", f.young, "70000", f.volumique, "2700", f.poisson, "0.33", f.elastique, "", f.rupture, "", f.admissible, ""))
            Clic(f.nouveau, Nothing, Nothing, f.nom, "Inox", f.young, "200000", f.volumique, "7900", f.poisson, "0.3", f.elastique, "210", f.rupture, "520", f.admissible, "")
            ' Only RUPTURE changes; S235 keeps its ADMISSIBLE of 120 in the query below.
            Assert.Equal({"Etes-vous certain de vouloir modifier le matériau ?", "Modifications effectuées dans la base des matériaux."}, Clic(f.Modifier, f.ListBox1, "S235", f.rupture, "400"))
            Clic(f.Modifier, f.ListBox1, "Alu", f.admissible, "50")
            Assert.Equal({"Etes-vous certain de vouloir supprimer le matériau ?", "Suppression effectuée de la base des matériaux."}, Clic(f.Supprimer, f.ListBox1, "S355"))
            Clic(f.Supprimer, f.ListBox1, "Inox")
            UI(Sub() Assert.Equal({"Alu", "S235"}, f.ListBox1.Items.Cast(Of String)))
            ' S355 and Inox are gone, Alu has the admissible stress of 50 set afterwards, and S235
            ' has its new rupture value.
            Assert.Equal({"Alu|70000|2700|0.33|0|0|50", "S235|210000|7850|0.3|235|400|120"}, Lire("SELECT MATERIAU, YOUNG, VOLUMIQUE, POISSON, ELASTIQUE, RUPTURE, ADMISSIBLE FROM MATERIAU ORDER BY MATERIAU", 7))
            ' The bar grid offers the new material; reopened, the catalogue shows the saved list.
            UI(Sub()
                   ' The bar grid's material column lists Alu without the model being rebuilt.
                   Assert.Contains("Alu", d.Matériau.Items.Cast(Of String))
                   f.fermer.PerformClick()
                   Forms.Accueil.Matériaux.PerformClick()
                   Assert.Equal({"Alu", "S235"}, Forms.Catalogue_Matériau.ListBox1.Items.Cast(Of String))
               End Sub)
        End Sub)
    End Sub

    <Fact>
    Sub Appuis_liste_modification_suppression_creation_et_calcul_avec_blocages_et_ressort()
        Sur_la_base(Sub()
            Dim d = Modele("Encastrement", "Libre", "IPE 200", "S235", "500", "-1000")
            UI(Sub() Forms.Accueil.AppuisToolStripMenuItem.PerformClick())
            Dim f = UI(Function() Forms.Catalogue_Appuis)
            UI(Sub()
                   Assert.Equal({"BlocageDX_DY_DZ_RX_RZ", "Encastrement", "Libre", "Rotule"}, f.ListBox1.Items.Cast(Of String))
                   Choisir(f.ListBox1, "Rotule")
                   ' Rotule blocks the three translations and leaves the three rotations free.
                   Assert.Equal({True, True, True, False, False, False}, {f.dx, f.dy, f.dz, f.rx, f.ry, f.rz}.Select(Function(c) c.Checked))
               End Sub)
            Assert.Equal({"Vous ne pouvez pas supprimer un appui sans l'avoir choisi au préalable."}, Clic(f.Supprimer, f.ListBox1, Nothing))
            ' A spring in Z, every other direction blocked.
            Assert.Equal({"Etes-vous certain de vouloir ajouter un appui ?", "Nouvel appui intégré à la base."}, Clic(f.nouveau, Nothing, Nothing, f.nom, "Ressort Z", f.dx, True, f.dy, True, f.dz, False, f.rx, True, f.ry, True, f.rz, True, f.kdx, "", f.kdy, "", f.kdz, "400", f.krx, "", f.kry, "", f.krz, ""))
            ' kdz is set to empty explicitly, so the 400 typed for the previous support cannot
            ' reach this one.
            Clic(f.nouveau, Nothing, Nothing, f.nom, "Glissant", f.dx, False, f.dy, True, f.dz, True, f.rx, False, f.ry, False, f.rz, False, f.kdz, "", f.krx, "2.5")
            Assert.Equal("Opération avortée car les champs ne sont pas remplis correctement.", Clic(f.Modifier, f.ListBox1, "Glissant", f.kdx, "x").Last)
            ' This gives Glissant RaideurDX 100 and BlocageRZ True in the query below.
            Clic(f.Modifier, f.ListBox1, "Glissant", f.kdx, "100", f.rz, True)
            Clic(f.Modifier, f.ListBox1, "Ressort Z", f.kdz, "500")
            Clic(f.Supprimer, f.ListBox1, "Rotule")
            Clic(f.Supprimer, f.ListBox1, "BlocageDX_DY_DZ_RX_RZ")
            ' The deleted names are in the IN list on purpose. Only two rows coming back proves
            ' that Rotule and BlocageDX_DY_DZ_RX_RZ were removed.
            Assert.Equal({"Glissant|False|True|True|False|False|True|100|0|0|2.5|0|0", "Ressort Z|True|True|False|True|True|True|0|0|500|0|0|0"},
                         Lire("SELECT Nom, BlocageDX, BlocageDY, BlocageDZ, BlocageRX, BlocageRY, BlocageRZ, RaideurDX, RaideurDY, RaideurDZ, RaideurRX, RaideurRY, RaideurRZ FROM APPUIS WHERE Nom IN ('Glissant', 'Ressort Z', 'Rotule', 'BlocageDX_DY_DZ_RX_RZ') ORDER BY Nom", 13))
            ' The node grid offers it; node 2 on the spring: DX blocked, DZ carried by the spring and the bar.
            UI(Sub()
                   Assert.Contains("Ressort Z", d.Appui.Items.Cast(Of String))
                   ' Row 1 of the node grid is node 2.
                   d.Tableau_noeud(4, 1).Value = "Ressort Z"
               End Sub)
            ' A load along a blocked direction is refused; without it the calculation runs.
            Assert.Equal({"Le chargement nodal 1 est appliqué sur un degré de liberté bloqué."}, Clic(d.Lancement_calculs, Nothing, Nothing))
            ' Clearing column 4 removes the component along the blocked direction and keeps fz =
            ' -1000.
            UI(Sub() d.Tableau_charge(4, 0).Value = Nothing)
            ' The results are read on the program's thread, where the 3D view also re-reads the grids.
            UI(Sub()
                   d.Lancement_calculs.PerformClick()
                   Assert.True(données_noeuds(2).BlocageDX And Not données_noeuds(2).BlocageDZ)
                   Assert.Equal(500, données_noeuds(2).RaideurDZ)
                   Dim dep = resultats_deplacements(2, 1)
                   ' Under fz = -1000, node 2 moves down in Z. RY is blocked by Ressort Z, so its
                   ' rotation is 0.
                   Assert.True(dep.DZ < 0 And dep.RY = 0)
                   ' The 1000 load is shared between the reaction at node 1 and the spring force
                   ' 500·|DZ|. For example, |DZ| = 0.5 would leave 750 for the reaction.
                   Assert.Equal(1000, Math.Abs(resultats_reactions(1, 1).FZ) + 500 * Math.Abs(dep.DZ), 3)
               End Sub)
        End Sub)
    End Sub

    <Fact>
    Sub Chevilles_cachees_pour_internet_et_gerees_en_ouvrant_le_catalogue()
        Sur_la_base(Sub()
            Dim f = UI(Function()
                           ' The menu entry is not available, so the catalogue is shown directly.
                           Assert.False(Forms.Accueil.ChevillesToolStripMenuItem.Available)
                           Forms.Catalogue_Chevilles.Show()
                           Return Forms.Catalogue_Chevilles
                       End Function)
            Assert.Equal({"Vous ne pouvez pas modifier une cheville sans l'avoir choisi au préalable."}, Clic(f.Modifier, f.ListBox1, Nothing))
            UI(Sub() Choisir(f.ListBox1, "HDA M12 hef125 (exemple)"))
            Assert.Equal("75000", UI(Function() f.nrkp.Text))
            Assert.Equal("Opération avortée car les champs ne sont pas remplis correctement.", Clic(f.nouvelle, Nothing, Nothing, f.nom, "M16", f.hef, "cent").Last)
            ' An empty hef is accepted, whereas the non-numeric "cent" before it was refused.
            Assert.Equal("Nouvelle cheville intégrée à la base.", Clic(f.nouvelle, Nothing, Nothing, f.nom, "M16", f.hef, "").Last)
            Clic(f.nouvelle, Nothing, Nothing, f.nom, "M20", f.hef, "120")
            ' The refused change must not rename the example, which is deleted by its own name two
            ' steps later.
            Assert.Equal("Opération avortée car les champs ne sont pas remplis correctement.", Clic(f.Modifier, f.ListBox1, "HDA M12 hef125 (exemple)", f.nom, "HDA faux", f.hef, "x").Last)
            Assert.Equal("Modifications effectuées dans la base des chevilles.", Clic(f.Modifier, f.ListBox1, "M12 expansion hef80 (exemple)", f.nrks, "70000").Last)
            Clic(f.Modifier, f.ListBox1, "M20", f.hef, "130")
            Assert.Equal("Suppression effectuée de la base des chevilles.", Clic(f.Supprimer, f.ListBox1, "HDA M12 hef125 (exemple)").Last)
            Clic(f.Supprimer, f.ListBox1, "M16")
            ' Two examples plus M16 and M20, less two deletions, leave 2 rows in memory, matching
            ' the two rows read from the file below.
            Assert.Equal(2, UI(Function() ObjetDataset.Tables("CHEVILLES").Rows.Count))
            Assert.Equal({"M12 expansion hef80 (exemple)|70000|80", "M20|67400|130"}, Lire("SELECT NOM, NRKS, HEF FROM CHEVILLES ORDER BY NOM", 3))
            UI(Sub()
                   f.fermer.PerformClick()
                   Forms.Catalogue_Chevilles.Show()
                   ' Reopening the catalogue after closing it shows the list that was saved to the
                   ' base.
                   Assert.Equal({"M12 expansion hef80 (exemple)", "M20"}, Forms.Catalogue_Chevilles.ListBox1.Items.Cast(Of String))
               End Sub)
        End Sub)
    End Sub
End Class
